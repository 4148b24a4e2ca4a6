<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tab21
	Inherits System.Windows.Forms.UserControl
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'UserControl1 はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.NEAG56_cboKTKPLNEndYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG56_txtHiHKNKaNa = New System.Windows.Forms.TextBox
        Me.NEAG56_cboMYoKaiGKBN = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboKTKPLNStrYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboNyuKoStrYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboKTKPLNStrYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboKTKPLNStrYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboKTKPLNStrYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboSaKuSeiKBN = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboKTKPLNEndYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboNyuKoStrYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboNyuKoStrYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG56_txtSienJGYSyoNo = New System.Windows.Forms.TextBox
        Me.NEAG56_cboNyuKoStrYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboKTKPLNEndYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboKTKPLNEndYMDMM = New System.Windows.Forms.ComboBox
        Me._Label10_4 = New System.Windows.Forms.Label
        Me.NEAG56_cboNyuKoEndYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboNyuKoEndYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboNyuKoEndYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboNyuKoEndYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboYoKaiGKBN = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me._Label11_4 = New System.Windows.Forms.Label
        Me._Label12_4 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.NEAG56_cboSNSeiYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboSNSeiYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboSNSeiYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboSNSeiYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboHNSNSeiKBN = New System.Windows.Forms.ComboBox
        Me._Label10_5 = New System.Windows.Forms.Label
        Me._Label11_5 = New System.Windows.Forms.Label
        Me._Label12_5 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me._Label10_1 = New System.Windows.Forms.Label
        Me._Label11_1 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me._Label12_1 = New System.Windows.Forms.Label
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.NEAG56_cboSKAKLosYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboSKAKLosYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboSKAKLosYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboSKAKGetYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboSKAKGetYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboSKAKGetYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboSKAKGetYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboSKAKLosYMDGG = New System.Windows.Forms.ComboBox
        Me._Label10_2 = New System.Windows.Forms.Label
        Me._Label11_2 = New System.Windows.Forms.Label
        Me._Label12_2 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me._Label12_0 = New System.Windows.Forms.Label
        Me._Label11_0 = New System.Windows.Forms.Label
        Me._Label10_0 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me._Label10_3 = New System.Windows.Forms.Label
        Me.NEAG56_cboSex = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.NEAG56_cboBirthdayYY = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboBirthdayMM = New System.Windows.Forms.ComboBox
        Me.NEAG56_cboBirthdayDD = New System.Windows.Forms.ComboBox
        Me._Label10_7 = New System.Windows.Forms.Label
        Me.NEAG56_cboBirthdayGG = New System.Windows.Forms.ComboBox
        Me._Label11_7 = New System.Windows.Forms.Label
        Me._Label12_7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.NEAG56_cboIDoJiYu = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me._Label12_9 = New System.Windows.Forms.Label
        Me._Label11_9 = New System.Windows.Forms.Label
        Me._Label10_9 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me._Label11_3 = New System.Windows.Forms.Label
        Me._Label12_3 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.NEAG56_cboKoHiFTJGNum = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.NEAG56_cboSNSeiSBT = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.NEAG56_cboIdouKBN = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'NEAG56_cboKTKPLNEndYMDDD
        '
        Me.NEAG56_cboKTKPLNEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboKTKPLNEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboKTKPLNEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboKTKPLNEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboKTKPLNEndYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboKTKPLNEndYMDDD.Location = New System.Drawing.Point(768, 43)
        Me.NEAG56_cboKTKPLNEndYMDDD.Name = "NEAG56_cboKTKPLNEndYMDDD"
        Me.NEAG56_cboKTKPLNEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboKTKPLNEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboKTKPLNEndYMDDD.TabIndex = 46
        '
        'NEAG56_txtHiHKNKaNa
        '
        Me.NEAG56_txtHiHKNKaNa.AcceptsReturn = True
        Me.NEAG56_txtHiHKNKaNa.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_txtHiHKNKaNa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG56_txtHiHKNKaNa.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_txtHiHKNKaNa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_txtHiHKNKaNa.HideSelection = False
        Me.NEAG56_txtHiHKNKaNa.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.NEAG56_txtHiHKNKaNa.Location = New System.Drawing.Point(146, 29)
        Me.NEAG56_txtHiHKNKaNa.MaxLength = 25
        Me.NEAG56_txtHiHKNKaNa.Name = "NEAG56_txtHiHKNKaNa"
        Me.NEAG56_txtHiHKNKaNa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_txtHiHKNKaNa.Size = New System.Drawing.Size(233, 20)
        Me.NEAG56_txtHiHKNKaNa.TabIndex = 10
        '
        'NEAG56_cboMYoKaiGKBN
        '
        Me.NEAG56_cboMYoKaiGKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboMYoKaiGKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboMYoKaiGKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboMYoKaiGKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboMYoKaiGKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboMYoKaiGKBN.Location = New System.Drawing.Point(121, 18)
        Me.NEAG56_cboMYoKaiGKBN.Name = "NEAG56_cboMYoKaiGKBN"
        Me.NEAG56_cboMYoKaiGKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboMYoKaiGKBN.Size = New System.Drawing.Size(233, 21)
        Me.NEAG56_cboMYoKaiGKBN.TabIndex = 26
        '
        'NEAG56_cboKTKPLNStrYMDYY
        '
        Me.NEAG56_cboKTKPLNStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboKTKPLNStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboKTKPLNStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboKTKPLNStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboKTKPLNStrYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboKTKPLNStrYMDYY.Location = New System.Drawing.Point(184, 43)
        Me.NEAG56_cboKTKPLNStrYMDYY.Name = "NEAG56_cboKTKPLNStrYMDYY"
        Me.NEAG56_cboKTKPLNStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboKTKPLNStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboKTKPLNStrYMDYY.TabIndex = 40
        '
        'NEAG56_cboNyuKoStrYMDGG
        '
        Me.NEAG56_cboNyuKoStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboNyuKoStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboNyuKoStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboNyuKoStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboNyuKoStrYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboNyuKoStrYMDGG.Location = New System.Drawing.Point(121, 42)
        Me.NEAG56_cboNyuKoStrYMDGG.Name = "NEAG56_cboNyuKoStrYMDGG"
        Me.NEAG56_cboNyuKoStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboNyuKoStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG56_cboNyuKoStrYMDGG.TabIndex = 28
        '
        'NEAG56_cboKTKPLNStrYMDMM
        '
        Me.NEAG56_cboKTKPLNStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboKTKPLNStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboKTKPLNStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboKTKPLNStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboKTKPLNStrYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboKTKPLNStrYMDMM.Location = New System.Drawing.Point(240, 43)
        Me.NEAG56_cboKTKPLNStrYMDMM.Name = "NEAG56_cboKTKPLNStrYMDMM"
        Me.NEAG56_cboKTKPLNStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboKTKPLNStrYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboKTKPLNStrYMDMM.TabIndex = 41
        '
        'NEAG56_cboKTKPLNStrYMDDD
        '
        Me.NEAG56_cboKTKPLNStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboKTKPLNStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboKTKPLNStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboKTKPLNStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboKTKPLNStrYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboKTKPLNStrYMDDD.Location = New System.Drawing.Point(296, 43)
        Me.NEAG56_cboKTKPLNStrYMDDD.Name = "NEAG56_cboKTKPLNStrYMDDD"
        Me.NEAG56_cboKTKPLNStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboKTKPLNStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboKTKPLNStrYMDDD.TabIndex = 42
        '
        'NEAG56_cboKTKPLNStrYMDGG
        '
        Me.NEAG56_cboKTKPLNStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboKTKPLNStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboKTKPLNStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboKTKPLNStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboKTKPLNStrYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboKTKPLNStrYMDGG.Location = New System.Drawing.Point(121, 43)
        Me.NEAG56_cboKTKPLNStrYMDGG.Name = "NEAG56_cboKTKPLNStrYMDGG"
        Me.NEAG56_cboKTKPLNStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboKTKPLNStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG56_cboKTKPLNStrYMDGG.TabIndex = 39
        '
        'NEAG56_cboSaKuSeiKBN
        '
        Me.NEAG56_cboSaKuSeiKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSaKuSeiKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSaKuSeiKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSaKuSeiKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSaKuSeiKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSaKuSeiKBN.Location = New System.Drawing.Point(121, 20)
        Me.NEAG56_cboSaKuSeiKBN.Name = "NEAG56_cboSaKuSeiKBN"
        Me.NEAG56_cboSaKuSeiKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSaKuSeiKBN.Size = New System.Drawing.Size(349, 21)
        Me.NEAG56_cboSaKuSeiKBN.TabIndex = 37
        '
        'NEAG56_cboKTKPLNEndYMDGG
        '
        Me.NEAG56_cboKTKPLNEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboKTKPLNEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboKTKPLNEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboKTKPLNEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboKTKPLNEndYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboKTKPLNEndYMDGG.Location = New System.Drawing.Point(593, 43)
        Me.NEAG56_cboKTKPLNEndYMDGG.Name = "NEAG56_cboKTKPLNEndYMDGG"
        Me.NEAG56_cboKTKPLNEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboKTKPLNEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG56_cboKTKPLNEndYMDGG.TabIndex = 43
        '
        'NEAG56_cboNyuKoStrYMDDD
        '
        Me.NEAG56_cboNyuKoStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboNyuKoStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboNyuKoStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboNyuKoStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboNyuKoStrYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboNyuKoStrYMDDD.Location = New System.Drawing.Point(296, 42)
        Me.NEAG56_cboNyuKoStrYMDDD.Name = "NEAG56_cboNyuKoStrYMDDD"
        Me.NEAG56_cboNyuKoStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboNyuKoStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboNyuKoStrYMDDD.TabIndex = 31
        '
        'NEAG56_cboNyuKoStrYMDMM
        '
        Me.NEAG56_cboNyuKoStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboNyuKoStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboNyuKoStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboNyuKoStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboNyuKoStrYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboNyuKoStrYMDMM.Location = New System.Drawing.Point(240, 42)
        Me.NEAG56_cboNyuKoStrYMDMM.Name = "NEAG56_cboNyuKoStrYMDMM"
        Me.NEAG56_cboNyuKoStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboNyuKoStrYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboNyuKoStrYMDMM.TabIndex = 30
        '
        'NEAG56_txtSienJGYSyoNo
        '
        Me.NEAG56_txtSienJGYSyoNo.AcceptsReturn = True
        Me.NEAG56_txtSienJGYSyoNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_txtSienJGYSyoNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG56_txtSienJGYSyoNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_txtSienJGYSyoNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_txtSienJGYSyoNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_txtSienJGYSyoNo.Location = New System.Drawing.Point(657, 20)
        Me.NEAG56_txtSienJGYSyoNo.MaxLength = 10
        Me.NEAG56_txtSienJGYSyoNo.Name = "NEAG56_txtSienJGYSyoNo"
        Me.NEAG56_txtSienJGYSyoNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_txtSienJGYSyoNo.Size = New System.Drawing.Size(160, 20)
        Me.NEAG56_txtSienJGYSyoNo.TabIndex = 38
        '
        'NEAG56_cboNyuKoStrYMDYY
        '
        Me.NEAG56_cboNyuKoStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboNyuKoStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboNyuKoStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboNyuKoStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboNyuKoStrYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboNyuKoStrYMDYY.Location = New System.Drawing.Point(184, 42)
        Me.NEAG56_cboNyuKoStrYMDYY.Name = "NEAG56_cboNyuKoStrYMDYY"
        Me.NEAG56_cboNyuKoStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboNyuKoStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboNyuKoStrYMDYY.TabIndex = 29
        '
        'NEAG56_cboKTKPLNEndYMDYY
        '
        Me.NEAG56_cboKTKPLNEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboKTKPLNEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboKTKPLNEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboKTKPLNEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboKTKPLNEndYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboKTKPLNEndYMDYY.Location = New System.Drawing.Point(656, 43)
        Me.NEAG56_cboKTKPLNEndYMDYY.Name = "NEAG56_cboKTKPLNEndYMDYY"
        Me.NEAG56_cboKTKPLNEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboKTKPLNEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboKTKPLNEndYMDYY.TabIndex = 44
        '
        'NEAG56_cboKTKPLNEndYMDMM
        '
        Me.NEAG56_cboKTKPLNEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboKTKPLNEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboKTKPLNEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboKTKPLNEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboKTKPLNEndYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboKTKPLNEndYMDMM.Location = New System.Drawing.Point(712, 43)
        Me.NEAG56_cboKTKPLNEndYMDMM.Name = "NEAG56_cboKTKPLNEndYMDMM"
        Me.NEAG56_cboKTKPLNEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboKTKPLNEndYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboKTKPLNEndYMDMM.TabIndex = 45
        '
        '_Label10_4
        '
        Me._Label10_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_4.Location = New System.Drawing.Point(804, 43)
        Me._Label10_4.Name = "_Label10_4"
        Me._Label10_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_4.Size = New System.Drawing.Size(20, 21)
        Me._Label10_4.TabIndex = 59
        Me._Label10_4.Text = "日"
        '
        'NEAG56_cboNyuKoEndYMDYY
        '
        Me.NEAG56_cboNyuKoEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboNyuKoEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboNyuKoEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboNyuKoEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboNyuKoEndYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboNyuKoEndYMDYY.Location = New System.Drawing.Point(624, 42)
        Me.NEAG56_cboNyuKoEndYMDYY.Name = "NEAG56_cboNyuKoEndYMDYY"
        Me.NEAG56_cboNyuKoEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboNyuKoEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboNyuKoEndYMDYY.TabIndex = 33
        '
        'NEAG56_cboNyuKoEndYMDMM
        '
        Me.NEAG56_cboNyuKoEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboNyuKoEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboNyuKoEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboNyuKoEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboNyuKoEndYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboNyuKoEndYMDMM.Location = New System.Drawing.Point(680, 42)
        Me.NEAG56_cboNyuKoEndYMDMM.Name = "NEAG56_cboNyuKoEndYMDMM"
        Me.NEAG56_cboNyuKoEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboNyuKoEndYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboNyuKoEndYMDMM.TabIndex = 34
        '
        'NEAG56_cboNyuKoEndYMDDD
        '
        Me.NEAG56_cboNyuKoEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboNyuKoEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboNyuKoEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboNyuKoEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboNyuKoEndYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboNyuKoEndYMDDD.Location = New System.Drawing.Point(736, 42)
        Me.NEAG56_cboNyuKoEndYMDDD.Name = "NEAG56_cboNyuKoEndYMDDD"
        Me.NEAG56_cboNyuKoEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboNyuKoEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboNyuKoEndYMDDD.TabIndex = 35
        '
        'NEAG56_cboNyuKoEndYMDGG
        '
        Me.NEAG56_cboNyuKoEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboNyuKoEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboNyuKoEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboNyuKoEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboNyuKoEndYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboNyuKoEndYMDGG.Location = New System.Drawing.Point(561, 42)
        Me.NEAG56_cboNyuKoEndYMDGG.Name = "NEAG56_cboNyuKoEndYMDGG"
        Me.NEAG56_cboNyuKoEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboNyuKoEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG56_cboNyuKoEndYMDGG.TabIndex = 32
        '
        'NEAG56_cboYoKaiGKBN
        '
        Me.NEAG56_cboYoKaiGKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboYoKaiGKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboYoKaiGKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboYoKaiGKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboYoKaiGKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboYoKaiGKBN.Location = New System.Drawing.Point(561, 18)
        Me.NEAG56_cboYoKaiGKBN.Name = "NEAG56_cboYoKaiGKBN"
        Me.NEAG56_cboYoKaiGKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboYoKaiGKBN.Size = New System.Drawing.Size(233, 21)
        Me.NEAG56_cboYoKaiGKBN.TabIndex = 27
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(4, 42)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(117, 21)
        Me.Label24.TabIndex = 45
        Me.Label24.Text = "開始年月日"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label11_4
        '
        Me._Label11_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_4.Location = New System.Drawing.Point(748, 43)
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
        Me._Label12_4.Location = New System.Drawing.Point(692, 43)
        Me._Label12_4.Name = "_Label12_4"
        Me._Label12_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_4.Size = New System.Drawing.Size(20, 21)
        Me._Label12_4.TabIndex = 61
        Me._Label12_4.Text = "年"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG56_cboSNSeiYMDYY)
        Me.Frame4.Controls.Add(Me.NEAG56_cboSNSeiYMDMM)
        Me.Frame4.Controls.Add(Me.NEAG56_cboSNSeiYMDDD)
        Me.Frame4.Controls.Add(Me.NEAG56_cboSNSeiYMDGG)
        Me.Frame4.Controls.Add(Me.NEAG56_cboHNSNSeiKBN)
        Me.Frame4.Controls.Add(Me._Label10_5)
        Me.Frame4.Controls.Add(Me._Label11_5)
        Me.Frame4.Controls.Add(Me._Label12_5)
        Me.Frame4.Controls.Add(Me.Label41)
        Me.Frame4.Controls.Add(Me.Label40)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(9, 268)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(965, 56)
        Me.Frame4.TabIndex = 47
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "申請情報"
        '
        'NEAG56_cboSNSeiYMDYY
        '
        Me.NEAG56_cboSNSeiYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSNSeiYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSNSeiYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSNSeiYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSNSeiYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSNSeiYMDYY.Location = New System.Drawing.Point(624, 22)
        Me.NEAG56_cboSNSeiYMDYY.Name = "NEAG56_cboSNSeiYMDYY"
        Me.NEAG56_cboSNSeiYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSNSeiYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboSNSeiYMDYY.TabIndex = 50
        '
        'NEAG56_cboSNSeiYMDMM
        '
        Me.NEAG56_cboSNSeiYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSNSeiYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSNSeiYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSNSeiYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSNSeiYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSNSeiYMDMM.Location = New System.Drawing.Point(680, 22)
        Me.NEAG56_cboSNSeiYMDMM.Name = "NEAG56_cboSNSeiYMDMM"
        Me.NEAG56_cboSNSeiYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSNSeiYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboSNSeiYMDMM.TabIndex = 51
        '
        'NEAG56_cboSNSeiYMDDD
        '
        Me.NEAG56_cboSNSeiYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSNSeiYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSNSeiYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSNSeiYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSNSeiYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSNSeiYMDDD.Location = New System.Drawing.Point(736, 22)
        Me.NEAG56_cboSNSeiYMDDD.Name = "NEAG56_cboSNSeiYMDDD"
        Me.NEAG56_cboSNSeiYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSNSeiYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboSNSeiYMDDD.TabIndex = 52
        '
        'NEAG56_cboSNSeiYMDGG
        '
        Me.NEAG56_cboSNSeiYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSNSeiYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSNSeiYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSNSeiYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSNSeiYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSNSeiYMDGG.Location = New System.Drawing.Point(561, 22)
        Me.NEAG56_cboSNSeiYMDGG.Name = "NEAG56_cboSNSeiYMDGG"
        Me.NEAG56_cboSNSeiYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSNSeiYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG56_cboSNSeiYMDGG.TabIndex = 49
        '
        'NEAG56_cboHNSNSeiKBN
        '
        Me.NEAG56_cboHNSNSeiKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboHNSNSeiKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboHNSNSeiKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboHNSNSeiKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboHNSNSeiKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboHNSNSeiKBN.Location = New System.Drawing.Point(153, 22)
        Me.NEAG56_cboHNSNSeiKBN.Name = "NEAG56_cboHNSNSeiKBN"
        Me.NEAG56_cboHNSNSeiKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboHNSNSeiKBN.Size = New System.Drawing.Size(129, 21)
        Me.NEAG56_cboHNSNSeiKBN.TabIndex = 48
        '
        '_Label10_5
        '
        Me._Label10_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_5.Location = New System.Drawing.Point(772, 22)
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
        Me._Label11_5.Location = New System.Drawing.Point(716, 22)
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
        Me._Label12_5.Location = New System.Drawing.Point(660, 22)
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
        Me.Label41.Location = New System.Drawing.Point(4, 22)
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
        Me.Label40.Location = New System.Drawing.Point(476, 22)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(85, 21)
        Me.Label40.TabIndex = 58
        Me.Label40.Text = "申請年月日"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(4, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(117, 21)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "計画作成区分"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(4, 43)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(117, 21)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "適用開始年月日"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label10_1
        '
        Me._Label10_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_1.Location = New System.Drawing.Point(332, 43)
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
        Me._Label11_1.Location = New System.Drawing.Point(276, 43)
        Me._Label11_1.Name = "_Label11_1"
        Me._Label11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_1.Size = New System.Drawing.Size(20, 21)
        Me._Label11_1.TabIndex = 3
        Me._Label11_1.Text = "月"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(476, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(181, 21)
        Me.Label29.TabIndex = 63
        Me.Label29.Text = "居宅介護支援事業所番号"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(476, 43)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(117, 21)
        Me.Label33.TabIndex = 62
        Me.Label33.Text = "適用終了年月日"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label12_1
        '
        Me._Label12_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_1.Location = New System.Drawing.Point(220, 43)
        Me._Label12_1.Name = "_Label12_1"
        Me._Label12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_1.Size = New System.Drawing.Size(20, 21)
        Me._Label12_1.TabIndex = 4
        Me._Label12_1.Text = "年"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.NEAG56_txtSienJGYSyoNo)
        Me.Frame3.Controls.Add(Me.NEAG56_cboKTKPLNEndYMDYY)
        Me.Frame3.Controls.Add(Me.NEAG56_cboKTKPLNEndYMDMM)
        Me.Frame3.Controls.Add(Me.NEAG56_cboKTKPLNEndYMDDD)
        Me.Frame3.Controls.Add(Me.NEAG56_cboKTKPLNStrYMDYY)
        Me.Frame3.Controls.Add(Me.NEAG56_cboKTKPLNStrYMDMM)
        Me.Frame3.Controls.Add(Me.NEAG56_cboKTKPLNStrYMDDD)
        Me.Frame3.Controls.Add(Me.NEAG56_cboKTKPLNStrYMDGG)
        Me.Frame3.Controls.Add(Me.NEAG56_cboKTKPLNEndYMDGG)
        Me.Frame3.Controls.Add(Me.NEAG56_cboSaKuSeiKBN)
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
        Me.Frame3.Location = New System.Drawing.Point(9, 187)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(965, 74)
        Me.Frame3.TabIndex = 36
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "居宅サービス計画"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG56_cboSKAKLosYMDYY)
        Me.Frame1.Controls.Add(Me.NEAG56_cboSKAKLosYMDMM)
        Me.Frame1.Controls.Add(Me.NEAG56_cboSKAKLosYMDDD)
        Me.Frame1.Controls.Add(Me.NEAG56_cboSKAKGetYMDDD)
        Me.Frame1.Controls.Add(Me.NEAG56_cboSKAKGetYMDMM)
        Me.Frame1.Controls.Add(Me.NEAG56_cboSKAKGetYMDYY)
        Me.Frame1.Controls.Add(Me.NEAG56_cboSKAKGetYMDGG)
        Me.Frame1.Controls.Add(Me.NEAG56_cboSKAKLosYMDGG)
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
        Me.Frame1.Location = New System.Drawing.Point(9, 55)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(965, 46)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "資格"
        '
        'NEAG56_cboSKAKLosYMDYY
        '
        Me.NEAG56_cboSKAKLosYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSKAKLosYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSKAKLosYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSKAKLosYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSKAKLosYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSKAKLosYMDYY.Location = New System.Drawing.Point(624, 17)
        Me.NEAG56_cboSKAKLosYMDYY.Name = "NEAG56_cboSKAKLosYMDYY"
        Me.NEAG56_cboSKAKLosYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSKAKLosYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboSKAKLosYMDYY.TabIndex = 22
        '
        'NEAG56_cboSKAKLosYMDMM
        '
        Me.NEAG56_cboSKAKLosYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSKAKLosYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSKAKLosYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSKAKLosYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSKAKLosYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSKAKLosYMDMM.Location = New System.Drawing.Point(680, 17)
        Me.NEAG56_cboSKAKLosYMDMM.Name = "NEAG56_cboSKAKLosYMDMM"
        Me.NEAG56_cboSKAKLosYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSKAKLosYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboSKAKLosYMDMM.TabIndex = 23
        '
        'NEAG56_cboSKAKLosYMDDD
        '
        Me.NEAG56_cboSKAKLosYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSKAKLosYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSKAKLosYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSKAKLosYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSKAKLosYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSKAKLosYMDDD.Location = New System.Drawing.Point(736, 17)
        Me.NEAG56_cboSKAKLosYMDDD.Name = "NEAG56_cboSKAKLosYMDDD"
        Me.NEAG56_cboSKAKLosYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSKAKLosYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboSKAKLosYMDDD.TabIndex = 24
        '
        'NEAG56_cboSKAKGetYMDDD
        '
        Me.NEAG56_cboSKAKGetYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSKAKGetYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSKAKGetYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSKAKGetYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSKAKGetYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSKAKGetYMDDD.Location = New System.Drawing.Point(296, 17)
        Me.NEAG56_cboSKAKGetYMDDD.Name = "NEAG56_cboSKAKGetYMDDD"
        Me.NEAG56_cboSKAKGetYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSKAKGetYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboSKAKGetYMDDD.TabIndex = 20
        '
        'NEAG56_cboSKAKGetYMDMM
        '
        Me.NEAG56_cboSKAKGetYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSKAKGetYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSKAKGetYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSKAKGetYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSKAKGetYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSKAKGetYMDMM.Location = New System.Drawing.Point(240, 17)
        Me.NEAG56_cboSKAKGetYMDMM.Name = "NEAG56_cboSKAKGetYMDMM"
        Me.NEAG56_cboSKAKGetYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSKAKGetYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboSKAKGetYMDMM.TabIndex = 19
        '
        'NEAG56_cboSKAKGetYMDYY
        '
        Me.NEAG56_cboSKAKGetYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSKAKGetYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSKAKGetYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSKAKGetYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSKAKGetYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSKAKGetYMDYY.Location = New System.Drawing.Point(184, 17)
        Me.NEAG56_cboSKAKGetYMDYY.Name = "NEAG56_cboSKAKGetYMDYY"
        Me.NEAG56_cboSKAKGetYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSKAKGetYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboSKAKGetYMDYY.TabIndex = 18
        '
        'NEAG56_cboSKAKGetYMDGG
        '
        Me.NEAG56_cboSKAKGetYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSKAKGetYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSKAKGetYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSKAKGetYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSKAKGetYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSKAKGetYMDGG.Location = New System.Drawing.Point(121, 17)
        Me.NEAG56_cboSKAKGetYMDGG.Name = "NEAG56_cboSKAKGetYMDGG"
        Me.NEAG56_cboSKAKGetYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSKAKGetYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG56_cboSKAKGetYMDGG.TabIndex = 17
        '
        'NEAG56_cboSKAKLosYMDGG
        '
        Me.NEAG56_cboSKAKLosYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSKAKLosYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSKAKLosYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSKAKLosYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSKAKLosYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSKAKLosYMDGG.Location = New System.Drawing.Point(561, 17)
        Me.NEAG56_cboSKAKLosYMDGG.Name = "NEAG56_cboSKAKLosYMDGG"
        Me.NEAG56_cboSKAKLosYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSKAKLosYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG56_cboSKAKLosYMDGG.TabIndex = 21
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
        '_Label10_3
        '
        Me._Label10_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_3.Location = New System.Drawing.Point(772, 42)
        Me._Label10_3.Name = "_Label10_3"
        Me._Label10_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_3.Size = New System.Drawing.Size(20, 21)
        Me._Label10_3.TabIndex = 64
        Me._Label10_3.Text = "日"
        '
        'NEAG56_cboSex
        '
        Me.NEAG56_cboSex.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSex.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSex.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSex.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSex.Location = New System.Drawing.Point(908, 30)
        Me.NEAG56_cboSex.Name = "NEAG56_cboSex"
        Me.NEAG56_cboSex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSex.Size = New System.Drawing.Size(53, 21)
        Me.NEAG56_cboSex.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(847, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(61, 21)
        Me.Label6.TabIndex = 128
        Me.Label6.Text = "性別"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG56_cboBirthdayYY
        '
        Me.NEAG56_cboBirthdayYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboBirthdayYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboBirthdayYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboBirthdayYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboBirthdayYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboBirthdayYY.Location = New System.Drawing.Point(633, 30)
        Me.NEAG56_cboBirthdayYY.Name = "NEAG56_cboBirthdayYY"
        Me.NEAG56_cboBirthdayYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboBirthdayYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboBirthdayYY.TabIndex = 12
        '
        'NEAG56_cboBirthdayMM
        '
        Me.NEAG56_cboBirthdayMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboBirthdayMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboBirthdayMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboBirthdayMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboBirthdayMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboBirthdayMM.Location = New System.Drawing.Point(689, 30)
        Me.NEAG56_cboBirthdayMM.Name = "NEAG56_cboBirthdayMM"
        Me.NEAG56_cboBirthdayMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboBirthdayMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboBirthdayMM.TabIndex = 13
        '
        'NEAG56_cboBirthdayDD
        '
        Me.NEAG56_cboBirthdayDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboBirthdayDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboBirthdayDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboBirthdayDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboBirthdayDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboBirthdayDD.Location = New System.Drawing.Point(745, 30)
        Me.NEAG56_cboBirthdayDD.Name = "NEAG56_cboBirthdayDD"
        Me.NEAG56_cboBirthdayDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboBirthdayDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG56_cboBirthdayDD.TabIndex = 14
        '
        '_Label10_7
        '
        Me._Label10_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_7.Location = New System.Drawing.Point(781, 30)
        Me._Label10_7.Name = "_Label10_7"
        Me._Label10_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_7.Size = New System.Drawing.Size(20, 21)
        Me._Label10_7.TabIndex = 123
        Me._Label10_7.Text = "日"
        '
        'NEAG56_cboBirthdayGG
        '
        Me.NEAG56_cboBirthdayGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboBirthdayGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboBirthdayGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboBirthdayGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboBirthdayGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboBirthdayGG.Location = New System.Drawing.Point(570, 30)
        Me.NEAG56_cboBirthdayGG.Name = "NEAG56_cboBirthdayGG"
        Me.NEAG56_cboBirthdayGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboBirthdayGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG56_cboBirthdayGG.TabIndex = 11
        '
        '_Label11_7
        '
        Me._Label11_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_7.Location = New System.Drawing.Point(725, 30)
        Me._Label11_7.Name = "_Label11_7"
        Me._Label11_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_7.Size = New System.Drawing.Size(20, 21)
        Me._Label11_7.TabIndex = 124
        Me._Label11_7.Text = "月"
        '
        '_Label12_7
        '
        Me._Label12_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_7.Location = New System.Drawing.Point(669, 30)
        Me._Label12_7.Name = "_Label12_7"
        Me._Label12_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_7.Size = New System.Drawing.Size(20, 21)
        Me._Label12_7.TabIndex = 125
        Me._Label12_7.Text = "年"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(485, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(85, 21)
        Me.Label4.TabIndex = 126
        Me.Label4.Text = "生年月日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG56_cboIDoJiYu
        '
        Me.NEAG56_cboIDoJiYu.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboIDoJiYu.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboIDoJiYu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboIDoJiYu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboIDoJiYu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboIDoJiYu.Location = New System.Drawing.Point(570, 7)
        Me.NEAG56_cboIDoJiYu.Name = "NEAG56_cboIDoJiYu"
        Me.NEAG56_cboIDoJiYu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboIDoJiYu.Size = New System.Drawing.Size(253, 21)
        Me.NEAG56_cboIDoJiYu.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(485, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(85, 21)
        Me.Label3.TabIndex = 118
        Me.Label3.Text = "異動事由"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(133, 21)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "被保険者氏名ｶﾅ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(4, 18)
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
        Me._Label12_9.Location = New System.Drawing.Point(220, 42)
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
        Me._Label11_9.Location = New System.Drawing.Point(276, 42)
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
        Me._Label10_9.Location = New System.Drawing.Point(332, 42)
        Me._Label10_9.Name = "_Label10_9"
        Me._Label10_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_9.Size = New System.Drawing.Size(20, 21)
        Me._Label10_9.TabIndex = 35
        Me._Label10_9.Text = "日"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.NEAG56_cboMYoKaiGKBN)
        Me.Frame2.Controls.Add(Me.NEAG56_cboNyuKoStrYMDGG)
        Me.Frame2.Controls.Add(Me.NEAG56_cboNyuKoStrYMDDD)
        Me.Frame2.Controls.Add(Me.NEAG56_cboNyuKoStrYMDMM)
        Me.Frame2.Controls.Add(Me.NEAG56_cboNyuKoStrYMDYY)
        Me.Frame2.Controls.Add(Me.NEAG56_cboNyuKoEndYMDYY)
        Me.Frame2.Controls.Add(Me.NEAG56_cboNyuKoEndYMDMM)
        Me.Frame2.Controls.Add(Me.NEAG56_cboNyuKoEndYMDDD)
        Me.Frame2.Controls.Add(Me.NEAG56_cboNyuKoEndYMDGG)
        Me.Frame2.Controls.Add(Me.NEAG56_cboYoKaiGKBN)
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
        Me.Frame2.Location = New System.Drawing.Point(9, 109)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(965, 73)
        Me.Frame2.TabIndex = 25
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "要介護認定"
        '
        '_Label11_3
        '
        Me._Label11_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_3.Location = New System.Drawing.Point(716, 42)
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
        Me._Label12_3.Location = New System.Drawing.Point(660, 42)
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
        Me.Label26.Location = New System.Drawing.Point(476, 18)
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
        Me.Label20.Location = New System.Drawing.Point(476, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(85, 21)
        Me.Label20.TabIndex = 67
        Me.Label20.Text = "終了年月日"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG56_cboKoHiFTJGNum
        '
        Me.NEAG56_cboKoHiFTJGNum.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboKoHiFTJGNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboKoHiFTJGNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboKoHiFTJGNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboKoHiFTJGNum.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboKoHiFTJGNum.Location = New System.Drawing.Point(194, 334)
        Me.NEAG56_cboKoHiFTJGNum.Name = "NEAG56_cboKoHiFTJGNum"
        Me.NEAG56_cboKoHiFTJGNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboKoHiFTJGNum.Size = New System.Drawing.Size(129, 21)
        Me.NEAG56_cboKoHiFTJGNum.TabIndex = 53
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.Label7.Location = New System.Drawing.Point(13, 334)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(180, 21)
        Me.Label7.TabIndex = 135
        Me.Label7.Text = "公費負担上限額減額"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG56_cboSNSeiSBT
        '
        Me.NEAG56_cboSNSeiSBT.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboSNSeiSBT.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboSNSeiSBT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboSNSeiSBT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboSNSeiSBT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboSNSeiSBT.Location = New System.Drawing.Point(570, 334)
        Me.NEAG56_cboSNSeiSBT.Name = "NEAG56_cboSNSeiSBT"
        Me.NEAG56_cboSNSeiSBT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboSNSeiSBT.Size = New System.Drawing.Size(110, 21)
        Me.NEAG56_cboSNSeiSBT.TabIndex = 54
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(484, 334)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(86, 21)
        Me.Label42.TabIndex = 138
        Me.Label42.Text = "申請種別"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG56_cboIdouKBN
        '
        Me.NEAG56_cboIdouKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG56_cboIdouKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG56_cboIdouKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG56_cboIdouKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG56_cboIdouKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG56_cboIdouKBN.Location = New System.Drawing.Point(146, 7)
        Me.NEAG56_cboIdouKBN.Name = "NEAG56_cboIdouKBN"
        Me.NEAG56_cboIdouKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG56_cboIdouKBN.Size = New System.Drawing.Size(83, 21)
        Me.NEAG56_cboIdouKBN.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(13, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(133, 21)
        Me.Label2.TabIndex = 140
        Me.Label2.Text = "異動区分"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Tab21
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.NEAG56_cboIdouKBN)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NEAG56_cboSNSeiSBT)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.NEAG56_cboKoHiFTJGNum)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.NEAG56_txtHiHKNKaNa)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.NEAG56_cboSex)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NEAG56_cboBirthdayYY)
        Me.Controls.Add(Me.NEAG56_cboBirthdayMM)
        Me.Controls.Add(Me.NEAG56_cboBirthdayDD)
        Me.Controls.Add(Me._Label10_7)
        Me.Controls.Add(Me.NEAG56_cboBirthdayGG)
        Me.Controls.Add(Me._Label11_7)
        Me.Controls.Add(Me._Label12_7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NEAG56_cboIDoJiYu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Frame2)
        Me.Name = "Tab21"
        Me.Size = New System.Drawing.Size(990, 366)
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NEAG56_cboKTKPLNEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_txtHiHKNKaNa As System.Windows.Forms.TextBox
    Friend WithEvents NEAG56_cboMYoKaiGKBN As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboKTKPLNStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboNyuKoStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboKTKPLNStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboKTKPLNStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboKTKPLNStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboSaKuSeiKBN As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboKTKPLNEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboNyuKoStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboNyuKoStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_txtSienJGYSyoNo As System.Windows.Forms.TextBox
    Friend WithEvents NEAG56_cboNyuKoStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboKTKPLNEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboKTKPLNEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents _Label10_4 As System.Windows.Forms.Label
    Friend WithEvents NEAG56_cboNyuKoEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboNyuKoEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboNyuKoEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboNyuKoEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboYoKaiGKBN As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents _Label11_4 As System.Windows.Forms.Label
    Friend WithEvents _Label12_4 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG56_cboSNSeiYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboSNSeiYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboSNSeiYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboSNSeiYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboHNSNSeiKBN As System.Windows.Forms.ComboBox
    Friend WithEvents _Label10_5 As System.Windows.Forms.Label
    Friend WithEvents _Label11_5 As System.Windows.Forms.Label
    Friend WithEvents _Label12_5 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents _Label10_1 As System.Windows.Forms.Label
    Friend WithEvents _Label11_1 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents _Label12_1 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG56_cboSKAKLosYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboSKAKLosYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboSKAKLosYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboSKAKGetYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboSKAKGetYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboSKAKGetYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboSKAKGetYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboSKAKLosYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents _Label10_2 As System.Windows.Forms.Label
    Friend WithEvents _Label11_2 As System.Windows.Forms.Label
    Friend WithEvents _Label12_2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents _Label12_0 As System.Windows.Forms.Label
    Friend WithEvents _Label11_0 As System.Windows.Forms.Label
    Friend WithEvents _Label10_0 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents _Label10_3 As System.Windows.Forms.Label
    Friend WithEvents NEAG56_cboSex As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NEAG56_cboBirthdayYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboBirthdayMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG56_cboBirthdayDD As System.Windows.Forms.ComboBox
    Friend WithEvents _Label10_7 As System.Windows.Forms.Label
    Friend WithEvents NEAG56_cboBirthdayGG As System.Windows.Forms.ComboBox
    Friend WithEvents _Label11_7 As System.Windows.Forms.Label
    Friend WithEvents _Label12_7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NEAG56_cboIDoJiYu As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents _Label12_9 As System.Windows.Forms.Label
    Friend WithEvents _Label11_9 As System.Windows.Forms.Label
    Friend WithEvents _Label10_9 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents _Label11_3 As System.Windows.Forms.Label
    Friend WithEvents _Label12_3 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents NEAG56_cboKoHiFTJGNum As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NEAG56_cboSNSeiSBT As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents NEAG56_cboIdouKBN As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
#End Region
End Class
