Partial Class Tab13
    Inherits System.Windows.Forms.UserControl

#Region "Windows フォーム デザイナーで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.NEAG04_cboTokGenTai = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokSinchuKbn = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokKaisaKbn = New System.Windows.Forms.ComboBox
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.NEAG04_txtTokSin3GenGak = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.NEAG04_txtTokSin2GenGak = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.NEAG04_txtTokTatoGenGak = New System.Windows.Forms.TextBox
        Me.NEAG04_txtTokJurRouGenGak = New System.Windows.Forms.TextBox
        Me.NEAG04_txtTokJurTokGenGak = New System.Windows.Forms.TextBox
        Me.NEAG04_txtTokUniKoGenGak = New System.Windows.Forms.TextBox
        Me.NEAG04_txtTokUniJunGenGak = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.NEAG04_txtTokSyokugenGakTan = New System.Windows.Forms.TextBox
        Me.NEAG04_txtTokSyokugenGak = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.NEAG04_cboTokStrYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokStrYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokStrYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokEndYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokEndYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokEndYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokEndYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokStrYMDGG = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._Label11_10 = New System.Windows.Forms.Label
        Me._Label12_1 = New System.Windows.Forms.Label
        Me._Label11_1 = New System.Windows.Forms.Label
        Me._Label10_1 = New System.Windows.Forms.Label
        Me._Label12_10 = New System.Windows.Forms.Label
        Me._Label10_10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.NEAG04_txtFukuKeigenRt = New System.Windows.Forms.TextBox
        Me.NEAG04_cboFukuStrYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboFukuEndYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboFukuEndYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboFukuEndYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboFukuStrYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboFukuStrYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboFukuEndYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboFukuStrYMDGG = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me._Label12_12 = New System.Windows.Forms.Label
        Me._Label10_6 = New System.Windows.Forms.Label
        Me._Label11_6 = New System.Windows.Forms.Label
        Me._Label10_3 = New System.Windows.Forms.Label
        Me._Label11_3 = New System.Windows.Forms.Label
        Me._Label12_3 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG04_cboTokGenTai)
        Me.Frame1.Controls.Add(Me.NEAG04_cboTokSinchuKbn)
        Me.Frame1.Controls.Add(Me.NEAG04_cboTokKaisaKbn)
        Me.Frame1.Controls.Add(Me.Frame4)
        Me.Frame1.Controls.Add(Me.NEAG04_txtTokSyokugenGakTan)
        Me.Frame1.Controls.Add(Me.NEAG04_txtTokSyokugenGak)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.NEAG04_cboTokStrYMDDD)
        Me.Frame1.Controls.Add(Me.NEAG04_cboTokStrYMDMM)
        Me.Frame1.Controls.Add(Me.NEAG04_cboTokStrYMDYY)
        Me.Frame1.Controls.Add(Me.NEAG04_cboTokEndYMDDD)
        Me.Frame1.Controls.Add(Me.NEAG04_cboTokEndYMDMM)
        Me.Frame1.Controls.Add(Me.NEAG04_cboTokEndYMDYY)
        Me.Frame1.Controls.Add(Me.NEAG04_cboTokEndYMDGG)
        Me.Frame1.Controls.Add(Me.NEAG04_cboTokStrYMDGG)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me._Label11_10)
        Me.Frame1.Controls.Add(Me._Label12_1)
        Me.Frame1.Controls.Add(Me._Label11_1)
        Me.Frame1.Controls.Add(Me._Label10_1)
        Me.Frame1.Controls.Add(Me._Label12_10)
        Me.Frame1.Controls.Add(Me._Label10_10)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(965, 224)
        Me.Frame1.TabIndex = 14
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "特定入所者介護サービス"
        '
        'NEAG04_cboTokGenTai
        '
        Me.NEAG04_cboTokGenTai.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokGenTai.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokGenTai.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokGenTai.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokGenTai.Location = New System.Drawing.Point(812, 16)
        Me.NEAG04_cboTokGenTai.Name = "NEAG04_cboTokGenTai"
        Me.NEAG04_cboTokGenTai.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokGenTai.Size = New System.Drawing.Size(115, 21)
        Me.NEAG04_cboTokGenTai.TabIndex = 16
        '
        'NEAG04_cboTokSinchuKbn
        '
        Me.NEAG04_cboTokSinchuKbn.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokSinchuKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokSinchuKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokSinchuKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokSinchuKbn.Location = New System.Drawing.Point(168, 16)
        Me.NEAG04_cboTokSinchuKbn.Name = "NEAG04_cboTokSinchuKbn"
        Me.NEAG04_cboTokSinchuKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokSinchuKbn.Size = New System.Drawing.Size(115, 21)
        Me.NEAG04_cboTokSinchuKbn.TabIndex = 14
        '
        'NEAG04_cboTokKaisaKbn
        '
        Me.NEAG04_cboTokKaisaKbn.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokKaisaKbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokKaisaKbn.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokKaisaKbn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokKaisaKbn.Location = New System.Drawing.Point(508, 16)
        Me.NEAG04_cboTokKaisaKbn.Name = "NEAG04_cboTokKaisaKbn"
        Me.NEAG04_cboTokKaisaKbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokKaisaKbn.Size = New System.Drawing.Size(124, 21)
        Me.NEAG04_cboTokKaisaKbn.TabIndex = 15
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG04_txtTokSin3GenGak)
        Me.Frame4.Controls.Add(Me.Label12)
        Me.Frame4.Controls.Add(Me.NEAG04_txtTokSin2GenGak)
        Me.Frame4.Controls.Add(Me.Label11)
        Me.Frame4.Controls.Add(Me.NEAG04_txtTokTatoGenGak)
        Me.Frame4.Controls.Add(Me.NEAG04_txtTokJurRouGenGak)
        Me.Frame4.Controls.Add(Me.NEAG04_txtTokJurTokGenGak)
        Me.Frame4.Controls.Add(Me.NEAG04_txtTokUniKoGenGak)
        Me.Frame4.Controls.Add(Me.NEAG04_txtTokUniJunGenGak)
        Me.Frame4.Controls.Add(Me.Label8)
        Me.Frame4.Controls.Add(Me.Label7)
        Me.Frame4.Controls.Add(Me.Label6)
        Me.Frame4.Controls.Add(Me.Label36)
        Me.Frame4.Controls.Add(Me.Label38)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 74)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(950, 109)
        Me.Frame4.TabIndex = 19
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "居住費負担限度額"
        '
        'NEAG04_txtTokSin3GenGak
        '
        Me.NEAG04_txtTokSin3GenGak.AcceptsReturn = True
        Me.NEAG04_txtTokSin3GenGak.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG04_txtTokSin3GenGak.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtTokSin3GenGak.Enabled = False
        Me.NEAG04_txtTokSin3GenGak.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtTokSin3GenGak.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtTokSin3GenGak.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtTokSin3GenGak.Location = New System.Drawing.Point(500, 79)
        Me.NEAG04_txtTokSin3GenGak.MaxLength = 4
        Me.NEAG04_txtTokSin3GenGak.Name = "NEAG04_txtTokSin3GenGak"
        Me.NEAG04_txtTokSin3GenGak.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtTokSin3GenGak.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtTokSin3GenGak.TabIndex = 25
        Me.NEAG04_txtTokSin3GenGak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(312, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(187, 20)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "未使用２"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG04_txtTokSin2GenGak
        '
        Me.NEAG04_txtTokSin2GenGak.AcceptsReturn = True
        Me.NEAG04_txtTokSin2GenGak.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG04_txtTokSin2GenGak.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtTokSin2GenGak.Enabled = False
        Me.NEAG04_txtTokSin2GenGak.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtTokSin2GenGak.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtTokSin2GenGak.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtTokSin2GenGak.Location = New System.Drawing.Point(174, 79)
        Me.NEAG04_txtTokSin2GenGak.MaxLength = 4
        Me.NEAG04_txtTokSin2GenGak.Name = "NEAG04_txtTokSin2GenGak"
        Me.NEAG04_txtTokSin2GenGak.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtTokSin2GenGak.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtTokSin2GenGak.TabIndex = 24
        Me.NEAG04_txtTokSin2GenGak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 79)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(162, 20)
        Me.Label11.TabIndex = 56
        Me.Label11.Text = "未使用１"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG04_txtTokTatoGenGak
        '
        Me.NEAG04_txtTokTatoGenGak.AcceptsReturn = True
        Me.NEAG04_txtTokTatoGenGak.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtTokTatoGenGak.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtTokTatoGenGak.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtTokTatoGenGak.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtTokTatoGenGak.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtTokTatoGenGak.Location = New System.Drawing.Point(500, 48)
        Me.NEAG04_txtTokTatoGenGak.MaxLength = 4
        Me.NEAG04_txtTokTatoGenGak.Name = "NEAG04_txtTokTatoGenGak"
        Me.NEAG04_txtTokTatoGenGak.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtTokTatoGenGak.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtTokTatoGenGak.TabIndex = 23
        Me.NEAG04_txtTokTatoGenGak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NEAG04_txtTokJurRouGenGak
        '
        Me.NEAG04_txtTokJurRouGenGak.AcceptsReturn = True
        Me.NEAG04_txtTokJurRouGenGak.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtTokJurRouGenGak.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtTokJurRouGenGak.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtTokJurRouGenGak.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtTokJurRouGenGak.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtTokJurRouGenGak.Location = New System.Drawing.Point(174, 48)
        Me.NEAG04_txtTokJurRouGenGak.MaxLength = 4
        Me.NEAG04_txtTokJurRouGenGak.Name = "NEAG04_txtTokJurRouGenGak"
        Me.NEAG04_txtTokJurRouGenGak.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtTokJurRouGenGak.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtTokJurRouGenGak.TabIndex = 22
        Me.NEAG04_txtTokJurRouGenGak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NEAG04_txtTokJurTokGenGak
        '
        Me.NEAG04_txtTokJurTokGenGak.AcceptsReturn = True
        Me.NEAG04_txtTokJurTokGenGak.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtTokJurTokGenGak.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtTokJurTokGenGak.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtTokJurTokGenGak.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtTokJurTokGenGak.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtTokJurTokGenGak.Location = New System.Drawing.Point(804, 15)
        Me.NEAG04_txtTokJurTokGenGak.MaxLength = 4
        Me.NEAG04_txtTokJurTokGenGak.Name = "NEAG04_txtTokJurTokGenGak"
        Me.NEAG04_txtTokJurTokGenGak.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtTokJurTokGenGak.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtTokJurTokGenGak.TabIndex = 21
        Me.NEAG04_txtTokJurTokGenGak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NEAG04_txtTokUniKoGenGak
        '
        Me.NEAG04_txtTokUniKoGenGak.AcceptsReturn = True
        Me.NEAG04_txtTokUniKoGenGak.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtTokUniKoGenGak.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtTokUniKoGenGak.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtTokUniKoGenGak.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtTokUniKoGenGak.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtTokUniKoGenGak.Location = New System.Drawing.Point(174, 15)
        Me.NEAG04_txtTokUniKoGenGak.MaxLength = 4
        Me.NEAG04_txtTokUniKoGenGak.Name = "NEAG04_txtTokUniKoGenGak"
        Me.NEAG04_txtTokUniKoGenGak.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtTokUniKoGenGak.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtTokUniKoGenGak.TabIndex = 19
        Me.NEAG04_txtTokUniKoGenGak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NEAG04_txtTokUniJunGenGak
        '
        Me.NEAG04_txtTokUniJunGenGak.AcceptsReturn = True
        Me.NEAG04_txtTokUniJunGenGak.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtTokUniJunGenGak.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtTokUniJunGenGak.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtTokUniJunGenGak.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtTokUniJunGenGak.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtTokUniJunGenGak.Location = New System.Drawing.Point(500, 15)
        Me.NEAG04_txtTokUniJunGenGak.MaxLength = 4
        Me.NEAG04_txtTokUniJunGenGak.Name = "NEAG04_txtTokUniJunGenGak"
        Me.NEAG04_txtTokUniJunGenGak.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtTokUniJunGenGak.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtTokUniJunGenGak.TabIndex = 20
        Me.NEAG04_txtTokUniJunGenGak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(312, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(187, 20)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "多床室"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(162, 20)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "従来型個室(老・医)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(656, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(147, 20)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "従来型個室（特)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(312, 15)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(187, 20)
        Me.Label36.TabIndex = 50
        Me.Label36.Text = "ユニット型個室的多床室"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(12, 15)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(162, 20)
        Me.Label38.TabIndex = 49
        Me.Label38.Text = "ユニット型個室"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG04_txtTokSyokugenGakTan
        '
        Me.NEAG04_txtTokSyokugenGakTan.AcceptsReturn = True
        Me.NEAG04_txtTokSyokugenGakTan.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtTokSyokugenGakTan.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtTokSyokugenGakTan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtTokSyokugenGakTan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtTokSyokugenGakTan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtTokSyokugenGakTan.Location = New System.Drawing.Point(678, 47)
        Me.NEAG04_txtTokSyokugenGakTan.MaxLength = 4
        Me.NEAG04_txtTokSyokugenGakTan.Name = "NEAG04_txtTokSyokugenGakTan"
        Me.NEAG04_txtTokSyokugenGakTan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtTokSyokugenGakTan.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtTokSyokugenGakTan.TabIndex = 18
        Me.NEAG04_txtTokSyokugenGakTan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NEAG04_txtTokSyokugenGak
        '
        Me.NEAG04_txtTokSyokugenGak.AcceptsReturn = True
        Me.NEAG04_txtTokSyokugenGak.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtTokSyokugenGak.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtTokSyokugenGak.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtTokSyokugenGak.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtTokSyokugenGak.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtTokSyokugenGak.Location = New System.Drawing.Point(204, 48)
        Me.NEAG04_txtTokSyokugenGak.MaxLength = 4
        Me.NEAG04_txtTokSyokugenGak.Name = "NEAG04_txtTokSyokugenGak"
        Me.NEAG04_txtTokSyokugenGak.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtTokSyokugenGak.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtTokSyokugenGak.TabIndex = 17
        Me.NEAG04_txtTokSyokugenGak.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(494, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(183, 21)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "食費負担限度額 短期"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG04_cboTokStrYMDDD
        '
        Me.NEAG04_cboTokStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokStrYMDDD.Location = New System.Drawing.Point(344, 193)
        Me.NEAG04_cboTokStrYMDDD.Name = "NEAG04_cboTokStrYMDDD"
        Me.NEAG04_cboTokStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokStrYMDDD.TabIndex = 31
        '
        'NEAG04_cboTokStrYMDMM
        '
        Me.NEAG04_cboTokStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokStrYMDMM.Location = New System.Drawing.Point(288, 193)
        Me.NEAG04_cboTokStrYMDMM.Name = "NEAG04_cboTokStrYMDMM"
        Me.NEAG04_cboTokStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokStrYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokStrYMDMM.TabIndex = 29
        '
        'NEAG04_cboTokStrYMDYY
        '
        Me.NEAG04_cboTokStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokStrYMDYY.Location = New System.Drawing.Point(232, 193)
        Me.NEAG04_cboTokStrYMDYY.Name = "NEAG04_cboTokStrYMDYY"
        Me.NEAG04_cboTokStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokStrYMDYY.TabIndex = 28
        '
        'NEAG04_cboTokEndYMDDD
        '
        Me.NEAG04_cboTokEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokEndYMDDD.Location = New System.Drawing.Point(815, 193)
        Me.NEAG04_cboTokEndYMDDD.Name = "NEAG04_cboTokEndYMDDD"
        Me.NEAG04_cboTokEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokEndYMDDD.TabIndex = 37
        '
        'NEAG04_cboTokEndYMDMM
        '
        Me.NEAG04_cboTokEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokEndYMDMM.Location = New System.Drawing.Point(759, 193)
        Me.NEAG04_cboTokEndYMDMM.Name = "NEAG04_cboTokEndYMDMM"
        Me.NEAG04_cboTokEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokEndYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokEndYMDMM.TabIndex = 36
        '
        'NEAG04_cboTokEndYMDYY
        '
        Me.NEAG04_cboTokEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokEndYMDYY.Location = New System.Drawing.Point(703, 193)
        Me.NEAG04_cboTokEndYMDYY.Name = "NEAG04_cboTokEndYMDYY"
        Me.NEAG04_cboTokEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokEndYMDYY.TabIndex = 35
        '
        'NEAG04_cboTokEndYMDGG
        '
        Me.NEAG04_cboTokEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokEndYMDGG.Location = New System.Drawing.Point(640, 193)
        Me.NEAG04_cboTokEndYMDGG.Name = "NEAG04_cboTokEndYMDGG"
        Me.NEAG04_cboTokEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboTokEndYMDGG.TabIndex = 34
        '
        'NEAG04_cboTokStrYMDGG
        '
        Me.NEAG04_cboTokStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokStrYMDGG.Location = New System.Drawing.Point(168, 193)
        Me.NEAG04_cboTokStrYMDGG.Name = "NEAG04_cboTokStrYMDGG"
        Me.NEAG04_cboTokStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboTokStrYMDGG.TabIndex = 27
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(20, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(183, 21)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "食費負担限度額 施設"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(664, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(147, 21)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "特例減額措置対象"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(320, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(187, 21)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "サービス区分"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label11_10
        '
        Me._Label11_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_10.Location = New System.Drawing.Point(795, 193)
        Me._Label11_10.Name = "_Label11_10"
        Me._Label11_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_10.Size = New System.Drawing.Size(20, 21)
        Me._Label11_10.TabIndex = 10
        Me._Label11_10.Text = "月"
        '
        '_Label12_1
        '
        Me._Label12_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_1.Location = New System.Drawing.Point(268, 193)
        Me._Label12_1.Name = "_Label12_1"
        Me._Label12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_1.Size = New System.Drawing.Size(20, 21)
        Me._Label12_1.TabIndex = 24
        Me._Label12_1.Text = "年"
        '
        '_Label11_1
        '
        Me._Label11_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_1.Location = New System.Drawing.Point(324, 193)
        Me._Label11_1.Name = "_Label11_1"
        Me._Label11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_1.Size = New System.Drawing.Size(20, 21)
        Me._Label11_1.TabIndex = 23
        Me._Label11_1.Text = "月"
        '
        '_Label10_1
        '
        Me._Label10_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_1.Location = New System.Drawing.Point(382, 193)
        Me._Label10_1.Name = "_Label10_1"
        Me._Label10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_1.Size = New System.Drawing.Size(20, 21)
        Me._Label10_1.TabIndex = 13
        Me._Label10_1.Text = "日"
        '
        '_Label12_10
        '
        Me._Label12_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_10.Location = New System.Drawing.Point(739, 193)
        Me._Label12_10.Name = "_Label12_10"
        Me._Label12_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_10.Size = New System.Drawing.Size(20, 21)
        Me._Label12_10.TabIndex = 11
        Me._Label12_10.Text = "年"
        '
        '_Label10_10
        '
        Me._Label10_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_10.Location = New System.Drawing.Point(851, 193)
        Me._Label10_10.Name = "_Label10_10"
        Me._Label10_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_10.Size = New System.Drawing.Size(20, 21)
        Me._Label10_10.TabIndex = 9
        Me._Label10_10.Text = "日"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(494, 193)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(147, 21)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "適用終了年月日"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(20, 193)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(147, 21)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "適用開始年月日"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(20, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(147, 21)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "認定申請中区分"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.NEAG04_txtFukuKeigenRt)
        Me.Frame6.Controls.Add(Me.NEAG04_cboFukuStrYMDDD)
        Me.Frame6.Controls.Add(Me.NEAG04_cboFukuEndYMDYY)
        Me.Frame6.Controls.Add(Me.NEAG04_cboFukuEndYMDMM)
        Me.Frame6.Controls.Add(Me.NEAG04_cboFukuEndYMDDD)
        Me.Frame6.Controls.Add(Me.NEAG04_cboFukuStrYMDYY)
        Me.Frame6.Controls.Add(Me.NEAG04_cboFukuStrYMDMM)
        Me.Frame6.Controls.Add(Me.NEAG04_cboFukuEndYMDGG)
        Me.Frame6.Controls.Add(Me.NEAG04_cboFukuStrYMDGG)
        Me.Frame6.Controls.Add(Me.Label9)
        Me.Frame6.Controls.Add(Me._Label12_12)
        Me.Frame6.Controls.Add(Me._Label10_6)
        Me.Frame6.Controls.Add(Me._Label11_6)
        Me.Frame6.Controls.Add(Me._Label10_3)
        Me.Frame6.Controls.Add(Me._Label11_3)
        Me.Frame6.Controls.Add(Me._Label12_3)
        Me.Frame6.Controls.Add(Me.Label52)
        Me.Frame6.Controls.Add(Me.Label48)
        Me.Frame6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 234)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(965, 80)
        Me.Frame6.TabIndex = 38
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "社会福祉法人軽減情報"
        '
        'NEAG04_txtFukuKeigenRt
        '
        Me.NEAG04_txtFukuKeigenRt.AcceptsReturn = True
        Me.NEAG04_txtFukuKeigenRt.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtFukuKeigenRt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtFukuKeigenRt.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtFukuKeigenRt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtFukuKeigenRt.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtFukuKeigenRt.Location = New System.Drawing.Point(168, 16)
        Me.NEAG04_txtFukuKeigenRt.MaxLength = 5
        Me.NEAG04_txtFukuKeigenRt.Name = "NEAG04_txtFukuKeigenRt"
        Me.NEAG04_txtFukuKeigenRt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtFukuKeigenRt.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtFukuKeigenRt.TabIndex = 38
        Me.NEAG04_txtFukuKeigenRt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NEAG04_cboFukuStrYMDDD
        '
        Me.NEAG04_cboFukuStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboFukuStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboFukuStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboFukuStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboFukuStrYMDDD.Location = New System.Drawing.Point(344, 49)
        Me.NEAG04_cboFukuStrYMDDD.Name = "NEAG04_cboFukuStrYMDDD"
        Me.NEAG04_cboFukuStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboFukuStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboFukuStrYMDDD.TabIndex = 42
        '
        'NEAG04_cboFukuEndYMDYY
        '
        Me.NEAG04_cboFukuEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboFukuEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboFukuEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboFukuEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboFukuEndYMDYY.Location = New System.Drawing.Point(703, 49)
        Me.NEAG04_cboFukuEndYMDYY.Name = "NEAG04_cboFukuEndYMDYY"
        Me.NEAG04_cboFukuEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboFukuEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboFukuEndYMDYY.TabIndex = 45
        '
        'NEAG04_cboFukuEndYMDMM
        '
        Me.NEAG04_cboFukuEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboFukuEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboFukuEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboFukuEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboFukuEndYMDMM.Location = New System.Drawing.Point(759, 49)
        Me.NEAG04_cboFukuEndYMDMM.Name = "NEAG04_cboFukuEndYMDMM"
        Me.NEAG04_cboFukuEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboFukuEndYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboFukuEndYMDMM.TabIndex = 46
        '
        'NEAG04_cboFukuEndYMDDD
        '
        Me.NEAG04_cboFukuEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboFukuEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboFukuEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboFukuEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboFukuEndYMDDD.Location = New System.Drawing.Point(815, 49)
        Me.NEAG04_cboFukuEndYMDDD.Name = "NEAG04_cboFukuEndYMDDD"
        Me.NEAG04_cboFukuEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboFukuEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboFukuEndYMDDD.TabIndex = 47
        '
        'NEAG04_cboFukuStrYMDYY
        '
        Me.NEAG04_cboFukuStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboFukuStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboFukuStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboFukuStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboFukuStrYMDYY.Location = New System.Drawing.Point(232, 49)
        Me.NEAG04_cboFukuStrYMDYY.Name = "NEAG04_cboFukuStrYMDYY"
        Me.NEAG04_cboFukuStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboFukuStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboFukuStrYMDYY.TabIndex = 40
        '
        'NEAG04_cboFukuStrYMDMM
        '
        Me.NEAG04_cboFukuStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboFukuStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboFukuStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboFukuStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboFukuStrYMDMM.Location = New System.Drawing.Point(288, 49)
        Me.NEAG04_cboFukuStrYMDMM.Name = "NEAG04_cboFukuStrYMDMM"
        Me.NEAG04_cboFukuStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboFukuStrYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboFukuStrYMDMM.TabIndex = 41
        '
        'NEAG04_cboFukuEndYMDGG
        '
        Me.NEAG04_cboFukuEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboFukuEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboFukuEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboFukuEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboFukuEndYMDGG.Location = New System.Drawing.Point(640, 49)
        Me.NEAG04_cboFukuEndYMDGG.Name = "NEAG04_cboFukuEndYMDGG"
        Me.NEAG04_cboFukuEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboFukuEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboFukuEndYMDGG.TabIndex = 44
        '
        'NEAG04_cboFukuStrYMDGG
        '
        Me.NEAG04_cboFukuStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboFukuStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboFukuStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboFukuStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboFukuStrYMDGG.Location = New System.Drawing.Point(168, 49)
        Me.NEAG04_cboFukuStrYMDGG.Name = "NEAG04_cboFukuStrYMDGG"
        Me.NEAG04_cboFukuStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboFukuStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboFukuStrYMDGG.TabIndex = 39
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(20, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(147, 21)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "軽減率"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label12_12
        '
        Me._Label12_12.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_12.Location = New System.Drawing.Point(739, 49)
        Me._Label12_12.Name = "_Label12_12"
        Me._Label12_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_12.Size = New System.Drawing.Size(20, 21)
        Me._Label12_12.TabIndex = 2
        Me._Label12_12.Text = "年"
        '
        '_Label10_6
        '
        Me._Label10_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_6.Location = New System.Drawing.Point(851, 49)
        Me._Label10_6.Name = "_Label10_6"
        Me._Label10_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_6.Size = New System.Drawing.Size(20, 21)
        Me._Label10_6.TabIndex = 0
        Me._Label10_6.Text = "日"
        '
        '_Label11_6
        '
        Me._Label11_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_6.Location = New System.Drawing.Point(795, 49)
        Me._Label11_6.Name = "_Label11_6"
        Me._Label11_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_6.Size = New System.Drawing.Size(20, 21)
        Me._Label11_6.TabIndex = 1
        Me._Label11_6.Text = "月"
        '
        '_Label10_3
        '
        Me._Label10_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_3.Location = New System.Drawing.Point(382, 49)
        Me._Label10_3.Name = "_Label10_3"
        Me._Label10_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_3.Size = New System.Drawing.Size(20, 21)
        Me._Label10_3.TabIndex = 4
        Me._Label10_3.Text = "日"
        '
        '_Label11_3
        '
        Me._Label11_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_3.Location = New System.Drawing.Point(324, 49)
        Me._Label11_3.Name = "_Label11_3"
        Me._Label11_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_3.Size = New System.Drawing.Size(20, 21)
        Me._Label11_3.TabIndex = 5
        Me._Label11_3.Text = "月"
        '
        '_Label12_3
        '
        Me._Label12_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_3.Location = New System.Drawing.Point(268, 49)
        Me._Label12_3.Name = "_Label12_3"
        Me._Label12_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_3.Size = New System.Drawing.Size(20, 21)
        Me._Label12_3.TabIndex = 6
        Me._Label12_3.Text = "年"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(494, 49)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(147, 21)
        Me.Label52.TabIndex = 3
        Me.Label52.Text = "適用終了年月日"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(20, 49)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(147, 21)
        Me.Label48.TabIndex = 7
        Me.Label48.Text = "適用開始年月日"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Tab13
        '
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame6)
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Name = "Tab13"
        Me.Size = New System.Drawing.Size(977, 353)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
