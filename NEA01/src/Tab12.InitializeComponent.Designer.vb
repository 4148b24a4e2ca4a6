Partial Friend Class Tab12
    Inherits System.Windows.Forms.UserControl
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cboHMNGNDStrYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHMNGNDStrYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHMNGNDStrYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHMNGNDEndYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHMNGNDEndYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHMNGNDEndYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHMNGNDEndYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHMNGNDStrYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_txtHMNGNDGK = New System.Windows.Forms.TextBox()
        Me._Label11_10 = New System.Windows.Forms.Label()
        Me._Label12_1 = New System.Windows.Forms.Label()
        Me._Label11_1 = New System.Windows.Forms.Label()
        Me._Label10_1 = New System.Windows.Forms.Label()
        Me._Label12_10 = New System.Windows.Forms.Label()
        Me._Label10_10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cboSyokiboKyotakuServiceRiyo = New System.Windows.Forms.ComboBox()
        Me.NEAG04_txtRJNJuKyuNo = New System.Windows.Forms.TextBox()
        Me.NEAG04_txtRJNSiCyoSNNo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cboKYFDWNStrYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKYFDWNEndYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKYFDWNEndYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKYFDWNEndYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKYFDWNStrYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKYFDWNStrYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKYFDWNEndYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboKYFDWNStrYMDGG = New System.Windows.Forms.ComboBox()
        Me._Label12_12 = New System.Windows.Forms.Label()
        Me._Label10_6 = New System.Windows.Forms.Label()
        Me._Label11_6 = New System.Windows.Forms.Label()
        Me._Label10_3 = New System.Windows.Forms.Label()
        Me._Label11_3 = New System.Windows.Forms.Label()
        Me._Label12_3 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cboSKNEndYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKNEndYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKNEndYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKNStrYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKNStrYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKNStrYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKNStrYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboSKNEndYMDGG = New System.Windows.Forms.ComboBox()
        Me._Label10_5 = New System.Windows.Forms.Label()
        Me._Label11_5 = New System.Windows.Forms.Label()
        Me._Label12_5 = New System.Windows.Forms.Label()
        Me._Label10_2 = New System.Windows.Forms.Label()
        Me._Label11_2 = New System.Windows.Forms.Label()
        Me._Label12_2 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cboRiYoEndYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboRiYoEndYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboRiYoEndYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboRiYoStrYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboRiYoStrYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboRiYoStrYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_txtRiYoKYFRIT = New System.Windows.Forms.TextBox()
        Me.NEAG04_cboRiYoKBN = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboGenSNSeiKBN = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboRiYoStrYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboRiYoEndYMDGG = New System.Windows.Forms.ComboBox()
        Me._Label10_4 = New System.Windows.Forms.Label()
        Me._Label11_4 = New System.Windows.Forms.Label()
        Me._Label12_4 = New System.Windows.Forms.Label()
        Me._Label10_0 = New System.Windows.Forms.Label()
        Me._Label11_0 = New System.Windows.Forms.Label()
        Me._Label12_0 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cboTNKGNDStrYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboTNKGNDStrYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboTNKGNDStrYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboTNKGNDEndYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboTNKGNDEndYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboTNKGNDEndYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboTNKGNDEndYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboTNKGNDStrYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_txtTNKGNDGK = New System.Windows.Forms.TextBox()
        Me._Label12_6 = New System.Windows.Forms.Label()
        Me._Label12_11 = New System.Windows.Forms.Label()
        Me._Label11_11 = New System.Windows.Forms.Label()
        Me._Label10_11 = New System.Windows.Forms.Label()
        Me._Label11_9 = New System.Windows.Forms.Label()
        Me._Label10_9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cboHYJNEndYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHYJNEndYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHYJNEndYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHYJNEndYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHYJNStrYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHYJNStrYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHYJNStrYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_txtHYJNFTNGK = New System.Windows.Forms.TextBox()
        Me.NEAG04_cboHYJNStrYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboHYJNKBN = New System.Windows.Forms.ComboBox()
        Me._Label10_8 = New System.Windows.Forms.Label()
        Me._Label11_8 = New System.Windows.Forms.Label()
        Me._Label12_8 = New System.Windows.Forms.Label()
        Me._Label10_7 = New System.Windows.Forms.Label()
        Me._Label11_7 = New System.Windows.Forms.Label()
        Me._Label12_7 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG04_cboHMNGNDStrYMDDD)
        Me.Frame1.Controls.Add(Me.NEAG04_cboHMNGNDStrYMDMM)
        Me.Frame1.Controls.Add(Me.NEAG04_cboHMNGNDStrYMDYY)
        Me.Frame1.Controls.Add(Me.NEAG04_cboHMNGNDEndYMDDD)
        Me.Frame1.Controls.Add(Me.NEAG04_cboHMNGNDEndYMDMM)
        Me.Frame1.Controls.Add(Me.NEAG04_cboHMNGNDEndYMDYY)
        Me.Frame1.Controls.Add(Me.NEAG04_cboHMNGNDEndYMDGG)
        Me.Frame1.Controls.Add(Me.NEAG04_cboHMNGNDStrYMDGG)
        Me.Frame1.Controls.Add(Me.NEAG04_txtHMNGNDGK)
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
        Me.Frame1.Size = New System.Drawing.Size(965, 43)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "訪問通所サービス支給限度基準額"
        '
        'NEAG04_cboHMNGNDStrYMDDD
        '
        Me.NEAG04_cboHMNGNDStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHMNGNDStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHMNGNDStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHMNGNDStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHMNGNDStrYMDDD.Location = New System.Drawing.Point(544, 16)
        Me.NEAG04_cboHMNGNDStrYMDDD.Name = "NEAG04_cboHMNGNDStrYMDDD"
        Me.NEAG04_cboHMNGNDStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHMNGNDStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHMNGNDStrYMDDD.TabIndex = 33
        '
        'NEAG04_cboHMNGNDStrYMDMM
        '
        Me.NEAG04_cboHMNGNDStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHMNGNDStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHMNGNDStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHMNGNDStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHMNGNDStrYMDMM.Location = New System.Drawing.Point(488, 16)
        Me.NEAG04_cboHMNGNDStrYMDMM.Name = "NEAG04_cboHMNGNDStrYMDMM"
        Me.NEAG04_cboHMNGNDStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHMNGNDStrYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHMNGNDStrYMDMM.TabIndex = 32
        '
        'NEAG04_cboHMNGNDStrYMDYY
        '
        Me.NEAG04_cboHMNGNDStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHMNGNDStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHMNGNDStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHMNGNDStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHMNGNDStrYMDYY.Location = New System.Drawing.Point(432, 16)
        Me.NEAG04_cboHMNGNDStrYMDYY.Name = "NEAG04_cboHMNGNDStrYMDYY"
        Me.NEAG04_cboHMNGNDStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHMNGNDStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHMNGNDStrYMDYY.TabIndex = 31
        '
        'NEAG04_cboHMNGNDEndYMDDD
        '
        Me.NEAG04_cboHMNGNDEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHMNGNDEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHMNGNDEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHMNGNDEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHMNGNDEndYMDDD.Location = New System.Drawing.Point(899, 16)
        Me.NEAG04_cboHMNGNDEndYMDDD.Name = "NEAG04_cboHMNGNDEndYMDDD"
        Me.NEAG04_cboHMNGNDEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHMNGNDEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHMNGNDEndYMDDD.TabIndex = 37
        '
        'NEAG04_cboHMNGNDEndYMDMM
        '
        Me.NEAG04_cboHMNGNDEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHMNGNDEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHMNGNDEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHMNGNDEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHMNGNDEndYMDMM.Location = New System.Drawing.Point(843, 16)
        Me.NEAG04_cboHMNGNDEndYMDMM.Name = "NEAG04_cboHMNGNDEndYMDMM"
        Me.NEAG04_cboHMNGNDEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHMNGNDEndYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHMNGNDEndYMDMM.TabIndex = 36
        '
        'NEAG04_cboHMNGNDEndYMDYY
        '
        Me.NEAG04_cboHMNGNDEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHMNGNDEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHMNGNDEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHMNGNDEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHMNGNDEndYMDYY.Location = New System.Drawing.Point(787, 16)
        Me.NEAG04_cboHMNGNDEndYMDYY.Name = "NEAG04_cboHMNGNDEndYMDYY"
        Me.NEAG04_cboHMNGNDEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHMNGNDEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHMNGNDEndYMDYY.TabIndex = 35
        '
        'NEAG04_cboHMNGNDEndYMDGG
        '
        Me.NEAG04_cboHMNGNDEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHMNGNDEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHMNGNDEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHMNGNDEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHMNGNDEndYMDGG.Location = New System.Drawing.Point(724, 16)
        Me.NEAG04_cboHMNGNDEndYMDGG.Name = "NEAG04_cboHMNGNDEndYMDGG"
        Me.NEAG04_cboHMNGNDEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHMNGNDEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboHMNGNDEndYMDGG.TabIndex = 34
        '
        'NEAG04_cboHMNGNDStrYMDGG
        '
        Me.NEAG04_cboHMNGNDStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHMNGNDStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHMNGNDStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHMNGNDStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHMNGNDStrYMDGG.Location = New System.Drawing.Point(369, 16)
        Me.NEAG04_cboHMNGNDStrYMDGG.Name = "NEAG04_cboHMNGNDStrYMDGG"
        Me.NEAG04_cboHMNGNDStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHMNGNDStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboHMNGNDStrYMDGG.TabIndex = 30
        '
        'NEAG04_txtHMNGNDGK
        '
        Me.NEAG04_txtHMNGNDGK.AcceptsReturn = True
        Me.NEAG04_txtHMNGNDGK.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtHMNGNDGK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtHMNGNDGK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtHMNGNDGK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtHMNGNDGK.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtHMNGNDGK.Location = New System.Drawing.Point(121, 16)
        Me.NEAG04_txtHMNGNDGK.MaxLength = 6
        Me.NEAG04_txtHMNGNDGK.Name = "NEAG04_txtHMNGNDGK"
        Me.NEAG04_txtHMNGNDGK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtHMNGNDGK.Size = New System.Drawing.Size(84, 20)
        Me.NEAG04_txtHMNGNDGK.TabIndex = 29
        Me.NEAG04_txtHMNGNDGK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Label11_10
        '
        Me._Label11_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_10.Location = New System.Drawing.Point(879, 16)
        Me._Label11_10.Name = "_Label11_10"
        Me._Label11_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_10.Size = New System.Drawing.Size(20, 21)
        Me._Label11_10.TabIndex = 98
        Me._Label11_10.Text = "月"
        '
        '_Label12_1
        '
        Me._Label12_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_1.Location = New System.Drawing.Point(468, 16)
        Me._Label12_1.Name = "_Label12_1"
        Me._Label12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_1.Size = New System.Drawing.Size(20, 21)
        Me._Label12_1.TabIndex = 113
        Me._Label12_1.Text = "年"
        '
        '_Label11_1
        '
        Me._Label11_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_1.Location = New System.Drawing.Point(524, 16)
        Me._Label11_1.Name = "_Label11_1"
        Me._Label11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_1.Size = New System.Drawing.Size(20, 21)
        Me._Label11_1.TabIndex = 112
        Me._Label11_1.Text = "月"
        '
        '_Label10_1
        '
        Me._Label10_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_1.Location = New System.Drawing.Point(580, 16)
        Me._Label10_1.Name = "_Label10_1"
        Me._Label10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_1.Size = New System.Drawing.Size(20, 21)
        Me._Label10_1.TabIndex = 111
        Me._Label10_1.Text = "日"
        '
        '_Label12_10
        '
        Me._Label12_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_10.Location = New System.Drawing.Point(823, 16)
        Me._Label12_10.Name = "_Label12_10"
        Me._Label12_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_10.Size = New System.Drawing.Size(20, 21)
        Me._Label12_10.TabIndex = 100
        Me._Label12_10.Text = "年"
        '
        '_Label10_10
        '
        Me._Label10_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_10.Location = New System.Drawing.Point(935, 16)
        Me._Label10_10.Name = "_Label10_10"
        Me._Label10_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_10.Size = New System.Drawing.Size(20, 21)
        Me._Label10_10.TabIndex = 96
        Me._Label10_10.Text = "日"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(608, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(116, 21)
        Me.Label13.TabIndex = 102
        Me.Label13.Text = "管理終了年月日"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(252, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(117, 21)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "管理開始年月日"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(117, 21)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "支給限度基準額"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.NEAG04_cboSyokiboKyotakuServiceRiyo)
        Me.Frame7.Controls.Add(Me.NEAG04_txtRJNJuKyuNo)
        Me.Frame7.Controls.Add(Me.NEAG04_txtRJNSiCyoSNNo)
        Me.Frame7.Controls.Add(Me.Label4)
        Me.Frame7.Controls.Add(Me.Label63)
        Me.Frame7.Controls.Add(Me.Label59)
        Me.Frame7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(8, 304)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(965, 43)
        Me.Frame7.TabIndex = 107
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "老人保険受給者"
        '
        'NEAG04_cboSyokiboKyotakuServiceRiyo
        '
        Me.NEAG04_cboSyokiboKyotakuServiceRiyo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSyokiboKyotakuServiceRiyo.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSyokiboKyotakuServiceRiyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSyokiboKyotakuServiceRiyo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSyokiboKyotakuServiceRiyo.Location = New System.Drawing.Point(829, 16)
        Me.NEAG04_cboSyokiboKyotakuServiceRiyo.Name = "NEAG04_cboSyokiboKyotakuServiceRiyo"
        Me.NEAG04_cboSyokiboKyotakuServiceRiyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSyokiboKyotakuServiceRiyo.Size = New System.Drawing.Size(129, 21)
        Me.NEAG04_cboSyokiboKyotakuServiceRiyo.TabIndex = 122
        '
        'NEAG04_txtRJNJuKyuNo
        '
        Me.NEAG04_txtRJNJuKyuNo.AcceptsReturn = True
        Me.NEAG04_txtRJNJuKyuNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtRJNJuKyuNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtRJNJuKyuNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtRJNJuKyuNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtRJNJuKyuNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtRJNJuKyuNo.Location = New System.Drawing.Point(529, 16)
        Me.NEAG04_txtRJNJuKyuNo.MaxLength = 7
        Me.NEAG04_txtRJNJuKyuNo.Name = "NEAG04_txtRJNJuKyuNo"
        Me.NEAG04_txtRJNJuKyuNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtRJNJuKyuNo.Size = New System.Drawing.Size(76, 20)
        Me.NEAG04_txtRJNJuKyuNo.TabIndex = 109
        '
        'NEAG04_txtRJNSiCyoSNNo
        '
        Me.NEAG04_txtRJNSiCyoSNNo.AcceptsReturn = True
        Me.NEAG04_txtRJNSiCyoSNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtRJNSiCyoSNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtRJNSiCyoSNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtRJNSiCyoSNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtRJNSiCyoSNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtRJNSiCyoSNNo.Location = New System.Drawing.Point(120, 16)
        Me.NEAG04_txtRJNSiCyoSNNo.MaxLength = 8
        Me.NEAG04_txtRJNSiCyoSNNo.Name = "NEAG04_txtRJNSiCyoSNNo"
        Me.NEAG04_txtRJNSiCyoSNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtRJNSiCyoSNNo.Size = New System.Drawing.Size(76, 20)
        Me.NEAG04_txtRJNSiCyoSNNo.TabIndex = 107
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(648, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(181, 21)
        Me.Label4.TabIndex = 123
        Me.Label4.Text = "小規模居宅サービス利用"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.SystemColors.Control
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Location = New System.Drawing.Point(4, 16)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(117, 21)
        Me.Label63.TabIndex = 1
        Me.Label63.Text = "市町村番号"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.SystemColors.Control
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(408, 16)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(121, 21)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "受給者番号"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.NEAG04_cboKYFDWNStrYMDDD)
        Me.Frame6.Controls.Add(Me.NEAG04_cboKYFDWNEndYMDYY)
        Me.Frame6.Controls.Add(Me.NEAG04_cboKYFDWNEndYMDMM)
        Me.Frame6.Controls.Add(Me.NEAG04_cboKYFDWNEndYMDDD)
        Me.Frame6.Controls.Add(Me.NEAG04_cboKYFDWNStrYMDYY)
        Me.Frame6.Controls.Add(Me.NEAG04_cboKYFDWNStrYMDMM)
        Me.Frame6.Controls.Add(Me.NEAG04_cboKYFDWNEndYMDGG)
        Me.Frame6.Controls.Add(Me.NEAG04_cboKYFDWNStrYMDGG)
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
        Me.Frame6.Location = New System.Drawing.Point(8, 256)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(965, 45)
        Me.Frame6.TabIndex = 91
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "給付率引下げ"
        '
        'NEAG04_cboKYFDWNStrYMDDD
        '
        Me.NEAG04_cboKYFDWNStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKYFDWNStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKYFDWNStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKYFDWNStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKYFDWNStrYMDDD.Location = New System.Drawing.Point(296, 17)
        Me.NEAG04_cboKYFDWNStrYMDDD.Name = "NEAG04_cboKYFDWNStrYMDDD"
        Me.NEAG04_cboKYFDWNStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKYFDWNStrYMDDD.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboKYFDWNStrYMDDD.TabIndex = 97
        '
        'NEAG04_cboKYFDWNEndYMDYY
        '
        Me.NEAG04_cboKYFDWNEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKYFDWNEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKYFDWNEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKYFDWNEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKYFDWNEndYMDYY.Location = New System.Drawing.Point(592, 17)
        Me.NEAG04_cboKYFDWNEndYMDYY.Name = "NEAG04_cboKYFDWNEndYMDYY"
        Me.NEAG04_cboKYFDWNEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKYFDWNEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboKYFDWNEndYMDYY.TabIndex = 101
        '
        'NEAG04_cboKYFDWNEndYMDMM
        '
        Me.NEAG04_cboKYFDWNEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKYFDWNEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKYFDWNEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKYFDWNEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKYFDWNEndYMDMM.Location = New System.Drawing.Point(648, 17)
        Me.NEAG04_cboKYFDWNEndYMDMM.Name = "NEAG04_cboKYFDWNEndYMDMM"
        Me.NEAG04_cboKYFDWNEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKYFDWNEndYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboKYFDWNEndYMDMM.TabIndex = 103
        '
        'NEAG04_cboKYFDWNEndYMDDD
        '
        Me.NEAG04_cboKYFDWNEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKYFDWNEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKYFDWNEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKYFDWNEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKYFDWNEndYMDDD.Location = New System.Drawing.Point(704, 17)
        Me.NEAG04_cboKYFDWNEndYMDDD.Name = "NEAG04_cboKYFDWNEndYMDDD"
        Me.NEAG04_cboKYFDWNEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKYFDWNEndYMDDD.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboKYFDWNEndYMDDD.TabIndex = 105
        '
        'NEAG04_cboKYFDWNStrYMDYY
        '
        Me.NEAG04_cboKYFDWNStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKYFDWNStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKYFDWNStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKYFDWNStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKYFDWNStrYMDYY.Location = New System.Drawing.Point(184, 17)
        Me.NEAG04_cboKYFDWNStrYMDYY.Name = "NEAG04_cboKYFDWNStrYMDYY"
        Me.NEAG04_cboKYFDWNStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKYFDWNStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboKYFDWNStrYMDYY.TabIndex = 93
        '
        'NEAG04_cboKYFDWNStrYMDMM
        '
        Me.NEAG04_cboKYFDWNStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKYFDWNStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKYFDWNStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKYFDWNStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKYFDWNStrYMDMM.Location = New System.Drawing.Point(240, 17)
        Me.NEAG04_cboKYFDWNStrYMDMM.Name = "NEAG04_cboKYFDWNStrYMDMM"
        Me.NEAG04_cboKYFDWNStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKYFDWNStrYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboKYFDWNStrYMDMM.TabIndex = 95
        '
        'NEAG04_cboKYFDWNEndYMDGG
        '
        Me.NEAG04_cboKYFDWNEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKYFDWNEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKYFDWNEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKYFDWNEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKYFDWNEndYMDGG.Location = New System.Drawing.Point(529, 17)
        Me.NEAG04_cboKYFDWNEndYMDGG.Name = "NEAG04_cboKYFDWNEndYMDGG"
        Me.NEAG04_cboKYFDWNEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKYFDWNEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboKYFDWNEndYMDGG.TabIndex = 99
        '
        'NEAG04_cboKYFDWNStrYMDGG
        '
        Me.NEAG04_cboKYFDWNStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboKYFDWNStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboKYFDWNStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboKYFDWNStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboKYFDWNStrYMDGG.Location = New System.Drawing.Point(121, 17)
        Me.NEAG04_cboKYFDWNStrYMDGG.Name = "NEAG04_cboKYFDWNStrYMDGG"
        Me.NEAG04_cboKYFDWNStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboKYFDWNStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboKYFDWNStrYMDGG.TabIndex = 91
        '
        '_Label12_12
        '
        Me._Label12_12.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_12.Location = New System.Drawing.Point(627, 17)
        Me._Label12_12.Name = "_Label12_12"
        Me._Label12_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_12.Size = New System.Drawing.Size(20, 21)
        Me._Label12_12.TabIndex = 5
        Me._Label12_12.Text = "年"
        '
        '_Label10_6
        '
        Me._Label10_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_6.Location = New System.Drawing.Point(740, 17)
        Me._Label10_6.Name = "_Label10_6"
        Me._Label10_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_6.Size = New System.Drawing.Size(20, 21)
        Me._Label10_6.TabIndex = 3
        Me._Label10_6.Text = "日"
        '
        '_Label11_6
        '
        Me._Label11_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_6.Location = New System.Drawing.Point(684, 17)
        Me._Label11_6.Name = "_Label11_6"
        Me._Label11_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_6.Size = New System.Drawing.Size(20, 21)
        Me._Label11_6.TabIndex = 4
        Me._Label11_6.Text = "月"
        '
        '_Label10_3
        '
        Me._Label10_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_3.Location = New System.Drawing.Point(332, 17)
        Me._Label10_3.Name = "_Label10_3"
        Me._Label10_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_3.Size = New System.Drawing.Size(20, 21)
        Me._Label10_3.TabIndex = 7
        Me._Label10_3.Text = "日"
        '
        '_Label11_3
        '
        Me._Label11_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_3.Location = New System.Drawing.Point(276, 17)
        Me._Label11_3.Name = "_Label11_3"
        Me._Label11_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_3.Size = New System.Drawing.Size(20, 21)
        Me._Label11_3.TabIndex = 8
        Me._Label11_3.Text = "月"
        '
        '_Label12_3
        '
        Me._Label12_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_3.Location = New System.Drawing.Point(220, 17)
        Me._Label12_3.Name = "_Label12_3"
        Me._Label12_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_3.Size = New System.Drawing.Size(20, 21)
        Me._Label12_3.TabIndex = 9
        Me._Label12_3.Text = "年"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(408, 17)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(121, 21)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "終了年月日"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(4, 17)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(117, 21)
        Me.Label48.TabIndex = 10
        Me.Label48.Text = "開始年月日"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.NEAG04_cboSKNEndYMDYY)
        Me.Frame5.Controls.Add(Me.NEAG04_cboSKNEndYMDMM)
        Me.Frame5.Controls.Add(Me.NEAG04_cboSKNEndYMDDD)
        Me.Frame5.Controls.Add(Me.NEAG04_cboSKNStrYMDYY)
        Me.Frame5.Controls.Add(Me.NEAG04_cboSKNStrYMDMM)
        Me.Frame5.Controls.Add(Me.NEAG04_cboSKNStrYMDDD)
        Me.Frame5.Controls.Add(Me.NEAG04_cboSKNStrYMDGG)
        Me.Frame5.Controls.Add(Me.NEAG04_cboSKNEndYMDGG)
        Me.Frame5.Controls.Add(Me._Label10_5)
        Me.Frame5.Controls.Add(Me._Label11_5)
        Me.Frame5.Controls.Add(Me._Label12_5)
        Me.Frame5.Controls.Add(Me._Label10_2)
        Me.Frame5.Controls.Add(Me._Label11_2)
        Me.Frame5.Controls.Add(Me._Label12_2)
        Me.Frame5.Controls.Add(Me.Label47)
        Me.Frame5.Controls.Add(Me.Label43)
        Me.Frame5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 209)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(965, 45)
        Me.Frame5.TabIndex = 76
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "償還払化"
        '
        'NEAG04_cboSKNEndYMDYY
        '
        Me.NEAG04_cboSKNEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKNEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKNEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKNEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKNEndYMDYY.Location = New System.Drawing.Point(592, 17)
        Me.NEAG04_cboSKNEndYMDYY.Name = "NEAG04_cboSKNEndYMDYY"
        Me.NEAG04_cboSKNEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKNEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSKNEndYMDYY.TabIndex = 86
        '
        'NEAG04_cboSKNEndYMDMM
        '
        Me.NEAG04_cboSKNEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKNEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKNEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKNEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKNEndYMDMM.Location = New System.Drawing.Point(648, 17)
        Me.NEAG04_cboSKNEndYMDMM.Name = "NEAG04_cboSKNEndYMDMM"
        Me.NEAG04_cboSKNEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKNEndYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboSKNEndYMDMM.TabIndex = 88
        '
        'NEAG04_cboSKNEndYMDDD
        '
        Me.NEAG04_cboSKNEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKNEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKNEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKNEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKNEndYMDDD.Location = New System.Drawing.Point(704, 17)
        Me.NEAG04_cboSKNEndYMDDD.Name = "NEAG04_cboSKNEndYMDDD"
        Me.NEAG04_cboSKNEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKNEndYMDDD.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboSKNEndYMDDD.TabIndex = 90
        '
        'NEAG04_cboSKNStrYMDYY
        '
        Me.NEAG04_cboSKNStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKNStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKNStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKNStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKNStrYMDYY.Location = New System.Drawing.Point(184, 17)
        Me.NEAG04_cboSKNStrYMDYY.Name = "NEAG04_cboSKNStrYMDYY"
        Me.NEAG04_cboSKNStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKNStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSKNStrYMDYY.TabIndex = 78
        '
        'NEAG04_cboSKNStrYMDMM
        '
        Me.NEAG04_cboSKNStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKNStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKNStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKNStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKNStrYMDMM.Location = New System.Drawing.Point(240, 17)
        Me.NEAG04_cboSKNStrYMDMM.Name = "NEAG04_cboSKNStrYMDMM"
        Me.NEAG04_cboSKNStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKNStrYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboSKNStrYMDMM.TabIndex = 80
        '
        'NEAG04_cboSKNStrYMDDD
        '
        Me.NEAG04_cboSKNStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKNStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKNStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKNStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKNStrYMDDD.Location = New System.Drawing.Point(296, 17)
        Me.NEAG04_cboSKNStrYMDDD.Name = "NEAG04_cboSKNStrYMDDD"
        Me.NEAG04_cboSKNStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKNStrYMDDD.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboSKNStrYMDDD.TabIndex = 82
        '
        'NEAG04_cboSKNStrYMDGG
        '
        Me.NEAG04_cboSKNStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKNStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKNStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKNStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKNStrYMDGG.Location = New System.Drawing.Point(121, 17)
        Me.NEAG04_cboSKNStrYMDGG.Name = "NEAG04_cboSKNStrYMDGG"
        Me.NEAG04_cboSKNStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKNStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboSKNStrYMDGG.TabIndex = 76
        '
        'NEAG04_cboSKNEndYMDGG
        '
        Me.NEAG04_cboSKNEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSKNEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSKNEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSKNEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSKNEndYMDGG.Location = New System.Drawing.Point(529, 17)
        Me.NEAG04_cboSKNEndYMDGG.Name = "NEAG04_cboSKNEndYMDGG"
        Me.NEAG04_cboSKNEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSKNEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboSKNEndYMDGG.TabIndex = 84
        '
        '_Label10_5
        '
        Me._Label10_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_5.Location = New System.Drawing.Point(740, 17)
        Me._Label10_5.Name = "_Label10_5"
        Me._Label10_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_5.Size = New System.Drawing.Size(20, 21)
        Me._Label10_5.TabIndex = 12
        Me._Label10_5.Text = "日"
        '
        '_Label11_5
        '
        Me._Label11_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_5.Location = New System.Drawing.Point(684, 17)
        Me._Label11_5.Name = "_Label11_5"
        Me._Label11_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_5.Size = New System.Drawing.Size(20, 21)
        Me._Label11_5.TabIndex = 13
        Me._Label11_5.Text = "月"
        '
        '_Label12_5
        '
        Me._Label12_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_5.Location = New System.Drawing.Point(628, 17)
        Me._Label12_5.Name = "_Label12_5"
        Me._Label12_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_5.Size = New System.Drawing.Size(20, 21)
        Me._Label12_5.TabIndex = 14
        Me._Label12_5.Text = "年"
        '
        '_Label10_2
        '
        Me._Label10_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_2.Location = New System.Drawing.Point(332, 17)
        Me._Label10_2.Name = "_Label10_2"
        Me._Label10_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_2.Size = New System.Drawing.Size(20, 21)
        Me._Label10_2.TabIndex = 16
        Me._Label10_2.Text = "日"
        '
        '_Label11_2
        '
        Me._Label11_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_2.Location = New System.Drawing.Point(276, 17)
        Me._Label11_2.Name = "_Label11_2"
        Me._Label11_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_2.Size = New System.Drawing.Size(20, 21)
        Me._Label11_2.TabIndex = 17
        Me._Label11_2.Text = "月"
        '
        '_Label12_2
        '
        Me._Label12_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_2.Location = New System.Drawing.Point(220, 17)
        Me._Label12_2.Name = "_Label12_2"
        Me._Label12_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_2.Size = New System.Drawing.Size(20, 21)
        Me._Label12_2.TabIndex = 18
        Me._Label12_2.Text = "年"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(4, 17)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(117, 21)
        Me.Label47.TabIndex = 19
        Me.Label47.Text = "開始年月日"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(408, 17)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(121, 21)
        Me.Label43.TabIndex = 15
        Me.Label43.Text = "終了年月日"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG04_cboRiYoEndYMDYY)
        Me.Frame4.Controls.Add(Me.NEAG04_cboRiYoEndYMDMM)
        Me.Frame4.Controls.Add(Me.NEAG04_cboRiYoEndYMDDD)
        Me.Frame4.Controls.Add(Me.NEAG04_cboRiYoStrYMDYY)
        Me.Frame4.Controls.Add(Me.NEAG04_cboRiYoStrYMDMM)
        Me.Frame4.Controls.Add(Me.NEAG04_cboRiYoStrYMDDD)
        Me.Frame4.Controls.Add(Me.NEAG04_txtRiYoKYFRIT)
        Me.Frame4.Controls.Add(Me.NEAG04_cboRiYoKBN)
        Me.Frame4.Controls.Add(Me.NEAG04_cboGenSNSeiKBN)
        Me.Frame4.Controls.Add(Me.NEAG04_cboRiYoStrYMDGG)
        Me.Frame4.Controls.Add(Me.NEAG04_cboRiYoEndYMDGG)
        Me.Frame4.Controls.Add(Me._Label10_4)
        Me.Frame4.Controls.Add(Me._Label11_4)
        Me.Frame4.Controls.Add(Me._Label12_4)
        Me.Frame4.Controls.Add(Me._Label10_0)
        Me.Frame4.Controls.Add(Me._Label11_0)
        Me.Frame4.Controls.Add(Me._Label12_0)
        Me.Frame4.Controls.Add(Me.Label39)
        Me.Frame4.Controls.Add(Me.Label38)
        Me.Frame4.Controls.Add(Me.Label37)
        Me.Frame4.Controls.Add(Me.Label36)
        Me.Frame4.Controls.Add(Me.Label32)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 139)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(965, 69)
        Me.Frame4.TabIndex = 57
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "利用者負担減免・旧措置入所者"
        '
        'NEAG04_cboRiYoEndYMDYY
        '
        Me.NEAG04_cboRiYoEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboRiYoEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboRiYoEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboRiYoEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboRiYoEndYMDYY.Location = New System.Drawing.Point(592, 40)
        Me.NEAG04_cboRiYoEndYMDYY.Name = "NEAG04_cboRiYoEndYMDYY"
        Me.NEAG04_cboRiYoEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboRiYoEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboRiYoEndYMDYY.TabIndex = 70
        '
        'NEAG04_cboRiYoEndYMDMM
        '
        Me.NEAG04_cboRiYoEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboRiYoEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboRiYoEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboRiYoEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboRiYoEndYMDMM.Location = New System.Drawing.Point(648, 40)
        Me.NEAG04_cboRiYoEndYMDMM.Name = "NEAG04_cboRiYoEndYMDMM"
        Me.NEAG04_cboRiYoEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboRiYoEndYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboRiYoEndYMDMM.TabIndex = 72
        '
        'NEAG04_cboRiYoEndYMDDD
        '
        Me.NEAG04_cboRiYoEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboRiYoEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboRiYoEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboRiYoEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboRiYoEndYMDDD.Location = New System.Drawing.Point(704, 40)
        Me.NEAG04_cboRiYoEndYMDDD.Name = "NEAG04_cboRiYoEndYMDDD"
        Me.NEAG04_cboRiYoEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboRiYoEndYMDDD.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboRiYoEndYMDDD.TabIndex = 74
        '
        'NEAG04_cboRiYoStrYMDYY
        '
        Me.NEAG04_cboRiYoStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboRiYoStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboRiYoStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboRiYoStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboRiYoStrYMDYY.Location = New System.Drawing.Point(184, 40)
        Me.NEAG04_cboRiYoStrYMDYY.Name = "NEAG04_cboRiYoStrYMDYY"
        Me.NEAG04_cboRiYoStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboRiYoStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboRiYoStrYMDYY.TabIndex = 62
        '
        'NEAG04_cboRiYoStrYMDMM
        '
        Me.NEAG04_cboRiYoStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboRiYoStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboRiYoStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboRiYoStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboRiYoStrYMDMM.Location = New System.Drawing.Point(240, 40)
        Me.NEAG04_cboRiYoStrYMDMM.Name = "NEAG04_cboRiYoStrYMDMM"
        Me.NEAG04_cboRiYoStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboRiYoStrYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboRiYoStrYMDMM.TabIndex = 64
        '
        'NEAG04_cboRiYoStrYMDDD
        '
        Me.NEAG04_cboRiYoStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboRiYoStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboRiYoStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboRiYoStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboRiYoStrYMDDD.Location = New System.Drawing.Point(296, 40)
        Me.NEAG04_cboRiYoStrYMDDD.Name = "NEAG04_cboRiYoStrYMDDD"
        Me.NEAG04_cboRiYoStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboRiYoStrYMDDD.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboRiYoStrYMDDD.TabIndex = 66
        '
        'NEAG04_txtRiYoKYFRIT
        '
        Me.NEAG04_txtRiYoKYFRIT.AcceptsReturn = True
        Me.NEAG04_txtRiYoKYFRIT.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtRiYoKYFRIT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtRiYoKYFRIT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtRiYoKYFRIT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtRiYoKYFRIT.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtRiYoKYFRIT.Location = New System.Drawing.Point(881, 16)
        Me.NEAG04_txtRiYoKYFRIT.MaxLength = 3
        Me.NEAG04_txtRiYoKYFRIT.Name = "NEAG04_txtRiYoKYFRIT"
        Me.NEAG04_txtRiYoKYFRIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtRiYoKYFRIT.Size = New System.Drawing.Size(60, 20)
        Me.NEAG04_txtRiYoKYFRIT.TabIndex = 59
        Me.NEAG04_txtRiYoKYFRIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NEAG04_cboRiYoKBN
        '
        Me.NEAG04_cboRiYoKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboRiYoKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboRiYoKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboRiYoKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboRiYoKBN.Location = New System.Drawing.Point(529, 16)
        Me.NEAG04_cboRiYoKBN.Name = "NEAG04_cboRiYoKBN"
        Me.NEAG04_cboRiYoKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboRiYoKBN.Size = New System.Drawing.Size(115, 21)
        Me.NEAG04_cboRiYoKBN.TabIndex = 58
        '
        'NEAG04_cboGenSNSeiKBN
        '
        Me.NEAG04_cboGenSNSeiKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboGenSNSeiKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboGenSNSeiKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboGenSNSeiKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboGenSNSeiKBN.Location = New System.Drawing.Point(121, 16)
        Me.NEAG04_cboGenSNSeiKBN.Name = "NEAG04_cboGenSNSeiKBN"
        Me.NEAG04_cboGenSNSeiKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboGenSNSeiKBN.Size = New System.Drawing.Size(105, 21)
        Me.NEAG04_cboGenSNSeiKBN.TabIndex = 57
        '
        'NEAG04_cboRiYoStrYMDGG
        '
        Me.NEAG04_cboRiYoStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboRiYoStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboRiYoStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboRiYoStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboRiYoStrYMDGG.Location = New System.Drawing.Point(121, 40)
        Me.NEAG04_cboRiYoStrYMDGG.Name = "NEAG04_cboRiYoStrYMDGG"
        Me.NEAG04_cboRiYoStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboRiYoStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboRiYoStrYMDGG.TabIndex = 60
        '
        'NEAG04_cboRiYoEndYMDGG
        '
        Me.NEAG04_cboRiYoEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboRiYoEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboRiYoEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboRiYoEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboRiYoEndYMDGG.Location = New System.Drawing.Point(529, 40)
        Me.NEAG04_cboRiYoEndYMDGG.Name = "NEAG04_cboRiYoEndYMDGG"
        Me.NEAG04_cboRiYoEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboRiYoEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboRiYoEndYMDGG.TabIndex = 68
        '
        '_Label10_4
        '
        Me._Label10_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_4.Location = New System.Drawing.Point(740, 40)
        Me._Label10_4.Name = "_Label10_4"
        Me._Label10_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_4.Size = New System.Drawing.Size(20, 21)
        Me._Label10_4.TabIndex = 22
        Me._Label10_4.Text = "日"
        '
        '_Label11_4
        '
        Me._Label11_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_4.Location = New System.Drawing.Point(684, 40)
        Me._Label11_4.Name = "_Label11_4"
        Me._Label11_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_4.Size = New System.Drawing.Size(20, 21)
        Me._Label11_4.TabIndex = 23
        Me._Label11_4.Text = "月"
        '
        '_Label12_4
        '
        Me._Label12_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_4.Location = New System.Drawing.Point(628, 40)
        Me._Label12_4.Name = "_Label12_4"
        Me._Label12_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_4.Size = New System.Drawing.Size(20, 21)
        Me._Label12_4.TabIndex = 24
        Me._Label12_4.Text = "年"
        '
        '_Label10_0
        '
        Me._Label10_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_0.Location = New System.Drawing.Point(332, 40)
        Me._Label10_0.Name = "_Label10_0"
        Me._Label10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_0.Size = New System.Drawing.Size(20, 21)
        Me._Label10_0.TabIndex = 26
        Me._Label10_0.Text = "日"
        '
        '_Label11_0
        '
        Me._Label11_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_0.Location = New System.Drawing.Point(276, 40)
        Me._Label11_0.Name = "_Label11_0"
        Me._Label11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_0.Size = New System.Drawing.Size(20, 21)
        Me._Label11_0.TabIndex = 27
        Me._Label11_0.Text = "月"
        '
        '_Label12_0
        '
        Me._Label12_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_0.Location = New System.Drawing.Point(220, 40)
        Me._Label12_0.Name = "_Label12_0"
        Me._Label12_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_0.Size = New System.Drawing.Size(20, 21)
        Me._Label12_0.TabIndex = 28
        Me._Label12_0.Text = "年"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(804, 16)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(77, 21)
        Me.Label39.TabIndex = 21
        Me.Label39.Text = "給付率"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(4, 16)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(117, 21)
        Me.Label38.TabIndex = 65
        Me.Label38.Text = "減免申請中区分"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(4, 40)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(117, 21)
        Me.Label37.TabIndex = 61
        Me.Label37.Text = "適用開始年月日"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(408, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(121, 21)
        Me.Label36.TabIndex = 63
        Me.Label36.Text = "負担区分"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(408, 40)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(121, 21)
        Me.Label32.TabIndex = 25
        Me.Label32.Text = "適用終了年月日"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.NEAG04_cboTNKGNDStrYMDDD)
        Me.Frame3.Controls.Add(Me.NEAG04_cboTNKGNDStrYMDMM)
        Me.Frame3.Controls.Add(Me.NEAG04_cboTNKGNDStrYMDYY)
        Me.Frame3.Controls.Add(Me.NEAG04_cboTNKGNDEndYMDDD)
        Me.Frame3.Controls.Add(Me.NEAG04_cboTNKGNDEndYMDMM)
        Me.Frame3.Controls.Add(Me.NEAG04_cboTNKGNDEndYMDYY)
        Me.Frame3.Controls.Add(Me.NEAG04_cboTNKGNDEndYMDGG)
        Me.Frame3.Controls.Add(Me.NEAG04_cboTNKGNDStrYMDGG)
        Me.Frame3.Controls.Add(Me.NEAG04_txtTNKGNDGK)
        Me.Frame3.Controls.Add(Me._Label12_6)
        Me.Frame3.Controls.Add(Me._Label12_11)
        Me.Frame3.Controls.Add(Me._Label11_11)
        Me.Frame3.Controls.Add(Me._Label10_11)
        Me.Frame3.Controls.Add(Me._Label11_9)
        Me.Frame3.Controls.Add(Me._Label10_9)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 49)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(965, 43)
        Me.Frame3.TabIndex = 38
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "短期入所サービス支給限度基準額"
        '
        'NEAG04_cboTNKGNDStrYMDDD
        '
        Me.NEAG04_cboTNKGNDStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTNKGNDStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTNKGNDStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTNKGNDStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTNKGNDStrYMDDD.Location = New System.Drawing.Point(544, 17)
        Me.NEAG04_cboTNKGNDStrYMDDD.Name = "NEAG04_cboTNKGNDStrYMDDD"
        Me.NEAG04_cboTNKGNDStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTNKGNDStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTNKGNDStrYMDDD.TabIndex = 42
        '
        'NEAG04_cboTNKGNDStrYMDMM
        '
        Me.NEAG04_cboTNKGNDStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTNKGNDStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTNKGNDStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTNKGNDStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTNKGNDStrYMDMM.Location = New System.Drawing.Point(488, 17)
        Me.NEAG04_cboTNKGNDStrYMDMM.Name = "NEAG04_cboTNKGNDStrYMDMM"
        Me.NEAG04_cboTNKGNDStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTNKGNDStrYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTNKGNDStrYMDMM.TabIndex = 41
        '
        'NEAG04_cboTNKGNDStrYMDYY
        '
        Me.NEAG04_cboTNKGNDStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTNKGNDStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTNKGNDStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTNKGNDStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTNKGNDStrYMDYY.Location = New System.Drawing.Point(432, 17)
        Me.NEAG04_cboTNKGNDStrYMDYY.Name = "NEAG04_cboTNKGNDStrYMDYY"
        Me.NEAG04_cboTNKGNDStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTNKGNDStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTNKGNDStrYMDYY.TabIndex = 40
        '
        'NEAG04_cboTNKGNDEndYMDDD
        '
        Me.NEAG04_cboTNKGNDEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTNKGNDEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTNKGNDEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTNKGNDEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTNKGNDEndYMDDD.Location = New System.Drawing.Point(899, 17)
        Me.NEAG04_cboTNKGNDEndYMDDD.Name = "NEAG04_cboTNKGNDEndYMDDD"
        Me.NEAG04_cboTNKGNDEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTNKGNDEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTNKGNDEndYMDDD.TabIndex = 46
        '
        'NEAG04_cboTNKGNDEndYMDMM
        '
        Me.NEAG04_cboTNKGNDEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTNKGNDEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTNKGNDEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTNKGNDEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTNKGNDEndYMDMM.Location = New System.Drawing.Point(843, 17)
        Me.NEAG04_cboTNKGNDEndYMDMM.Name = "NEAG04_cboTNKGNDEndYMDMM"
        Me.NEAG04_cboTNKGNDEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTNKGNDEndYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTNKGNDEndYMDMM.TabIndex = 45
        '
        'NEAG04_cboTNKGNDEndYMDYY
        '
        Me.NEAG04_cboTNKGNDEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTNKGNDEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTNKGNDEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTNKGNDEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTNKGNDEndYMDYY.Location = New System.Drawing.Point(787, 17)
        Me.NEAG04_cboTNKGNDEndYMDYY.Name = "NEAG04_cboTNKGNDEndYMDYY"
        Me.NEAG04_cboTNKGNDEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTNKGNDEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTNKGNDEndYMDYY.TabIndex = 44
        '
        'NEAG04_cboTNKGNDEndYMDGG
        '
        Me.NEAG04_cboTNKGNDEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTNKGNDEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTNKGNDEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTNKGNDEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTNKGNDEndYMDGG.Location = New System.Drawing.Point(724, 17)
        Me.NEAG04_cboTNKGNDEndYMDGG.Name = "NEAG04_cboTNKGNDEndYMDGG"
        Me.NEAG04_cboTNKGNDEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTNKGNDEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboTNKGNDEndYMDGG.TabIndex = 43
        '
        'NEAG04_cboTNKGNDStrYMDGG
        '
        Me.NEAG04_cboTNKGNDStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTNKGNDStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTNKGNDStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTNKGNDStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTNKGNDStrYMDGG.Location = New System.Drawing.Point(369, 17)
        Me.NEAG04_cboTNKGNDStrYMDGG.Name = "NEAG04_cboTNKGNDStrYMDGG"
        Me.NEAG04_cboTNKGNDStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTNKGNDStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboTNKGNDStrYMDGG.TabIndex = 39
        '
        'NEAG04_txtTNKGNDGK
        '
        Me.NEAG04_txtTNKGNDGK.AcceptsReturn = True
        Me.NEAG04_txtTNKGNDGK.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtTNKGNDGK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtTNKGNDGK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtTNKGNDGK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtTNKGNDGK.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtTNKGNDGK.Location = New System.Drawing.Point(121, 17)
        Me.NEAG04_txtTNKGNDGK.MaxLength = 3
        Me.NEAG04_txtTNKGNDGK.Name = "NEAG04_txtTNKGNDGK"
        Me.NEAG04_txtTNKGNDGK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtTNKGNDGK.Size = New System.Drawing.Size(84, 20)
        Me.NEAG04_txtTNKGNDGK.TabIndex = 38
        Me.NEAG04_txtTNKGNDGK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Label12_6
        '
        Me._Label12_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_6.Location = New System.Drawing.Point(823, 17)
        Me._Label12_6.Name = "_Label12_6"
        Me._Label12_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_6.Size = New System.Drawing.Size(20, 21)
        Me._Label12_6.TabIndex = 121
        Me._Label12_6.Text = "年"
        '
        '_Label12_11
        '
        Me._Label12_11.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_11.Location = New System.Drawing.Point(468, 17)
        Me._Label12_11.Name = "_Label12_11"
        Me._Label12_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_11.Size = New System.Drawing.Size(20, 21)
        Me._Label12_11.TabIndex = 108
        Me._Label12_11.Text = "年"
        '
        '_Label11_11
        '
        Me._Label11_11.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_11.Location = New System.Drawing.Point(524, 17)
        Me._Label11_11.Name = "_Label11_11"
        Me._Label11_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_11.Size = New System.Drawing.Size(20, 21)
        Me._Label11_11.TabIndex = 106
        Me._Label11_11.Text = "月"
        '
        '_Label10_11
        '
        Me._Label10_11.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_11.Location = New System.Drawing.Point(580, 17)
        Me._Label10_11.Name = "_Label10_11"
        Me._Label10_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_11.Size = New System.Drawing.Size(20, 21)
        Me._Label10_11.TabIndex = 104
        Me._Label10_11.Text = "日"
        '
        '_Label11_9
        '
        Me._Label11_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_9.Location = New System.Drawing.Point(879, 17)
        Me._Label11_9.Name = "_Label11_9"
        Me._Label11_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_9.Size = New System.Drawing.Size(20, 21)
        Me._Label11_9.TabIndex = 92
        Me._Label11_9.Text = "月"
        '
        '_Label10_9
        '
        Me._Label10_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_9.Location = New System.Drawing.Point(935, 17)
        Me._Label10_9.Name = "_Label10_9"
        Me._Label10_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_9.Size = New System.Drawing.Size(20, 21)
        Me._Label10_9.TabIndex = 94
        Me._Label10_9.Text = "日"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(607, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(117, 21)
        Me.Label8.TabIndex = 89
        Me.Label8.Text = "管理終了年月日"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(252, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(117, 21)
        Me.Label3.TabIndex = 110
        Me.Label3.Text = "管理開始年月日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(4, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(117, 21)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "支給限度基準額"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.NEAG04_cboHYJNEndYMDGG)
        Me.Frame2.Controls.Add(Me.NEAG04_cboHYJNEndYMDYY)
        Me.Frame2.Controls.Add(Me.NEAG04_cboHYJNEndYMDMM)
        Me.Frame2.Controls.Add(Me.NEAG04_cboHYJNEndYMDDD)
        Me.Frame2.Controls.Add(Me.NEAG04_cboHYJNStrYMDYY)
        Me.Frame2.Controls.Add(Me.NEAG04_cboHYJNStrYMDMM)
        Me.Frame2.Controls.Add(Me.NEAG04_cboHYJNStrYMDDD)
        Me.Frame2.Controls.Add(Me.NEAG04_txtHYJNFTNGK)
        Me.Frame2.Controls.Add(Me.NEAG04_cboHYJNStrYMDGG)
        Me.Frame2.Controls.Add(Me.NEAG04_cboHYJNKBN)
        Me.Frame2.Controls.Add(Me._Label10_8)
        Me.Frame2.Controls.Add(Me._Label11_8)
        Me.Frame2.Controls.Add(Me._Label12_8)
        Me.Frame2.Controls.Add(Me._Label10_7)
        Me.Frame2.Controls.Add(Me._Label11_7)
        Me.Frame2.Controls.Add(Me._Label12_7)
        Me.Frame2.Controls.Add(Me.Label20)
        Me.Frame2.Controls.Add(Me.Label26)
        Me.Frame2.Controls.Add(Me.Label24)
        Me.Frame2.Controls.Add(Me.Label25)
        Me.Frame2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 94)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(965, 43)
        Me.Frame2.TabIndex = 47
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "標準・特定標準負担額減免"
        '
        'NEAG04_cboHYJNEndYMDGG
        '
        Me.NEAG04_cboHYJNEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHYJNEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHYJNEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHYJNEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHYJNEndYMDGG.Location = New System.Drawing.Point(728, 17)
        Me.NEAG04_cboHYJNEndYMDGG.Name = "NEAG04_cboHYJNEndYMDGG"
        Me.NEAG04_cboHYJNEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHYJNEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboHYJNEndYMDGG.TabIndex = 53
        '
        'NEAG04_cboHYJNEndYMDYY
        '
        Me.NEAG04_cboHYJNEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHYJNEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHYJNEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHYJNEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHYJNEndYMDYY.Location = New System.Drawing.Point(791, 17)
        Me.NEAG04_cboHYJNEndYMDYY.Name = "NEAG04_cboHYJNEndYMDYY"
        Me.NEAG04_cboHYJNEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHYJNEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHYJNEndYMDYY.TabIndex = 54
        '
        'NEAG04_cboHYJNEndYMDMM
        '
        Me.NEAG04_cboHYJNEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHYJNEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHYJNEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHYJNEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHYJNEndYMDMM.Location = New System.Drawing.Point(846, 17)
        Me.NEAG04_cboHYJNEndYMDMM.Name = "NEAG04_cboHYJNEndYMDMM"
        Me.NEAG04_cboHYJNEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHYJNEndYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHYJNEndYMDMM.TabIndex = 55
        '
        'NEAG04_cboHYJNEndYMDDD
        '
        Me.NEAG04_cboHYJNEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHYJNEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHYJNEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHYJNEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHYJNEndYMDDD.Location = New System.Drawing.Point(902, 17)
        Me.NEAG04_cboHYJNEndYMDDD.Name = "NEAG04_cboHYJNEndYMDDD"
        Me.NEAG04_cboHYJNEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHYJNEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHYJNEndYMDDD.TabIndex = 56
        '
        'NEAG04_cboHYJNStrYMDYY
        '
        Me.NEAG04_cboHYJNStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHYJNStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHYJNStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHYJNStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHYJNStrYMDYY.Location = New System.Drawing.Point(453, 17)
        Me.NEAG04_cboHYJNStrYMDYY.Name = "NEAG04_cboHYJNStrYMDYY"
        Me.NEAG04_cboHYJNStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHYJNStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHYJNStrYMDYY.TabIndex = 50
        '
        'NEAG04_cboHYJNStrYMDMM
        '
        Me.NEAG04_cboHYJNStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHYJNStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHYJNStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHYJNStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHYJNStrYMDMM.Location = New System.Drawing.Point(509, 17)
        Me.NEAG04_cboHYJNStrYMDMM.Name = "NEAG04_cboHYJNStrYMDMM"
        Me.NEAG04_cboHYJNStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHYJNStrYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHYJNStrYMDMM.TabIndex = 51
        '
        'NEAG04_cboHYJNStrYMDDD
        '
        Me.NEAG04_cboHYJNStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHYJNStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHYJNStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHYJNStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHYJNStrYMDDD.Location = New System.Drawing.Point(564, 17)
        Me.NEAG04_cboHYJNStrYMDDD.Name = "NEAG04_cboHYJNStrYMDDD"
        Me.NEAG04_cboHYJNStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHYJNStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboHYJNStrYMDDD.TabIndex = 52
        '
        'NEAG04_txtHYJNFTNGK
        '
        Me.NEAG04_txtHYJNFTNGK.AcceptsReturn = True
        Me.NEAG04_txtHYJNFTNGK.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtHYJNFTNGK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtHYJNFTNGK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtHYJNFTNGK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtHYJNFTNGK.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtHYJNFTNGK.Location = New System.Drawing.Point(241, 17)
        Me.NEAG04_txtHYJNFTNGK.MaxLength = 5
        Me.NEAG04_txtHYJNFTNGK.Name = "NEAG04_txtHYJNFTNGK"
        Me.NEAG04_txtHYJNFTNGK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtHYJNFTNGK.Size = New System.Drawing.Size(46, 20)
        Me.NEAG04_txtHYJNFTNGK.TabIndex = 48
        Me.NEAG04_txtHYJNFTNGK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NEAG04_cboHYJNStrYMDGG
        '
        Me.NEAG04_cboHYJNStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHYJNStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHYJNStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHYJNStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHYJNStrYMDGG.Location = New System.Drawing.Point(391, 17)
        Me.NEAG04_cboHYJNStrYMDGG.Name = "NEAG04_cboHYJNStrYMDGG"
        Me.NEAG04_cboHYJNStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHYJNStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboHYJNStrYMDGG.TabIndex = 49
        '
        'NEAG04_cboHYJNKBN
        '
        Me.NEAG04_cboHYJNKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboHYJNKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboHYJNKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboHYJNKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboHYJNKBN.Location = New System.Drawing.Point(104, 17)
        Me.NEAG04_cboHYJNKBN.Name = "NEAG04_cboHYJNKBN"
        Me.NEAG04_cboHYJNKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboHYJNKBN.Size = New System.Drawing.Size(88, 20)
        Me.NEAG04_cboHYJNKBN.TabIndex = 47
        '
        '_Label10_8
        '
        Me._Label10_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_8.Location = New System.Drawing.Point(938, 17)
        Me._Label10_8.Name = "_Label10_8"
        Me._Label10_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_8.Size = New System.Drawing.Size(20, 21)
        Me._Label10_8.TabIndex = 87
        Me._Label10_8.Text = "日"
        '
        '_Label11_8
        '
        Me._Label11_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_8.Location = New System.Drawing.Point(882, 17)
        Me._Label11_8.Name = "_Label11_8"
        Me._Label11_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_8.Size = New System.Drawing.Size(20, 21)
        Me._Label11_8.TabIndex = 85
        Me._Label11_8.Text = "月"
        '
        '_Label12_8
        '
        Me._Label12_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_8.Location = New System.Drawing.Point(826, 17)
        Me._Label12_8.Name = "_Label12_8"
        Me._Label12_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_8.Size = New System.Drawing.Size(20, 21)
        Me._Label12_8.TabIndex = 83
        Me._Label12_8.Text = "年"
        '
        '_Label10_7
        '
        Me._Label10_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_7.Location = New System.Drawing.Point(600, 17)
        Me._Label10_7.Name = "_Label10_7"
        Me._Label10_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_7.Size = New System.Drawing.Size(20, 21)
        Me._Label10_7.TabIndex = 79
        Me._Label10_7.Text = "日"
        '
        '_Label11_7
        '
        Me._Label11_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_7.Location = New System.Drawing.Point(544, 17)
        Me._Label11_7.Name = "_Label11_7"
        Me._Label11_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_7.Size = New System.Drawing.Size(20, 21)
        Me._Label11_7.TabIndex = 77
        Me._Label11_7.Text = "月"
        '
        '_Label12_7
        '
        Me._Label12_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_7.Location = New System.Drawing.Point(489, 17)
        Me._Label12_7.Name = "_Label12_7"
        Me._Label12_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_7.Size = New System.Drawing.Size(20, 21)
        Me._Label12_7.TabIndex = 75
        Me._Label12_7.Text = "年"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(623, 17)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(105, 21)
        Me.Label20.TabIndex = 81
        Me.Label20.Text = "適用終了年月日"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(192, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(49, 21)
        Me.Label26.TabIndex = 71
        Me.Label26.Text = "負担額"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(287, 17)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(104, 21)
        Me.Label24.TabIndex = 73
        Me.Label24.Text = "適用開始年月日"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(4, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(101, 21)
        Me.Label25.TabIndex = 69
        Me.Label25.Text = "標準負担区分"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Tab12
        '
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Name = "Tab12"
        Me.Size = New System.Drawing.Size(977, 353)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
