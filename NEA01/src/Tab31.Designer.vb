<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tab31
#Region "Windows フォーム デザイナーで生成されたコード "

    'UserControl はコンポーネント コンストラクタをオーバーライドして、コンポーネント一覧をクリーンアップします。
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer
	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。  
	'コード エディターを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.NEAG57_txtHiHKNKaNa = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.NEAG57_cboIDoJiYu = New System.Windows.Forms.ComboBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.NEAG57_cboBirthdayYY = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboBirthdayMM = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboBirthdayDD = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboBirthdayGG = New System.Windows.Forms.ComboBox
		Me._Label10_7 = New System.Windows.Forms.Label
		Me._Label11_7 = New System.Windows.Forms.Label
		Me._Label12_7 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.NEAG57_cboSex = New System.Windows.Forms.ComboBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.NEAG57_cboSKAKLosYMDYY = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboSKAKLosYMDMM = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboSKAKLosYMDDD = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboSKAKGetYMDDD = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboSKAKGetYMDMM = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboSKAKGetYMDYY = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboSKAKGetYMDGG = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboSKAKLosYMDGG = New System.Windows.Forms.ComboBox
		Me._Label10_2 = New System.Windows.Forms.Label
		Me._Label11_2 = New System.Windows.Forms.Label
		Me._Label12_2 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me._Label12_0 = New System.Windows.Forms.Label
		Me._Label11_0 = New System.Windows.Forms.Label
		Me._Label10_0 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.NEAG57_cboMYoKaiGKBN = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboNyuKoStrYMDGG = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboNyuKoStrYMDDD = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboNyuKoStrYMDMM = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboNyuKoStrYMDYY = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboNyuKoEndYMDYY = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboNyuKoEndYMDMM = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboNyuKoEndYMDDD = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboNyuKoEndYMDGG = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboYoKaiGKBN = New System.Windows.Forms.ComboBox
		Me.Label24 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me._Label12_9 = New System.Windows.Forms.Label
		Me._Label11_9 = New System.Windows.Forms.Label
		Me._Label10_9 = New System.Windows.Forms.Label
		Me._Label10_3 = New System.Windows.Forms.Label
		Me._Label11_3 = New System.Windows.Forms.Label
		Me._Label12_3 = New System.Windows.Forms.Label
		Me.Label26 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.NEAG57_txtSienJGYSyoNo = New System.Windows.Forms.TextBox
		Me.NEAG57_cboKTKPLNEndYMDYY = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboKTKPLNEndYMDMM = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboKTKPLNEndYMDDD = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboKTKPLNStrYMDYY = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboKTKPLNStrYMDMM = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboKTKPLNStrYMDDD = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboKTKPLNStrYMDGG = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboKTKPLNEndYMDGG = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboSaKuSeiKBN = New System.Windows.Forms.ComboBox
		Me._Label10_4 = New System.Windows.Forms.Label
		Me._Label11_4 = New System.Windows.Forms.Label
		Me._Label12_4 = New System.Windows.Forms.Label
		Me._Label10_1 = New System.Windows.Forms.Label
		Me._Label11_1 = New System.Windows.Forms.Label
		Me._Label12_1 = New System.Windows.Forms.Label
		Me.Label33 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Label28 = New System.Windows.Forms.Label
		Me.Label27 = New System.Windows.Forms.Label
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.NEAG57_cboSNSeiYMDYY = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboSNSeiYMDMM = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboSNSeiYMDDD = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboSNSeiYMDGG = New System.Windows.Forms.ComboBox
		Me.NEAG57_cboHNSNSeiKBN = New System.Windows.Forms.ComboBox
		Me._Label10_5 = New System.Windows.Forms.Label
		Me._Label11_5 = New System.Windows.Forms.Label
		Me._Label12_5 = New System.Windows.Forms.Label
		Me.Label41 = New System.Windows.Forms.Label
		Me.Label40 = New System.Windows.Forms.Label
		Me.NEAG57_cboSNSeiSBT = New System.Windows.Forms.ComboBox
		Me.Label42 = New System.Windows.Forms.Label
		Me.NEAG57_cboKoHiFTJGNum = New System.Windows.Forms.ComboBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.SuspendLayout()
		'
		'NEAG57_txtHiHKNKaNa
		'
		Me.NEAG57_txtHiHKNKaNa.AcceptsReturn = True
		Me.NEAG57_txtHiHKNKaNa.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_txtHiHKNKaNa.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.NEAG57_txtHiHKNKaNa.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_txtHiHKNKaNa.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_txtHiHKNKaNa.HideSelection = False
		Me.NEAG57_txtHiHKNKaNa.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
		Me.NEAG57_txtHiHKNKaNa.Location = New System.Drawing.Point(145, 28)
		Me.NEAG57_txtHiHKNKaNa.MaxLength = 25
		Me.NEAG57_txtHiHKNKaNa.Name = "NEAG57_txtHiHKNKaNa"
		Me.NEAG57_txtHiHKNKaNa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_txtHiHKNKaNa.Size = New System.Drawing.Size(233, 20)
		Me.NEAG57_txtHiHKNKaNa.TabIndex = 2
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(12, 28)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(133, 21)
		Me.Label1.TabIndex = 85
		Me.Label1.Text = "被保険者氏名ｶﾅ"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'NEAG57_cboIDoJiYu
		'
		Me.NEAG57_cboIDoJiYu.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboIDoJiYu.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboIDoJiYu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboIDoJiYu.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboIDoJiYu.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboIDoJiYu.Location = New System.Drawing.Point(569, 4)
		Me.NEAG57_cboIDoJiYu.Name = "NEAG57_cboIDoJiYu"
		Me.NEAG57_cboIDoJiYu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboIDoJiYu.Size = New System.Drawing.Size(253, 21)
		Me.NEAG57_cboIDoJiYu.TabIndex = 1
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(484, 4)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(85, 21)
		Me.Label3.TabIndex = 87
		Me.Label3.Text = "異動事由"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'NEAG57_cboBirthdayYY
		'
		Me.NEAG57_cboBirthdayYY.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboBirthdayYY.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboBirthdayYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboBirthdayYY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboBirthdayYY.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboBirthdayYY.Location = New System.Drawing.Point(632, 28)
		Me.NEAG57_cboBirthdayYY.Name = "NEAG57_cboBirthdayYY"
		Me.NEAG57_cboBirthdayYY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboBirthdayYY.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboBirthdayYY.TabIndex = 4
		'
		'NEAG57_cboBirthdayMM
		'
		Me.NEAG57_cboBirthdayMM.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboBirthdayMM.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboBirthdayMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboBirthdayMM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboBirthdayMM.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboBirthdayMM.Location = New System.Drawing.Point(688, 28)
		Me.NEAG57_cboBirthdayMM.Name = "NEAG57_cboBirthdayMM"
		Me.NEAG57_cboBirthdayMM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboBirthdayMM.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboBirthdayMM.TabIndex = 5
		'
		'NEAG57_cboBirthdayDD
		'
		Me.NEAG57_cboBirthdayDD.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboBirthdayDD.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboBirthdayDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboBirthdayDD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboBirthdayDD.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboBirthdayDD.Location = New System.Drawing.Point(744, 28)
		Me.NEAG57_cboBirthdayDD.Name = "NEAG57_cboBirthdayDD"
		Me.NEAG57_cboBirthdayDD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboBirthdayDD.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboBirthdayDD.TabIndex = 6
		'
		'NEAG57_cboBirthdayGG
		'
		Me.NEAG57_cboBirthdayGG.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboBirthdayGG.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboBirthdayGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboBirthdayGG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboBirthdayGG.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboBirthdayGG.Location = New System.Drawing.Point(569, 28)
		Me.NEAG57_cboBirthdayGG.Name = "NEAG57_cboBirthdayGG"
		Me.NEAG57_cboBirthdayGG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboBirthdayGG.Size = New System.Drawing.Size(63, 21)
		Me.NEAG57_cboBirthdayGG.TabIndex = 3
		'
		'_Label10_7
		'
		Me._Label10_7.BackColor = System.Drawing.SystemColors.Control
		Me._Label10_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label10_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label10_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label10_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label10_7.Location = New System.Drawing.Point(780, 28)
		Me._Label10_7.Name = "_Label10_7"
		Me._Label10_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label10_7.Size = New System.Drawing.Size(20, 21)
		Me._Label10_7.TabIndex = 92
		Me._Label10_7.Text = "日"
		'
		'_Label11_7
		'
		Me._Label11_7.BackColor = System.Drawing.SystemColors.Control
		Me._Label11_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label11_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label11_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label11_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label11_7.Location = New System.Drawing.Point(724, 28)
		Me._Label11_7.Name = "_Label11_7"
		Me._Label11_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label11_7.Size = New System.Drawing.Size(20, 21)
		Me._Label11_7.TabIndex = 93
		Me._Label11_7.Text = "月"
		'
		'_Label12_7
		'
		Me._Label12_7.BackColor = System.Drawing.SystemColors.Control
		Me._Label12_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label12_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label12_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label12_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label12_7.Location = New System.Drawing.Point(668, 28)
		Me._Label12_7.Name = "_Label12_7"
		Me._Label12_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label12_7.Size = New System.Drawing.Size(20, 21)
		Me._Label12_7.TabIndex = 94
		Me._Label12_7.Text = "年"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(484, 28)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(85, 21)
		Me.Label4.TabIndex = 95
		Me.Label4.Text = "生年月日"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'NEAG57_cboSex
		'
		Me.NEAG57_cboSex.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSex.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSex.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSex.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSex.Location = New System.Drawing.Point(907, 28)
		Me.NEAG57_cboSex.Name = "NEAG57_cboSex"
		Me.NEAG57_cboSex.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSex.Size = New System.Drawing.Size(53, 21)
		Me.NEAG57_cboSex.TabIndex = 7
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(846, 28)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(61, 21)
		Me.Label6.TabIndex = 97
		Me.Label6.Text = "性別"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.NEAG57_cboSKAKLosYMDYY)
		Me.Frame1.Controls.Add(Me.NEAG57_cboSKAKLosYMDMM)
		Me.Frame1.Controls.Add(Me.NEAG57_cboSKAKLosYMDDD)
		Me.Frame1.Controls.Add(Me.NEAG57_cboSKAKGetYMDDD)
		Me.Frame1.Controls.Add(Me.NEAG57_cboSKAKGetYMDMM)
		Me.Frame1.Controls.Add(Me.NEAG57_cboSKAKGetYMDYY)
		Me.Frame1.Controls.Add(Me.NEAG57_cboSKAKGetYMDGG)
		Me.Frame1.Controls.Add(Me.NEAG57_cboSKAKLosYMDGG)
		Me.Frame1.Controls.Add(Me._Label10_2)
		Me.Frame1.Controls.Add(Me._Label11_2)
		Me.Frame1.Controls.Add(Me._Label12_2)
		Me.Frame1.Controls.Add(Me.Label13)
		Me.Frame1.Controls.Add(Me._Label12_0)
		Me.Frame1.Controls.Add(Me._Label11_0)
		Me.Frame1.Controls.Add(Me._Label10_0)
		Me.Frame1.Controls.Add(Me.Label5)
		Me.Frame1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 54)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(965, 46)
		Me.Frame1.TabIndex = 8
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "資格"
		'
		'NEAG57_cboSKAKLosYMDYY
		'
		Me.NEAG57_cboSKAKLosYMDYY.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSKAKLosYMDYY.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSKAKLosYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSKAKLosYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSKAKLosYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSKAKLosYMDYY.Location = New System.Drawing.Point(624, 17)
		Me.NEAG57_cboSKAKLosYMDYY.Name = "NEAG57_cboSKAKLosYMDYY"
		Me.NEAG57_cboSKAKLosYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSKAKLosYMDYY.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboSKAKLosYMDYY.TabIndex = 14
		'
		'NEAG57_cboSKAKLosYMDMM
		'
		Me.NEAG57_cboSKAKLosYMDMM.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSKAKLosYMDMM.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSKAKLosYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSKAKLosYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSKAKLosYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSKAKLosYMDMM.Location = New System.Drawing.Point(680, 17)
		Me.NEAG57_cboSKAKLosYMDMM.Name = "NEAG57_cboSKAKLosYMDMM"
		Me.NEAG57_cboSKAKLosYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSKAKLosYMDMM.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboSKAKLosYMDMM.TabIndex = 15
		'
		'NEAG57_cboSKAKLosYMDDD
		'
		Me.NEAG57_cboSKAKLosYMDDD.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSKAKLosYMDDD.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSKAKLosYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSKAKLosYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSKAKLosYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSKAKLosYMDDD.Location = New System.Drawing.Point(736, 17)
		Me.NEAG57_cboSKAKLosYMDDD.Name = "NEAG57_cboSKAKLosYMDDD"
		Me.NEAG57_cboSKAKLosYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSKAKLosYMDDD.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboSKAKLosYMDDD.TabIndex = 16
		'
		'NEAG57_cboSKAKGetYMDDD
		'
		Me.NEAG57_cboSKAKGetYMDDD.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSKAKGetYMDDD.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSKAKGetYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSKAKGetYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSKAKGetYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSKAKGetYMDDD.Location = New System.Drawing.Point(296, 17)
		Me.NEAG57_cboSKAKGetYMDDD.Name = "NEAG57_cboSKAKGetYMDDD"
		Me.NEAG57_cboSKAKGetYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSKAKGetYMDDD.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboSKAKGetYMDDD.TabIndex = 12
		'
		'NEAG57_cboSKAKGetYMDMM
		'
		Me.NEAG57_cboSKAKGetYMDMM.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSKAKGetYMDMM.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSKAKGetYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSKAKGetYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSKAKGetYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSKAKGetYMDMM.Location = New System.Drawing.Point(240, 17)
		Me.NEAG57_cboSKAKGetYMDMM.Name = "NEAG57_cboSKAKGetYMDMM"
		Me.NEAG57_cboSKAKGetYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSKAKGetYMDMM.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboSKAKGetYMDMM.TabIndex = 11
		'
		'NEAG57_cboSKAKGetYMDYY
		'
		Me.NEAG57_cboSKAKGetYMDYY.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSKAKGetYMDYY.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSKAKGetYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSKAKGetYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSKAKGetYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSKAKGetYMDYY.Location = New System.Drawing.Point(184, 17)
		Me.NEAG57_cboSKAKGetYMDYY.Name = "NEAG57_cboSKAKGetYMDYY"
		Me.NEAG57_cboSKAKGetYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSKAKGetYMDYY.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboSKAKGetYMDYY.TabIndex = 10
		'
		'NEAG57_cboSKAKGetYMDGG
		'
		Me.NEAG57_cboSKAKGetYMDGG.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSKAKGetYMDGG.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSKAKGetYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSKAKGetYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSKAKGetYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSKAKGetYMDGG.Location = New System.Drawing.Point(121, 17)
		Me.NEAG57_cboSKAKGetYMDGG.Name = "NEAG57_cboSKAKGetYMDGG"
		Me.NEAG57_cboSKAKGetYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSKAKGetYMDGG.Size = New System.Drawing.Size(63, 21)
		Me.NEAG57_cboSKAKGetYMDGG.TabIndex = 9
		'
		'NEAG57_cboSKAKLosYMDGG
		'
		Me.NEAG57_cboSKAKLosYMDGG.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSKAKLosYMDGG.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSKAKLosYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSKAKLosYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSKAKLosYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSKAKLosYMDGG.Location = New System.Drawing.Point(561, 17)
		Me.NEAG57_cboSKAKLosYMDGG.Name = "NEAG57_cboSKAKLosYMDGG"
		Me.NEAG57_cboSKAKLosYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSKAKLosYMDGG.Size = New System.Drawing.Size(63, 21)
		Me.NEAG57_cboSKAKLosYMDGG.TabIndex = 13
		'
		'_Label10_2
		'
		Me._Label10_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label10_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label10_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label10_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label10_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label10_2.Location = New System.Drawing.Point(772, 17)
		Me._Label10_2.Name = "_Label10_2"
		Me._Label10_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label10_2.Size = New System.Drawing.Size(20, 21)
		Me._Label10_2.TabIndex = 69
		Me._Label10_2.Text = "日"
		'
		'_Label11_2
		'
		Me._Label11_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label11_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label11_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label11_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label11_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label11_2.Location = New System.Drawing.Point(716, 17)
		Me._Label11_2.Name = "_Label11_2"
		Me._Label11_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label11_2.Size = New System.Drawing.Size(20, 21)
		Me._Label11_2.TabIndex = 70
		Me._Label11_2.Text = "月"
		'
		'_Label12_2
		'
		Me._Label12_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label12_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label12_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label12_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label12_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label12_2.Location = New System.Drawing.Point(660, 17)
		Me._Label12_2.Name = "_Label12_2"
		Me._Label12_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label12_2.Size = New System.Drawing.Size(20, 21)
		Me._Label12_2.TabIndex = 71
		Me._Label12_2.Text = "年"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(476, 17)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(85, 21)
		Me.Label13.TabIndex = 72
		Me.Label13.Text = "喪失年月日"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_Label12_0
		'
		Me._Label12_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label12_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label12_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label12_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label12_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label12_0.Location = New System.Drawing.Point(220, 17)
		Me._Label12_0.Name = "_Label12_0"
		Me._Label12_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label12_0.Size = New System.Drawing.Size(20, 21)
		Me._Label12_0.TabIndex = 75
		Me._Label12_0.Text = "年"
		'
		'_Label11_0
		'
		Me._Label11_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label11_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label11_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label11_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label11_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label11_0.Location = New System.Drawing.Point(276, 17)
		Me._Label11_0.Name = "_Label11_0"
		Me._Label11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label11_0.Size = New System.Drawing.Size(20, 21)
		Me._Label11_0.TabIndex = 74
		Me._Label11_0.Text = "月"
		'
		'_Label10_0
		'
		Me._Label10_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label10_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label10_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label10_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label10_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label10_0.Location = New System.Drawing.Point(332, 17)
		Me._Label10_0.Name = "_Label10_0"
		Me._Label10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label10_0.Size = New System.Drawing.Size(20, 21)
		Me._Label10_0.TabIndex = 73
		Me._Label10_0.Text = "日"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(4, 17)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(117, 21)
		Me.Label5.TabIndex = 76
		Me.Label5.Text = "取得年月日"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.NEAG57_cboMYoKaiGKBN)
		Me.Frame2.Controls.Add(Me.NEAG57_cboNyuKoStrYMDGG)
		Me.Frame2.Controls.Add(Me.NEAG57_cboNyuKoStrYMDDD)
		Me.Frame2.Controls.Add(Me.NEAG57_cboNyuKoStrYMDMM)
		Me.Frame2.Controls.Add(Me.NEAG57_cboNyuKoStrYMDYY)
		Me.Frame2.Controls.Add(Me.NEAG57_cboNyuKoEndYMDYY)
		Me.Frame2.Controls.Add(Me.NEAG57_cboNyuKoEndYMDMM)
		Me.Frame2.Controls.Add(Me.NEAG57_cboNyuKoEndYMDDD)
		Me.Frame2.Controls.Add(Me.NEAG57_cboNyuKoEndYMDGG)
		Me.Frame2.Controls.Add(Me.NEAG57_cboYoKaiGKBN)
		Me.Frame2.Controls.Add(Me.Label24)
		Me.Frame2.Controls.Add(Me.Label25)
		Me.Frame2.Controls.Add(Me._Label12_9)
		Me.Frame2.Controls.Add(Me._Label11_9)
		Me.Frame2.Controls.Add(Me._Label10_9)
		Me.Frame2.Controls.Add(Me._Label10_3)
		Me.Frame2.Controls.Add(Me._Label11_3)
		Me.Frame2.Controls.Add(Me._Label12_3)
		Me.Frame2.Controls.Add(Me.Label26)
		Me.Frame2.Controls.Add(Me.Label20)
		Me.Frame2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(8, 109)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(965, 69)
		Me.Frame2.TabIndex = 17
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "要介護認定"
		'
		'NEAG57_cboMYoKaiGKBN
		'
		Me.NEAG57_cboMYoKaiGKBN.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboMYoKaiGKBN.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboMYoKaiGKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboMYoKaiGKBN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboMYoKaiGKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboMYoKaiGKBN.Location = New System.Drawing.Point(121, 16)
		Me.NEAG57_cboMYoKaiGKBN.Name = "NEAG57_cboMYoKaiGKBN"
		Me.NEAG57_cboMYoKaiGKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboMYoKaiGKBN.Size = New System.Drawing.Size(233, 21)
		Me.NEAG57_cboMYoKaiGKBN.TabIndex = 18
		'
		'NEAG57_cboNyuKoStrYMDGG
		'
		Me.NEAG57_cboNyuKoStrYMDGG.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboNyuKoStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboNyuKoStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboNyuKoStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboNyuKoStrYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboNyuKoStrYMDGG.Location = New System.Drawing.Point(121, 40)
		Me.NEAG57_cboNyuKoStrYMDGG.Name = "NEAG57_cboNyuKoStrYMDGG"
		Me.NEAG57_cboNyuKoStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboNyuKoStrYMDGG.Size = New System.Drawing.Size(63, 21)
		Me.NEAG57_cboNyuKoStrYMDGG.TabIndex = 20
		'
		'NEAG57_cboNyuKoStrYMDDD
		'
		Me.NEAG57_cboNyuKoStrYMDDD.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboNyuKoStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboNyuKoStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboNyuKoStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboNyuKoStrYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboNyuKoStrYMDDD.Location = New System.Drawing.Point(296, 40)
		Me.NEAG57_cboNyuKoStrYMDDD.Name = "NEAG57_cboNyuKoStrYMDDD"
		Me.NEAG57_cboNyuKoStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboNyuKoStrYMDDD.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboNyuKoStrYMDDD.TabIndex = 23
		'
		'NEAG57_cboNyuKoStrYMDMM
		'
		Me.NEAG57_cboNyuKoStrYMDMM.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboNyuKoStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboNyuKoStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboNyuKoStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboNyuKoStrYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboNyuKoStrYMDMM.Location = New System.Drawing.Point(240, 40)
		Me.NEAG57_cboNyuKoStrYMDMM.Name = "NEAG57_cboNyuKoStrYMDMM"
		Me.NEAG57_cboNyuKoStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboNyuKoStrYMDMM.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboNyuKoStrYMDMM.TabIndex = 22
		'
		'NEAG57_cboNyuKoStrYMDYY
		'
		Me.NEAG57_cboNyuKoStrYMDYY.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboNyuKoStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboNyuKoStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboNyuKoStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboNyuKoStrYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboNyuKoStrYMDYY.Location = New System.Drawing.Point(184, 40)
		Me.NEAG57_cboNyuKoStrYMDYY.Name = "NEAG57_cboNyuKoStrYMDYY"
		Me.NEAG57_cboNyuKoStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboNyuKoStrYMDYY.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboNyuKoStrYMDYY.TabIndex = 21
		'
		'NEAG57_cboNyuKoEndYMDYY
		'
		Me.NEAG57_cboNyuKoEndYMDYY.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboNyuKoEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboNyuKoEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboNyuKoEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboNyuKoEndYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboNyuKoEndYMDYY.Location = New System.Drawing.Point(624, 40)
		Me.NEAG57_cboNyuKoEndYMDYY.Name = "NEAG57_cboNyuKoEndYMDYY"
		Me.NEAG57_cboNyuKoEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboNyuKoEndYMDYY.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboNyuKoEndYMDYY.TabIndex = 25
		'
		'NEAG57_cboNyuKoEndYMDMM
		'
		Me.NEAG57_cboNyuKoEndYMDMM.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboNyuKoEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboNyuKoEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboNyuKoEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboNyuKoEndYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboNyuKoEndYMDMM.Location = New System.Drawing.Point(680, 40)
		Me.NEAG57_cboNyuKoEndYMDMM.Name = "NEAG57_cboNyuKoEndYMDMM"
		Me.NEAG57_cboNyuKoEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboNyuKoEndYMDMM.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboNyuKoEndYMDMM.TabIndex = 26
		'
		'NEAG57_cboNyuKoEndYMDDD
		'
		Me.NEAG57_cboNyuKoEndYMDDD.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboNyuKoEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboNyuKoEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboNyuKoEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboNyuKoEndYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboNyuKoEndYMDDD.Location = New System.Drawing.Point(736, 40)
		Me.NEAG57_cboNyuKoEndYMDDD.Name = "NEAG57_cboNyuKoEndYMDDD"
		Me.NEAG57_cboNyuKoEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboNyuKoEndYMDDD.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboNyuKoEndYMDDD.TabIndex = 27
		'
		'NEAG57_cboNyuKoEndYMDGG
		'
		Me.NEAG57_cboNyuKoEndYMDGG.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboNyuKoEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboNyuKoEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboNyuKoEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboNyuKoEndYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboNyuKoEndYMDGG.Location = New System.Drawing.Point(561, 40)
		Me.NEAG57_cboNyuKoEndYMDGG.Name = "NEAG57_cboNyuKoEndYMDGG"
		Me.NEAG57_cboNyuKoEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboNyuKoEndYMDGG.Size = New System.Drawing.Size(63, 21)
		Me.NEAG57_cboNyuKoEndYMDGG.TabIndex = 24
		'
		'NEAG57_cboYoKaiGKBN
		'
		Me.NEAG57_cboYoKaiGKBN.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboYoKaiGKBN.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboYoKaiGKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboYoKaiGKBN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboYoKaiGKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboYoKaiGKBN.Location = New System.Drawing.Point(561, 16)
		Me.NEAG57_cboYoKaiGKBN.Name = "NEAG57_cboYoKaiGKBN"
		Me.NEAG57_cboYoKaiGKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboYoKaiGKBN.Size = New System.Drawing.Size(233, 21)
		Me.NEAG57_cboYoKaiGKBN.TabIndex = 19
		'
		'Label24
		'
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(4, 40)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(117, 21)
		Me.Label24.TabIndex = 45
		Me.Label24.Text = "開始年月日"
		Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(4, 16)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(117, 21)
		Me.Label25.TabIndex = 51
		Me.Label25.Text = "みなし区分"
		Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_Label12_9
		'
		Me._Label12_9.BackColor = System.Drawing.SystemColors.Control
		Me._Label12_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label12_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label12_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label12_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label12_9.Location = New System.Drawing.Point(220, 40)
		Me._Label12_9.Name = "_Label12_9"
		Me._Label12_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label12_9.Size = New System.Drawing.Size(19, 21)
		Me._Label12_9.TabIndex = 39
		Me._Label12_9.Text = "年"
		'
		'_Label11_9
		'
		Me._Label11_9.BackColor = System.Drawing.SystemColors.Control
		Me._Label11_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label11_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label11_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label11_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label11_9.Location = New System.Drawing.Point(276, 40)
		Me._Label11_9.Name = "_Label11_9"
		Me._Label11_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label11_9.Size = New System.Drawing.Size(20, 21)
		Me._Label11_9.TabIndex = 37
		Me._Label11_9.Text = "月"
		'
		'_Label10_9
		'
		Me._Label10_9.BackColor = System.Drawing.SystemColors.Control
		Me._Label10_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label10_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label10_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label10_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label10_9.Location = New System.Drawing.Point(332, 40)
		Me._Label10_9.Name = "_Label10_9"
		Me._Label10_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label10_9.Size = New System.Drawing.Size(20, 21)
		Me._Label10_9.TabIndex = 35
		Me._Label10_9.Text = "日"
		'
		'_Label10_3
		'
		Me._Label10_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label10_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label10_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label10_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label10_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label10_3.Location = New System.Drawing.Point(772, 40)
		Me._Label10_3.Name = "_Label10_3"
		Me._Label10_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label10_3.Size = New System.Drawing.Size(20, 21)
		Me._Label10_3.TabIndex = 64
		Me._Label10_3.Text = "日"
		'
		'_Label11_3
		'
		Me._Label11_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label11_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label11_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label11_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label11_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label11_3.Location = New System.Drawing.Point(716, 40)
		Me._Label11_3.Name = "_Label11_3"
		Me._Label11_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label11_3.Size = New System.Drawing.Size(20, 21)
		Me._Label11_3.TabIndex = 65
		Me._Label11_3.Text = "月"
		'
		'_Label12_3
		'
		Me._Label12_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label12_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label12_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label12_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label12_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label12_3.Location = New System.Drawing.Point(660, 40)
		Me._Label12_3.Name = "_Label12_3"
		Me._Label12_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label12_3.Size = New System.Drawing.Size(20, 21)
		Me._Label12_3.TabIndex = 66
		Me._Label12_3.Text = "年"
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(476, 16)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(85, 21)
		Me.Label26.TabIndex = 68
		Me.Label26.Text = "要介護状態"
		Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(476, 40)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(85, 21)
		Me.Label20.TabIndex = 67
		Me.Label20.Text = "終了年月日"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.NEAG57_txtSienJGYSyoNo)
		Me.Frame3.Controls.Add(Me.NEAG57_cboKTKPLNEndYMDYY)
		Me.Frame3.Controls.Add(Me.NEAG57_cboKTKPLNEndYMDMM)
		Me.Frame3.Controls.Add(Me.NEAG57_cboKTKPLNEndYMDDD)
		Me.Frame3.Controls.Add(Me.NEAG57_cboKTKPLNStrYMDYY)
		Me.Frame3.Controls.Add(Me.NEAG57_cboKTKPLNStrYMDMM)
		Me.Frame3.Controls.Add(Me.NEAG57_cboKTKPLNStrYMDDD)
		Me.Frame3.Controls.Add(Me.NEAG57_cboKTKPLNStrYMDGG)
		Me.Frame3.Controls.Add(Me.NEAG57_cboKTKPLNEndYMDGG)
		Me.Frame3.Controls.Add(Me.NEAG57_cboSaKuSeiKBN)
		Me.Frame3.Controls.Add(Me._Label10_4)
		Me.Frame3.Controls.Add(Me._Label11_4)
		Me.Frame3.Controls.Add(Me._Label12_4)
		Me.Frame3.Controls.Add(Me._Label10_1)
		Me.Frame3.Controls.Add(Me._Label11_1)
		Me.Frame3.Controls.Add(Me._Label12_1)
		Me.Frame3.Controls.Add(Me.Label33)
		Me.Frame3.Controls.Add(Me.Label29)
		Me.Frame3.Controls.Add(Me.Label28)
		Me.Frame3.Controls.Add(Me.Label27)
		Me.Frame3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(8, 186)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(965, 69)
		Me.Frame3.TabIndex = 28
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "居宅サービス計画"
		'
		'NEAG57_txtSienJGYSyoNo
		'
		Me.NEAG57_txtSienJGYSyoNo.AcceptsReturn = True
		Me.NEAG57_txtSienJGYSyoNo.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_txtSienJGYSyoNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.NEAG57_txtSienJGYSyoNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_txtSienJGYSyoNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_txtSienJGYSyoNo.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_txtSienJGYSyoNo.Location = New System.Drawing.Point(657, 18)
		Me.NEAG57_txtSienJGYSyoNo.MaxLength = 10
		Me.NEAG57_txtSienJGYSyoNo.Name = "NEAG57_txtSienJGYSyoNo"
		Me.NEAG57_txtSienJGYSyoNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_txtSienJGYSyoNo.Size = New System.Drawing.Size(160, 20)
		Me.NEAG57_txtSienJGYSyoNo.TabIndex = 30
		'
		'NEAG57_cboKTKPLNEndYMDYY
		'
		Me.NEAG57_cboKTKPLNEndYMDYY.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboKTKPLNEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboKTKPLNEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboKTKPLNEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboKTKPLNEndYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboKTKPLNEndYMDYY.Location = New System.Drawing.Point(656, 42)
		Me.NEAG57_cboKTKPLNEndYMDYY.Name = "NEAG57_cboKTKPLNEndYMDYY"
		Me.NEAG57_cboKTKPLNEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboKTKPLNEndYMDYY.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboKTKPLNEndYMDYY.TabIndex = 36
		'
		'NEAG57_cboKTKPLNEndYMDMM
		'
		Me.NEAG57_cboKTKPLNEndYMDMM.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboKTKPLNEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboKTKPLNEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboKTKPLNEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboKTKPLNEndYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboKTKPLNEndYMDMM.Location = New System.Drawing.Point(712, 42)
		Me.NEAG57_cboKTKPLNEndYMDMM.Name = "NEAG57_cboKTKPLNEndYMDMM"
		Me.NEAG57_cboKTKPLNEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboKTKPLNEndYMDMM.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboKTKPLNEndYMDMM.TabIndex = 37
		'
		'NEAG57_cboKTKPLNEndYMDDD
		'
		Me.NEAG57_cboKTKPLNEndYMDDD.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboKTKPLNEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboKTKPLNEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboKTKPLNEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboKTKPLNEndYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboKTKPLNEndYMDDD.Location = New System.Drawing.Point(768, 42)
		Me.NEAG57_cboKTKPLNEndYMDDD.Name = "NEAG57_cboKTKPLNEndYMDDD"
		Me.NEAG57_cboKTKPLNEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboKTKPLNEndYMDDD.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboKTKPLNEndYMDDD.TabIndex = 38
		'
		'NEAG57_cboKTKPLNStrYMDYY
		'
		Me.NEAG57_cboKTKPLNStrYMDYY.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboKTKPLNStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboKTKPLNStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboKTKPLNStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboKTKPLNStrYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboKTKPLNStrYMDYY.Location = New System.Drawing.Point(184, 42)
		Me.NEAG57_cboKTKPLNStrYMDYY.Name = "NEAG57_cboKTKPLNStrYMDYY"
		Me.NEAG57_cboKTKPLNStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboKTKPLNStrYMDYY.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboKTKPLNStrYMDYY.TabIndex = 32
		'
		'NEAG57_cboKTKPLNStrYMDMM
		'
		Me.NEAG57_cboKTKPLNStrYMDMM.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboKTKPLNStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboKTKPLNStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboKTKPLNStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboKTKPLNStrYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboKTKPLNStrYMDMM.Location = New System.Drawing.Point(240, 42)
		Me.NEAG57_cboKTKPLNStrYMDMM.Name = "NEAG57_cboKTKPLNStrYMDMM"
		Me.NEAG57_cboKTKPLNStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboKTKPLNStrYMDMM.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboKTKPLNStrYMDMM.TabIndex = 33
		'
		'NEAG57_cboKTKPLNStrYMDDD
		'
		Me.NEAG57_cboKTKPLNStrYMDDD.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboKTKPLNStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboKTKPLNStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboKTKPLNStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboKTKPLNStrYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboKTKPLNStrYMDDD.Location = New System.Drawing.Point(296, 42)
		Me.NEAG57_cboKTKPLNStrYMDDD.Name = "NEAG57_cboKTKPLNStrYMDDD"
		Me.NEAG57_cboKTKPLNStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboKTKPLNStrYMDDD.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboKTKPLNStrYMDDD.TabIndex = 34
		'
		'NEAG57_cboKTKPLNStrYMDGG
		'
		Me.NEAG57_cboKTKPLNStrYMDGG.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboKTKPLNStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboKTKPLNStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboKTKPLNStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboKTKPLNStrYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboKTKPLNStrYMDGG.Location = New System.Drawing.Point(121, 42)
		Me.NEAG57_cboKTKPLNStrYMDGG.Name = "NEAG57_cboKTKPLNStrYMDGG"
		Me.NEAG57_cboKTKPLNStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboKTKPLNStrYMDGG.Size = New System.Drawing.Size(63, 21)
		Me.NEAG57_cboKTKPLNStrYMDGG.TabIndex = 31
		'
		'NEAG57_cboKTKPLNEndYMDGG
		'
		Me.NEAG57_cboKTKPLNEndYMDGG.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboKTKPLNEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboKTKPLNEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboKTKPLNEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboKTKPLNEndYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboKTKPLNEndYMDGG.Location = New System.Drawing.Point(593, 42)
		Me.NEAG57_cboKTKPLNEndYMDGG.Name = "NEAG57_cboKTKPLNEndYMDGG"
		Me.NEAG57_cboKTKPLNEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboKTKPLNEndYMDGG.Size = New System.Drawing.Size(63, 21)
		Me.NEAG57_cboKTKPLNEndYMDGG.TabIndex = 35
		'
		'NEAG57_cboSaKuSeiKBN
		'
		Me.NEAG57_cboSaKuSeiKBN.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSaKuSeiKBN.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSaKuSeiKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSaKuSeiKBN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSaKuSeiKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSaKuSeiKBN.Location = New System.Drawing.Point(121, 18)
		Me.NEAG57_cboSaKuSeiKBN.Name = "NEAG57_cboSaKuSeiKBN"
		Me.NEAG57_cboSaKuSeiKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSaKuSeiKBN.Size = New System.Drawing.Size(349, 21)
		Me.NEAG57_cboSaKuSeiKBN.TabIndex = 29
		'
		'_Label10_4
		'
		Me._Label10_4.BackColor = System.Drawing.SystemColors.Control
		Me._Label10_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label10_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label10_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label10_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label10_4.Location = New System.Drawing.Point(804, 42)
		Me._Label10_4.Name = "_Label10_4"
		Me._Label10_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label10_4.Size = New System.Drawing.Size(20, 21)
		Me._Label10_4.TabIndex = 59
		Me._Label10_4.Text = "日"
		'
		'_Label11_4
		'
		Me._Label11_4.BackColor = System.Drawing.SystemColors.Control
		Me._Label11_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label11_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label11_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label11_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label11_4.Location = New System.Drawing.Point(748, 42)
		Me._Label11_4.Name = "_Label11_4"
		Me._Label11_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label11_4.Size = New System.Drawing.Size(20, 21)
		Me._Label11_4.TabIndex = 60
		Me._Label11_4.Text = "月"
		'
		'_Label12_4
		'
		Me._Label12_4.BackColor = System.Drawing.SystemColors.Control
		Me._Label12_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label12_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label12_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label12_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label12_4.Location = New System.Drawing.Point(692, 42)
		Me._Label12_4.Name = "_Label12_4"
		Me._Label12_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label12_4.Size = New System.Drawing.Size(20, 21)
		Me._Label12_4.TabIndex = 61
		Me._Label12_4.Text = "年"
		'
		'_Label10_1
		'
		Me._Label10_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label10_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label10_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label10_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label10_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label10_1.Location = New System.Drawing.Point(332, 42)
		Me._Label10_1.Name = "_Label10_1"
		Me._Label10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label10_1.Size = New System.Drawing.Size(20, 21)
		Me._Label10_1.TabIndex = 2
		Me._Label10_1.Text = "日"
		'
		'_Label11_1
		'
		Me._Label11_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label11_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label11_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label11_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label11_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label11_1.Location = New System.Drawing.Point(276, 42)
		Me._Label11_1.Name = "_Label11_1"
		Me._Label11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label11_1.Size = New System.Drawing.Size(20, 21)
		Me._Label11_1.TabIndex = 3
		Me._Label11_1.Text = "月"
		'
		'_Label12_1
		'
		Me._Label12_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label12_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label12_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label12_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label12_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label12_1.Location = New System.Drawing.Point(220, 42)
		Me._Label12_1.Name = "_Label12_1"
		Me._Label12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label12_1.Size = New System.Drawing.Size(20, 21)
		Me._Label12_1.TabIndex = 4
		Me._Label12_1.Text = "年"
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.SystemColors.Control
		Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(476, 42)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(117, 21)
		Me.Label33.TabIndex = 62
		Me.Label33.Text = "適用終了年月日"
		Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label29
		'
		Me.Label29.BackColor = System.Drawing.SystemColors.Control
		Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(476, 18)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(181, 21)
		Me.Label29.TabIndex = 63
		Me.Label29.Text = "居宅介護支援事業所番号"
		Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label28
		'
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(4, 42)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(117, 21)
		Me.Label28.TabIndex = 5
		Me.Label28.Text = "適用開始年月日"
		Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label27
		'
		Me.Label27.BackColor = System.Drawing.SystemColors.Control
		Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(4, 18)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(117, 21)
		Me.Label27.TabIndex = 33
		Me.Label27.Text = "計画作成区分"
		Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.NEAG57_cboSNSeiYMDYY)
		Me.Frame4.Controls.Add(Me.NEAG57_cboSNSeiYMDMM)
		Me.Frame4.Controls.Add(Me.NEAG57_cboSNSeiYMDDD)
		Me.Frame4.Controls.Add(Me.NEAG57_cboSNSeiYMDGG)
		Me.Frame4.Controls.Add(Me.NEAG57_cboHNSNSeiKBN)
		Me.Frame4.Controls.Add(Me._Label10_5)
		Me.Frame4.Controls.Add(Me._Label11_5)
		Me.Frame4.Controls.Add(Me._Label12_5)
		Me.Frame4.Controls.Add(Me.Label41)
		Me.Frame4.Controls.Add(Me.Label40)
		Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(8, 265)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(965, 51)
		Me.Frame4.TabIndex = 39
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "申請情報"
		'
		'NEAG57_cboSNSeiYMDYY
		'
		Me.NEAG57_cboSNSeiYMDYY.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSNSeiYMDYY.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSNSeiYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSNSeiYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSNSeiYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSNSeiYMDYY.Location = New System.Drawing.Point(624, 16)
		Me.NEAG57_cboSNSeiYMDYY.Name = "NEAG57_cboSNSeiYMDYY"
		Me.NEAG57_cboSNSeiYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSNSeiYMDYY.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboSNSeiYMDYY.TabIndex = 42
		'
		'NEAG57_cboSNSeiYMDMM
		'
		Me.NEAG57_cboSNSeiYMDMM.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSNSeiYMDMM.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSNSeiYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSNSeiYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSNSeiYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSNSeiYMDMM.Location = New System.Drawing.Point(680, 16)
		Me.NEAG57_cboSNSeiYMDMM.Name = "NEAG57_cboSNSeiYMDMM"
		Me.NEAG57_cboSNSeiYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSNSeiYMDMM.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboSNSeiYMDMM.TabIndex = 43
		'
		'NEAG57_cboSNSeiYMDDD
		'
		Me.NEAG57_cboSNSeiYMDDD.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSNSeiYMDDD.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSNSeiYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSNSeiYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSNSeiYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSNSeiYMDDD.Location = New System.Drawing.Point(736, 16)
		Me.NEAG57_cboSNSeiYMDDD.Name = "NEAG57_cboSNSeiYMDDD"
		Me.NEAG57_cboSNSeiYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSNSeiYMDDD.Size = New System.Drawing.Size(36, 21)
		Me.NEAG57_cboSNSeiYMDDD.TabIndex = 44
		'
		'NEAG57_cboSNSeiYMDGG
		'
		Me.NEAG57_cboSNSeiYMDGG.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSNSeiYMDGG.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSNSeiYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSNSeiYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSNSeiYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSNSeiYMDGG.Location = New System.Drawing.Point(561, 16)
		Me.NEAG57_cboSNSeiYMDGG.Name = "NEAG57_cboSNSeiYMDGG"
		Me.NEAG57_cboSNSeiYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSNSeiYMDGG.Size = New System.Drawing.Size(63, 21)
		Me.NEAG57_cboSNSeiYMDGG.TabIndex = 41
		'
		'NEAG57_cboHNSNSeiKBN
		'
		Me.NEAG57_cboHNSNSeiKBN.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboHNSNSeiKBN.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboHNSNSeiKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboHNSNSeiKBN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboHNSNSeiKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboHNSNSeiKBN.Location = New System.Drawing.Point(153, 16)
		Me.NEAG57_cboHNSNSeiKBN.Name = "NEAG57_cboHNSNSeiKBN"
		Me.NEAG57_cboHNSNSeiKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboHNSNSeiKBN.Size = New System.Drawing.Size(129, 21)
		Me.NEAG57_cboHNSNSeiKBN.TabIndex = 40
		'
		'_Label10_5
		'
		Me._Label10_5.BackColor = System.Drawing.SystemColors.Control
		Me._Label10_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label10_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label10_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label10_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label10_5.Location = New System.Drawing.Point(772, 16)
		Me._Label10_5.Name = "_Label10_5"
		Me._Label10_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label10_5.Size = New System.Drawing.Size(20, 21)
		Me._Label10_5.TabIndex = 55
		Me._Label10_5.Text = "日"
		'
		'_Label11_5
		'
		Me._Label11_5.BackColor = System.Drawing.SystemColors.Control
		Me._Label11_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label11_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label11_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label11_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label11_5.Location = New System.Drawing.Point(716, 16)
		Me._Label11_5.Name = "_Label11_5"
		Me._Label11_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label11_5.Size = New System.Drawing.Size(20, 21)
		Me._Label11_5.TabIndex = 56
		Me._Label11_5.Text = "月"
		'
		'_Label12_5
		'
		Me._Label12_5.BackColor = System.Drawing.SystemColors.Control
		Me._Label12_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label12_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label12_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label12_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label12_5.Location = New System.Drawing.Point(660, 16)
		Me._Label12_5.Name = "_Label12_5"
		Me._Label12_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label12_5.Size = New System.Drawing.Size(20, 21)
		Me._Label12_5.TabIndex = 57
		Me._Label12_5.Text = "年"
		'
		'Label41
		'
		Me.Label41.BackColor = System.Drawing.SystemColors.Control
		Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label41.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label41.Location = New System.Drawing.Point(4, 16)
		Me.Label41.Name = "Label41"
		Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label41.Size = New System.Drawing.Size(149, 21)
		Me.Label41.TabIndex = 1
		Me.Label41.Text = "変更申請中区分"
		Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label40
		'
		Me.Label40.BackColor = System.Drawing.SystemColors.Control
		Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label40.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label40.Location = New System.Drawing.Point(476, 16)
		Me.Label40.Name = "Label40"
		Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label40.Size = New System.Drawing.Size(85, 21)
		Me.Label40.TabIndex = 58
		Me.Label40.Text = "申請年月日"
		Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'NEAG57_cboSNSeiSBT
		'
		Me.NEAG57_cboSNSeiSBT.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboSNSeiSBT.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboSNSeiSBT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboSNSeiSBT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboSNSeiSBT.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboSNSeiSBT.Location = New System.Drawing.Point(569, 327)
		Me.NEAG57_cboSNSeiSBT.Name = "NEAG57_cboSNSeiSBT"
		Me.NEAG57_cboSNSeiSBT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboSNSeiSBT.Size = New System.Drawing.Size(110, 21)
		Me.NEAG57_cboSNSeiSBT.TabIndex = 46
		'
		'Label42
		'
		Me.Label42.BackColor = System.Drawing.SystemColors.Control
		Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label42.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label42.Location = New System.Drawing.Point(483, 327)
		Me.Label42.Name = "Label42"
		Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label42.Size = New System.Drawing.Size(86, 21)
		Me.Label42.TabIndex = 113
		Me.Label42.Text = "申請種別"
		Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'NEAG57_cboKoHiFTJGNum
		'
		Me.NEAG57_cboKoHiFTJGNum.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG57_cboKoHiFTJGNum.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG57_cboKoHiFTJGNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG57_cboKoHiFTJGNum.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG57_cboKoHiFTJGNum.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG57_cboKoHiFTJGNum.Location = New System.Drawing.Point(193, 327)
		Me.NEAG57_cboKoHiFTJGNum.Name = "NEAG57_cboKoHiFTJGNum"
		Me.NEAG57_cboKoHiFTJGNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG57_cboKoHiFTJGNum.Size = New System.Drawing.Size(129, 21)
		Me.NEAG57_cboKoHiFTJGNum.TabIndex = 45
		'
		'Label7
		'
		Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.Label7.Location = New System.Drawing.Point(12, 327)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(180, 21)
		Me.Label7.TabIndex = 113
		Me.Label7.Text = "公費負担上限額減額"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Tab31
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.NEAG57_cboSNSeiSBT)
		Me.Controls.Add(Me.NEAG57_cboKoHiFTJGNum)
		Me.Controls.Add(Me.Label42)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.NEAG57_cboSex)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.NEAG57_cboBirthdayYY)
		Me.Controls.Add(Me.NEAG57_cboBirthdayMM)
		Me.Controls.Add(Me.NEAG57_cboBirthdayDD)
		Me.Controls.Add(Me.NEAG57_cboBirthdayGG)
		Me.Controls.Add(Me._Label10_7)
		Me.Controls.Add(Me._Label11_7)
		Me.Controls.Add(Me._Label12_7)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.NEAG57_cboIDoJiYu)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.NEAG57_txtHiHKNKaNa)
		Me.Controls.Add(Me.Label1)
		Me.Name = "Tab31"
		Me.Size = New System.Drawing.Size(990, 371)
		Me.Frame1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents NEAG57_txtHiHKNKaNa As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NEAG57_cboIDoJiYu As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NEAG57_cboBirthdayYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboBirthdayMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboBirthdayDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboBirthdayGG As System.Windows.Forms.ComboBox
    Friend WithEvents _Label10_7 As System.Windows.Forms.Label
    Friend WithEvents _Label11_7 As System.Windows.Forms.Label
    Friend WithEvents _Label12_7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NEAG57_cboSex As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG57_cboSKAKLosYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboSKAKLosYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboSKAKLosYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboSKAKGetYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboSKAKGetYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboSKAKGetYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboSKAKGetYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboSKAKLosYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents _Label10_2 As System.Windows.Forms.Label
    Friend WithEvents _Label11_2 As System.Windows.Forms.Label
    Friend WithEvents _Label12_2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents _Label12_0 As System.Windows.Forms.Label
    Friend WithEvents _Label11_0 As System.Windows.Forms.Label
    Friend WithEvents _Label10_0 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG57_cboMYoKaiGKBN As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboNyuKoStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboNyuKoStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboNyuKoStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboNyuKoStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboNyuKoEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboNyuKoEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboNyuKoEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboNyuKoEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboYoKaiGKBN As System.Windows.Forms.ComboBox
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
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG57_txtSienJGYSyoNo As System.Windows.Forms.TextBox
    Friend WithEvents NEAG57_cboKTKPLNEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboKTKPLNEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboKTKPLNEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboKTKPLNStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboKTKPLNStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboKTKPLNStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboKTKPLNStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboKTKPLNEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboSaKuSeiKBN As System.Windows.Forms.ComboBox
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
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG57_cboSNSeiYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboSNSeiYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboSNSeiYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboSNSeiYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboHNSNSeiKBN As System.Windows.Forms.ComboBox
    Friend WithEvents _Label10_5 As System.Windows.Forms.Label
    Friend WithEvents _Label11_5 As System.Windows.Forms.Label
    Friend WithEvents _Label12_5 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents NEAG57_cboKoHiFTJGNum As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NEAG57_cboSNSeiSBT As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
#End Region
End Class
