' Declares the form's controls as public WithEvents fields (two text boxes, labels, group boxes,
' three buttons, three status-strip labels and one instance each of the NEA01 types Tab12, Tab13
' and Tab14), so any procedure of the class can bind to their events with a Handles clause and
' other code can reach each control directly through the form instance.
Partial Class NEAG04
    Inherits System.Windows.Forms.Form

    Public WithEvents NEAG04_txtHiHKNNo As System.Windows.Forms.TextBox
    Public WithEvents _Label10_0 As System.Windows.Forms.Label
    Public WithEvents _Label11_0 As System.Windows.Forms.Label
    Public WithEvents _Label12_0 As System.Windows.Forms.Label
    Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents _Label4_0 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG04_txtKiSaiHKNNo As System.Windows.Forms.TextBox
    Public WithEvents _Label5_0 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG04_cmdReset As System.Windows.Forms.Button
    Public WithEvents NEAG04_cmdEnd As System.Windows.Forms.Button
    Public WithEvents NEAG04_cmdExec As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG04_Title As System.Windows.Forms.Label
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
    Public WithEvents _NAGG04_stbStatusBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _NAGG04_stbStatusBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _NAGG04_stbStatusBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents Tab12 As NEA01.Tab12
    Public WithEvents Tab13 As NEA01.Tab13
    Public WithEvents Tab14 As NEA01.Tab14
End Class
