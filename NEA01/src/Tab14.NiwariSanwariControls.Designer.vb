Partial Class Tab14
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents NEAG04_cboTokureiStrYMDGG As ComboBox
    Friend WithEvents NEAG04_cboTokureiEndYMDGG As ComboBox
    Friend WithEvents NEAG04_cboTokureiKBN As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents NEAG04_txtSisetuHKNNo As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents NEAG04_cboNiwariStrYMDYY As ComboBox
    Friend WithEvents NEAG04_cboNiwariStrYMDMM As ComboBox
    Friend WithEvents NEAG04_cboNiwariStrYMDDD As ComboBox
    Friend WithEvents NEAG04_cboNiwariStrYMDGG As ComboBox
    Friend WithEvents _Label10_0 As Label
    Friend WithEvents _Label11_0 As Label
    Friend WithEvents _Label12_0 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents NEAG04_cboNiwariEndYMDYY As ComboBox
    Friend WithEvents NEAG04_cboNiwariEndYMDMM As ComboBox
    Friend WithEvents NEAG04_cboNiwariEndYMDDD As ComboBox
    Friend WithEvents NEAG04_cboNiwariEndYMDGG As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents NEAG04_cboSanwariEndYMDYY As ComboBox
    Friend WithEvents NEAG04_cboSanwariEndYMDMM As ComboBox
    Friend WithEvents NEAG04_cboSanwariEndYMDDD As ComboBox
    Friend WithEvents NEAG04_cboSanwariEndYMDGG As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents NEAG04_cboSanwariStrYMDYY As ComboBox
End Class
