Partial Class Tab14
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NEAG04_txtKOKIHIHKNNo As System.Windows.Forms.TextBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG04_txtKNPKJNNo As System.Windows.Forms.TextBox
    Friend WithEvents NEAG04_txtKNPHIHKNNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NEAG04_txtKOKIHKNNo As System.Windows.Forms.TextBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG04_cboYobouEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboYobouEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboYobouEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboYobouStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboYobouStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboYobouStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboYobouStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboYobouEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboYobouKBN As System.Windows.Forms.ComboBox
    Friend WithEvents _Label10_4 As System.Windows.Forms.Label
    Friend WithEvents _Label11_4 As System.Windows.Forms.Label
    Friend WithEvents _Label12_4 As System.Windows.Forms.Label
    Friend WithEvents _Label10_1 As System.Windows.Forms.Label
    Friend WithEvents _Label11_1 As System.Windows.Forms.Label
    Friend WithEvents _Label12_1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents NEAG04_cboTokureiEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokureiEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokureiEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokureiStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokureiStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTokureiStrYMDDD As System.Windows.Forms.ComboBox
End Class
