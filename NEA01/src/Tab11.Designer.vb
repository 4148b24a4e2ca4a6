<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Friend Partial Class Tab11
#Region "Windows フォーム デザイナで生成されたコード "
	Inherits System.Windows.Forms.UserControl
	
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Friend WithEvents NEAG04_cboBirthdayYY As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboBirthdayMM As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboBirthdayDD As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboBirthdayGG As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSNSeiSBT As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboKoHiFTJGNum As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSNSeiYMDYY As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSNSeiYMDMM As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSNSeiYMDDD As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSNSeiYMDGG As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboHNSNSeiKBN As System.Windows.Forms.ComboBox
	Friend WithEvents _Label10_5 As System.Windows.Forms.Label
	Friend WithEvents _Label11_5 As System.Windows.Forms.Label
	Friend WithEvents _Label12_5 As System.Windows.Forms.Label
	Friend WithEvents Label41 As System.Windows.Forms.Label
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
	Friend WithEvents NEAG04_txtSienJGYSyoNo As System.Windows.Forms.TextBox
	Friend WithEvents NEAG04_cboKTKPLNEndYMDYY As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboKTKPLNEndYMDMM As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboKTKPLNEndYMDDD As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboKTKPLNStrYMDYY As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboKTKPLNStrYMDMM As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboKTKPLNStrYMDDD As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboKTKPLNStrYMDGG As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboKTKPLNEndYMDGG As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSaKuSeiKBN As System.Windows.Forms.ComboBox
	Friend WithEvents _Label10_4 As System.Windows.Forms.Label
	Friend WithEvents _Label11_4 As System.Windows.Forms.Label
	Friend WithEvents _Label12_4 As System.Windows.Forms.Label
	Friend WithEvents _Label10_1 As System.Windows.Forms.Label
	Friend WithEvents _Label11_1 As System.Windows.Forms.Label
	Friend WithEvents _Label12_1 As System.Windows.Forms.Label
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents Label27 As System.Windows.Forms.Label
	Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
	Friend WithEvents NEAG04_cboMYoKaiGKBN As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboNyuKoStrYMDGG As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboNyuKoStrYMDDD As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboNyuKoStrYMDMM As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboNyuKoStrYMDYY As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboNyuKoEndYMDYY As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboNyuKoEndYMDMM As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboNyuKoEndYMDDD As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboNyuKoEndYMDGG As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboYoKaiGKBN As System.Windows.Forms.ComboBox
	Friend WithEvents Label24 As System.Windows.Forms.Label
	Friend WithEvents Label25 As System.Windows.Forms.Label
	Friend WithEvents _Label12_9 As System.Windows.Forms.Label
	Friend WithEvents _Label11_9 As System.Windows.Forms.Label
	Friend WithEvents _Label10_9 As System.Windows.Forms.Label
	Friend WithEvents _Label10_3 As System.Windows.Forms.Label
	Friend WithEvents _Label11_3 As System.Windows.Forms.Label
	Friend WithEvents _Label12_3 As System.Windows.Forms.Label
	Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
	Friend WithEvents NEAG04_txtHiHKNKaNa As System.Windows.Forms.TextBox
	Friend WithEvents NEAG04_cboSex As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSKAKLosYMDYY As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSKAKLosYMDMM As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSKAKLosYMDDD As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSKAKGetYMDDD As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSKAKGetYMDMM As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSKAKGetYMDYY As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSKAKGetYMDGG As System.Windows.Forms.ComboBox
	Friend WithEvents NEAG04_cboSKAKLosYMDGG As System.Windows.Forms.ComboBox
	Friend WithEvents _Label10_2 As System.Windows.Forms.Label
	Friend WithEvents _Label11_2 As System.Windows.Forms.Label
	Friend WithEvents _Label12_2 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents _Label12_0 As System.Windows.Forms.Label
	Friend WithEvents _Label11_0 As System.Windows.Forms.Label
	Friend WithEvents _Label10_0 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
	Friend WithEvents NEAG04_cboIDoJiYu As System.Windows.Forms.ComboBox
	Friend WithEvents _Label10_7 As System.Windows.Forms.Label
	Friend WithEvents _Label11_7 As System.Windows.Forms.Label
	Friend WithEvents _Label12_7 As System.Windows.Forms.Label
	Friend WithEvents _Label12_6 As System.Windows.Forms.Label
	Friend WithEvents _Label11_6 As System.Windows.Forms.Label
	Friend WithEvents _Label10_6 As System.Windows.Forms.Label
	Friend WithEvents Label43 As System.Windows.Forms.Label
	Friend WithEvents Label42 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
#End Region 
	Public Event BorderStyleChange As Tab11.BorderStyleChangeEventHandler
	Public Event BackColorChange As Tab11.BackColorChangeEventHandler
	Public Event BackStyleChange As Tab11.BackStyleChangeEventHandler
	Public Event EnabledChange As Tab11.EnabledChangeEventHandler
	Public Event ForeColorChange As Tab11.ForeColorChangeEventHandler
	Public Event FontChange As Tab11.FontChangeEventHandler
	Private Ambient As System.Windows.Forms.AmbientProperties
	Const m_def_BackColor As Short = &H0
	Const m_def_ForeColor As Short = &H0
	Const m_def_Enabled As Short = 0
	Const m_def_BackStyle As Short = 0
	Const m_def_BorderStyle As Short = 0
	Dim m_BackColor As Integer
	Dim m_ForeColor As Integer
	Dim m_Enabled As Boolean
	Dim m_Font As System.Drawing.Font
	Dim m_BackStyle As Short
	Dim m_BorderStyle As Short
End Class
