Partial Class NEAG56
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG56))
		Me._Frame1_1 = New System.Windows.Forms.GroupBox()
		Me.NEAG56_KTitle = New System.Windows.Forms.Label()
		Me._Frame1_0 = New System.Windows.Forms.GroupBox()
		Me.NEAG56_Title = New System.Windows.Forms.Label()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.NEAG56_txtKiSaiHKNNo = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.NEAG56_txtKouhiFutanNo = New System.Windows.Forms.TextBox()
		Me.NEAG56_txtHiHKNNo = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me.Tab22 = New Tab22()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.Tab21 = New Tab21()
		Me.TabStrip1 = New System.Windows.Forms.TabControl()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.NEAG56_cmdReset = New System.Windows.Forms.Button()
		Me.NEAG56_cmdEnd = New System.Windows.Forms.Button()
		Me.NEAG56_cmdExec = New System.Windows.Forms.Button()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.NEAG56_cboIDoYMDGG = New System.Windows.Forms.ComboBox()
		Me.NEAG56_cboIDoYMDYY = New System.Windows.Forms.ComboBox()
		Me.NEAG56_cboIDoYMDMM = New System.Windows.Forms.ComboBox()
		Me.NEAG56_cboIDoYMDDD = New System.Windows.Forms.ComboBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me._Label3_1 = New System.Windows.Forms.Label()
		Me._Label4_1 = New System.Windows.Forms.Label()
		Me._Label5_1 = New System.Windows.Forms.Label()
		Me.NEAG56_stbStatusBar = New System.Windows.Forms.StatusStrip()
		Me._NEAG56_stbInf_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._NEAG56_stbInf_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._NEAG56_stbInf_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._Frame1_1.SuspendLayout()
		Me._Frame1_0.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabStrip1.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.NEAG56_stbStatusBar.SuspendLayout()
		Me.SuspendLayout()
		'
		'_Frame1_1
		'
		Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_1.Controls.Add(Me.NEAG56_KTitle)
		Me._Frame1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_1.Location = New System.Drawing.Point(6, 0)
		Me._Frame1_1.Name = "_Frame1_1"
		Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_1.Size = New System.Drawing.Size(987, 53)
		Me._Frame1_1.TabIndex = 1
		Me._Frame1_1.TabStop = False
		'
		'NEAG56_KTitle
		'
		Me.NEAG56_KTitle.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG56_KTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG56_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG56_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG56_KTitle.Location = New System.Drawing.Point(288, 20)
		Me.NEAG56_KTitle.Name = "NEAG56_KTitle"
		Me.NEAG56_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG56_KTitle.Size = New System.Drawing.Size(407, 27)
		Me.NEAG56_KTitle.TabIndex = 29
		Me.NEAG56_KTitle.Text = "保険者エントリー機能"
		Me.NEAG56_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_Frame1_0
		'
		Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_0.Controls.Add(Me.NEAG56_Title)
		Me._Frame1_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_0.Location = New System.Drawing.Point(6, 52)
		Me._Frame1_0.Name = "_Frame1_0"
		Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_0.Size = New System.Drawing.Size(987, 53)
		Me._Frame1_0.TabIndex = 13
		Me._Frame1_0.TabStop = False
		'
		'NEAG56_Title
		'
		Me.NEAG56_Title.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG56_Title.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG56_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG56_Title.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG56_Title.Location = New System.Drawing.Point(263, 16)
		Me.NEAG56_Title.Name = "NEAG56_Title"
		Me.NEAG56_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG56_Title.Size = New System.Drawing.Size(470, 27)
		Me.NEAG56_Title.TabIndex = 28
		Me.NEAG56_Title.Text = "被保護者異動連絡票（受給者異動連絡票）"
		Me.NEAG56_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.NEAG56_txtKiSaiHKNNo)
		Me.Frame3.Controls.Add(Me.Label1)
		Me.Frame3.Controls.Add(Me.Label8)
		Me.Frame3.Controls.Add(Me.NEAG56_txtKouhiFutanNo)
		Me.Frame3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(6, 155)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(987, 44)
		Me.Frame3.TabIndex = 2
		Me.Frame3.TabStop = False
		'
		'NEAG56_txtKiSaiHKNNo
		'
		Me.NEAG56_txtKiSaiHKNNo.AcceptsReturn = True
		Me.NEAG56_txtKiSaiHKNNo.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG56_txtKiSaiHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.NEAG56_txtKiSaiHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG56_txtKiSaiHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG56_txtKiSaiHKNNo.HideSelection = False
		Me.NEAG56_txtKiSaiHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG56_txtKiSaiHKNNo.Location = New System.Drawing.Point(168, 14)
		Me.NEAG56_txtKiSaiHKNNo.MaxLength = 6
		Me.NEAG56_txtKiSaiHKNNo.Name = "NEAG56_txtKiSaiHKNNo"
		Me.NEAG56_txtKiSaiHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG56_txtKiSaiHKNNo.Size = New System.Drawing.Size(121, 20)
		Me.NEAG56_txtKiSaiHKNNo.TabIndex = 6
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(18, 14)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(149, 23)
		Me.Label1.TabIndex = 39
		Me.Label1.Text = "証記載保険者番号"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.Label8.Location = New System.Drawing.Point(485, 13)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(149, 23)
		Me.Label8.TabIndex = 0
		Me.Label8.Text = "公費負担者番号"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'NEAG56_txtKouhiFutanNo
		'
		Me.NEAG56_txtKouhiFutanNo.AcceptsReturn = True
		Me.NEAG56_txtKouhiFutanNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
		Me.NEAG56_txtKouhiFutanNo.HideSelection = False
		Me.NEAG56_txtKouhiFutanNo.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG56_txtKouhiFutanNo.Location = New System.Drawing.Point(635, 13)
		Me.NEAG56_txtKouhiFutanNo.MaxLength = 8
		Me.NEAG56_txtKouhiFutanNo.Name = "NEAG56_txtKouhiFutanNo"
		Me.NEAG56_txtKouhiFutanNo.Size = New System.Drawing.Size(121, 20)
		Me.NEAG56_txtKouhiFutanNo.TabIndex = 7
		'
		'NEAG56_txtHiHKNNo
		'
		Me.NEAG56_txtHiHKNNo.AcceptsReturn = True
		Me.NEAG56_txtHiHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
		Me.NEAG56_txtHiHKNNo.HideSelection = False
		Me.NEAG56_txtHiHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG56_txtHiHKNNo.Location = New System.Drawing.Point(168, 14)
		Me.NEAG56_txtHiHKNNo.MaxLength = 10
		Me.NEAG56_txtHiHKNNo.Name = "NEAG56_txtHiHKNNo"
		Me.NEAG56_txtHiHKNNo.Size = New System.Drawing.Size(121, 20)
		Me.NEAG56_txtHiHKNNo.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(18, 14)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(149, 23)
		Me.Label2.TabIndex = 30
		Me.Label2.Text = "被保険者番号"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TabPage2
		'
		Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.TabPage2.Controls.Add(Me.Tab22)
		Me.TabPage2.Location = New System.Drawing.Point(4, 21)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(980, 426)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "被保護者情報２"
		'
		'Tab22
		'
		Me.Tab22.Location = New System.Drawing.Point(0, 0)
		Me.Tab22.Name = "Tab22"
		Me.Tab22.Size = New System.Drawing.Size(977, 353)
		Me.Tab22.TabIndex = 0
		'
		'TabPage1
		'
		Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.TabPage1.Controls.Add(Me.Tab21)
		Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TabPage1.Location = New System.Drawing.Point(4, 21)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(980, 426)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "被保護者情報１"
		'
		'Tab21
		'
		Me.Tab21.Location = New System.Drawing.Point(0, 0)
		Me.Tab21.Name = "Tab21"
		Me.Tab21.Size = New System.Drawing.Size(990, 366)
		Me.Tab21.TabIndex = 0
		'
		'TabStrip1
		'
		Me.TabStrip1.Controls.Add(Me.TabPage1)
		Me.TabStrip1.Controls.Add(Me.TabPage2)
		Me.TabStrip1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.TabStrip1.ItemSize = New System.Drawing.Size(492, 17)
		Me.TabStrip1.Location = New System.Drawing.Point(6, 218)
		Me.TabStrip1.Name = "TabStrip1"
		Me.TabStrip1.SelectedIndex = 0
		Me.TabStrip1.Size = New System.Drawing.Size(988, 451)
		Me.TabStrip1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
		Me.TabStrip1.TabIndex = 3
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.NEAG56_cmdReset)
		Me.Frame4.Controls.Add(Me.NEAG56_cmdEnd)
		Me.Frame4.Controls.Add(Me.NEAG56_cmdExec)
		Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(8, 676)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(987, 53)
		Me.Frame4.TabIndex = 4
		Me.Frame4.TabStop = False
		'
		'NEAG56_cmdReset
		'
		Me.NEAG56_cmdReset.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG56_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG56_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG56_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG56_cmdReset.Location = New System.Drawing.Point(720, 15)
		Me.NEAG56_cmdReset.Name = "NEAG56_cmdReset"
		Me.NEAG56_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG56_cmdReset.Size = New System.Drawing.Size(101, 31)
		Me.NEAG56_cmdReset.TabIndex = 101
		Me.NEAG56_cmdReset.Text = "クリア(&C)"
		Me.NEAG56_cmdReset.UseVisualStyleBackColor = False
		'
		'NEAG56_cmdEnd
		'
		Me.NEAG56_cmdEnd.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG56_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG56_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG56_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG56_cmdEnd.Location = New System.Drawing.Point(864, 15)
		Me.NEAG56_cmdEnd.Name = "NEAG56_cmdEnd"
		Me.NEAG56_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG56_cmdEnd.Size = New System.Drawing.Size(101, 31)
		Me.NEAG56_cmdEnd.TabIndex = 102
		Me.NEAG56_cmdEnd.Text = "終了(&X)"
		Me.NEAG56_cmdEnd.UseVisualStyleBackColor = False
		'
		'NEAG56_cmdExec
		'
		Me.NEAG56_cmdExec.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG56_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG56_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG56_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG56_cmdExec.Location = New System.Drawing.Point(572, 15)
		Me.NEAG56_cmdExec.Name = "NEAG56_cmdExec"
		Me.NEAG56_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG56_cmdExec.Size = New System.Drawing.Size(101, 31)
		Me.NEAG56_cmdExec.TabIndex = 100
		Me.NEAG56_cmdExec.Text = "実行(&G)"
		Me.NEAG56_cmdExec.UseVisualStyleBackColor = False
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.NEAG56_cboIDoYMDGG)
		Me.Frame2.Controls.Add(Me.NEAG56_cboIDoYMDYY)
		Me.Frame2.Controls.Add(Me.NEAG56_txtHiHKNNo)
		Me.Frame2.Controls.Add(Me.NEAG56_cboIDoYMDMM)
		Me.Frame2.Controls.Add(Me.Label2)
		Me.Frame2.Controls.Add(Me.NEAG56_cboIDoYMDDD)
		Me.Frame2.Controls.Add(Me.Label3)
		Me.Frame2.Controls.Add(Me._Label3_1)
		Me.Frame2.Controls.Add(Me._Label4_1)
		Me.Frame2.Controls.Add(Me._Label5_1)
		Me.Frame2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(6, 109)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(987, 44)
		Me.Frame2.TabIndex = 1
		Me.Frame2.TabStop = False
		'
		'NEAG56_cboIDoYMDGG
		'
		Me.NEAG56_cboIDoYMDGG.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG56_cboIDoYMDGG.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG56_cboIDoYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG56_cboIDoYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG56_cboIDoYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG56_cboIDoYMDGG.Location = New System.Drawing.Point(635, 14)
		Me.NEAG56_cboIDoYMDGG.Name = "NEAG56_cboIDoYMDGG"
		Me.NEAG56_cboIDoYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG56_cboIDoYMDGG.Size = New System.Drawing.Size(71, 21)
		Me.NEAG56_cboIDoYMDGG.TabIndex = 2
		'
		'NEAG56_cboIDoYMDYY
		'
		Me.NEAG56_cboIDoYMDYY.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG56_cboIDoYMDYY.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG56_cboIDoYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG56_cboIDoYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG56_cboIDoYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG56_cboIDoYMDYY.Location = New System.Drawing.Point(707, 14)
		Me.NEAG56_cboIDoYMDYY.Name = "NEAG56_cboIDoYMDYY"
		Me.NEAG56_cboIDoYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG56_cboIDoYMDYY.Size = New System.Drawing.Size(36, 21)
		Me.NEAG56_cboIDoYMDYY.TabIndex = 3
		'
		'NEAG56_cboIDoYMDMM
		'
		Me.NEAG56_cboIDoYMDMM.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG56_cboIDoYMDMM.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG56_cboIDoYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG56_cboIDoYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG56_cboIDoYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG56_cboIDoYMDMM.Location = New System.Drawing.Point(766, 14)
		Me.NEAG56_cboIDoYMDMM.Name = "NEAG56_cboIDoYMDMM"
		Me.NEAG56_cboIDoYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG56_cboIDoYMDMM.Size = New System.Drawing.Size(36, 21)
		Me.NEAG56_cboIDoYMDMM.TabIndex = 4
		'
		'NEAG56_cboIDoYMDDD
		'
		Me.NEAG56_cboIDoYMDDD.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG56_cboIDoYMDDD.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG56_cboIDoYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG56_cboIDoYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG56_cboIDoYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG56_cboIDoYMDDD.Location = New System.Drawing.Point(824, 14)
		Me.NEAG56_cboIDoYMDDD.Name = "NEAG56_cboIDoYMDDD"
		Me.NEAG56_cboIDoYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG56_cboIDoYMDDD.Size = New System.Drawing.Size(36, 21)
		Me.NEAG56_cboIDoYMDDD.TabIndex = 5
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(485, 14)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(149, 23)
		Me.Label3.TabIndex = 27
		Me.Label3.Text = "異動年月日"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_Label3_1
		'
		Me._Label3_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_1.Location = New System.Drawing.Point(803, 14)
		Me._Label3_1.Name = "_Label3_1"
		Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_1.Size = New System.Drawing.Size(20, 23)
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
		Me._Label4_1.Location = New System.Drawing.Point(744, 14)
		Me._Label4_1.Name = "_Label4_1"
		Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label4_1.Size = New System.Drawing.Size(21, 23)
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
		Me._Label5_1.Location = New System.Drawing.Point(861, 14)
		Me._Label5_1.Name = "_Label5_1"
		Me._Label5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label5_1.Size = New System.Drawing.Size(20, 23)
		Me._Label5_1.TabIndex = 23
		Me._Label5_1.Text = "日"
		Me._Label5_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'NEAG56_stbStatusBar
		'
		Me.NEAG56_stbStatusBar.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG56_stbStatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._NEAG56_stbInf_Panel1, Me._NEAG56_stbInf_Panel2, Me._NEAG56_stbInf_Panel3})
		Me.NEAG56_stbStatusBar.Location = New System.Drawing.Point(0, 731)
		Me.NEAG56_stbStatusBar.Name = "NEAG56_stbStatusBar"
		Me.NEAG56_stbStatusBar.Size = New System.Drawing.Size(999, 22)
		Me.NEAG56_stbStatusBar.SizingGrip = False
		Me.NEAG56_stbStatusBar.TabIndex = 36
		'
		'_NEAG56_stbInf_Panel1
		'
		Me._NEAG56_stbInf_Panel1.AutoSize = False
		Me._NEAG56_stbInf_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._NEAG56_stbInf_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._NEAG56_stbInf_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._NEAG56_stbInf_Panel1.Name = "_NEAG56_stbInf_Panel1"
		Me._NEAG56_stbInf_Panel1.Size = New System.Drawing.Size(778, 22)
		Me._NEAG56_stbInf_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_NEAG56_stbInf_Panel2
		'
		Me._NEAG56_stbInf_Panel2.AutoSize = False
		Me._NEAG56_stbInf_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._NEAG56_stbInf_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._NEAG56_stbInf_Panel2.Margin = New System.Windows.Forms.Padding(0)
		Me._NEAG56_stbInf_Panel2.Name = "_NEAG56_stbInf_Panel2"
		Me._NEAG56_stbInf_Panel2.Size = New System.Drawing.Size(110, 22)
		'
		'_NEAG56_stbInf_Panel3
		'
		Me._NEAG56_stbInf_Panel3.AutoSize = False
		Me._NEAG56_stbInf_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._NEAG56_stbInf_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._NEAG56_stbInf_Panel3.Margin = New System.Windows.Forms.Padding(0)
		Me._NEAG56_stbInf_Panel3.Name = "_NEAG56_stbInf_Panel3"
		Me._NEAG56_stbInf_Panel3.Size = New System.Drawing.Size(110, 22)
		'
		'NEAG56
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(999, 753)
		Me.Controls.Add(Me.NEAG56_stbStatusBar)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.TabStrip1)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me._Frame1_0)
		Me.Controls.Add(Me._Frame1_1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(28, 48)
		Me.Name = "NEAG56"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "被保護者異動連絡票(NEAG56)"
		Me._Frame1_1.ResumeLayout(False)
		Me._Frame1_0.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.TabPage2.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabStrip1.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.NEAG56_stbStatusBar.ResumeLayout(False)
		Me.NEAG56_stbStatusBar.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
