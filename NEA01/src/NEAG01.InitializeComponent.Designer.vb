Partial Friend Class NEAG01
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG01))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._Frame1_3 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._Frame1_2 = New System.Windows.Forms.GroupBox()
        Me.NEAG01_cboSYOMM = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboSYOGG = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboSYOYY = New System.Windows.Forms.ComboBox()
        Me._Label3_3 = New System.Windows.Forms.Label()
        Me._Label3_2 = New System.Windows.Forms.Label()
        Me.NEAG01_lblSyoGYMD = New System.Windows.Forms.Label()
        Me._Frame1_1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.NEAG01_cmdExec = New System.Windows.Forms.Button()
        Me.NEAG01_cmdEnd = New System.Windows.Forms.Button()
        Me.NEAG01_cmdReset = New System.Windows.Forms.Button()
        Me._Frame1_0 = New System.Windows.Forms.GroupBox()
        Me._NEAG01_optMode_2 = New System.Windows.Forms.RadioButton()
        Me._NEAG01_optMode_1 = New System.Windows.Forms.RadioButton()
        Me._NEAG01_optMode_0 = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NEAG01_txtItakuSenmoninNo = New System.Windows.Forms.TextBox()
        Me.NEAG01_txtItakuJigyosyoNo = New System.Windows.Forms.TextBox()
        Me.NEAG01_txtSenmoninNo = New System.Windows.Forms.TextBox()
        Me.NEAG01_cboStartFGG = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboStartFMM = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboStartFYY = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboEndGG = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboEndMM = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboEndYY = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboStartYY = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboStartMM = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboStartDD = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboStartGG = New System.Windows.Forms.ComboBox()
        Me.NEAG01_cboSex = New System.Windows.Forms.ComboBox()
        Me.NEAG01_txtHihokenNo = New System.Windows.Forms.TextBox()
        Me.NEAG01_txtHokenNo = New System.Windows.Forms.TextBox()
        Me.NEAG01_cboSituation = New System.Windows.Forms.ComboBox()
        Me.NEAG01_txtMoney = New System.Windows.Forms.TextBox()
        Me._NEAG01_lblSituation_2 = New System.Windows.Forms.Label()
        Me._NEAG01_lblSituation_1 = New System.Windows.Forms.Label()
        Me._NEAG01_lblSituation_0 = New System.Windows.Forms.Label()
        Me.NEAG01_lblNameText = New System.Windows.Forms.Label()
        Me._Label3_7 = New System.Windows.Forms.Label()
        Me._Label3_6 = New System.Windows.Forms.Label()
        Me._Label3_5 = New System.Windows.Forms.Label()
        Me._Label3_4 = New System.Windows.Forms.Label()
        Me._Label3_1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me._Label3_0 = New System.Windows.Forms.Label()
        Me._NEAG01_lblSex_3 = New System.Windows.Forms.Label()
        Me._NEAG01_lblStartGYMD_0 = New System.Windows.Forms.Label()
        Me._NEAG01_lblMoney_4 = New System.Windows.Forms.Label()
        Me._NEAG01_lblSituation_3 = New System.Windows.Forms.Label()
        Me._NEAG01_lblHihokenNo_2 = New System.Windows.Forms.Label()
        Me._NEAG01_lblHokenNo_2 = New System.Windows.Forms.Label()
        Me.lblSeiriNoKara = New System.Windows.Forms.Label()
        Me.NEAG01_lblSeiriNo = New System.Windows.Forms.Label()
        Me._NEAG01_lblName_0 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG01_vaSp = New FarPoint.Win.Spread.FpSpread()
        Me.NEAG01_vaSp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.NEAG01_cmdDelLine = New System.Windows.Forms.Button()
        Me.NEAG01_cmdAddLine = New System.Windows.Forms.Button()
        Me.NEAG01_stbInf = New System.Windows.Forms.StatusStrip()
        Me._NEAG01_stbInf_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._NEAG01_stbInf_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._NEAG01_stbInf_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer01 = New System.Windows.Forms.Timer(Me.components)
        Me._Frame1_3.SuspendLayout()
        Me._Frame1_2.SuspendLayout()
        Me._Frame1_1.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.NEAG01_vaSp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NEAG01_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NEAG01_stbInf.SuspendLayout()
        Me.SuspendLayout()
        '
        '_Frame1_3
        '
        Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_3.Controls.Add(Me.Label6)
        Me._Frame1_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_3.Location = New System.Drawing.Point(2, 0)
        Me._Frame1_3.Name = "_Frame1_3"
        Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_3.Size = New System.Drawing.Size(994, 48)
        Me._Frame1_3.TabIndex = 53
        Me._Frame1_3.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(980, 21)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "保険者エントリー機能"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Frame1_2
        '
        Me._Frame1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_2.Controls.Add(Me.NEAG01_cboSYOMM)
        Me._Frame1_2.Controls.Add(Me.NEAG01_cboSYOGG)
        Me._Frame1_2.Controls.Add(Me.NEAG01_cboSYOYY)
        Me._Frame1_2.Controls.Add(Me._Label3_3)
        Me._Frame1_2.Controls.Add(Me._Label3_2)
        Me._Frame1_2.Controls.Add(Me.NEAG01_lblSyoGYMD)
        Me._Frame1_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_2.Location = New System.Drawing.Point(506, 84)
        Me._Frame1_2.Name = "_Frame1_2"
        Me._Frame1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_2.Size = New System.Drawing.Size(490, 39)
        Me._Frame1_2.TabIndex = 31
        Me._Frame1_2.TabStop = False
        '
        'NEAG01_cboSYOMM
        '
        Me.NEAG01_cboSYOMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboSYOMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboSYOMM.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboSYOMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboSYOMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboSYOMM.Location = New System.Drawing.Point(271, 11)
        Me.NEAG01_cboSYOMM.Name = "NEAG01_cboSYOMM"
        Me.NEAG01_cboSYOMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboSYOMM.Size = New System.Drawing.Size(38, 23)
        Me.NEAG01_cboSYOMM.TabIndex = 5
        '
        'NEAG01_cboSYOGG
        '
        Me.NEAG01_cboSYOGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboSYOGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboSYOGG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboSYOGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboSYOGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboSYOGG.Location = New System.Drawing.Point(133, 11)
        Me.NEAG01_cboSYOGG.Name = "NEAG01_cboSYOGG"
        Me.NEAG01_cboSYOGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboSYOGG.Size = New System.Drawing.Size(73, 23)
        Me.NEAG01_cboSYOGG.TabIndex = 3
        '
        'NEAG01_cboSYOYY
        '
        Me.NEAG01_cboSYOYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboSYOYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboSYOYY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboSYOYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboSYOYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboSYOYY.Location = New System.Drawing.Point(209, 11)
        Me.NEAG01_cboSYOYY.Name = "NEAG01_cboSYOYY"
        Me.NEAG01_cboSYOYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboSYOYY.Size = New System.Drawing.Size(38, 23)
        Me.NEAG01_cboSYOYY.TabIndex = 4
        '
        '_Label3_3
        '
        Me._Label3_3.AutoSize = True
        Me._Label3_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_3.Location = New System.Drawing.Point(309, 11)
        Me._Label3_3.Name = "_Label3_3"
        Me._Label3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_3.Size = New System.Drawing.Size(24, 17)
        Me._Label3_3.TabIndex = 49
        Me._Label3_3.Text = "月"
        Me._Label3_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label3_2
        '
        Me._Label3_2.AutoSize = True
        Me._Label3_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_2.Location = New System.Drawing.Point(248, 11)
        Me._Label3_2.Name = "_Label3_2"
        Me._Label3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_2.Size = New System.Drawing.Size(24, 17)
        Me._Label3_2.TabIndex = 48
        Me._Label3_2.Text = "年"
        Me._Label3_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG01_lblSyoGYMD
        '
        Me.NEAG01_lblSyoGYMD.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG01_lblSyoGYMD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NEAG01_lblSyoGYMD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_lblSyoGYMD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_lblSyoGYMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG01_lblSyoGYMD.Location = New System.Drawing.Point(37, 11)
        Me.NEAG01_lblSyoGYMD.Name = "NEAG01_lblSyoGYMD"
        Me.NEAG01_lblSyoGYMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_lblSyoGYMD.Size = New System.Drawing.Size(97, 23)
        Me.NEAG01_lblSyoGYMD.TabIndex = 47
        Me.NEAG01_lblSyoGYMD.Text = "対象年月"
        Me.NEAG01_lblSyoGYMD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Frame1_1
        '
        Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_1.Controls.Add(Me.Label1)
        Me._Frame1_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_1.Location = New System.Drawing.Point(2, 43)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(994, 40)
        Me._Frame1_1.TabIndex = 44
        Me._Frame1_1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(978, 23)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "給付管理票"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.NEAG01_cmdExec)
        Me.Frame7.Controls.Add(Me.NEAG01_cmdEnd)
        Me.Frame7.Controls.Add(Me.NEAG01_cmdReset)
        Me.Frame7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(2, 613)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(994, 55)
        Me.Frame7.TabIndex = 33
        Me.Frame7.TabStop = False
        '
        'NEAG01_cmdExec
        '
        Me.NEAG01_cmdExec.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG01_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cmdExec.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG01_cmdExec.Location = New System.Drawing.Point(552, 16)
        Me.NEAG01_cmdExec.Name = "NEAG01_cmdExec"
        Me.NEAG01_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cmdExec.Size = New System.Drawing.Size(101, 29)
        Me.NEAG01_cmdExec.TabIndex = 27
        Me.NEAG01_cmdExec.Text = "実行(&G)"
        Me.NEAG01_cmdExec.UseVisualStyleBackColor = False
        '
        'NEAG01_cmdEnd
        '
        Me.NEAG01_cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG01_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cmdEnd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG01_cmdEnd.Location = New System.Drawing.Point(876, 16)
        Me.NEAG01_cmdEnd.Name = "NEAG01_cmdEnd"
        Me.NEAG01_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cmdEnd.Size = New System.Drawing.Size(101, 29)
        Me.NEAG01_cmdEnd.TabIndex = 29
        Me.NEAG01_cmdEnd.Text = "終了(&X)"
        Me.NEAG01_cmdEnd.UseVisualStyleBackColor = False
        '
        'NEAG01_cmdReset
        '
        Me.NEAG01_cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG01_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cmdReset.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG01_cmdReset.Location = New System.Drawing.Point(715, 16)
        Me.NEAG01_cmdReset.Name = "NEAG01_cmdReset"
        Me.NEAG01_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cmdReset.Size = New System.Drawing.Size(101, 29)
        Me.NEAG01_cmdReset.TabIndex = 28
        Me.NEAG01_cmdReset.Text = "クリア(&C)"
        Me.NEAG01_cmdReset.UseVisualStyleBackColor = False
        '
        '_Frame1_0
        '
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(Me._NEAG01_optMode_2)
        Me._Frame1_0.Controls.Add(Me._NEAG01_optMode_1)
        Me._Frame1_0.Controls.Add(Me._NEAG01_optMode_0)
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_0.Location = New System.Drawing.Point(2, 84)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_0.Size = New System.Drawing.Size(502, 39)
        Me._Frame1_0.TabIndex = 30
        Me._Frame1_0.TabStop = False
        Me._Frame1_0.Text = "作成区分"
        '
        '_NEAG01_optMode_2
        '
        Me._NEAG01_optMode_2.AutoSize = True
        Me._NEAG01_optMode_2.Location = New System.Drawing.Point(293, 16)
        Me._NEAG01_optMode_2.Name = "_NEAG01_optMode_2"
        Me._NEAG01_optMode_2.Size = New System.Drawing.Size(57, 19)
        Me._NEAG01_optMode_2.TabIndex = 2
        Me._NEAG01_optMode_2.Text = "取消"
        Me._NEAG01_optMode_2.UseVisualStyleBackColor = True
        '
        '_NEAG01_optMode_1
        '
        Me._NEAG01_optMode_1.AutoSize = True
        Me._NEAG01_optMode_1.Location = New System.Drawing.Point(189, 16)
        Me._NEAG01_optMode_1.Name = "_NEAG01_optMode_1"
        Me._NEAG01_optMode_1.Size = New System.Drawing.Size(57, 19)
        Me._NEAG01_optMode_1.TabIndex = 1
        Me._NEAG01_optMode_1.Text = "修正"
        Me._NEAG01_optMode_1.UseVisualStyleBackColor = True
        '
        '_NEAG01_optMode_0
        '
        Me._NEAG01_optMode_0.AutoSize = True
        Me._NEAG01_optMode_0.Checked = True
        Me._NEAG01_optMode_0.Location = New System.Drawing.Point(84, 16)
        Me._NEAG01_optMode_0.Name = "_NEAG01_optMode_0"
        Me._NEAG01_optMode_0.Size = New System.Drawing.Size(57, 19)
        Me._NEAG01_optMode_0.TabIndex = 0
        Me._NEAG01_optMode_0.TabStop = True
        Me._NEAG01_optMode_0.Text = "新規"
        Me._NEAG01_optMode_0.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.NEAG01_txtItakuSenmoninNo)
        Me.Frame2.Controls.Add(Me.NEAG01_txtItakuJigyosyoNo)
        Me.Frame2.Controls.Add(Me.NEAG01_txtSenmoninNo)
        Me.Frame2.Controls.Add(Me.NEAG01_cboStartFGG)
        Me.Frame2.Controls.Add(Me.NEAG01_cboStartFMM)
        Me.Frame2.Controls.Add(Me.NEAG01_cboStartFYY)
        Me.Frame2.Controls.Add(Me.NEAG01_cboEndGG)
        Me.Frame2.Controls.Add(Me.NEAG01_cboEndMM)
        Me.Frame2.Controls.Add(Me.NEAG01_cboEndYY)
        Me.Frame2.Controls.Add(Me.NEAG01_cboStartYY)
        Me.Frame2.Controls.Add(Me.NEAG01_cboStartMM)
        Me.Frame2.Controls.Add(Me.NEAG01_cboStartDD)
        Me.Frame2.Controls.Add(Me.NEAG01_cboStartGG)
        Me.Frame2.Controls.Add(Me.NEAG01_cboSex)
        Me.Frame2.Controls.Add(Me.NEAG01_txtHihokenNo)
        Me.Frame2.Controls.Add(Me.NEAG01_txtHokenNo)
        Me.Frame2.Controls.Add(Me.NEAG01_cboSituation)
        Me.Frame2.Controls.Add(Me.NEAG01_txtMoney)
        Me.Frame2.Controls.Add(Me._NEAG01_lblSituation_2)
        Me.Frame2.Controls.Add(Me._NEAG01_lblSituation_1)
        Me.Frame2.Controls.Add(Me._NEAG01_lblSituation_0)
        Me.Frame2.Controls.Add(Me.NEAG01_lblNameText)
        Me.Frame2.Controls.Add(Me._Label3_7)
        Me.Frame2.Controls.Add(Me._Label3_6)
        Me.Frame2.Controls.Add(Me._Label3_5)
        Me.Frame2.Controls.Add(Me._Label3_4)
        Me.Frame2.Controls.Add(Me._Label3_1)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me._Label3_0)
        Me.Frame2.Controls.Add(Me._NEAG01_lblSex_3)
        Me.Frame2.Controls.Add(Me._NEAG01_lblStartGYMD_0)
        Me.Frame2.Controls.Add(Me._NEAG01_lblMoney_4)
        Me.Frame2.Controls.Add(Me._NEAG01_lblSituation_3)
        Me.Frame2.Controls.Add(Me._NEAG01_lblHihokenNo_2)
        Me.Frame2.Controls.Add(Me._NEAG01_lblHokenNo_2)
        Me.Frame2.Controls.Add(Me.lblSeiriNoKara)
        Me.Frame2.Controls.Add(Me.NEAG01_lblSeiriNo)
        Me.Frame2.Controls.Add(Me._NEAG01_lblName_0)
        Me.Frame2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(2, 124)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(994, 138)
        Me.Frame2.TabIndex = 31
        Me.Frame2.TabStop = False
        '
        'NEAG01_txtItakuSenmoninNo
        '
        Me.NEAG01_txtItakuSenmoninNo.AcceptsReturn = True
        Me.NEAG01_txtItakuSenmoninNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_txtItakuSenmoninNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG01_txtItakuSenmoninNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_txtItakuSenmoninNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_txtItakuSenmoninNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_txtItakuSenmoninNo.Location = New System.Drawing.Point(899, 99)
        Me.NEAG01_txtItakuSenmoninNo.MaxLength = 8
        Me.NEAG01_txtItakuSenmoninNo.Name = "NEAG01_txtItakuSenmoninNo"
        Me.NEAG01_txtItakuSenmoninNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_txtItakuSenmoninNo.Size = New System.Drawing.Size(79, 22)
        Me.NEAG01_txtItakuSenmoninNo.TabIndex = 23
        '
        'NEAG01_txtItakuJigyosyoNo
        '
        Me.NEAG01_txtItakuJigyosyoNo.AcceptsReturn = True
        Me.NEAG01_txtItakuJigyosyoNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_txtItakuJigyosyoNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG01_txtItakuJigyosyoNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_txtItakuJigyosyoNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_txtItakuJigyosyoNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_txtItakuJigyosyoNo.Location = New System.Drawing.Point(564, 99)
        Me.NEAG01_txtItakuJigyosyoNo.MaxLength = 10
        Me.NEAG01_txtItakuJigyosyoNo.Name = "NEAG01_txtItakuJigyosyoNo"
        Me.NEAG01_txtItakuJigyosyoNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_txtItakuJigyosyoNo.Size = New System.Drawing.Size(96, 22)
        Me.NEAG01_txtItakuJigyosyoNo.TabIndex = 22
        '
        'NEAG01_txtSenmoninNo
        '
        Me.NEAG01_txtSenmoninNo.AcceptsReturn = True
        Me.NEAG01_txtSenmoninNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_txtSenmoninNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG01_txtSenmoninNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_txtSenmoninNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_txtSenmoninNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_txtSenmoninNo.Location = New System.Drawing.Point(246, 99)
        Me.NEAG01_txtSenmoninNo.MaxLength = 8
        Me.NEAG01_txtSenmoninNo.Name = "NEAG01_txtSenmoninNo"
        Me.NEAG01_txtSenmoninNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_txtSenmoninNo.Size = New System.Drawing.Size(79, 22)
        Me.NEAG01_txtSenmoninNo.TabIndex = 21
        '
        'NEAG01_cboStartFGG
        '
        Me.NEAG01_cboStartFGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboStartFGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboStartFGG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboStartFGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboStartFGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboStartFGG.Location = New System.Drawing.Point(627, 48)
        Me.NEAG01_cboStartFGG.Name = "NEAG01_cboStartFGG"
        Me.NEAG01_cboStartFGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboStartFGG.Size = New System.Drawing.Size(75, 23)
        Me.NEAG01_cboStartFGG.TabIndex = 15
        '
        'NEAG01_cboStartFMM
        '
        Me.NEAG01_cboStartFMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboStartFMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboStartFMM.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboStartFMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboStartFMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboStartFMM.Location = New System.Drawing.Point(764, 48)
        Me.NEAG01_cboStartFMM.Name = "NEAG01_cboStartFMM"
        Me.NEAG01_cboStartFMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboStartFMM.Size = New System.Drawing.Size(38, 23)
        Me.NEAG01_cboStartFMM.TabIndex = 17
        '
        'NEAG01_cboStartFYY
        '
        Me.NEAG01_cboStartFYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboStartFYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboStartFYY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboStartFYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboStartFYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboStartFYY.Location = New System.Drawing.Point(703, 48)
        Me.NEAG01_cboStartFYY.Name = "NEAG01_cboStartFYY"
        Me.NEAG01_cboStartFYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboStartFYY.Size = New System.Drawing.Size(38, 23)
        Me.NEAG01_cboStartFYY.TabIndex = 16
        '
        'NEAG01_cboEndGG
        '
        Me.NEAG01_cboEndGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboEndGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboEndGG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboEndGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboEndGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboEndGG.Location = New System.Drawing.Point(627, 72)
        Me.NEAG01_cboEndGG.Name = "NEAG01_cboEndGG"
        Me.NEAG01_cboEndGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboEndGG.Size = New System.Drawing.Size(75, 23)
        Me.NEAG01_cboEndGG.TabIndex = 18
        '
        'NEAG01_cboEndMM
        '
        Me.NEAG01_cboEndMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboEndMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboEndMM.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboEndMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboEndMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboEndMM.Location = New System.Drawing.Point(765, 72)
        Me.NEAG01_cboEndMM.Name = "NEAG01_cboEndMM"
        Me.NEAG01_cboEndMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboEndMM.Size = New System.Drawing.Size(38, 23)
        Me.NEAG01_cboEndMM.TabIndex = 20
        '
        'NEAG01_cboEndYY
        '
        Me.NEAG01_cboEndYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboEndYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboEndYY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboEndYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboEndYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboEndYY.Location = New System.Drawing.Point(703, 72)
        Me.NEAG01_cboEndYY.Name = "NEAG01_cboEndYY"
        Me.NEAG01_cboEndYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboEndYY.Size = New System.Drawing.Size(38, 23)
        Me.NEAG01_cboEndYY.TabIndex = 19
        '
        'NEAG01_cboStartYY
        '
        Me.NEAG01_cboStartYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboStartYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboStartYY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboStartYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboStartYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboStartYY.Location = New System.Drawing.Point(236, 46)
        Me.NEAG01_cboStartYY.Name = "NEAG01_cboStartYY"
        Me.NEAG01_cboStartYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboStartYY.Size = New System.Drawing.Size(38, 23)
        Me.NEAG01_cboStartYY.TabIndex = 10
        '
        'NEAG01_cboStartMM
        '
        Me.NEAG01_cboStartMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboStartMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboStartMM.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboStartMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboStartMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboStartMM.Location = New System.Drawing.Point(294, 46)
        Me.NEAG01_cboStartMM.Name = "NEAG01_cboStartMM"
        Me.NEAG01_cboStartMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboStartMM.Size = New System.Drawing.Size(38, 23)
        Me.NEAG01_cboStartMM.TabIndex = 11
        '
        'NEAG01_cboStartDD
        '
        Me.NEAG01_cboStartDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboStartDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboStartDD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboStartDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboStartDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboStartDD.Location = New System.Drawing.Point(352, 46)
        Me.NEAG01_cboStartDD.Name = "NEAG01_cboStartDD"
        Me.NEAG01_cboStartDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboStartDD.Size = New System.Drawing.Size(38, 23)
        Me.NEAG01_cboStartDD.TabIndex = 12
        '
        'NEAG01_cboStartGG
        '
        Me.NEAG01_cboStartGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboStartGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboStartGG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboStartGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboStartGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboStartGG.Location = New System.Drawing.Point(159, 46)
        Me.NEAG01_cboStartGG.Name = "NEAG01_cboStartGG"
        Me.NEAG01_cboStartGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboStartGG.Size = New System.Drawing.Size(75, 23)
        Me.NEAG01_cboStartGG.TabIndex = 9
        '
        'NEAG01_cboSex
        '
        Me.NEAG01_cboSex.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboSex.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboSex.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboSex.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboSex.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboSex.Location = New System.Drawing.Point(924, 21)
        Me.NEAG01_cboSex.Name = "NEAG01_cboSex"
        Me.NEAG01_cboSex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboSex.Size = New System.Drawing.Size(65, 23)
        Me.NEAG01_cboSex.TabIndex = 8
        '
        'NEAG01_txtHihokenNo
        '
        Me.NEAG01_txtHihokenNo.AcceptsReturn = True
        Me.NEAG01_txtHihokenNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_txtHihokenNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG01_txtHihokenNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_txtHihokenNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_txtHihokenNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_txtHihokenNo.Location = New System.Drawing.Point(361, 21)
        Me.NEAG01_txtHihokenNo.MaxLength = 10
        Me.NEAG01_txtHihokenNo.Name = "NEAG01_txtHihokenNo"
        Me.NEAG01_txtHihokenNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_txtHihokenNo.Size = New System.Drawing.Size(141, 22)
        Me.NEAG01_txtHihokenNo.TabIndex = 7
        '
        'NEAG01_txtHokenNo
        '
        Me.NEAG01_txtHokenNo.AcceptsReturn = True
        Me.NEAG01_txtHokenNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_txtHokenNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG01_txtHokenNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_txtHokenNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_txtHokenNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_txtHokenNo.Location = New System.Drawing.Point(159, 21)
        Me.NEAG01_txtHokenNo.MaxLength = 6
        Me.NEAG01_txtHokenNo.Name = "NEAG01_txtHokenNo"
        Me.NEAG01_txtHokenNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_txtHokenNo.Size = New System.Drawing.Size(96, 22)
        Me.NEAG01_txtHokenNo.TabIndex = 6
        '
        'NEAG01_cboSituation
        '
        Me.NEAG01_cboSituation.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_cboSituation.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cboSituation.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_cboSituation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_cboSituation.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_cboSituation.Location = New System.Drawing.Point(159, 73)
        Me.NEAG01_cboSituation.Name = "NEAG01_cboSituation"
        Me.NEAG01_cboSituation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cboSituation.Size = New System.Drawing.Size(141, 23)
        Me.NEAG01_cboSituation.TabIndex = 13
        '
        'NEAG01_txtMoney
        '
        Me.NEAG01_txtMoney.AcceptsReturn = True
        Me.NEAG01_txtMoney.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG01_txtMoney.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG01_txtMoney.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_txtMoney.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG01_txtMoney.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG01_txtMoney.Location = New System.Drawing.Point(388, 73)
        Me.NEAG01_txtMoney.MaxLength = 6
        Me.NEAG01_txtMoney.Name = "NEAG01_txtMoney"
        Me.NEAG01_txtMoney.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_txtMoney.Size = New System.Drawing.Size(119, 22)
        Me.NEAG01_txtMoney.TabIndex = 14
        Me.NEAG01_txtMoney.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_NEAG01_lblSituation_2
        '
        Me._NEAG01_lblSituation_2.BackColor = System.Drawing.SystemColors.Control
        Me._NEAG01_lblSituation_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._NEAG01_lblSituation_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._NEAG01_lblSituation_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._NEAG01_lblSituation_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._NEAG01_lblSituation_2.Location = New System.Drawing.Point(666, 99)
        Me._NEAG01_lblSituation_2.Name = "_NEAG01_lblSituation_2"
        Me._NEAG01_lblSituation_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NEAG01_lblSituation_2.Size = New System.Drawing.Size(231, 22)
        Me._NEAG01_lblSituation_2.TabIndex = 62
        Me._NEAG01_lblSituation_2.Text = "委託先担当介護支援専門員番号"
        Me._NEAG01_lblSituation_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_NEAG01_lblSituation_1
        '
        Me._NEAG01_lblSituation_1.BackColor = System.Drawing.SystemColors.Control
        Me._NEAG01_lblSituation_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._NEAG01_lblSituation_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._NEAG01_lblSituation_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._NEAG01_lblSituation_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._NEAG01_lblSituation_1.Location = New System.Drawing.Point(331, 99)
        Me._NEAG01_lblSituation_1.Name = "_NEAG01_lblSituation_1"
        Me._NEAG01_lblSituation_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NEAG01_lblSituation_1.Size = New System.Drawing.Size(231, 22)
        Me._NEAG01_lblSituation_1.TabIndex = 61
        Me._NEAG01_lblSituation_1.Text = "委託先居宅介護支援事業所番号"
        Me._NEAG01_lblSituation_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_NEAG01_lblSituation_0
        '
        Me._NEAG01_lblSituation_0.BackColor = System.Drawing.SystemColors.Control
        Me._NEAG01_lblSituation_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._NEAG01_lblSituation_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._NEAG01_lblSituation_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._NEAG01_lblSituation_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._NEAG01_lblSituation_0.Location = New System.Drawing.Point(9, 99)
        Me._NEAG01_lblSituation_0.Name = "_NEAG01_lblSituation_0"
        Me._NEAG01_lblSituation_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NEAG01_lblSituation_0.Size = New System.Drawing.Size(235, 22)
        Me._NEAG01_lblSituation_0.TabIndex = 60
        Me._NEAG01_lblSituation_0.Text = "担当介護支援専門員番号"
        Me._NEAG01_lblSituation_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG01_lblNameText
        '
        Me.NEAG01_lblNameText.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NEAG01_lblNameText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NEAG01_lblNameText.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_lblNameText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG01_lblNameText.Location = New System.Drawing.Point(624, 21)
        Me.NEAG01_lblNameText.Name = "NEAG01_lblNameText"
        Me.NEAG01_lblNameText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_lblNameText.Size = New System.Drawing.Size(238, 22)
        Me.NEAG01_lblNameText.TabIndex = 59
        '
        '_Label3_7
        '
        Me._Label3_7.AutoSize = True
        Me._Label3_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_7.Location = New System.Drawing.Point(803, 48)
        Me._Label3_7.Name = "_Label3_7"
        Me._Label3_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_7.Size = New System.Drawing.Size(24, 17)
        Me._Label3_7.TabIndex = 58
        Me._Label3_7.Text = "月"
        Me._Label3_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label3_6
        '
        Me._Label3_6.AutoSize = True
        Me._Label3_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_6.Location = New System.Drawing.Point(742, 48)
        Me._Label3_6.Name = "_Label3_6"
        Me._Label3_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_6.Size = New System.Drawing.Size(24, 17)
        Me._Label3_6.TabIndex = 57
        Me._Label3_6.Text = "年"
        Me._Label3_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label3_5
        '
        Me._Label3_5.AutoSize = True
        Me._Label3_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_5.Location = New System.Drawing.Point(803, 72)
        Me._Label3_5.Name = "_Label3_5"
        Me._Label3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_5.Size = New System.Drawing.Size(24, 17)
        Me._Label3_5.TabIndex = 56
        Me._Label3_5.Text = "月"
        Me._Label3_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label3_4
        '
        Me._Label3_4.AutoSize = True
        Me._Label3_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_4.Location = New System.Drawing.Point(742, 72)
        Me._Label3_4.Name = "_Label3_4"
        Me._Label3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_4.Size = New System.Drawing.Size(24, 17)
        Me._Label3_4.TabIndex = 55
        Me._Label3_4.Text = "年"
        Me._Label3_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label3_1
        '
        Me._Label3_1.AutoSize = True
        Me._Label3_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_1.Location = New System.Drawing.Point(275, 47)
        Me._Label3_1.Name = "_Label3_1"
        Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_1.Size = New System.Drawing.Size(24, 17)
        Me._Label3_1.TabIndex = 52
        Me._Label3_1.Text = "年"
        Me._Label3_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(391, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(24, 17)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label3_0
        '
        Me._Label3_0.AutoSize = True
        Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_0.Location = New System.Drawing.Point(333, 47)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.Size = New System.Drawing.Size(24, 17)
        Me._Label3_0.TabIndex = 50
        Me._Label3_0.Text = "月"
        Me._Label3_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_NEAG01_lblSex_3
        '
        Me._NEAG01_lblSex_3.BackColor = System.Drawing.SystemColors.Control
        Me._NEAG01_lblSex_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._NEAG01_lblSex_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._NEAG01_lblSex_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._NEAG01_lblSex_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._NEAG01_lblSex_3.Location = New System.Drawing.Point(865, 21)
        Me._NEAG01_lblSex_3.Name = "_NEAG01_lblSex_3"
        Me._NEAG01_lblSex_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NEAG01_lblSex_3.Size = New System.Drawing.Size(57, 22)
        Me._NEAG01_lblSex_3.TabIndex = 42
        Me._NEAG01_lblSex_3.Text = "性別"
        Me._NEAG01_lblSex_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_NEAG01_lblStartGYMD_0
        '
        Me._NEAG01_lblStartGYMD_0.BackColor = System.Drawing.SystemColors.Control
        Me._NEAG01_lblStartGYMD_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._NEAG01_lblStartGYMD_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._NEAG01_lblStartGYMD_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._NEAG01_lblStartGYMD_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._NEAG01_lblStartGYMD_0.Location = New System.Drawing.Point(9, 47)
        Me._NEAG01_lblStartGYMD_0.Name = "_NEAG01_lblStartGYMD_0"
        Me._NEAG01_lblStartGYMD_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NEAG01_lblStartGYMD_0.Size = New System.Drawing.Size(148, 22)
        Me._NEAG01_lblStartGYMD_0.TabIndex = 41
        Me._NEAG01_lblStartGYMD_0.Text = "生年月日"
        Me._NEAG01_lblStartGYMD_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_NEAG01_lblMoney_4
        '
        Me._NEAG01_lblMoney_4.BackColor = System.Drawing.SystemColors.Control
        Me._NEAG01_lblMoney_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._NEAG01_lblMoney_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._NEAG01_lblMoney_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._NEAG01_lblMoney_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._NEAG01_lblMoney_4.Location = New System.Drawing.Point(301, 73)
        Me._NEAG01_lblMoney_4.Name = "_NEAG01_lblMoney_4"
        Me._NEAG01_lblMoney_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NEAG01_lblMoney_4.Size = New System.Drawing.Size(86, 22)
        Me._NEAG01_lblMoney_4.TabIndex = 40
        Me._NEAG01_lblMoney_4.Text = "支給限度額"
        Me._NEAG01_lblMoney_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_NEAG01_lblSituation_3
        '
        Me._NEAG01_lblSituation_3.BackColor = System.Drawing.SystemColors.Control
        Me._NEAG01_lblSituation_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._NEAG01_lblSituation_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._NEAG01_lblSituation_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._NEAG01_lblSituation_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._NEAG01_lblSituation_3.Location = New System.Drawing.Point(9, 73)
        Me._NEAG01_lblSituation_3.Name = "_NEAG01_lblSituation_3"
        Me._NEAG01_lblSituation_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NEAG01_lblSituation_3.Size = New System.Drawing.Size(148, 22)
        Me._NEAG01_lblSituation_3.TabIndex = 39
        Me._NEAG01_lblSituation_3.Text = "要支援・要介護状態"
        Me._NEAG01_lblSituation_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_NEAG01_lblHihokenNo_2
        '
        Me._NEAG01_lblHihokenNo_2.BackColor = System.Drawing.SystemColors.Control
        Me._NEAG01_lblHihokenNo_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._NEAG01_lblHihokenNo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._NEAG01_lblHihokenNo_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._NEAG01_lblHihokenNo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._NEAG01_lblHihokenNo_2.Location = New System.Drawing.Point(259, 21)
        Me._NEAG01_lblHihokenNo_2.Name = "_NEAG01_lblHihokenNo_2"
        Me._NEAG01_lblHihokenNo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NEAG01_lblHihokenNo_2.Size = New System.Drawing.Size(100, 22)
        Me._NEAG01_lblHihokenNo_2.TabIndex = 38
        Me._NEAG01_lblHihokenNo_2.Text = "被保険者番号"
        Me._NEAG01_lblHihokenNo_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_NEAG01_lblHokenNo_2
        '
        Me._NEAG01_lblHokenNo_2.BackColor = System.Drawing.SystemColors.Control
        Me._NEAG01_lblHokenNo_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._NEAG01_lblHokenNo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._NEAG01_lblHokenNo_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._NEAG01_lblHokenNo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._NEAG01_lblHokenNo_2.Location = New System.Drawing.Point(9, 21)
        Me._NEAG01_lblHokenNo_2.Name = "_NEAG01_lblHokenNo_2"
        Me._NEAG01_lblHokenNo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NEAG01_lblHokenNo_2.Size = New System.Drawing.Size(148, 22)
        Me._NEAG01_lblHokenNo_2.TabIndex = 37
        Me._NEAG01_lblHokenNo_2.Text = "証記載保険者番号"
        Me._NEAG01_lblHokenNo_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSeiriNoKara
        '
        Me.lblSeiriNoKara.BackColor = System.Drawing.Color.Transparent
        Me.lblSeiriNoKara.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSeiriNoKara.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSeiriNoKara.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSeiriNoKara.Location = New System.Drawing.Point(829, 51)
        Me.lblSeiriNoKara.Name = "lblSeiriNoKara"
        Me.lblSeiriNoKara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSeiriNoKara.Size = New System.Drawing.Size(17, 22)
        Me.lblSeiriNoKara.TabIndex = 36
        Me.lblSeiriNoKara.Text = "～"
        Me.lblSeiriNoKara.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG01_lblSeiriNo
        '
        Me.NEAG01_lblSeiriNo.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG01_lblSeiriNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NEAG01_lblSeiriNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_lblSeiriNo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_lblSeiriNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG01_lblSeiriNo.Location = New System.Drawing.Point(547, 48)
        Me.NEAG01_lblSeiriNo.Name = "NEAG01_lblSeiriNo"
        Me.NEAG01_lblSeiriNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_lblSeiriNo.Size = New System.Drawing.Size(79, 47)
        Me.NEAG01_lblSeiriNo.TabIndex = 35
        Me.NEAG01_lblSeiriNo.Text = "限度額" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "適用期間"
        Me.NEAG01_lblSeiriNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_NEAG01_lblName_0
        '
        Me._NEAG01_lblName_0.BackColor = System.Drawing.SystemColors.Control
        Me._NEAG01_lblName_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._NEAG01_lblName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._NEAG01_lblName_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._NEAG01_lblName_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._NEAG01_lblName_0.Location = New System.Drawing.Point(507, 21)
        Me._NEAG01_lblName_0.Name = "_NEAG01_lblName_0"
        Me._NEAG01_lblName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._NEAG01_lblName_0.Size = New System.Drawing.Size(115, 22)
        Me._NEAG01_lblName_0.TabIndex = 34
        Me._NEAG01_lblName_0.Text = "被保険者氏名"
        Me._NEAG01_lblName_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG01_vaSp)
        Me.Frame4.Controls.Add(Me.NEAG01_cmdDelLine)
        Me.Frame4.Controls.Add(Me.NEAG01_cmdAddLine)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Frame4.Location = New System.Drawing.Point(2, 265)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(994, 347)
        Me.Frame4.TabIndex = 32
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "明細情報"
        '
        'NEAG01_vaSp
        '
        Me.NEAG01_vaSp.AccessibleDescription = "NEAG01_vaSp, Sheet1, Row 0, Column 0, "
        Me.NEAG01_vaSp.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG01_vaSp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NEAG01_vaSp.FocusRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Me.NEAG01_vaSp.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG01_vaSp.HorizontalScrollBar.Name = ""
        Me.NEAG01_vaSp.HorizontalScrollBar.Renderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Me.NEAG01_vaSp.HorizontalScrollBar.TabIndex = 2
        Me.NEAG01_vaSp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG01_vaSp.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.NEAG01_vaSp.Location = New System.Drawing.Point(16, 23)
        Me.NEAG01_vaSp.Name = "NEAG01_vaSp"
        Me.NEAG01_vaSp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_vaSp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.NEAG01_vaSp_Sheet1})
        Me.NEAG01_vaSp.Size = New System.Drawing.Size(962, 274)
        Me.NEAG01_vaSp.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.NEAG01_vaSp.TabIndex = 25
        Me.NEAG01_vaSp.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG01_vaSp.VerticalScrollBar.Name = ""
        Me.NEAG01_vaSp.VerticalScrollBar.Renderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Me.NEAG01_vaSp.VerticalScrollBar.TabIndex = 3
        Me.NEAG01_vaSp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG01_vaSp.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'NEAG01_vaSp_Sheet1
        '
        Me.NEAG01_vaSp_Sheet1.Reset()
        Me.NEAG01_vaSp_Sheet1.SheetName = "Sheet1"
        Me.NEAG01_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.NEAG01_vaSp_Sheet1.ColumnCount = 5
        Me.NEAG01_vaSp_Sheet1.RowCount = 1
        Me.NEAG01_vaSp_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG01_vaSp_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.NEAG01_vaSp_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG01_vaSp_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerDefault"
        Me.NEAG01_vaSp_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG01_vaSp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
        TextCellType1.MaxLength = 10
        Me.NEAG01_vaSp_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.NEAG01_vaSp_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_vaSp_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG01_vaSp_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType2.ReadOnly = True
        Me.NEAG01_vaSp_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.NEAG01_vaSp_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_vaSp_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.CharacterSet = FarPoint.Win.ComboCharacterSet.AlphaNumeric
        ComboBoxCellType1.Editable = True
        Me.NEAG01_vaSp_Sheet1.Columns.Get(2).CellType = ComboBoxCellType1
        Me.NEAG01_vaSp_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_vaSp_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.CharacterSet = FarPoint.Win.ComboCharacterSet.AlphaNumeric
        ComboBoxCellType2.Editable = True
        Me.NEAG01_vaSp_Sheet1.Columns.Get(3).CellType = ComboBoxCellType2
        Me.NEAG01_vaSp_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_vaSp_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellType3.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
        TextCellType3.MaxLength = 6
        Me.NEAG01_vaSp_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.NEAG01_vaSp_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_vaSp_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.NEAG01_vaSp_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.NEAG01_vaSp_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.NEAG01_vaSp_Sheet1.RowHeader.Columns.Get(0).Width = 40.0!
        Me.NEAG01_vaSp_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG01_vaSp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.NEAG01_vaSp_Sheet1.Rows.Default.Height = 21.0!
        Me.NEAG01_vaSp_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG01_vaSp_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.NEAG01_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'NEAG01_cmdDelLine
        '
        Me.NEAG01_cmdDelLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG01_cmdDelLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cmdDelLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG01_cmdDelLine.Location = New System.Drawing.Point(552, 306)
        Me.NEAG01_cmdDelLine.Name = "NEAG01_cmdDelLine"
        Me.NEAG01_cmdDelLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cmdDelLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG01_cmdDelLine.TabIndex = 26
        Me.NEAG01_cmdDelLine.Text = "行削除(&K)"
        Me.NEAG01_cmdDelLine.UseVisualStyleBackColor = False
        '
        'NEAG01_cmdAddLine
        '
        Me.NEAG01_cmdAddLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG01_cmdAddLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG01_cmdAddLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG01_cmdAddLine.Location = New System.Drawing.Point(312, 306)
        Me.NEAG01_cmdAddLine.Name = "NEAG01_cmdAddLine"
        Me.NEAG01_cmdAddLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG01_cmdAddLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG01_cmdAddLine.TabIndex = 25
        Me.NEAG01_cmdAddLine.Text = "行追加(&A)"
        Me.NEAG01_cmdAddLine.UseVisualStyleBackColor = False
        '
        'NEAG01_stbInf
        '
        Me.NEAG01_stbInf.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG01_stbInf.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._NEAG01_stbInf_Panel1, Me._NEAG01_stbInf_Panel2, Me._NEAG01_stbInf_Panel3})
        Me.NEAG01_stbInf.Location = New System.Drawing.Point(0, 669)
        Me.NEAG01_stbInf.Name = "NEAG01_stbInf"
        Me.NEAG01_stbInf.Size = New System.Drawing.Size(999, 26)
        Me.NEAG01_stbInf.TabIndex = 43
        '
        '_NEAG01_stbInf_Panel1
        '
        Me._NEAG01_stbInf_Panel1.AutoSize = False
        Me._NEAG01_stbInf_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._NEAG01_stbInf_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NEAG01_stbInf_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._NEAG01_stbInf_Panel1.Name = "_NEAG01_stbInf_Panel1"
        Me._NEAG01_stbInf_Panel1.Size = New System.Drawing.Size(788, 26)
        Me._NEAG01_stbInf_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_NEAG01_stbInf_Panel2
        '
        Me._NEAG01_stbInf_Panel2.AutoSize = False
        Me._NEAG01_stbInf_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._NEAG01_stbInf_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NEAG01_stbInf_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._NEAG01_stbInf_Panel2.Name = "_NEAG01_stbInf_Panel2"
        Me._NEAG01_stbInf_Panel2.Size = New System.Drawing.Size(99, 26)
        '
        '_NEAG01_stbInf_Panel3
        '
        Me._NEAG01_stbInf_Panel3.AutoSize = False
        Me._NEAG01_stbInf_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._NEAG01_stbInf_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NEAG01_stbInf_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._NEAG01_stbInf_Panel3.Name = "_NEAG01_stbInf_Panel3"
        Me._NEAG01_stbInf_Panel3.Size = New System.Drawing.Size(99, 26)
        '
        'Timer01
        '
        Me.Timer01.Enabled = True
        Me.Timer01.Interval = 1
        '
        'NEAG01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(999, 695)
        Me.Controls.Add(Me._Frame1_3)
        Me.Controls.Add(Me._Frame1_2)
        Me.Controls.Add(Me._Frame1_1)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me._Frame1_0)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.NEAG01_stbInf)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(28, 48)
        Me.Name = "NEAG01"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "給付管理票（NEAG01）"
        Me._Frame1_3.ResumeLayout(False)
        Me._Frame1_2.ResumeLayout(False)
        Me._Frame1_2.PerformLayout()
        Me._Frame1_1.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me._Frame1_0.ResumeLayout(False)
        Me._Frame1_0.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        CType(Me.NEAG01_vaSp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NEAG01_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NEAG01_stbInf.ResumeLayout(False)
        Me.NEAG01_stbInf.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
