Partial Class Tab12
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents NEAG04_cboKYFDWNEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboKYFDWNStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents _Label12_12 As System.Windows.Forms.Label
    Friend WithEvents _Label10_6 As System.Windows.Forms.Label
    Friend WithEvents _Label11_6 As System.Windows.Forms.Label
    Friend WithEvents _Label10_3 As System.Windows.Forms.Label
    Friend WithEvents _Label11_3 As System.Windows.Forms.Label
    Friend WithEvents _Label12_3 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG04_cboSKNEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboSKNEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboSKNEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboSKNStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboSKNStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboSKNStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboSKNStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboSKNEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents _Label10_5 As System.Windows.Forms.Label
    Friend WithEvents _Label11_5 As System.Windows.Forms.Label
    Friend WithEvents _Label12_5 As System.Windows.Forms.Label
    Friend WithEvents _Label10_2 As System.Windows.Forms.Label
    Friend WithEvents _Label11_2 As System.Windows.Forms.Label
    Friend WithEvents _Label12_2 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG04_cboRiYoEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboRiYoEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboRiYoEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboRiYoStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboRiYoStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_cboRiYoStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG04_txtRiYoKYFRIT As System.Windows.Forms.TextBox
    Friend WithEvents NEAG04_cboRiYoKBN As System.Windows.Forms.ComboBox

End Class
