Partial Class Tab12
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents NEAG04_cboGenSNSeiKBN As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboRiYoStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboRiYoEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents _Label10_4 As System.Windows.Forms.Label
    Friend WithEvents _Label11_4 As System.Windows.Forms.Label
    Friend WithEvents _Label12_4 As System.Windows.Forms.Label
    Friend WithEvents _Label10_0 As System.Windows.Forms.Label
    Friend WithEvents _Label11_0 As System.Windows.Forms.Label
    Friend WithEvents _Label12_0 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG04_cboTNKGNDStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTNKGNDStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTNKGNDStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTNKGNDEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTNKGNDEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTNKGNDEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTNKGNDEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboTNKGNDStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_txtTNKGNDGK As System.Windows.Forms.TextBox
    Friend WithEvents _Label12_6 As System.Windows.Forms.Label
    Friend WithEvents _Label12_11 As System.Windows.Forms.Label
    Friend WithEvents _Label11_11 As System.Windows.Forms.Label
    Friend WithEvents _Label10_11 As System.Windows.Forms.Label
    Friend WithEvents _Label11_9 As System.Windows.Forms.Label
    Friend WithEvents _Label10_9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG04_cboHYJNEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHYJNEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHYJNEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHYJNEndYMDDD As System.Windows.Forms.ComboBox
End Class
