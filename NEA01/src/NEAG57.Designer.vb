Partial Class NEAG57
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG57))
        Me._Frame1_1 = New System.Windows.Forms.GroupBox()
        Me.NEAG57_KTitle = New System.Windows.Forms.Label()
        Me._Frame1_0 = New System.Windows.Forms.GroupBox()
        Me.NEAG57_Title = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Tab32 = New NEA01.Tab32()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Tab31 = New NEA01.Tab31()
        Me.TabStrip1 = New System.Windows.Forms.TabControl()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG57_cmdReset = New System.Windows.Forms.Button()
        Me.NEAG57_cmdEnd = New System.Windows.Forms.Button()
        Me.NEAG57_cmdExec = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NEAG57_stbStatusBar = New System.Windows.Forms.StatusStrip()
        Me._NEAG57_stbInf_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._NEAG57_stbInf_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._NEAG57_stbInf_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.NEAG57_optSaKuJyo = New System.Windows.Forms.RadioButton()
        Me.NEAG57_optSyuuSei = New System.Windows.Forms.RadioButton()
        Me.NEAG57_cboTeiSeiYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboTeiSeiYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboTeiSeiYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboTeiSeiYMDDD = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._Label3_1 = New System.Windows.Forms.Label()
        Me._Label4_1 = New System.Windows.Forms.Label()
        Me._Label5_1 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NEAG57_cboIDoYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboIDoYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboIDoYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboIDoYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG57_txtHiHKNNo = New System.Windows.Forms.TextBox()
        Me._Label10_0 = New System.Windows.Forms.Label()
        Me._Label11_0 = New System.Windows.Forms.Label()
        Me._Label12_0 = New System.Windows.Forms.Label()
        Me._Label3_0 = New System.Windows.Forms.Label()
        Me._Label4_0 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.NEAG57_txtKiSaiHKNNo = New System.Windows.Forms.TextBox()
        Me._Label5_0 = New System.Windows.Forms.Label()
        Me._Frame1_1.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabStrip1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.NEAG57_stbStatusBar.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        '_Frame1_1
        '
        Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_1.Controls.Add(Me.NEAG57_KTitle)
        Me._Frame1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_1.Location = New System.Drawing.Point(6, 0)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(987, 49)
        Me._Frame1_1.TabIndex = 1
        Me._Frame1_1.TabStop = False
        '
        'NEAG57_KTitle
        '
        Me.NEAG57_KTitle.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG57_KTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG57_KTitle.Location = New System.Drawing.Point(288, 18)
        Me.NEAG57_KTitle.Name = "NEAG57_KTitle"
        Me.NEAG57_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_KTitle.Size = New System.Drawing.Size(407, 25)
        Me.NEAG57_KTitle.TabIndex = 29
        Me.NEAG57_KTitle.Text = "保険者エントリー機能"
        Me.NEAG57_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Frame1_0
        '
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(Me.NEAG57_Title)
        Me._Frame1_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_0.Location = New System.Drawing.Point(6, 48)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_0.Size = New System.Drawing.Size(987, 49)
        Me._Frame1_0.TabIndex = 13
        Me._Frame1_0.TabStop = False
        '
        'NEAG57_Title
        '
        Me.NEAG57_Title.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG57_Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_Title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG57_Title.Location = New System.Drawing.Point(263, 15)
        Me.NEAG57_Title.Name = "NEAG57_Title"
        Me.NEAG57_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_Title.Size = New System.Drawing.Size(470, 25)
        Me.NEAG57_Title.TabIndex = 28
        Me.NEAG57_Title.Text = "被保護者訂正連絡票（受給者訂正連絡票）"
        Me.NEAG57_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Tab32)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(980, 360)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "被保護者情報２"
        '
        'Tab32
        '
        Me.Tab32.Location = New System.Drawing.Point(0, 0)
        Me.Tab32.Name = "Tab32"
        Me.Tab32.Size = New System.Drawing.Size(977, 326)
        Me.Tab32.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Tab31)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(980, 360)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "被保護者情報１"
        '
        'Tab31
        '
        Me.Tab31.Location = New System.Drawing.Point(0, 0)
        Me.Tab31.Name = "Tab31"
        Me.Tab31.Size = New System.Drawing.Size(990, 342)
        Me.Tab31.TabIndex = 0
        '
        'TabStrip1
        '
        Me.TabStrip1.Controls.Add(Me.TabPage1)
        Me.TabStrip1.Controls.Add(Me.TabPage2)
        Me.TabStrip1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabStrip1.ItemSize = New System.Drawing.Size(492, 17)
        Me.TabStrip1.Location = New System.Drawing.Point(6, 236)
        Me.TabStrip1.Name = "TabStrip1"
        Me.TabStrip1.SelectedIndex = 0
        Me.TabStrip1.Size = New System.Drawing.Size(988, 385)
        Me.TabStrip1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabStrip1.TabIndex = 4
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG57_cmdReset)
        Me.Frame4.Controls.Add(Me.NEAG57_cmdEnd)
        Me.Frame4.Controls.Add(Me.NEAG57_cmdExec)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 624)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(987, 49)
        Me.Frame4.TabIndex = 33
        Me.Frame4.TabStop = False
        '
        'NEAG57_cmdReset
        '
        Me.NEAG57_cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG57_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG57_cmdReset.Location = New System.Drawing.Point(720, 14)
        Me.NEAG57_cmdReset.Name = "NEAG57_cmdReset"
        Me.NEAG57_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cmdReset.Size = New System.Drawing.Size(101, 29)
        Me.NEAG57_cmdReset.TabIndex = 42
        Me.NEAG57_cmdReset.Text = "クリア(&C)"
        Me.NEAG57_cmdReset.UseVisualStyleBackColor = False
        '
        'NEAG57_cmdEnd
        '
        Me.NEAG57_cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG57_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG57_cmdEnd.Location = New System.Drawing.Point(864, 14)
        Me.NEAG57_cmdEnd.Name = "NEAG57_cmdEnd"
        Me.NEAG57_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cmdEnd.Size = New System.Drawing.Size(101, 29)
        Me.NEAG57_cmdEnd.TabIndex = 43
        Me.NEAG57_cmdEnd.Text = "終了(&X)"
        Me.NEAG57_cmdEnd.UseVisualStyleBackColor = False
        '
        'NEAG57_cmdExec
        '
        Me.NEAG57_cmdExec.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG57_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG57_cmdExec.Location = New System.Drawing.Point(572, 14)
        Me.NEAG57_cmdExec.Name = "NEAG57_cmdExec"
        Me.NEAG57_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cmdExec.Size = New System.Drawing.Size(101, 29)
        Me.NEAG57_cmdExec.TabIndex = 41
        Me.NEAG57_cmdExec.Text = "実行(&G)"
        Me.NEAG57_cmdExec.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'NEAG57_stbStatusBar
        '
        Me.NEAG57_stbStatusBar.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_stbStatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._NEAG57_stbInf_Panel1, Me._NEAG57_stbInf_Panel2, Me._NEAG57_stbInf_Panel3})
        Me.NEAG57_stbStatusBar.Location = New System.Drawing.Point(0, 673)
        Me.NEAG57_stbStatusBar.Name = "NEAG57_stbStatusBar"
        Me.NEAG57_stbStatusBar.Size = New System.Drawing.Size(999, 22)
        Me.NEAG57_stbStatusBar.SizingGrip = False
        Me.NEAG57_stbStatusBar.TabIndex = 36
        '
        '_NEAG57_stbInf_Panel1
        '
        Me._NEAG57_stbInf_Panel1.AutoSize = False
        Me._NEAG57_stbInf_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._NEAG57_stbInf_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NEAG57_stbInf_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._NEAG57_stbInf_Panel1.Name = "_NEAG57_stbInf_Panel1"
        Me._NEAG57_stbInf_Panel1.Size = New System.Drawing.Size(778, 22)
        Me._NEAG57_stbInf_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_NEAG57_stbInf_Panel2
        '
        Me._NEAG57_stbInf_Panel2.AutoSize = False
        Me._NEAG57_stbInf_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._NEAG57_stbInf_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NEAG57_stbInf_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._NEAG57_stbInf_Panel2.Name = "_NEAG57_stbInf_Panel2"
        Me._NEAG57_stbInf_Panel2.Size = New System.Drawing.Size(110, 22)
        '
        '_NEAG57_stbInf_Panel3
        '
        Me._NEAG57_stbInf_Panel3.AutoSize = False
        Me._NEAG57_stbInf_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._NEAG57_stbInf_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NEAG57_stbInf_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._NEAG57_stbInf_Panel3.Name = "_NEAG57_stbInf_Panel3"
        Me._NEAG57_stbInf_Panel3.Size = New System.Drawing.Size(110, 22)
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.NEAG57_optSaKuJyo)
        Me.Frame5.Controls.Add(Me.NEAG57_optSyuuSei)
        Me.Frame5.Controls.Add(Me.NEAG57_cboTeiSeiYMDGG)
        Me.Frame5.Controls.Add(Me.NEAG57_cboTeiSeiYMDYY)
        Me.Frame5.Controls.Add(Me.NEAG57_cboTeiSeiYMDMM)
        Me.Frame5.Controls.Add(Me.NEAG57_cboTeiSeiYMDDD)
        Me.Frame5.Controls.Add(Me.Label2)
        Me.Frame5.Controls.Add(Me._Label3_1)
        Me.Frame5.Controls.Add(Me._Label4_1)
        Me.Frame5.Controls.Add(Me._Label5_1)
        Me.Frame5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(6, 99)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(987, 46)
        Me.Frame5.TabIndex = 1
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "訂正区分"
        '
        'NEAG57_optSaKuJyo
        '
        Me.NEAG57_optSaKuJyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_optSaKuJyo.Location = New System.Drawing.Point(176, 17)
        Me.NEAG57_optSaKuJyo.Name = "NEAG57_optSaKuJyo"
        Me.NEAG57_optSaKuJyo.Size = New System.Drawing.Size(65, 21)
        Me.NEAG57_optSaKuJyo.TabIndex = 1
        Me.NEAG57_optSaKuJyo.Text = "削除"
        Me.NEAG57_optSaKuJyo.UseVisualStyleBackColor = True
        '
        'NEAG57_optSyuuSei
        '
        Me.NEAG57_optSyuuSei.Checked = True
        Me.NEAG57_optSyuuSei.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_optSyuuSei.Location = New System.Drawing.Point(80, 17)
        Me.NEAG57_optSyuuSei.Name = "NEAG57_optSyuuSei"
        Me.NEAG57_optSyuuSei.Size = New System.Drawing.Size(65, 21)
        Me.NEAG57_optSyuuSei.TabIndex = 0
        Me.NEAG57_optSyuuSei.TabStop = True
        Me.NEAG57_optSyuuSei.Text = "修正"
        Me.NEAG57_optSyuuSei.UseVisualStyleBackColor = True
        '
        'NEAG57_cboTeiSeiYMDGG
        '
        Me.NEAG57_cboTeiSeiYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboTeiSeiYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboTeiSeiYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboTeiSeiYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboTeiSeiYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboTeiSeiYMDGG.Location = New System.Drawing.Point(598, 13)
        Me.NEAG57_cboTeiSeiYMDGG.Name = "NEAG57_cboTeiSeiYMDGG"
        Me.NEAG57_cboTeiSeiYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboTeiSeiYMDGG.Size = New System.Drawing.Size(71, 21)
        Me.NEAG57_cboTeiSeiYMDGG.TabIndex = 2
        '
        'NEAG57_cboTeiSeiYMDYY
        '
        Me.NEAG57_cboTeiSeiYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboTeiSeiYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboTeiSeiYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboTeiSeiYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboTeiSeiYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboTeiSeiYMDYY.Location = New System.Drawing.Point(670, 13)
        Me.NEAG57_cboTeiSeiYMDYY.Name = "NEAG57_cboTeiSeiYMDYY"
        Me.NEAG57_cboTeiSeiYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboTeiSeiYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboTeiSeiYMDYY.TabIndex = 3
        '
        'NEAG57_cboTeiSeiYMDMM
        '
        Me.NEAG57_cboTeiSeiYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboTeiSeiYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboTeiSeiYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboTeiSeiYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboTeiSeiYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboTeiSeiYMDMM.Location = New System.Drawing.Point(729, 13)
        Me.NEAG57_cboTeiSeiYMDMM.Name = "NEAG57_cboTeiSeiYMDMM"
        Me.NEAG57_cboTeiSeiYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboTeiSeiYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboTeiSeiYMDMM.TabIndex = 4
        '
        'NEAG57_cboTeiSeiYMDDD
        '
        Me.NEAG57_cboTeiSeiYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboTeiSeiYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboTeiSeiYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboTeiSeiYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboTeiSeiYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboTeiSeiYMDDD.Location = New System.Drawing.Point(787, 13)
        Me.NEAG57_cboTeiSeiYMDDD.Name = "NEAG57_cboTeiSeiYMDDD"
        Me.NEAG57_cboTeiSeiYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboTeiSeiYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboTeiSeiYMDDD.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(480, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(117, 21)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "訂正年月日"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label3_1
        '
        Me._Label3_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_1.Location = New System.Drawing.Point(766, 13)
        Me._Label3_1.Name = "_Label3_1"
        Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_1.Size = New System.Drawing.Size(20, 21)
        Me._Label3_1.TabIndex = 24
        Me._Label3_1.Text = "月"
        Me._Label3_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label4_1
        '
        Me._Label4_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_1.Location = New System.Drawing.Point(707, 13)
        Me._Label4_1.Name = "_Label4_1"
        Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_1.Size = New System.Drawing.Size(21, 21)
        Me._Label4_1.TabIndex = 25
        Me._Label4_1.Text = "年"
        Me._Label4_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label5_1
        '
        Me._Label5_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label5_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label5_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label5_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label5_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label5_1.Location = New System.Drawing.Point(824, 13)
        Me._Label5_1.Name = "_Label5_1"
        Me._Label5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label5_1.Size = New System.Drawing.Size(20, 21)
        Me._Label5_1.TabIndex = 23
        Me._Label5_1.Text = "日"
        Me._Label5_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.NEAG57_cboIDoYMDYY)
        Me.Frame2.Controls.Add(Me.NEAG57_cboIDoYMDMM)
        Me.Frame2.Controls.Add(Me.NEAG57_cboIDoYMDDD)
        Me.Frame2.Controls.Add(Me.NEAG57_cboIDoYMDGG)
        Me.Frame2.Controls.Add(Me.NEAG57_txtHiHKNNo)
        Me.Frame2.Controls.Add(Me._Label10_0)
        Me.Frame2.Controls.Add(Me._Label11_0)
        Me.Frame2.Controls.Add(Me._Label12_0)
        Me.Frame2.Controls.Add(Me._Label3_0)
        Me.Frame2.Controls.Add(Me._Label4_0)
        Me.Frame2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(6, 144)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(987, 45)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        '
        'NEAG57_cboIDoYMDYY
        '
        Me.NEAG57_cboIDoYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboIDoYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboIDoYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboIDoYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboIDoYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboIDoYMDYY.Location = New System.Drawing.Point(672, 16)
        Me.NEAG57_cboIDoYMDYY.Name = "NEAG57_cboIDoYMDYY"
        Me.NEAG57_cboIDoYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboIDoYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboIDoYMDYY.TabIndex = 8
        '
        'NEAG57_cboIDoYMDMM
        '
        Me.NEAG57_cboIDoYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboIDoYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboIDoYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboIDoYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboIDoYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboIDoYMDMM.Location = New System.Drawing.Point(730, 16)
        Me.NEAG57_cboIDoYMDMM.Name = "NEAG57_cboIDoYMDMM"
        Me.NEAG57_cboIDoYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboIDoYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboIDoYMDMM.TabIndex = 9
        '
        'NEAG57_cboIDoYMDDD
        '
        Me.NEAG57_cboIDoYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboIDoYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboIDoYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboIDoYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboIDoYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboIDoYMDDD.Location = New System.Drawing.Point(787, 16)
        Me.NEAG57_cboIDoYMDDD.Name = "NEAG57_cboIDoYMDDD"
        Me.NEAG57_cboIDoYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboIDoYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboIDoYMDDD.TabIndex = 10
        '
        'NEAG57_cboIDoYMDGG
        '
        Me.NEAG57_cboIDoYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboIDoYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboIDoYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboIDoYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboIDoYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboIDoYMDGG.Location = New System.Drawing.Point(599, 16)
        Me.NEAG57_cboIDoYMDGG.Name = "NEAG57_cboIDoYMDGG"
        Me.NEAG57_cboIDoYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboIDoYMDGG.Size = New System.Drawing.Size(73, 21)
        Me.NEAG57_cboIDoYMDGG.TabIndex = 7
        '
        'NEAG57_txtHiHKNNo
        '
        Me.NEAG57_txtHiHKNNo.AcceptsReturn = True
        Me.NEAG57_txtHiHKNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_txtHiHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG57_txtHiHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_txtHiHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_txtHiHKNNo.HideSelection = False
        Me.NEAG57_txtHiHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_txtHiHKNNo.Location = New System.Drawing.Point(166, 16)
        Me.NEAG57_txtHiHKNNo.MaxLength = 10
        Me.NEAG57_txtHiHKNNo.Name = "NEAG57_txtHiHKNNo"
        Me.NEAG57_txtHiHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_txtHiHKNNo.Size = New System.Drawing.Size(121, 20)
        Me.NEAG57_txtHiHKNNo.TabIndex = 6
        '
        '_Label10_0
        '
        Me._Label10_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_0.Location = New System.Drawing.Point(824, 16)
        Me._Label10_0.Name = "_Label10_0"
        Me._Label10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_0.Size = New System.Drawing.Size(20, 21)
        Me._Label10_0.TabIndex = 18
        Me._Label10_0.Text = "日"
        '
        '_Label11_0
        '
        Me._Label11_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_0.Location = New System.Drawing.Point(767, 16)
        Me._Label11_0.Name = "_Label11_0"
        Me._Label11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_0.Size = New System.Drawing.Size(20, 21)
        Me._Label11_0.TabIndex = 19
        Me._Label11_0.Text = "月"
        '
        '_Label12_0
        '
        Me._Label12_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_0.Location = New System.Drawing.Point(708, 16)
        Me._Label12_0.Name = "_Label12_0"
        Me._Label12_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_0.Size = New System.Drawing.Size(20, 21)
        Me._Label12_0.TabIndex = 20
        Me._Label12_0.Text = "年"
        '
        '_Label3_0
        '
        Me._Label3_0.BackColor = System.Drawing.Color.Transparent
        Me._Label3_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_0.Location = New System.Drawing.Point(16, 16)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.Size = New System.Drawing.Size(149, 21)
        Me._Label3_0.TabIndex = 22
        Me._Label3_0.Text = "被保険者番号"
        Me._Label3_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label4_0
        '
        Me._Label4_0.BackColor = System.Drawing.Color.Transparent
        Me._Label4_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_0.Location = New System.Drawing.Point(480, 16)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_0.Size = New System.Drawing.Size(117, 21)
        Me._Label4_0.TabIndex = 21
        Me._Label4_0.Text = "異動年月日"
        Me._Label4_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.NEAG57_txtKiSaiHKNNo)
        Me.Frame3.Controls.Add(Me._Label5_0)
        Me.Frame3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(6, 188)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(987, 45)
        Me.Frame3.TabIndex = 3
        Me.Frame3.TabStop = False
        '
        'NEAG57_txtKiSaiHKNNo
        '
        Me.NEAG57_txtKiSaiHKNNo.AcceptsReturn = True
        Me.NEAG57_txtKiSaiHKNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_txtKiSaiHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG57_txtKiSaiHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_txtKiSaiHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_txtKiSaiHKNNo.HideSelection = False
        Me.NEAG57_txtKiSaiHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_txtKiSaiHKNNo.Location = New System.Drawing.Point(166, 16)
        Me.NEAG57_txtKiSaiHKNNo.MaxLength = 6
        Me.NEAG57_txtKiSaiHKNNo.Name = "NEAG57_txtKiSaiHKNNo"
        Me.NEAG57_txtKiSaiHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_txtKiSaiHKNNo.Size = New System.Drawing.Size(121, 20)
        Me.NEAG57_txtKiSaiHKNNo.TabIndex = 11
        '
        '_Label5_0
        '
        Me._Label5_0.BackColor = System.Drawing.Color.Transparent
        Me._Label5_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label5_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label5_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label5_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label5_0.Location = New System.Drawing.Point(16, 16)
        Me._Label5_0.Name = "_Label5_0"
        Me._Label5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label5_0.Size = New System.Drawing.Size(149, 21)
        Me._Label5_0.TabIndex = 17
        Me._Label5_0.Text = "証記載保険者番号"
        Me._Label5_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG57
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(999, 695)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.NEAG57_stbStatusBar)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.TabStrip1)
        Me.Controls.Add(Me._Frame1_0)
        Me.Controls.Add(Me._Frame1_1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(28, 48)
        Me.Name = "NEAG57"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "被保護者訂正連絡票(NEAG57)"
        Me._Frame1_1.ResumeLayout(False)
        Me._Frame1_0.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabStrip1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.NEAG57_stbStatusBar.ResumeLayout(False)
        Me.NEAG57_stbStatusBar.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
