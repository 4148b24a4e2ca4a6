<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class NEAG02
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナーで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents NEAG02_TOPTITLE As System.Windows.Forms.Label
	Public WithEvents _Frame1_3 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG02_cboUKEGG As System.Windows.Forms.ComboBox
	Public WithEvents NEAG02_cboUKEYY As System.Windows.Forms.ComboBox
	Public WithEvents NEAG02_cboUKEMM As System.Windows.Forms.ComboBox
	Public WithEvents NEAG02_cboUKEDD As System.Windows.Forms.ComboBox
	Public WithEvents lblUkeGYMD As System.Windows.Forms.Label
	Public WithEvents _Label3_2 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents _Label3_3 As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents _NEAG02_stbInf_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _NEAG02_stbInf_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _NEAG02_stbInf_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents NEAG02_stbInf As System.Windows.Forms.StatusStrip
	Public WithEvents NEAG02_TITLE As System.Windows.Forms.Label
	Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG02_cmdReset As System.Windows.Forms.Button
	Public WithEvents NEAG02_cmdEnd As System.Windows.Forms.Button
	Public WithEvents NEAG02_cmdExec As System.Windows.Forms.Button
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG02_cmdAddLine As System.Windows.Forms.Button
	Public WithEvents NEAG02_cmdDelLine As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
	'Windows フォーム デザイナーを使用して変更できます。 
	'コード エディターを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Dim DefaultScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim DefaultScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG02))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.NEAG02_cmdReset = New System.Windows.Forms.Button()
        Me.NEAG02_cmdEnd = New System.Windows.Forms.Button()
        Me.NEAG02_cmdExec = New System.Windows.Forms.Button()
        Me._Frame1_3 = New System.Windows.Forms.GroupBox()
        Me.NEAG02_TOPTITLE = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.NEAG02_cboUKEGG = New System.Windows.Forms.ComboBox()
        Me.NEAG02_cboUKEYY = New System.Windows.Forms.ComboBox()
        Me.NEAG02_cboUKEMM = New System.Windows.Forms.ComboBox()
        Me.NEAG02_cboUKEDD = New System.Windows.Forms.ComboBox()
        Me.lblUkeGYMD = New System.Windows.Forms.Label()
        Me._Label3_2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._Label3_3 = New System.Windows.Forms.Label()
        Me.NEAG02_stbInf = New System.Windows.Forms.StatusStrip()
        Me._NEAG02_stbInf_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._NEAG02_stbInf_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._NEAG02_stbInf_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._Frame1_0 = New System.Windows.Forms.GroupBox()
        Me.NEAG02_TITLE = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG02_vaSp = New FarPoint.Win.Spread.FpSpread()
        Me.NEAG02_vaSp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.NEAG02_cmdAddLine = New System.Windows.Forms.Button()
        Me.NEAG02_cmdDelLine = New System.Windows.Forms.Button()
        Me.Timer02 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame7.SuspendLayout()
        Me._Frame1_3.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.NEAG02_stbInf.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.NEAG02_vaSp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NEAG02_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.NEAG02_cmdReset)
        Me.Frame7.Controls.Add(Me.NEAG02_cmdEnd)
        Me.Frame7.Controls.Add(Me.NEAG02_cmdExec)
        Me.Frame7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(2, 605)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(994, 62)
        Me.Frame7.TabIndex = 12
        Me.Frame7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame7, "30")
        '
        'NEAG02_cmdReset
        '
        Me.NEAG02_cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG02_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG02_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG02_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG02_cmdReset.Location = New System.Drawing.Point(715, 21)
        Me.NEAG02_cmdReset.Name = "NEAG02_cmdReset"
        Me.NEAG02_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_cmdReset.Size = New System.Drawing.Size(101, 29)
        Me.NEAG02_cmdReset.TabIndex = 8
        Me.NEAG02_cmdReset.Text = "クリア(&C)"
        Me.NEAG02_cmdReset.UseVisualStyleBackColor = False
        '
        'NEAG02_cmdEnd
        '
        Me.NEAG02_cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG02_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG02_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG02_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG02_cmdEnd.Location = New System.Drawing.Point(876, 21)
        Me.NEAG02_cmdEnd.Name = "NEAG02_cmdEnd"
        Me.NEAG02_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_cmdEnd.Size = New System.Drawing.Size(101, 29)
        Me.NEAG02_cmdEnd.TabIndex = 9
        Me.NEAG02_cmdEnd.Text = "終了(&X)"
        Me.NEAG02_cmdEnd.UseVisualStyleBackColor = False
        '
        'NEAG02_cmdExec
        '
        Me.NEAG02_cmdExec.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG02_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG02_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG02_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG02_cmdExec.Location = New System.Drawing.Point(552, 21)
        Me.NEAG02_cmdExec.Name = "NEAG02_cmdExec"
        Me.NEAG02_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_cmdExec.Size = New System.Drawing.Size(101, 29)
        Me.NEAG02_cmdExec.TabIndex = 7
        Me.NEAG02_cmdExec.Text = "実行(&G)"
        Me.NEAG02_cmdExec.UseVisualStyleBackColor = False
        '
        '_Frame1_3
        '
        Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_3.Controls.Add(Me.NEAG02_TOPTITLE)
        Me._Frame1_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_3.Location = New System.Drawing.Point(2, 0)
        Me._Frame1_3.Name = "_Frame1_3"
        Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_3.Size = New System.Drawing.Size(994, 52)
        Me._Frame1_3.TabIndex = 19
        Me._Frame1_3.TabStop = False
        '
        'NEAG02_TOPTITLE
        '
        Me.NEAG02_TOPTITLE.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG02_TOPTITLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG02_TOPTITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG02_TOPTITLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG02_TOPTITLE.Location = New System.Drawing.Point(8, 19)
        Me.NEAG02_TOPTITLE.Name = "NEAG02_TOPTITLE"
        Me.NEAG02_TOPTITLE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_TOPTITLE.Size = New System.Drawing.Size(977, 21)
        Me.NEAG02_TOPTITLE.TabIndex = 20
        Me.NEAG02_TOPTITLE.Text = "保険者エントリー機能"
        Me.NEAG02_TOPTITLE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.NEAG02_cboUKEGG)
        Me.Frame5.Controls.Add(Me.NEAG02_cboUKEYY)
        Me.Frame5.Controls.Add(Me.NEAG02_cboUKEMM)
        Me.Frame5.Controls.Add(Me.NEAG02_cboUKEDD)
        Me.Frame5.Controls.Add(Me.lblUkeGYMD)
        Me.Frame5.Controls.Add(Me._Label3_2)
        Me.Frame5.Controls.Add(Me.Label5)
        Me.Frame5.Controls.Add(Me._Label3_3)
        Me.Frame5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(2, 96)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(994, 67)
        Me.Frame5.TabIndex = 10
        Me.Frame5.TabStop = False
        '
        'NEAG02_cboUKEGG
        '
        Me.NEAG02_cboUKEGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG02_cboUKEGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG02_cboUKEGG.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me.NEAG02_cboUKEGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG02_cboUKEGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG02_cboUKEGG.Location = New System.Drawing.Point(112, 24)
        Me.NEAG02_cboUKEGG.Name = "NEAG02_cboUKEGG"
        Me.NEAG02_cboUKEGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_cboUKEGG.Size = New System.Drawing.Size(76, 23)
        Me.NEAG02_cboUKEGG.TabIndex = 0
        '
        'NEAG02_cboUKEYY
        '
        Me.NEAG02_cboUKEYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG02_cboUKEYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG02_cboUKEYY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me.NEAG02_cboUKEYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG02_cboUKEYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG02_cboUKEYY.Location = New System.Drawing.Point(189, 24)
        Me.NEAG02_cboUKEYY.Name = "NEAG02_cboUKEYY"
        Me.NEAG02_cboUKEYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_cboUKEYY.Size = New System.Drawing.Size(38, 23)
        Me.NEAG02_cboUKEYY.TabIndex = 1
        '
        'NEAG02_cboUKEMM
        '
        Me.NEAG02_cboUKEMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG02_cboUKEMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG02_cboUKEMM.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me.NEAG02_cboUKEMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG02_cboUKEMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG02_cboUKEMM.Location = New System.Drawing.Point(248, 24)
        Me.NEAG02_cboUKEMM.Name = "NEAG02_cboUKEMM"
        Me.NEAG02_cboUKEMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_cboUKEMM.Size = New System.Drawing.Size(38, 23)
        Me.NEAG02_cboUKEMM.TabIndex = 2
        '
        'NEAG02_cboUKEDD
        '
        Me.NEAG02_cboUKEDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG02_cboUKEDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG02_cboUKEDD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me.NEAG02_cboUKEDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG02_cboUKEDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG02_cboUKEDD.Location = New System.Drawing.Point(307, 24)
        Me.NEAG02_cboUKEDD.Name = "NEAG02_cboUKEDD"
        Me.NEAG02_cboUKEDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_cboUKEDD.Size = New System.Drawing.Size(38, 23)
        Me.NEAG02_cboUKEDD.TabIndex = 3
        '
        'lblUkeGYMD
        '
        Me.lblUkeGYMD.BackColor = System.Drawing.Color.Transparent
        Me.lblUkeGYMD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUkeGYMD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUkeGYMD.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me.lblUkeGYMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUkeGYMD.Location = New System.Drawing.Point(27, 24)
        Me.lblUkeGYMD.Name = "lblUkeGYMD"
        Me.lblUkeGYMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUkeGYMD.Size = New System.Drawing.Size(84, 23)
        Me.lblUkeGYMD.TabIndex = 21
        Me.lblUkeGYMD.Text = "申立年月日"
        Me.lblUkeGYMD.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label3_2
        '
        Me._Label3_2.AutoSize = True
        Me._Label3_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me._Label3_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_2.Location = New System.Drawing.Point(228, 26)
        Me._Label3_2.Name = "_Label3_2"
        Me._Label3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_2.Size = New System.Drawing.Size(24, 17)
        Me._Label3_2.TabIndex = 18
        Me._Label3_2.Text = "年"
        Me._Label3_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(346, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(24, 17)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "日"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label3_3
        '
        Me._Label3_3.AutoSize = True
        Me._Label3_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label3_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.0!)
        Me._Label3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_3.Location = New System.Drawing.Point(287, 26)
        Me._Label3_3.Name = "_Label3_3"
        Me._Label3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_3.Size = New System.Drawing.Size(24, 17)
        Me._Label3_3.TabIndex = 16
        Me._Label3_3.Text = "月"
        Me._Label3_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG02_stbInf
        '
        Me.NEAG02_stbInf.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG02_stbInf.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._NEAG02_stbInf_Panel1, Me._NEAG02_stbInf_Panel2, Me._NEAG02_stbInf_Panel3})
        Me.NEAG02_stbInf.Location = New System.Drawing.Point(0, 669)
        Me.NEAG02_stbInf.Name = "NEAG02_stbInf"
        Me.NEAG02_stbInf.Size = New System.Drawing.Size(999, 26)
        Me.NEAG02_stbInf.TabIndex = 14
        '
        '_NEAG02_stbInf_Panel1
        '
        Me._NEAG02_stbInf_Panel1.AutoSize = False
        Me._NEAG02_stbInf_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._NEAG02_stbInf_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NEAG02_stbInf_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._NEAG02_stbInf_Panel1.Name = "_NEAG02_stbInf_Panel1"
        Me._NEAG02_stbInf_Panel1.Size = New System.Drawing.Size(788, 26)
        Me._NEAG02_stbInf_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_NEAG02_stbInf_Panel2
        '
        Me._NEAG02_stbInf_Panel2.AutoSize = False
        Me._NEAG02_stbInf_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._NEAG02_stbInf_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NEAG02_stbInf_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._NEAG02_stbInf_Panel2.Name = "_NEAG02_stbInf_Panel2"
        Me._NEAG02_stbInf_Panel2.Size = New System.Drawing.Size(99, 26)
        '
        '_NEAG02_stbInf_Panel3
        '
        Me._NEAG02_stbInf_Panel3.AutoSize = False
        Me._NEAG02_stbInf_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._NEAG02_stbInf_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._NEAG02_stbInf_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._NEAG02_stbInf_Panel3.Name = "_NEAG02_stbInf_Panel3"
        Me._NEAG02_stbInf_Panel3.Size = New System.Drawing.Size(99, 26)
        '
        '_Frame1_0
        '
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(Me.NEAG02_TITLE)
        Me._Frame1_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_0.Location = New System.Drawing.Point(2, 49)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_0.Size = New System.Drawing.Size(994, 47)
        Me._Frame1_0.TabIndex = 10
        Me._Frame1_0.TabStop = False
        '
        'NEAG02_TITLE
        '
        Me.NEAG02_TITLE.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG02_TITLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG02_TITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG02_TITLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG02_TITLE.Location = New System.Drawing.Point(8, 16)
        Me.NEAG02_TITLE.Name = "NEAG02_TITLE"
        Me.NEAG02_TITLE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_TITLE.Size = New System.Drawing.Size(978, 23)
        Me.NEAG02_TITLE.TabIndex = 11
        Me.NEAG02_TITLE.Text = "介護給付費過誤申立書"
        Me.NEAG02_TITLE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG02_vaSp)
        Me.Frame4.Controls.Add(Me.NEAG02_cmdAddLine)
        Me.Frame4.Controls.Add(Me.NEAG02_cmdDelLine)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Frame4.Location = New System.Drawing.Point(2, 167)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(994, 436)
        Me.Frame4.TabIndex = 11
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "明細情報"
        '
        'NEAG02_vaSp
        '
        Me.NEAG02_vaSp.AccessibleDescription = "NEAG02_vaSp, Sheet1, Row 0, Column 0, "
        Me.NEAG02_vaSp.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG02_vaSp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NEAG02_vaSp.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.NEAG02_vaSp.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG02_vaSp.HorizontalScrollBar.Name = ""
        Me.NEAG02_vaSp.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
        Me.NEAG02_vaSp.HorizontalScrollBar.TabIndex = 0
        Me.NEAG02_vaSp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG02_vaSp.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.NEAG02_vaSp.Location = New System.Drawing.Point(18, 23)
        Me.NEAG02_vaSp.Name = "NEAG02_vaSp"
        Me.NEAG02_vaSp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_vaSp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.NEAG02_vaSp_Sheet1})
        Me.NEAG02_vaSp.Size = New System.Drawing.Size(963, 361)
        Me.NEAG02_vaSp.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.NEAG02_vaSp.TabIndex = 4
        Me.NEAG02_vaSp.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG02_vaSp.VerticalScrollBar.Name = ""
        Me.NEAG02_vaSp.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
        Me.NEAG02_vaSp.VerticalScrollBar.TabIndex = 3
        Me.NEAG02_vaSp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG02_vaSp.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'NEAG02_vaSp_Sheet1
        '
        Me.NEAG02_vaSp_Sheet1.Reset()
        Me.NEAG02_vaSp_Sheet1.SheetName = "Sheet1"
        Me.NEAG02_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'NEAG02_vaSp_Sheet1
        '
        Me.NEAG02_vaSp_Sheet1.ColumnCount = 8
        Me.NEAG02_vaSp_Sheet1.RowCount = 1
        Me.NEAG02_vaSp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        TextCellType4.MaxLength = 100
        TextCellType4.Static = True
        Me.NEAG02_vaSp_Sheet1.Cells.Get(0, 1).CellType = TextCellType4
        Me.NEAG02_vaSp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG02_vaSp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        TextCellType5.MaxLength = 100
        TextCellType5.Static = True
        Me.NEAG02_vaSp_Sheet1.Cells.Get(0, 4).CellType = TextCellType5
        Me.NEAG02_vaSp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.ListWidth = 0
        ComboBoxCellType1.MaxDrop = 6
        ComboBoxCellType1.MaxLength = 150
        Me.NEAG02_vaSp_Sheet1.Cells.Get(0, 6).CellType = ComboBoxCellType1
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.ListWidth = 0
        ComboBoxCellType2.MaxDrop = 6
        ComboBoxCellType2.MaxLength = 150
        Me.NEAG02_vaSp_Sheet1.Cells.Get(0, 7).CellType = ComboBoxCellType2
        '
        'NEAG02_vaSp_Sheet1
        '
        Me.NEAG02_vaSp_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG02_vaSp_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.NEAG02_vaSp_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG02_vaSp_Sheet1.ColumnFooterSheetCornerStyle.Parent = "RowHeaderDefault"
        Me.NEAG02_vaSp_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.NEAG02_vaSp_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG02_vaSp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        TextCellType1.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
        TextCellType1.MaxLength = 10
        Me.NEAG02_vaSp_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.NEAG02_vaSp_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG02_vaSp_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
        TextCellType2.MaxLength = 100
        TextCellType2.ReadOnly = True
        TextCellType2.Static = True
        Me.NEAG02_vaSp_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.NEAG02_vaSp_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        TextCellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
        TextCellType6.MaxLength = 6
        Me.NEAG02_vaSp_Sheet1.Columns.Get(2).CellType = TextCellType6
        Me.NEAG02_vaSp_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        TextCellType7.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
        TextCellType7.MaxLength = 10
        Me.NEAG02_vaSp_Sheet1.Columns.Get(3).CellType = TextCellType7
        Me.NEAG02_vaSp_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
        TextCellType8.MaxLength = 100
        TextCellType8.ReadOnly = True
        TextCellType8.Static = True
        Me.NEAG02_vaSp_Sheet1.Columns.Get(4).CellType = TextCellType8
        TextCellType9.MaxLength = 14
        Me.NEAG02_vaSp_Sheet1.Columns.Get(5).CellType = TextCellType9
        Me.NEAG02_vaSp_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.CharacterSet = FarPoint.Win.ComboCharacterSet.AlphaNumeric
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 6
        ComboBoxCellType3.MaxLength = 150
        Me.NEAG02_vaSp_Sheet1.Columns.Get(6).CellType = ComboBoxCellType3
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.CharacterSet = FarPoint.Win.ComboCharacterSet.AlphaNumeric
        ComboBoxCellType4.ListWidth = 0
        ComboBoxCellType4.MaxDrop = 6
        ComboBoxCellType4.MaxLength = 150
        Me.NEAG02_vaSp_Sheet1.Columns.Get(7).CellType = ComboBoxCellType4
        Me.NEAG02_vaSp_Sheet1.Columns.Get(7).Width = 460.0!
        '
        'NEAG02_vaSp_Sheet1
        '
        Me.NEAG02_vaSp_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG02_vaSp_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.NEAG02_vaSp_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG02_vaSp_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.NEAG02_vaSp_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.NEAG02_vaSp_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.NEAG02_vaSp_Sheet1.RowHeader.Columns.Get(0).Width = 53.0!
        Me.NEAG02_vaSp_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG02_vaSp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.NEAG02_vaSp_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG02_vaSp_Sheet1.SheetCornerStyle.Parent = "RowHeaderDefault"
        Me.NEAG02_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'NEAG02_cmdAddLine
        '
        Me.NEAG02_cmdAddLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG02_cmdAddLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG02_cmdAddLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG02_cmdAddLine.Location = New System.Drawing.Point(362, 392)
        Me.NEAG02_cmdAddLine.Name = "NEAG02_cmdAddLine"
        Me.NEAG02_cmdAddLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_cmdAddLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG02_cmdAddLine.TabIndex = 5
        Me.NEAG02_cmdAddLine.Text = "行追加(&A)"
        Me.NEAG02_cmdAddLine.UseVisualStyleBackColor = False
        '
        'NEAG02_cmdDelLine
        '
        Me.NEAG02_cmdDelLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG02_cmdDelLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG02_cmdDelLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG02_cmdDelLine.Location = New System.Drawing.Point(602, 392)
        Me.NEAG02_cmdDelLine.Name = "NEAG02_cmdDelLine"
        Me.NEAG02_cmdDelLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG02_cmdDelLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG02_cmdDelLine.TabIndex = 6
        Me.NEAG02_cmdDelLine.Text = "行削除(&K)"
        Me.NEAG02_cmdDelLine.UseVisualStyleBackColor = False
        '
        'Timer02
        '
        Me.Timer02.Enabled = True
        Me.Timer02.Interval = 1
        '
        'NEAG02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(999, 695)
        Me.Controls.Add(Me._Frame1_3)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.NEAG02_stbInf)
        Me.Controls.Add(Me._Frame1_0)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(28, 48)
        Me.Name = "NEAG02"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "介護給付費過誤申立書（NEAG02）"
        Me.Frame7.ResumeLayout(False)
        Me._Frame1_3.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.NEAG02_stbInf.ResumeLayout(False)
        Me.NEAG02_stbInf.PerformLayout()
        Me._Frame1_0.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        CType(Me.NEAG02_vaSp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NEAG02_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NEAG02_vaSp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents NEAG02_vaSp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer02 As System.Windows.Forms.Timer
#End Region
End Class
