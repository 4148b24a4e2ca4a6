Partial Class NEAG57
    Inherits System.Windows.Forms.Form

	Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG57_KTitle As System.Windows.Forms.Label
	Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG57_Title As System.Windows.Forms.Label
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabStrip1 As System.Windows.Forms.TabControl
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG57_cmdReset As System.Windows.Forms.Button
	Public WithEvents NEAG57_cmdEnd As System.Windows.Forms.Button
	Public WithEvents NEAG57_cmdExec As System.Windows.Forms.Button
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents NEAG57_stbStatusBar As System.Windows.Forms.StatusStrip
	Public WithEvents _NEAG57_stbInf_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _NEAG57_stbInf_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _NEAG57_stbInf_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents Tab32 As Global.NEA01.Tab32
	Friend WithEvents Tab31 As Global.NEA01.Tab31
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Friend WithEvents NEAG57_optSaKuJyo As System.Windows.Forms.RadioButton
	Friend WithEvents NEAG57_optSyuuSei As System.Windows.Forms.RadioButton
	Public WithEvents NEAG57_cboTeiSeiYMDGG As System.Windows.Forms.ComboBox
	Public WithEvents NEAG57_cboTeiSeiYMDYY As System.Windows.Forms.ComboBox
	Public WithEvents NEAG57_cboTeiSeiYMDMM As System.Windows.Forms.ComboBox
	Public WithEvents NEAG57_cboTeiSeiYMDDD As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents _Label3_1 As System.Windows.Forms.Label
	Public WithEvents _Label4_1 As System.Windows.Forms.Label
	Public WithEvents _Label5_1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG57_cboIDoYMDYY As System.Windows.Forms.ComboBox
	Public WithEvents NEAG57_cboIDoYMDMM As System.Windows.Forms.ComboBox
	Public WithEvents NEAG57_cboIDoYMDDD As System.Windows.Forms.ComboBox
	Public WithEvents NEAG57_cboIDoYMDGG As System.Windows.Forms.ComboBox
	Public WithEvents NEAG57_txtHiHKNNo As System.Windows.Forms.TextBox
	Public WithEvents _Label10_0 As System.Windows.Forms.Label
	Public WithEvents _Label11_0 As System.Windows.Forms.Label
	Public WithEvents _Label12_0 As System.Windows.Forms.Label
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
	Public WithEvents _Label4_0 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG57_txtKiSaiHKNNo As System.Windows.Forms.TextBox
	Public WithEvents _Label5_0 As System.Windows.Forms.Label
End Class
