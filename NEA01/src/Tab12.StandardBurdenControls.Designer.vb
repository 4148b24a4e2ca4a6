Partial Class Tab12
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents NEAG04_cboHYJNStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHYJNStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHYJNStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_txtHYJNFTNGK As System.Windows.Forms.TextBox
    Friend WithEvents NEAG04_cboHYJNStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboHYJNKBN As System.Windows.Forms.ComboBox
    Friend WithEvents _Label10_8 As System.Windows.Forms.Label
    Friend WithEvents _Label11_8 As System.Windows.Forms.Label
    Friend WithEvents _Label12_8 As System.Windows.Forms.Label
    Friend WithEvents _Label10_7 As System.Windows.Forms.Label
    Friend WithEvents _Label11_7 As System.Windows.Forms.Label
    Friend WithEvents _Label12_7 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
End Class
