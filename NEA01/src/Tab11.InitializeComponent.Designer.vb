Partial Friend Class Tab11
    Inherits System.Windows.Forms.UserControl

#Region "Windows フォーム デザイナで生成されたコード "

	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.NEAG04_cboBirthdayYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboBirthdayMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboBirthdayDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboBirthdayGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSNSeiSBT = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKoHiFTJGNum = New System.Windows.Forms.ComboBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cboSNSeiYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSNSeiYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSNSeiYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSNSeiYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHNSNSeiKBN = New System.Windows.Forms.ComboBox()
        Me._Label10_5 = New System.Windows.Forms.Label()
        Me._Label11_5 = New System.Windows.Forms.Label()
        Me._Label12_5 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_txtSienJGYSyoNo = New System.Windows.Forms.TextBox()
        Me.NEAG04_cboKTKPLNEndYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKTKPLNEndYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKTKPLNEndYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKTKPLNStrYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKTKPLNStrYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKTKPLNStrYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKTKPLNStrYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKTKPLNEndYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSaKuSeiKBN = New System.Windows.Forms.ComboBox()
        Me._Label10_4 = New System.Windows.Forms.Label()
        Me._Label11_4 = New System.Windows.Forms.Label()
        Me._Label12_4 = New System.Windows.Forms.Label()
        Me._Label10_1 = New System.Windows.Forms.Label()
        Me._Label11_1 = New System.Windows.Forms.Label()
        Me._Label12_1 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cboMYoKaiGKBN = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboNyuKoStrYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboNyuKoStrYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboNyuKoStrYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboNyuKoStrYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboNyuKoEndYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboNyuKoEndYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboNyuKoEndYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboNyuKoEndYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboYoKaiGKBN = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me._Label12_9 = New System.Windows.Forms.Label()
        Me._Label11_9 = New System.Windows.Forms.Label()
        Me._Label10_9 = New System.Windows.Forms.Label()
        Me._Label10_3 = New System.Windows.Forms.Label()
        Me._Label11_3 = New System.Windows.Forms.Label()
        Me._Label12_3 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NEAG04_txtHiHKNKaNa = New System.Windows.Forms.TextBox()
        Me.NEAG04_cboSex = New System.Windows.Forms.ComboBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cboSKAKLosYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKAKLosYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKAKLosYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKAKGetYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKAKGetYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKAKGetYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKAKGetYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKAKLosYMDGG = New System.Windows.Forms.ComboBox()
        Me._Label10_2 = New System.Windows.Forms.Label()
        Me._Label11_2 = New System.Windows.Forms.Label()
        Me._Label12_2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me._Label12_0 = New System.Windows.Forms.Label()
        Me._Label11_0 = New System.Windows.Forms.Label()
        Me._Label10_0 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NEAG04_cboIDoJiYu = New System.Windows.Forms.ComboBox()
        Me._Label10_7 = New System.Windows.Forms.Label()
        Me._Label11_7 = New System.Windows.Forms.Label()
        Me._Label12_7 = New System.Windows.Forms.Label()
        Me._Label12_6 = New System.Windows.Forms.Label()
        Me._Label11_6 = New System.Windows.Forms.Label()
        Me._Label10_6 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'NEAG04_cboBirthdayYY
        '
        Me.NEAG04_cboBirthdayYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboBirthdayYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboBirthdayYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboBirthdayYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboBirthdayYY.Location = New System.Drawing.Point(632, 26)
        Me.NEAG04_cboBirthdayYY.Name = "NEAG04_cboBirthdayYY"
        Me.NEAG04_cboBirthdayYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboBirthdayYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboBirthdayYY.TabIndex = 9
        '
        'NEAG04_cboBirthdayMM
        '
        Me.NEAG04_cboBirthdayMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboBirthdayMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboBirthdayMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboBirthdayMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboBirthdayMM.Location = New System.Drawing.Point(688, 26)
        Me.NEAG04_cboBirthdayMM.Name = "NEAG04_cboBirthdayMM"
        Me.NEAG04_cboBirthdayMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboBirthdayMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboBirthdayMM.TabIndex = 10
        '
        'NEAG04_cboBirthdayDD
        '
        Me.NEAG04_cboBirthdayDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboBirthdayDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboBirthdayDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboBirthdayDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboBirthdayDD.Location = New System.Drawing.Point(744, 26)
        Me.NEAG04_cboBirthdayDD.Name = "NEAG04_cboBirthdayDD"
        Me.NEAG04_cboBirthdayDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboBirthdayDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboBirthdayDD.TabIndex = 11
        '
        'NEAG04_cboBirthdayGG
        '
        Me.NEAG04_cboBirthdayGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboBirthdayGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboBirthdayGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboBirthdayGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboBirthdayGG.Location = New System.Drawing.Point(569, 26)
        Me.NEAG04_cboBirthdayGG.Name = "NEAG04_cboBirthdayGG"
        Me.NEAG04_cboBirthdayGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboBirthdayGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboBirthdayGG.TabIndex = 8
        '
        'NEAG04_cboSNSeiSBT
        '
        Me.NEAG04_cboSNSeiSBT.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSNSeiSBT.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSNSeiSBT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSNSeiSBT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSNSeiSBT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboSNSeiSBT.Location = New System.Drawing.Point(569, 309)
        Me.NEAG04_cboSNSeiSBT.Name = "NEAG04_cboSNSeiSBT"
        Me.NEAG04_cboSNSeiSBT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSNSeiSBT.Size = New System.Drawing.Size(105, 21)
        Me.NEAG04_cboSNSeiSBT.TabIndex = 53
        '
        'NEAG04_cboKoHiFTJGNum
        '
        Me.NEAG04_cboKoHiFTJGNum.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKoHiFTJGNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKoHiFTJGNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKoHiFTJGNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKoHiFTJGNum.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboKoHiFTJGNum.Location = New System.Drawing.Point(161, 309)
        Me.NEAG04_cboKoHiFTJGNum.Name = "NEAG04_cboKoHiFTJGNum"
        Me.NEAG04_cboKoHiFTJGNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKoHiFTJGNum.Size = New System.Drawing.Size(129, 21)
        Me.NEAG04_cboKoHiFTJGNum.TabIndex = 52
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG04_cboSNSeiYMDYY)
        Me.Frame4.Controls.Add(Me.NEAG04_cboSNSeiYMDMM)
        Me.Frame4.Controls.Add(Me.NEAG04_cboSNSeiYMDDD)
        Me.Frame4.Controls.Add(Me.NEAG04_cboSNSeiYMDGG)
        Me.Frame4.Controls.Add(Me.NEAG04_cboHNSNSeiKBN)
        Me.Frame4.Controls.Add(Me._Label10_5)
        Me.Frame4.Controls.Add(Me._Label11_5)
        Me.Frame4.Controls.Add(Me._Label12_5)
        Me.Frame4.Controls.Add(Me.Label41)
        Me.Frame4.Controls.Add(Me.Label40)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 256)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(965, 45)
        Me.Frame4.TabIndex = 46
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "申請情報"
        '
        'NEAG04_cboSNSeiYMDYY
        '
        Me.NEAG04_cboSNSeiYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSNSeiYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSNSeiYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSNSeiYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSNSeiYMDYY.Location = New System.Drawing.Point(624, 17)
        Me.NEAG04_cboSNSeiYMDYY.Name = "NEAG04_cboSNSeiYMDYY"
        Me.NEAG04_cboSNSeiYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSNSeiYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSNSeiYMDYY.TabIndex = 48
        '
        'NEAG04_cboSNSeiYMDMM
        '
        Me.NEAG04_cboSNSeiYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSNSeiYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSNSeiYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSNSeiYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSNSeiYMDMM.Location = New System.Drawing.Point(680, 17)
        Me.NEAG04_cboSNSeiYMDMM.Name = "NEAG04_cboSNSeiYMDMM"
        Me.NEAG04_cboSNSeiYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSNSeiYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSNSeiYMDMM.TabIndex = 49
        '
        'NEAG04_cboSNSeiYMDDD
        '
        Me.NEAG04_cboSNSeiYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSNSeiYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSNSeiYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSNSeiYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSNSeiYMDDD.Location = New System.Drawing.Point(736, 17)
        Me.NEAG04_cboSNSeiYMDDD.Name = "NEAG04_cboSNSeiYMDDD"
        Me.NEAG04_cboSNSeiYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSNSeiYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSNSeiYMDDD.TabIndex = 50
        '
        'NEAG04_cboSNSeiYMDGG
        '
        Me.NEAG04_cboSNSeiYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSNSeiYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSNSeiYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSNSeiYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSNSeiYMDGG.Location = New System.Drawing.Point(561, 17)
        Me.NEAG04_cboSNSeiYMDGG.Name = "NEAG04_cboSNSeiYMDGG"
        Me.NEAG04_cboSNSeiYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSNSeiYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboSNSeiYMDGG.TabIndex = 47
        '
        'NEAG04_cboHNSNSeiKBN
        '
        Me.NEAG04_cboHNSNSeiKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHNSNSeiKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHNSNSeiKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHNSNSeiKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHNSNSeiKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboHNSNSeiKBN.Location = New System.Drawing.Point(153, 17)
        Me.NEAG04_cboHNSNSeiKBN.Name = "NEAG04_cboHNSNSeiKBN"
        Me.NEAG04_cboHNSNSeiKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHNSNSeiKBN.Size = New System.Drawing.Size(129, 21)
        Me.NEAG04_cboHNSNSeiKBN.TabIndex = 46
        '
        '_Label10_5
        '
        Me._Label10_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_5.Location = New System.Drawing.Point(772, 17)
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
        Me._Label11_5.Location = New System.Drawing.Point(716, 17)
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
        Me._Label12_5.Location = New System.Drawing.Point(660, 17)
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
        Me.Label41.Location = New System.Drawing.Point(4, 17)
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
        Me.Label40.Location = New System.Drawing.Point(476, 17)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(85, 21)
        Me.Label40.TabIndex = 58
        Me.Label40.Text = "申請年月日"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.NEAG04_txtSienJGYSyoNo)
        Me.Frame3.Controls.Add(Me.NEAG04_cboKTKPLNEndYMDYY)
        Me.Frame3.Controls.Add(Me.NEAG04_cboKTKPLNEndYMDMM)
        Me.Frame3.Controls.Add(Me.NEAG04_cboKTKPLNEndYMDDD)
        Me.Frame3.Controls.Add(Me.NEAG04_cboKTKPLNStrYMDYY)
        Me.Frame3.Controls.Add(Me.NEAG04_cboKTKPLNStrYMDMM)
        Me.Frame3.Controls.Add(Me.NEAG04_cboKTKPLNStrYMDDD)
        Me.Frame3.Controls.Add(Me.NEAG04_cboKTKPLNStrYMDGG)
        Me.Frame3.Controls.Add(Me.NEAG04_cboKTKPLNEndYMDGG)
        Me.Frame3.Controls.Add(Me.NEAG04_cboSaKuSeiKBN)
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
        Me.Frame3.Location = New System.Drawing.Point(8, 180)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(965, 69)
        Me.Frame3.TabIndex = 31
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "居宅サービス計画"
        '
        'NEAG04_txtSienJGYSyoNo
        '
        Me.NEAG04_txtSienJGYSyoNo.AcceptsReturn = True
        Me.NEAG04_txtSienJGYSyoNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtSienJGYSyoNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtSienJGYSyoNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtSienJGYSyoNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtSienJGYSyoNo.Location = New System.Drawing.Point(657, 18)
        Me.NEAG04_txtSienJGYSyoNo.MaxLength = 10
        Me.NEAG04_txtSienJGYSyoNo.Name = "NEAG04_txtSienJGYSyoNo"
        Me.NEAG04_txtSienJGYSyoNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtSienJGYSyoNo.Size = New System.Drawing.Size(160, 20)
        Me.NEAG04_txtSienJGYSyoNo.TabIndex = 32
        '
        'NEAG04_cboKTKPLNEndYMDYY
        '
        Me.NEAG04_cboKTKPLNEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKTKPLNEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKTKPLNEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKTKPLNEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKTKPLNEndYMDYY.Location = New System.Drawing.Point(656, 42)
        Me.NEAG04_cboKTKPLNEndYMDYY.Name = "NEAG04_cboKTKPLNEndYMDYY"
        Me.NEAG04_cboKTKPLNEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKTKPLNEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboKTKPLNEndYMDYY.TabIndex = 42
        '
        'NEAG04_cboKTKPLNEndYMDMM
        '
        Me.NEAG04_cboKTKPLNEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKTKPLNEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKTKPLNEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKTKPLNEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKTKPLNEndYMDMM.Location = New System.Drawing.Point(712, 42)
        Me.NEAG04_cboKTKPLNEndYMDMM.Name = "NEAG04_cboKTKPLNEndYMDMM"
        Me.NEAG04_cboKTKPLNEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKTKPLNEndYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboKTKPLNEndYMDMM.TabIndex = 43
        '
        'NEAG04_cboKTKPLNEndYMDDD
        '
        Me.NEAG04_cboKTKPLNEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKTKPLNEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKTKPLNEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKTKPLNEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKTKPLNEndYMDDD.Location = New System.Drawing.Point(768, 42)
        Me.NEAG04_cboKTKPLNEndYMDDD.Name = "NEAG04_cboKTKPLNEndYMDDD"
        Me.NEAG04_cboKTKPLNEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKTKPLNEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboKTKPLNEndYMDDD.TabIndex = 44
        '
        'NEAG04_cboKTKPLNStrYMDYY
        '
        Me.NEAG04_cboKTKPLNStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKTKPLNStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKTKPLNStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKTKPLNStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKTKPLNStrYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboKTKPLNStrYMDYY.Location = New System.Drawing.Point(184, 42)
        Me.NEAG04_cboKTKPLNStrYMDYY.Name = "NEAG04_cboKTKPLNStrYMDYY"
        Me.NEAG04_cboKTKPLNStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKTKPLNStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboKTKPLNStrYMDYY.TabIndex = 36
        '
        'NEAG04_cboKTKPLNStrYMDMM
        '
        Me.NEAG04_cboKTKPLNStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKTKPLNStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKTKPLNStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKTKPLNStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKTKPLNStrYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboKTKPLNStrYMDMM.Location = New System.Drawing.Point(240, 42)
        Me.NEAG04_cboKTKPLNStrYMDMM.Name = "NEAG04_cboKTKPLNStrYMDMM"
        Me.NEAG04_cboKTKPLNStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKTKPLNStrYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboKTKPLNStrYMDMM.TabIndex = 38
        '
        'NEAG04_cboKTKPLNStrYMDDD
        '
        Me.NEAG04_cboKTKPLNStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKTKPLNStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKTKPLNStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKTKPLNStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKTKPLNStrYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboKTKPLNStrYMDDD.Location = New System.Drawing.Point(296, 42)
        Me.NEAG04_cboKTKPLNStrYMDDD.Name = "NEAG04_cboKTKPLNStrYMDDD"
        Me.NEAG04_cboKTKPLNStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKTKPLNStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboKTKPLNStrYMDDD.TabIndex = 40
        '
        'NEAG04_cboKTKPLNStrYMDGG
        '
        Me.NEAG04_cboKTKPLNStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKTKPLNStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKTKPLNStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKTKPLNStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKTKPLNStrYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboKTKPLNStrYMDGG.Location = New System.Drawing.Point(121, 42)
        Me.NEAG04_cboKTKPLNStrYMDGG.Name = "NEAG04_cboKTKPLNStrYMDGG"
        Me.NEAG04_cboKTKPLNStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKTKPLNStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboKTKPLNStrYMDGG.TabIndex = 34
        '
        'NEAG04_cboKTKPLNEndYMDGG
        '
        Me.NEAG04_cboKTKPLNEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKTKPLNEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKTKPLNEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKTKPLNEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKTKPLNEndYMDGG.Location = New System.Drawing.Point(593, 42)
        Me.NEAG04_cboKTKPLNEndYMDGG.Name = "NEAG04_cboKTKPLNEndYMDGG"
        Me.NEAG04_cboKTKPLNEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKTKPLNEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboKTKPLNEndYMDGG.TabIndex = 41
        '
        'NEAG04_cboSaKuSeiKBN
        '
        Me.NEAG04_cboSaKuSeiKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSaKuSeiKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSaKuSeiKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSaKuSeiKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSaKuSeiKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboSaKuSeiKBN.Location = New System.Drawing.Point(121, 18)
        Me.NEAG04_cboSaKuSeiKBN.Name = "NEAG04_cboSaKuSeiKBN"
        Me.NEAG04_cboSaKuSeiKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSaKuSeiKBN.Size = New System.Drawing.Size(349, 21)
        Me.NEAG04_cboSaKuSeiKBN.TabIndex = 31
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
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.NEAG04_cboMYoKaiGKBN)
        Me.Frame2.Controls.Add(Me.NEAG04_cboNyuKoStrYMDGG)
        Me.Frame2.Controls.Add(Me.NEAG04_cboNyuKoStrYMDDD)
        Me.Frame2.Controls.Add(Me.NEAG04_cboNyuKoStrYMDMM)
        Me.Frame2.Controls.Add(Me.NEAG04_cboNyuKoStrYMDYY)
        Me.Frame2.Controls.Add(Me.NEAG04_cboNyuKoEndYMDYY)
        Me.Frame2.Controls.Add(Me.NEAG04_cboNyuKoEndYMDMM)
        Me.Frame2.Controls.Add(Me.NEAG04_cboNyuKoEndYMDDD)
        Me.Frame2.Controls.Add(Me.NEAG04_cboNyuKoEndYMDGG)
        Me.Frame2.Controls.Add(Me.NEAG04_cboYoKaiGKBN)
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
        Me.Frame2.Location = New System.Drawing.Point(8, 104)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(965, 69)
        Me.Frame2.TabIndex = 21
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "要介護認定"
        '
        'NEAG04_cboMYoKaiGKBN
        '
        Me.NEAG04_cboMYoKaiGKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboMYoKaiGKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboMYoKaiGKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboMYoKaiGKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboMYoKaiGKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboMYoKaiGKBN.Location = New System.Drawing.Point(121, 16)
        Me.NEAG04_cboMYoKaiGKBN.Name = "NEAG04_cboMYoKaiGKBN"
        Me.NEAG04_cboMYoKaiGKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboMYoKaiGKBN.Size = New System.Drawing.Size(233, 21)
        Me.NEAG04_cboMYoKaiGKBN.TabIndex = 21
        '
        'NEAG04_cboNyuKoStrYMDGG
        '
        Me.NEAG04_cboNyuKoStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNyuKoStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNyuKoStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNyuKoStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNyuKoStrYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboNyuKoStrYMDGG.Location = New System.Drawing.Point(121, 40)
        Me.NEAG04_cboNyuKoStrYMDGG.Name = "NEAG04_cboNyuKoStrYMDGG"
        Me.NEAG04_cboNyuKoStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNyuKoStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboNyuKoStrYMDGG.TabIndex = 23
        '
        'NEAG04_cboNyuKoStrYMDDD
        '
        Me.NEAG04_cboNyuKoStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNyuKoStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNyuKoStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNyuKoStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNyuKoStrYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboNyuKoStrYMDDD.Location = New System.Drawing.Point(296, 40)
        Me.NEAG04_cboNyuKoStrYMDDD.Name = "NEAG04_cboNyuKoStrYMDDD"
        Me.NEAG04_cboNyuKoStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNyuKoStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboNyuKoStrYMDDD.TabIndex = 26
        '
        'NEAG04_cboNyuKoStrYMDMM
        '
        Me.NEAG04_cboNyuKoStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNyuKoStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNyuKoStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNyuKoStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNyuKoStrYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboNyuKoStrYMDMM.Location = New System.Drawing.Point(240, 40)
        Me.NEAG04_cboNyuKoStrYMDMM.Name = "NEAG04_cboNyuKoStrYMDMM"
        Me.NEAG04_cboNyuKoStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNyuKoStrYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboNyuKoStrYMDMM.TabIndex = 25
        '
        'NEAG04_cboNyuKoStrYMDYY
        '
        Me.NEAG04_cboNyuKoStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNyuKoStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNyuKoStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNyuKoStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNyuKoStrYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboNyuKoStrYMDYY.Location = New System.Drawing.Point(184, 40)
        Me.NEAG04_cboNyuKoStrYMDYY.Name = "NEAG04_cboNyuKoStrYMDYY"
        Me.NEAG04_cboNyuKoStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNyuKoStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboNyuKoStrYMDYY.TabIndex = 24
        '
        'NEAG04_cboNyuKoEndYMDYY
        '
        Me.NEAG04_cboNyuKoEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNyuKoEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNyuKoEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNyuKoEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNyuKoEndYMDYY.Location = New System.Drawing.Point(624, 40)
        Me.NEAG04_cboNyuKoEndYMDYY.Name = "NEAG04_cboNyuKoEndYMDYY"
        Me.NEAG04_cboNyuKoEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNyuKoEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboNyuKoEndYMDYY.TabIndex = 28
        '
        'NEAG04_cboNyuKoEndYMDMM
        '
        Me.NEAG04_cboNyuKoEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNyuKoEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNyuKoEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNyuKoEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNyuKoEndYMDMM.Location = New System.Drawing.Point(680, 40)
        Me.NEAG04_cboNyuKoEndYMDMM.Name = "NEAG04_cboNyuKoEndYMDMM"
        Me.NEAG04_cboNyuKoEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNyuKoEndYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboNyuKoEndYMDMM.TabIndex = 29
        '
        'NEAG04_cboNyuKoEndYMDDD
        '
        Me.NEAG04_cboNyuKoEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNyuKoEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNyuKoEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNyuKoEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNyuKoEndYMDDD.Location = New System.Drawing.Point(736, 40)
        Me.NEAG04_cboNyuKoEndYMDDD.Name = "NEAG04_cboNyuKoEndYMDDD"
        Me.NEAG04_cboNyuKoEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNyuKoEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboNyuKoEndYMDDD.TabIndex = 30
        '
        'NEAG04_cboNyuKoEndYMDGG
        '
        Me.NEAG04_cboNyuKoEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNyuKoEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNyuKoEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNyuKoEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNyuKoEndYMDGG.Location = New System.Drawing.Point(561, 40)
        Me.NEAG04_cboNyuKoEndYMDGG.Name = "NEAG04_cboNyuKoEndYMDGG"
        Me.NEAG04_cboNyuKoEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNyuKoEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboNyuKoEndYMDGG.TabIndex = 27
        '
        'NEAG04_cboYoKaiGKBN
        '
        Me.NEAG04_cboYoKaiGKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboYoKaiGKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboYoKaiGKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboYoKaiGKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboYoKaiGKBN.Location = New System.Drawing.Point(561, 16)
        Me.NEAG04_cboYoKaiGKBN.Name = "NEAG04_cboYoKaiGKBN"
        Me.NEAG04_cboYoKaiGKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboYoKaiGKBN.Size = New System.Drawing.Size(233, 21)
        Me.NEAG04_cboYoKaiGKBN.TabIndex = 22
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
        'NEAG04_txtHiHKNKaNa
        '
        Me.NEAG04_txtHiHKNKaNa.AcceptsReturn = True
        Me.NEAG04_txtHiHKNKaNa.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtHiHKNKaNa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtHiHKNKaNa.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtHiHKNKaNa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtHiHKNKaNa.HideSelection = False
        Me.NEAG04_txtHiHKNKaNa.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.NEAG04_txtHiHKNKaNa.Location = New System.Drawing.Point(147, 4)
        Me.NEAG04_txtHiHKNKaNa.MaxLength = 25
        Me.NEAG04_txtHiHKNKaNa.Name = "NEAG04_txtHiHKNKaNa"
        Me.NEAG04_txtHiHKNKaNa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtHiHKNKaNa.Size = New System.Drawing.Size(233, 20)
        Me.NEAG04_txtHiHKNKaNa.TabIndex = 6
        '
        'NEAG04_cboSex
        '
        Me.NEAG04_cboSex.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSex.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSex.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSex.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSex.Location = New System.Drawing.Point(917, 26)
        Me.NEAG04_cboSex.Name = "NEAG04_cboSex"
        Me.NEAG04_cboSex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSex.Size = New System.Drawing.Size(53, 21)
        Me.NEAG04_cboSex.TabIndex = 12
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG04_cboSKAKLosYMDYY)
        Me.Frame1.Controls.Add(Me.NEAG04_cboSKAKLosYMDMM)
        Me.Frame1.Controls.Add(Me.NEAG04_cboSKAKLosYMDDD)
        Me.Frame1.Controls.Add(Me.NEAG04_cboSKAKGetYMDDD)
        Me.Frame1.Controls.Add(Me.NEAG04_cboSKAKGetYMDMM)
        Me.Frame1.Controls.Add(Me.NEAG04_cboSKAKGetYMDYY)
        Me.Frame1.Controls.Add(Me.NEAG04_cboSKAKGetYMDGG)
        Me.Frame1.Controls.Add(Me.NEAG04_cboSKAKLosYMDGG)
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
        Me.Frame1.Location = New System.Drawing.Point(8, 56)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(965, 45)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "資格"
        '
        'NEAG04_cboSKAKLosYMDYY
        '
        Me.NEAG04_cboSKAKLosYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKAKLosYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKAKLosYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKAKLosYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKAKLosYMDYY.Location = New System.Drawing.Point(624, 17)
        Me.NEAG04_cboSKAKLosYMDYY.Name = "NEAG04_cboSKAKLosYMDYY"
        Me.NEAG04_cboSKAKLosYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKAKLosYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSKAKLosYMDYY.TabIndex = 18
        '
        'NEAG04_cboSKAKLosYMDMM
        '
        Me.NEAG04_cboSKAKLosYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKAKLosYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKAKLosYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKAKLosYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKAKLosYMDMM.Location = New System.Drawing.Point(680, 17)
        Me.NEAG04_cboSKAKLosYMDMM.Name = "NEAG04_cboSKAKLosYMDMM"
        Me.NEAG04_cboSKAKLosYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKAKLosYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSKAKLosYMDMM.TabIndex = 19
        '
        'NEAG04_cboSKAKLosYMDDD
        '
        Me.NEAG04_cboSKAKLosYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKAKLosYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKAKLosYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKAKLosYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKAKLosYMDDD.Location = New System.Drawing.Point(736, 17)
        Me.NEAG04_cboSKAKLosYMDDD.Name = "NEAG04_cboSKAKLosYMDDD"
        Me.NEAG04_cboSKAKLosYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKAKLosYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSKAKLosYMDDD.TabIndex = 20
        '
        'NEAG04_cboSKAKGetYMDDD
        '
        Me.NEAG04_cboSKAKGetYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKAKGetYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKAKGetYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKAKGetYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKAKGetYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboSKAKGetYMDDD.Location = New System.Drawing.Point(296, 17)
        Me.NEAG04_cboSKAKGetYMDDD.Name = "NEAG04_cboSKAKGetYMDDD"
        Me.NEAG04_cboSKAKGetYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKAKGetYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSKAKGetYMDDD.TabIndex = 16
        '
        'NEAG04_cboSKAKGetYMDMM
        '
        Me.NEAG04_cboSKAKGetYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKAKGetYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKAKGetYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKAKGetYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKAKGetYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboSKAKGetYMDMM.Location = New System.Drawing.Point(240, 17)
        Me.NEAG04_cboSKAKGetYMDMM.Name = "NEAG04_cboSKAKGetYMDMM"
        Me.NEAG04_cboSKAKGetYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKAKGetYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSKAKGetYMDMM.TabIndex = 15
        '
        'NEAG04_cboSKAKGetYMDYY
        '
        Me.NEAG04_cboSKAKGetYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKAKGetYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKAKGetYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKAKGetYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKAKGetYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboSKAKGetYMDYY.Location = New System.Drawing.Point(184, 17)
        Me.NEAG04_cboSKAKGetYMDYY.Name = "NEAG04_cboSKAKGetYMDYY"
        Me.NEAG04_cboSKAKGetYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKAKGetYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSKAKGetYMDYY.TabIndex = 14
        '
        'NEAG04_cboSKAKGetYMDGG
        '
        Me.NEAG04_cboSKAKGetYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKAKGetYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKAKGetYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKAKGetYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKAKGetYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboSKAKGetYMDGG.Location = New System.Drawing.Point(121, 17)
        Me.NEAG04_cboSKAKGetYMDGG.Name = "NEAG04_cboSKAKGetYMDGG"
        Me.NEAG04_cboSKAKGetYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKAKGetYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboSKAKGetYMDGG.TabIndex = 13
        '
        'NEAG04_cboSKAKLosYMDGG
        '
        Me.NEAG04_cboSKAKLosYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKAKLosYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKAKLosYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKAKLosYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKAKLosYMDGG.Location = New System.Drawing.Point(561, 17)
        Me.NEAG04_cboSKAKLosYMDGG.Name = "NEAG04_cboSKAKLosYMDGG"
        Me.NEAG04_cboSKAKLosYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKAKLosYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboSKAKLosYMDGG.TabIndex = 17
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
        'NEAG04_cboIDoJiYu
        '
        Me.NEAG04_cboIDoJiYu.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboIDoJiYu.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboIDoJiYu.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboIDoJiYu.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboIDoJiYu.Location = New System.Drawing.Point(569, 4)
        Me.NEAG04_cboIDoJiYu.Name = "NEAG04_cboIDoJiYu"
        Me.NEAG04_cboIDoJiYu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboIDoJiYu.Size = New System.Drawing.Size(253, 21)
        Me.NEAG04_cboIDoJiYu.TabIndex = 7
        '
        '_Label10_7
        '
        Me._Label10_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_7.Location = New System.Drawing.Point(780, 26)
        Me._Label10_7.Name = "_Label10_7"
        Me._Label10_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_7.Size = New System.Drawing.Size(20, 21)
        Me._Label10_7.TabIndex = 78
        Me._Label10_7.Text = "日"
        '
        '_Label11_7
        '
        Me._Label11_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_7.Location = New System.Drawing.Point(724, 26)
        Me._Label11_7.Name = "_Label11_7"
        Me._Label11_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_7.Size = New System.Drawing.Size(20, 21)
        Me._Label11_7.TabIndex = 79
        Me._Label11_7.Text = "月"
        '
        '_Label12_7
        '
        Me._Label12_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_7.Location = New System.Drawing.Point(668, 26)
        Me._Label12_7.Name = "_Label12_7"
        Me._Label12_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_7.Size = New System.Drawing.Size(20, 21)
        Me._Label12_7.TabIndex = 80
        Me._Label12_7.Text = "年"
        '
        '_Label12_6
        '
        Me._Label12_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_6.Location = New System.Drawing.Point(698, 272)
        Me._Label12_6.Name = "_Label12_6"
        Me._Label12_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_6.Size = New System.Drawing.Size(20, 20)
        Me._Label12_6.TabIndex = 90
        Me._Label12_6.Text = "年"
        '
        '_Label11_6
        '
        Me._Label11_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_6.Location = New System.Drawing.Point(770, 272)
        Me._Label11_6.Name = "_Label11_6"
        Me._Label11_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_6.Size = New System.Drawing.Size(20, 20)
        Me._Label11_6.TabIndex = 89
        Me._Label11_6.Text = "月"
        '
        '_Label10_6
        '
        Me._Label10_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_6.Location = New System.Drawing.Point(841, 272)
        Me._Label10_6.Name = "_Label10_6"
        Me._Label10_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_6.Size = New System.Drawing.Size(20, 20)
        Me._Label10_6.TabIndex = 88
        Me._Label10_6.Text = "日"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(484, 309)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(85, 21)
        Me.Label43.TabIndex = 54
        Me.Label43.Text = "申請種別"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(12, 309)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(149, 21)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "公費負担上限額減額"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(133, 21)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "被保険者氏名ｶﾅ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(856, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(61, 21)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "性別"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(484, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(85, 21)
        Me.Label4.TabIndex = 81
        Me.Label4.Text = "生年月日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "異動事由"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Tab11
        '
        Me.Controls.Add(Me.NEAG04_cboBirthdayYY)
        Me.Controls.Add(Me.NEAG04_cboBirthdayMM)
        Me.Controls.Add(Me.NEAG04_cboBirthdayDD)
        Me.Controls.Add(Me.NEAG04_cboBirthdayGG)
        Me.Controls.Add(Me.NEAG04_cboSNSeiSBT)
        Me.Controls.Add(Me.NEAG04_cboKoHiFTJGNum)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.NEAG04_txtHiHKNKaNa)
        Me.Controls.Add(Me.NEAG04_cboSex)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.NEAG04_cboIDoJiYu)
        Me.Controls.Add(Me._Label10_7)
        Me.Controls.Add(Me._Label11_7)
        Me.Controls.Add(Me._Label12_7)
        Me.Controls.Add(Me._Label12_6)
        Me.Controls.Add(Me._Label11_6)
        Me.Controls.Add(Me._Label10_6)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Name = "Tab11"
        Me.Size = New System.Drawing.Size(990, 350)
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
