Partial Friend Class NEAG04
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナーで生成されたコード "

	'この呼び出しは Windows フォーム デザイナーで必要です。
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG04))
        Me._Frame1_1 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_KTitle = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_optSaKuJyo = New System.Windows.Forms.RadioButton()
        Me.NEAG04_optSyuuSei = New System.Windows.Forms.RadioButton()
        Me.NEAG04_cboTeiSeiYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboTeiSeiYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboTeiSeiYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboTeiSeiYMDDD = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._Label3_1 = New System.Windows.Forms.Label()
        Me._Label4_1 = New System.Windows.Forms.Label()
        Me._Label5_1 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cboIDoYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboIDoYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboIDoYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG04_cboIDoYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG04_txtHiHKNNo = New System.Windows.Forms.TextBox()
        Me._Label10_0 = New System.Windows.Forms.Label()
        Me._Label11_0 = New System.Windows.Forms.Label()
        Me._Label12_0 = New System.Windows.Forms.Label()
        Me._Label3_0 = New System.Windows.Forms.Label()
        Me._Label4_0 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_txtKiSaiHKNNo = New System.Windows.Forms.TextBox()
        Me._Label5_0 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_cmdSearch = New System.Windows.Forms.Button()
        Me.NEAG04_cmdReset = New System.Windows.Forms.Button()
        Me.NEAG04_cmdEnd = New System.Windows.Forms.Button()
        Me.NEAG04_cmdExec = New System.Windows.Forms.Button()
        Me._Frame1_0 = New System.Windows.Forms.GroupBox()
        Me.NEAG04_Title = New System.Windows.Forms.Label()
        Me.NAGG04_stbStatusBar = New System.Windows.Forms.StatusStrip()
        Me._NAGG04_stbStatusBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._NAGG04_stbStatusBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._NAGG04_stbStatusBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabStrip1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Tab11 = New NEA01.Tab11()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Tab12 = New NEA01.Tab12()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Tab13 = New NEA01.Tab13()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Tab14 = New NEA01.Tab14()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me._Frame1_1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        Me.NAGG04_stbStatusBar.SuspendLayout()
        Me.TabStrip1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        '_Frame1_1
        '
        Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_1.Controls.Add(Me.NEAG04_KTitle)
        Me._Frame1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_1.Location = New System.Drawing.Point(6, 0)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(987, 49)
        Me._Frame1_1.TabIndex = 0
        Me._Frame1_1.TabStop = False
        '
        'NEAG04_KTitle
        '
        Me.NEAG04_KTitle.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG04_KTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG04_KTitle.Location = New System.Drawing.Point(269, 16)
        Me.NEAG04_KTitle.Name = "NEAG04_KTitle"
        Me.NEAG04_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_KTitle.Size = New System.Drawing.Size(407, 25)
        Me.NEAG04_KTitle.TabIndex = 29
        Me.NEAG04_KTitle.Text = "保険者エントリー機能"
        Me.NEAG04_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.NEAG04_optSaKuJyo)
        Me.Frame5.Controls.Add(Me.NEAG04_optSyuuSei)
        Me.Frame5.Controls.Add(Me.NEAG04_cboTeiSeiYMDGG)
        Me.Frame5.Controls.Add(Me.NEAG04_cboTeiSeiYMDYY)
        Me.Frame5.Controls.Add(Me.NEAG04_cboTeiSeiYMDMM)
        Me.Frame5.Controls.Add(Me.NEAG04_cboTeiSeiYMDDD)
        Me.Frame5.Controls.Add(Me.Label2)
        Me.Frame5.Controls.Add(Me._Label3_1)
        Me.Frame5.Controls.Add(Me._Label4_1)
        Me.Frame5.Controls.Add(Me._Label5_1)
        Me.Frame5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(6, 99)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(987, 41)
        Me.Frame5.TabIndex = 13
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "訂正区分"
        '
        'NEAG04_optSaKuJyo
        '
        Me.NEAG04_optSaKuJyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_optSaKuJyo.Location = New System.Drawing.Point(176, 17)
        Me.NEAG04_optSaKuJyo.Name = "NEAG04_optSaKuJyo"
        Me.NEAG04_optSaKuJyo.Size = New System.Drawing.Size(65, 21)
        Me.NEAG04_optSaKuJyo.TabIndex = 1
        Me.NEAG04_optSaKuJyo.Text = "削除"
        Me.NEAG04_optSaKuJyo.UseVisualStyleBackColor = True
        '
        'NEAG04_optSyuuSei
        '
        Me.NEAG04_optSyuuSei.Checked = True
        Me.NEAG04_optSyuuSei.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_optSyuuSei.Location = New System.Drawing.Point(80, 17)
        Me.NEAG04_optSyuuSei.Name = "NEAG04_optSyuuSei"
        Me.NEAG04_optSyuuSei.Size = New System.Drawing.Size(65, 21)
        Me.NEAG04_optSyuuSei.TabIndex = 0
        Me.NEAG04_optSyuuSei.TabStop = True
        Me.NEAG04_optSyuuSei.Text = "修正"
        Me.NEAG04_optSyuuSei.UseVisualStyleBackColor = True
        '
        'NEAG04_cboTeiSeiYMDGG
        '
        Me.NEAG04_cboTeiSeiYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTeiSeiYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTeiSeiYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTeiSeiYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTeiSeiYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboTeiSeiYMDGG.Location = New System.Drawing.Point(598, 13)
        Me.NEAG04_cboTeiSeiYMDGG.Name = "NEAG04_cboTeiSeiYMDGG"
        Me.NEAG04_cboTeiSeiYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTeiSeiYMDGG.Size = New System.Drawing.Size(71, 21)
        Me.NEAG04_cboTeiSeiYMDGG.TabIndex = 2
        '
        'NEAG04_cboTeiSeiYMDYY
        '
        Me.NEAG04_cboTeiSeiYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTeiSeiYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTeiSeiYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTeiSeiYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTeiSeiYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboTeiSeiYMDYY.Location = New System.Drawing.Point(670, 13)
        Me.NEAG04_cboTeiSeiYMDYY.Name = "NEAG04_cboTeiSeiYMDYY"
        Me.NEAG04_cboTeiSeiYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTeiSeiYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTeiSeiYMDYY.TabIndex = 3
        '
        'NEAG04_cboTeiSeiYMDMM
        '
        Me.NEAG04_cboTeiSeiYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTeiSeiYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTeiSeiYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTeiSeiYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTeiSeiYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboTeiSeiYMDMM.Location = New System.Drawing.Point(729, 13)
        Me.NEAG04_cboTeiSeiYMDMM.Name = "NEAG04_cboTeiSeiYMDMM"
        Me.NEAG04_cboTeiSeiYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTeiSeiYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTeiSeiYMDMM.TabIndex = 4
        '
        'NEAG04_cboTeiSeiYMDDD
        '
        Me.NEAG04_cboTeiSeiYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTeiSeiYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTeiSeiYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTeiSeiYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTeiSeiYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboTeiSeiYMDDD.Location = New System.Drawing.Point(787, 13)
        Me.NEAG04_cboTeiSeiYMDDD.Name = "NEAG04_cboTeiSeiYMDDD"
        Me.NEAG04_cboTeiSeiYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTeiSeiYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTeiSeiYMDDD.TabIndex = 5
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
        Me.Frame2.Controls.Add(Me.NEAG04_cboIDoYMDYY)
        Me.Frame2.Controls.Add(Me.NEAG04_cboIDoYMDMM)
        Me.Frame2.Controls.Add(Me.NEAG04_cboIDoYMDDD)
        Me.Frame2.Controls.Add(Me.NEAG04_cboIDoYMDGG)
        Me.Frame2.Controls.Add(Me.NEAG04_txtHiHKNNo)
        Me.Frame2.Controls.Add(Me._Label10_0)
        Me.Frame2.Controls.Add(Me._Label11_0)
        Me.Frame2.Controls.Add(Me._Label12_0)
        Me.Frame2.Controls.Add(Me._Label3_0)
        Me.Frame2.Controls.Add(Me._Label4_0)
        Me.Frame2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(6, 138)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(987, 46)
        Me.Frame2.TabIndex = 14
        Me.Frame2.TabStop = False
        '
        'NEAG04_cboIDoYMDYY
        '
        Me.NEAG04_cboIDoYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboIDoYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboIDoYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboIDoYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboIDoYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboIDoYMDYY.Location = New System.Drawing.Point(672, 16)
        Me.NEAG04_cboIDoYMDYY.Name = "NEAG04_cboIDoYMDYY"
        Me.NEAG04_cboIDoYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboIDoYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboIDoYMDYY.TabIndex = 8
        '
        'NEAG04_cboIDoYMDMM
        '
        Me.NEAG04_cboIDoYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboIDoYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboIDoYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboIDoYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboIDoYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboIDoYMDMM.Location = New System.Drawing.Point(730, 16)
        Me.NEAG04_cboIDoYMDMM.Name = "NEAG04_cboIDoYMDMM"
        Me.NEAG04_cboIDoYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboIDoYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboIDoYMDMM.TabIndex = 9
        '
        'NEAG04_cboIDoYMDDD
        '
        Me.NEAG04_cboIDoYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboIDoYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboIDoYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboIDoYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboIDoYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboIDoYMDDD.Location = New System.Drawing.Point(787, 16)
        Me.NEAG04_cboIDoYMDDD.Name = "NEAG04_cboIDoYMDDD"
        Me.NEAG04_cboIDoYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboIDoYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboIDoYMDDD.TabIndex = 10
        '
        'NEAG04_cboIDoYMDGG
        '
        Me.NEAG04_cboIDoYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboIDoYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboIDoYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboIDoYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboIDoYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboIDoYMDGG.Location = New System.Drawing.Point(599, 16)
        Me.NEAG04_cboIDoYMDGG.Name = "NEAG04_cboIDoYMDGG"
        Me.NEAG04_cboIDoYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboIDoYMDGG.Size = New System.Drawing.Size(73, 21)
        Me.NEAG04_cboIDoYMDGG.TabIndex = 7
        '
        'NEAG04_txtHiHKNNo
        '
        Me.NEAG04_txtHiHKNNo.AcceptsReturn = True
        Me.NEAG04_txtHiHKNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtHiHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtHiHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtHiHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtHiHKNNo.HideSelection = False
        Me.NEAG04_txtHiHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtHiHKNNo.Location = New System.Drawing.Point(166, 16)
        Me.NEAG04_txtHiHKNNo.MaxLength = 10
        Me.NEAG04_txtHiHKNNo.Name = "NEAG04_txtHiHKNNo"
        Me.NEAG04_txtHiHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtHiHKNNo.Size = New System.Drawing.Size(121, 20)
        Me.NEAG04_txtHiHKNNo.TabIndex = 6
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
        Me.Frame3.Controls.Add(Me.NEAG04_txtKiSaiHKNNo)
        Me.Frame3.Controls.Add(Me._Label5_0)
        Me.Frame3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(6, 182)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(987, 49)
        Me.Frame3.TabIndex = 15
        Me.Frame3.TabStop = False
        '
        'NEAG04_txtKiSaiHKNNo
        '
        Me.NEAG04_txtKiSaiHKNNo.AcceptsReturn = True
        Me.NEAG04_txtKiSaiHKNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtKiSaiHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtKiSaiHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtKiSaiHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtKiSaiHKNNo.HideSelection = False
        Me.NEAG04_txtKiSaiHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtKiSaiHKNNo.Location = New System.Drawing.Point(166, 16)
        Me.NEAG04_txtKiSaiHKNNo.MaxLength = 6
        Me.NEAG04_txtKiSaiHKNNo.Name = "NEAG04_txtKiSaiHKNNo"
        Me.NEAG04_txtKiSaiHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtKiSaiHKNNo.Size = New System.Drawing.Size(121, 20)
        Me.NEAG04_txtKiSaiHKNNo.TabIndex = 11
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
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG04_cmdSearch)
        Me.Frame4.Controls.Add(Me.NEAG04_cmdReset)
        Me.Frame4.Controls.Add(Me.NEAG04_cmdEnd)
        Me.Frame4.Controls.Add(Me.NEAG04_cmdExec)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 624)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(987, 49)
        Me.Frame4.TabIndex = 32
        Me.Frame4.TabStop = False
        '
        'NEAG04_cmdSearch
        '
        Me.NEAG04_cmdSearch.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG04_cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cmdSearch.Enabled = False
        Me.NEAG04_cmdSearch.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG04_cmdSearch.Location = New System.Drawing.Point(19, 14)
        Me.NEAG04_cmdSearch.Name = "NEAG04_cmdSearch"
        Me.NEAG04_cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cmdSearch.Size = New System.Drawing.Size(101, 29)
        Me.NEAG04_cmdSearch.TabIndex = 40
        Me.NEAG04_cmdSearch.Text = "検索"
        Me.NEAG04_cmdSearch.UseVisualStyleBackColor = False
        '
        'NEAG04_cmdReset
        '
        Me.NEAG04_cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG04_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG04_cmdReset.Location = New System.Drawing.Point(720, 14)
        Me.NEAG04_cmdReset.Name = "NEAG04_cmdReset"
        Me.NEAG04_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cmdReset.Size = New System.Drawing.Size(101, 29)
        Me.NEAG04_cmdReset.TabIndex = 42
        Me.NEAG04_cmdReset.Text = "クリア(&C)"
        Me.NEAG04_cmdReset.UseVisualStyleBackColor = False
        '
        'NEAG04_cmdEnd
        '
        Me.NEAG04_cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG04_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG04_cmdEnd.Location = New System.Drawing.Point(864, 14)
        Me.NEAG04_cmdEnd.Name = "NEAG04_cmdEnd"
        Me.NEAG04_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cmdEnd.Size = New System.Drawing.Size(101, 29)
        Me.NEAG04_cmdEnd.TabIndex = 43
        Me.NEAG04_cmdEnd.Text = "終了(&X)"
        Me.NEAG04_cmdEnd.UseVisualStyleBackColor = False
        '
        'NEAG04_cmdExec
        '
        Me.NEAG04_cmdExec.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG04_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG04_cmdExec.Location = New System.Drawing.Point(572, 14)
        Me.NEAG04_cmdExec.Name = "NEAG04_cmdExec"
        Me.NEAG04_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cmdExec.Size = New System.Drawing.Size(101, 29)
        Me.NEAG04_cmdExec.TabIndex = 41
        Me.NEAG04_cmdExec.Text = "実行(&G)"
        Me.NEAG04_cmdExec.UseVisualStyleBackColor = False
        '
        '_Frame1_0
        '
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(Me.NEAG04_Title)
        Me._Frame1_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_0.Location = New System.Drawing.Point(6, 48)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_0.Size = New System.Drawing.Size(987, 49)
        Me._Frame1_0.TabIndex = 12
        Me._Frame1_0.TabStop = False
        '
        'NEAG04_Title
        '
        Me.NEAG04_Title.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG04_Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_Title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG04_Title.Location = New System.Drawing.Point(288, 16)
        Me.NEAG04_Title.Name = "NEAG04_Title"
        Me.NEAG04_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_Title.Size = New System.Drawing.Size(407, 25)
        Me.NEAG04_Title.TabIndex = 28
        Me.NEAG04_Title.Text = "受給者訂正連絡票"
        Me.NEAG04_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NAGG04_stbStatusBar
        '
        Me.NAGG04_stbStatusBar.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NAGG04_stbStatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._NAGG04_stbStatusBar_Panel1, Me._NAGG04_stbStatusBar_Panel2, Me._NAGG04_stbStatusBar_Panel3})
        Me.NAGG04_stbStatusBar.Location = New System.Drawing.Point(0, 673)
        Me.NAGG04_stbStatusBar.Name = "NAGG04_stbStatusBar"
        Me.NAGG04_stbStatusBar.Size = New System.Drawing.Size(999, 22)
        Me.NAGG04_stbStatusBar.SizingGrip = False
        Me.NAGG04_stbStatusBar.TabIndex = 33
        '
        '_NAGG04_stbStatusBar_Panel1
        '
        Me._NAGG04_stbStatusBar_Panel1.AutoSize = False
        Me._NAGG04_stbStatusBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._NAGG04_stbStatusBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NAGG04_stbStatusBar_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._NAGG04_stbStatusBar_Panel1.Name = "_NAGG04_stbStatusBar_Panel1"
        Me._NAGG04_stbStatusBar_Panel1.Size = New System.Drawing.Size(778, 22)
        Me._NAGG04_stbStatusBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_NAGG04_stbStatusBar_Panel2
        '
        Me._NAGG04_stbStatusBar_Panel2.AutoSize = False
        Me._NAGG04_stbStatusBar_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._NAGG04_stbStatusBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NAGG04_stbStatusBar_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._NAGG04_stbStatusBar_Panel2.Name = "_NAGG04_stbStatusBar_Panel2"
        Me._NAGG04_stbStatusBar_Panel2.Size = New System.Drawing.Size(110, 22)
        '
        '_NAGG04_stbStatusBar_Panel3
        '
        Me._NAGG04_stbStatusBar_Panel3.AutoSize = False
        Me._NAGG04_stbStatusBar_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._NAGG04_stbStatusBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NAGG04_stbStatusBar_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._NAGG04_stbStatusBar_Panel3.Name = "_NAGG04_stbStatusBar_Panel3"
        Me._NAGG04_stbStatusBar_Panel3.Size = New System.Drawing.Size(110, 22)
        '
        'TabStrip1
        '
        Me.TabStrip1.Controls.Add(Me.TabPage1)
        Me.TabStrip1.Controls.Add(Me.TabPage2)
        Me.TabStrip1.Controls.Add(Me.TabPage3)
        Me.TabStrip1.Controls.Add(Me.TabPage4)
        Me.TabStrip1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabStrip1.ItemSize = New System.Drawing.Size(246, 17)
        Me.TabStrip1.Location = New System.Drawing.Point(6, 236)
        Me.TabStrip1.Name = "TabStrip1"
        Me.TabStrip1.SelectedIndex = 0
        Me.TabStrip1.Size = New System.Drawing.Size(988, 385)
        Me.TabStrip1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabStrip1.TabIndex = 16
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Tab11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(980, 360)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "受給者情報１"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Tab11
        '
        Me.Tab11.BackStyle = 0
        Me.Tab11.BorderStyle = 0
        Me.Tab11.Enabled = False
        Me.Tab11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Tab11.Location = New System.Drawing.Point(0, 0)
        Me.Tab11.Name = "Tab11"
        Me.Tab11.Size = New System.Drawing.Size(973, 349)
        Me.Tab11.TabIndex = 30
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Tab12)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(980, 360)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "受給者情報２"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Tab12
        '
        Me.Tab12.BackStyle = 0
        Me.Tab12.BorderStyle = 0
        Me.Tab12.Enabled = False
        Me.Tab12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Tab12.Location = New System.Drawing.Point(0, 0)
        Me.Tab12.Name = "Tab12"
        Me.Tab12.Size = New System.Drawing.Size(973, 353)
        Me.Tab12.TabIndex = 31
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Tab13)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(980, 360)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "受給者情報３"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Tab13
        '
        Me.Tab13.BackStyle = 0
        Me.Tab13.BorderStyle = 0
        Me.Tab13.Enabled = False
        Me.Tab13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Tab13.Location = New System.Drawing.Point(0, 0)
        Me.Tab13.Name = "Tab13"
        Me.Tab13.Size = New System.Drawing.Size(973, 353)
        Me.Tab13.TabIndex = 37
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Tab14)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(980, 360)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "受給者情報４"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Tab14
        '
        Me.Tab14.BackStyle = 0
        Me.Tab14.BorderStyle = 0
        Me.Tab14.Enabled = False
        Me.Tab14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Tab14.Location = New System.Drawing.Point(0, 0)
        Me.Tab14.Name = "Tab14"
        Me.Tab14.Size = New System.Drawing.Size(977, 353)
        Me.Tab14.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'NEAG04
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(999, 695)
        Me.Controls.Add(Me.TabStrip1)
        Me.Controls.Add(Me._Frame1_1)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me._Frame1_0)
        Me.Controls.Add(Me.NAGG04_stbStatusBar)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(28, 48)
        Me.Name = Me.GAMEN_ID
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "受給者訂正連絡票(NEAG04)"
        Me._Frame1_1.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me._Frame1_0.ResumeLayout(False)
        Me.NAGG04_stbStatusBar.ResumeLayout(False)
        Me.NAGG04_stbStatusBar.PerformLayout()
        Me.TabStrip1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
