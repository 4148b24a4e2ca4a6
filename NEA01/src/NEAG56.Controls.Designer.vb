Partial Class NEAG56
    Inherits System.Windows.Forms.Form

    Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG56_KTitle As System.Windows.Forms.Label
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG56_Title As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabStrip1 As System.Windows.Forms.TabControl
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG56_cmdReset As System.Windows.Forms.Button
    Public WithEvents NEAG56_cmdEnd As System.Windows.Forms.Button
    Public WithEvents NEAG56_cmdExec As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents NEAG56_txtKiSaiHKNNo As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents NEAG56_txtHiHKNNo As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NEAG56_txtKouhiFutanNo As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG56_cboIDoYMDGG As System.Windows.Forms.ComboBox
    Public WithEvents NEAG56_cboIDoYMDYY As System.Windows.Forms.ComboBox
    Public WithEvents NEAG56_cboIDoYMDMM As System.Windows.Forms.ComboBox
    Public WithEvents NEAG56_cboIDoYMDDD As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents _Label3_1 As System.Windows.Forms.Label
    Public WithEvents _Label4_1 As System.Windows.Forms.Label
    Public WithEvents _Label5_1 As System.Windows.Forms.Label
    Public WithEvents NEAG56_stbStatusBar As System.Windows.Forms.StatusStrip
    Public WithEvents _NEAG56_stbInf_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _NEAG56_stbInf_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _NEAG56_stbInf_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Tab22 As Tab22
    Friend WithEvents Tab21 As Tab21
End Class
