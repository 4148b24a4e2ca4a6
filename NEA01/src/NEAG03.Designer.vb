<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NEAG03
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents NEAG04_KTitle As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG03_optKouhi As System.Windows.Forms.RadioButton
	Public WithEvents NEAG03_optHoken As System.Windows.Forms.RadioButton
	Public WithEvents NEAG03_optJigyosyo As System.Windows.Forms.RadioButton
	Public WithEvents Frame8 As System.Windows.Forms.GroupBox
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Public WithEvents NEAG03_cmdExec As System.Windows.Forms.Button
	Public WithEvents NEAG03_cmdEnd As System.Windows.Forms.Button
	Public WithEvents NEAG03_cmdReset As System.Windows.Forms.Button
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG04_Title As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG03_cboSaRuYMDDD As System.Windows.Forms.ComboBox
	Public WithEvents NEAG03_cboSaRuYMDMM As System.Windows.Forms.ComboBox
	Public WithEvents NEAG03_cboSaRuYMDYY As System.Windows.Forms.ComboBox
	Public WithEvents NEAG03_cboSaRuYMDGG As System.Windows.Forms.ComboBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG03_cmdDelLine As System.Windows.Forms.Button
	Public WithEvents NEAG03_cmdAddLine As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Friend WithEvents NEAG03_vaSp As FarPoint.Win.Spread.FpSpread
	Friend WithEvents NEAG03_vaSp_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents Timer03 As System.Windows.Forms.Timer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
		Dim DefaultScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
		Dim DefaultScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
		Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG03))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.NEAG04_KTitle = New System.Windows.Forms.Label()
		Me.Frame8 = New System.Windows.Forms.GroupBox()
		Me.NEAG03_optKouhi = New System.Windows.Forms.RadioButton()
		Me.NEAG03_optHoken = New System.Windows.Forms.RadioButton()
		Me.NEAG03_optJigyosyo = New System.Windows.Forms.RadioButton()
		Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
		Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.Frame7 = New System.Windows.Forms.GroupBox()
		Me.NEAG03_cmdExec = New System.Windows.Forms.Button()
		Me.NEAG03_cmdEnd = New System.Windows.Forms.Button()
		Me.NEAG03_cmdReset = New System.Windows.Forms.Button()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.NEAG04_Title = New System.Windows.Forms.Label()
		Me.Frame5 = New System.Windows.Forms.GroupBox()
		Me.NEAG03_cboSaRuYMDDD = New System.Windows.Forms.ComboBox()
		Me.NEAG03_cboSaRuYMDMM = New System.Windows.Forms.ComboBox()
		Me.NEAG03_cboSaRuYMDYY = New System.Windows.Forms.ComboBox()
		Me.NEAG03_cboSaRuYMDGG = New System.Windows.Forms.ComboBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.NEAG03_vaSp = New FarPoint.Win.Spread.FpSpread()
		Me.NEAG03_vaSp_Sheet1 = New FarPoint.Win.Spread.SheetView()
		Me.NEAG03_cmdDelLine = New System.Windows.Forms.Button()
		Me.NEAG03_cmdAddLine = New System.Windows.Forms.Button()
		Me.Timer03 = New System.Windows.Forms.Timer(Me.components)
		Me.Frame2.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.StatusBar1.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame4.SuspendLayout()
		CType(Me.NEAG03_vaSp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NEAG03_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.NEAG04_KTitle)
		Me.Frame2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(2, 0)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(993, 49)
		Me.Frame2.TabIndex = 25
		Me.Frame2.TabStop = False
		'
		'NEAG04_KTitle
		'
		Me.NEAG04_KTitle.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG04_KTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG04_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG04_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG04_KTitle.Location = New System.Drawing.Point(168, 17)
		Me.NEAG04_KTitle.Name = "NEAG04_KTitle"
		Me.NEAG04_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG04_KTitle.Size = New System.Drawing.Size(673, 27)
		Me.NEAG04_KTitle.TabIndex = 14
		Me.NEAG04_KTitle.Text = "保険者エントリー機能"
		Me.NEAG04_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame8
		'
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(Me.NEAG03_optKouhi)
		Me.Frame8.Controls.Add(Me.NEAG03_optHoken)
		Me.Frame8.Controls.Add(Me.NEAG03_optJigyosyo)
		Me.Frame8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame8.Location = New System.Drawing.Point(512, 113)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(481, 66)
		Me.Frame8.TabIndex = 17
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "申立者区分"
		'
		'NEAG03_optKouhi
		'
		Me.NEAG03_optKouhi.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG03_optKouhi.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_optKouhi.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_optKouhi.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG03_optKouhi.Location = New System.Drawing.Point(328, 20)
		Me.NEAG03_optKouhi.Name = "NEAG03_optKouhi"
		Me.NEAG03_optKouhi.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_optKouhi.Size = New System.Drawing.Size(140, 36)
		Me.NEAG03_optKouhi.TabIndex = 7
		Me.NEAG03_optKouhi.TabStop = True
		Me.NEAG03_optKouhi.Text = "公費負担者申立"
		Me.NEAG03_optKouhi.UseVisualStyleBackColor = False
		'
		'NEAG03_optHoken
		'
		Me.NEAG03_optHoken.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG03_optHoken.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_optHoken.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_optHoken.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG03_optHoken.Location = New System.Drawing.Point(176, 17)
		Me.NEAG03_optHoken.Name = "NEAG03_optHoken"
		Me.NEAG03_optHoken.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_optHoken.Size = New System.Drawing.Size(105, 36)
		Me.NEAG03_optHoken.TabIndex = 6
		Me.NEAG03_optHoken.TabStop = True
		Me.NEAG03_optHoken.Text = "保険者申立"
		Me.NEAG03_optHoken.UseVisualStyleBackColor = False
		'
		'NEAG03_optJigyosyo
		'
		Me.NEAG03_optJigyosyo.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG03_optJigyosyo.Checked = True
		Me.NEAG03_optJigyosyo.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_optJigyosyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_optJigyosyo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG03_optJigyosyo.Location = New System.Drawing.Point(26, 20)
		Me.NEAG03_optJigyosyo.Name = "NEAG03_optJigyosyo"
		Me.NEAG03_optJigyosyo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_optJigyosyo.Size = New System.Drawing.Size(105, 36)
		Me.NEAG03_optJigyosyo.TabIndex = 5
		Me.NEAG03_optJigyosyo.TabStop = True
		Me.NEAG03_optJigyosyo.Text = "事業所申立"
		Me.NEAG03_optJigyosyo.UseVisualStyleBackColor = False
		'
		'StatusBar1
		'
		Me.StatusBar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
		Me.StatusBar1.Location = New System.Drawing.Point(0, 729)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Size = New System.Drawing.Size(999, 24)
		Me.StatusBar1.TabIndex = 19
		'
		'_StatusBar1_Panel1
		'
		Me._StatusBar1_Panel1.AutoSize = False
		Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
		Me._StatusBar1_Panel1.Size = New System.Drawing.Size(788, 24)
		Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_StatusBar1_Panel2
		'
		Me._StatusBar1_Panel2.AutoSize = False
		Me._StatusBar1_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
		Me._StatusBar1_Panel2.Size = New System.Drawing.Size(99, 24)
		'
		'_StatusBar1_Panel3
		'
		Me._StatusBar1_Panel3.AutoSize = False
		Me._StatusBar1_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._StatusBar1_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel3.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel3.Name = "_StatusBar1_Panel3"
		Me._StatusBar1_Panel3.Size = New System.Drawing.Size(99, 24)
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.NEAG03_cmdExec)
		Me.Frame7.Controls.Add(Me.NEAG03_cmdEnd)
		Me.Frame7.Controls.Add(Me.NEAG03_cmdReset)
		Me.Frame7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(2, 663)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(993, 62)
		Me.Frame7.TabIndex = 19
		Me.Frame7.TabStop = False
		'
		'NEAG03_cmdExec
		'
		Me.NEAG03_cmdExec.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG03_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG03_cmdExec.Location = New System.Drawing.Point(552, 20)
		Me.NEAG03_cmdExec.Name = "NEAG03_cmdExec"
		Me.NEAG03_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_cmdExec.Size = New System.Drawing.Size(101, 31)
		Me.NEAG03_cmdExec.TabIndex = 11
		Me.NEAG03_cmdExec.Text = "実行(&G)"
		Me.NEAG03_cmdExec.UseVisualStyleBackColor = False
		'
		'NEAG03_cmdEnd
		'
		Me.NEAG03_cmdEnd.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG03_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG03_cmdEnd.Location = New System.Drawing.Point(876, 20)
		Me.NEAG03_cmdEnd.Name = "NEAG03_cmdEnd"
		Me.NEAG03_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_cmdEnd.Size = New System.Drawing.Size(101, 31)
		Me.NEAG03_cmdEnd.TabIndex = 13
		Me.NEAG03_cmdEnd.Text = "終了(&X)"
		Me.NEAG03_cmdEnd.UseVisualStyleBackColor = False
		'
		'NEAG03_cmdReset
		'
		Me.NEAG03_cmdReset.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG03_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG03_cmdReset.Location = New System.Drawing.Point(715, 20)
		Me.NEAG03_cmdReset.Name = "NEAG03_cmdReset"
		Me.NEAG03_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_cmdReset.Size = New System.Drawing.Size(101, 31)
		Me.NEAG03_cmdReset.TabIndex = 12
		Me.NEAG03_cmdReset.Text = "クリア(&C)"
		Me.NEAG03_cmdReset.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.NEAG04_Title)
		Me.Frame1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(2, 52)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(993, 54)
		Me.Frame1.TabIndex = 4
		Me.Frame1.TabStop = False
		'
		'NEAG04_Title
		'
		Me.NEAG04_Title.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG04_Title.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG04_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG04_Title.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG04_Title.Location = New System.Drawing.Point(184, 17)
		Me.NEAG04_Title.Name = "NEAG04_Title"
		Me.NEAG04_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG04_Title.Size = New System.Drawing.Size(629, 23)
		Me.NEAG04_Title.TabIndex = 15
		Me.NEAG04_Title.Text = "介護給付費再審査申立書"
		Me.NEAG04_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.NEAG03_cboSaRuYMDDD)
		Me.Frame5.Controls.Add(Me.NEAG03_cboSaRuYMDMM)
		Me.Frame5.Controls.Add(Me.NEAG03_cboSaRuYMDYY)
		Me.Frame5.Controls.Add(Me.NEAG03_cboSaRuYMDGG)
		Me.Frame5.Controls.Add(Me.Label5)
		Me.Frame5.Controls.Add(Me.Label4)
		Me.Frame5.Controls.Add(Me.Label3)
		Me.Frame5.Controls.Add(Me.Label2)
		Me.Frame5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(2, 113)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(501, 66)
		Me.Frame5.TabIndex = 16
		Me.Frame5.TabStop = False
		'
		'NEAG03_cboSaRuYMDDD
		'
		Me.NEAG03_cboSaRuYMDDD.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG03_cboSaRuYMDDD.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_cboSaRuYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_cboSaRuYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG03_cboSaRuYMDDD.Location = New System.Drawing.Point(307, 26)
		Me.NEAG03_cboSaRuYMDDD.Name = "NEAG03_cboSaRuYMDDD"
		Me.NEAG03_cboSaRuYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_cboSaRuYMDDD.Size = New System.Drawing.Size(41, 23)
		Me.NEAG03_cboSaRuYMDDD.TabIndex = 3
		'
		'NEAG03_cboSaRuYMDMM
		'
		Me.NEAG03_cboSaRuYMDMM.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG03_cboSaRuYMDMM.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_cboSaRuYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_cboSaRuYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG03_cboSaRuYMDMM.Location = New System.Drawing.Point(242, 26)
		Me.NEAG03_cboSaRuYMDMM.Name = "NEAG03_cboSaRuYMDMM"
		Me.NEAG03_cboSaRuYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_cboSaRuYMDMM.Size = New System.Drawing.Size(41, 23)
		Me.NEAG03_cboSaRuYMDMM.TabIndex = 2
		'
		'NEAG03_cboSaRuYMDYY
		'
		Me.NEAG03_cboSaRuYMDYY.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG03_cboSaRuYMDYY.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_cboSaRuYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_cboSaRuYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG03_cboSaRuYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG03_cboSaRuYMDYY.Location = New System.Drawing.Point(177, 26)
		Me.NEAG03_cboSaRuYMDYY.Name = "NEAG03_cboSaRuYMDYY"
		Me.NEAG03_cboSaRuYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_cboSaRuYMDYY.Size = New System.Drawing.Size(41, 23)
		Me.NEAG03_cboSaRuYMDYY.TabIndex = 1
		'
		'NEAG03_cboSaRuYMDGG
		'
		Me.NEAG03_cboSaRuYMDGG.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG03_cboSaRuYMDGG.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_cboSaRuYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_cboSaRuYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG03_cboSaRuYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG03_cboSaRuYMDGG.Location = New System.Drawing.Point(102, 26)
		Me.NEAG03_cboSaRuYMDGG.Name = "NEAG03_cboSaRuYMDGG"
		Me.NEAG03_cboSaRuYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_cboSaRuYMDGG.Size = New System.Drawing.Size(73, 23)
		Me.NEAG03_cboSaRuYMDGG.TabIndex = 0
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(350, 26)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(20, 25)
		Me.Label5.TabIndex = 24
		Me.Label5.Text = "日"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(220, 26)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(20, 25)
		Me.Label4.TabIndex = 23
		Me.Label4.Text = "年"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(285, 26)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(20, 25)
		Me.Label3.TabIndex = 22
		Me.Label3.Text = "月"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(10, 26)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(90, 25)
		Me.Label2.TabIndex = 21
		Me.Label2.Text = "申立年月日"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.NEAG03_vaSp)
		Me.Frame4.Controls.Add(Me.NEAG03_cmdDelLine)
		Me.Frame4.Controls.Add(Me.NEAG03_cmdAddLine)
		Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.Frame4.Location = New System.Drawing.Point(2, 182)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(993, 480)
		Me.Frame4.TabIndex = 18
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "明細情報"
		'
		'NEAG03_vaSp
		'
		Me.NEAG03_vaSp.AccessibleDescription = "NEAG03_vaSp, Sheet1, Row 0, Column 0, "
		Me.NEAG03_vaSp.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG03_vaSp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.NEAG03_vaSp.FocusRenderer = DefaultFocusIndicatorRenderer1
		Me.NEAG03_vaSp.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
		Me.NEAG03_vaSp.HorizontalScrollBar.Name = ""
		Me.NEAG03_vaSp.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
		Me.NEAG03_vaSp.HorizontalScrollBar.TabIndex = 0
		Me.NEAG03_vaSp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.NEAG03_vaSp.ImeMode = System.Windows.Forms.ImeMode.Off
		Me.NEAG03_vaSp.Location = New System.Drawing.Point(16, 26)
		Me.NEAG03_vaSp.Name = "NEAG03_vaSp"
		Me.NEAG03_vaSp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_vaSp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.NEAG03_vaSp_Sheet1})
		Me.NEAG03_vaSp.Size = New System.Drawing.Size(961, 391)
		Me.NEAG03_vaSp.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
		Me.NEAG03_vaSp.TabIndex = 8
		Me.NEAG03_vaSp.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
		Me.NEAG03_vaSp.VerticalScrollBar.Name = ""
		Me.NEAG03_vaSp.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
		Me.NEAG03_vaSp.VerticalScrollBar.TabIndex = 3
		Me.NEAG03_vaSp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.NEAG03_vaSp.VisualStyles = FarPoint.Win.VisualStyles.Off
		'
		'NEAG03_vaSp_Sheet1
		'
		Me.NEAG03_vaSp_Sheet1.Reset()
		Me.NEAG03_vaSp_Sheet1.SheetName = "Sheet1"
		Me.NEAG03_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.NEAG03_vaSp_Sheet1.ColumnCount = 11
		Me.NEAG03_vaSp_Sheet1.RowCount = 1
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		TextCellType1.MaxLength = 100
		TextCellType1.Static = True
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 1).CellType = TextCellType1
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
		TextCellType2.Static = True
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 4).CellType = TextCellType2
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType1.ListWidth = 0
		ComboBoxCellType1.MaxDrop = 6
		ComboBoxCellType1.MaxLength = 150
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 8).CellType = ComboBoxCellType1
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 10).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Cells.Get(0, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
		Me.NEAG03_vaSp_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.NEAG03_vaSp_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
		Me.NEAG03_vaSp_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.NEAG03_vaSp_Sheet1.ColumnFooterSheetCornerStyle.Parent = "RowHeaderDefault"
		Me.NEAG03_vaSp_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
		Me.NEAG03_vaSp_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "1"
		Me.NEAG03_vaSp_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "2"
		Me.NEAG03_vaSp_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.NEAG03_vaSp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
		TextCellType3.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
		TextCellType3.MaxLength = 10
		Me.NEAG03_vaSp_Sheet1.Columns.Get(0).CellType = TextCellType3
		Me.NEAG03_vaSp_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Columns.Get(0).Width = 74.0!
		Me.NEAG03_vaSp_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
		TextCellType4.MaxLength = 100
		TextCellType4.Static = True
		Me.NEAG03_vaSp_Sheet1.Columns.Get(1).CellType = TextCellType4
		Me.NEAG03_vaSp_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Columns.Get(1).Width = 79.0!
		TextCellType5.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
		TextCellType5.MaxLength = 6
		Me.NEAG03_vaSp_Sheet1.Columns.Get(2).CellType = TextCellType5
		Me.NEAG03_vaSp_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Columns.Get(2).Width = 102.0!
		TextCellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
		TextCellType6.MaxLength = 10
		Me.NEAG03_vaSp_Sheet1.Columns.Get(3).CellType = TextCellType6
		Me.NEAG03_vaSp_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Columns.Get(3).Width = 90.0!
		Me.NEAG03_vaSp_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
		TextCellType7.MaxLength = 100
		TextCellType7.Static = True
		Me.NEAG03_vaSp_Sheet1.Columns.Get(4).CellType = TextCellType7
		Me.NEAG03_vaSp_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Columns.Get(4).Width = 98.0!
		TextCellType8.MaxLength = 14
		Me.NEAG03_vaSp_Sheet1.Columns.Get(5).CellType = TextCellType8
		Me.NEAG03_vaSp_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Columns.Get(5).Width = 107.0!
		TextCellType9.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
		TextCellType9.MaxLength = 60
		Me.NEAG03_vaSp_Sheet1.Columns.Get(6).CellType = TextCellType9
		Me.NEAG03_vaSp_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Columns.Get(6).Width = 113.0!
		TextCellType10.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
		TextCellType10.MaxLength = 4
		Me.NEAG03_vaSp_Sheet1.Columns.Get(7).CellType = TextCellType10
		Me.NEAG03_vaSp_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Columns.Get(7).Width = 126.0!
		ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType2.CharacterSet = FarPoint.Win.ComboCharacterSet.AlphaNumeric
		ComboBoxCellType2.ListWidth = 0
		ComboBoxCellType2.MaxDrop = 6
		ComboBoxCellType2.MaxLength = 150
		Me.NEAG03_vaSp_Sheet1.Columns.Get(8).CellType = ComboBoxCellType2
		Me.NEAG03_vaSp_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Columns.Get(8).Width = 97.0!
		TextCellType11.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
		TextCellType11.MaxLength = 60
		Me.NEAG03_vaSp_Sheet1.Columns.Get(9).CellType = TextCellType11
		Me.NEAG03_vaSp_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Columns.Get(9).Width = 124.0!
		TextCellType12.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
		TextCellType12.MaxLength = 9
		Me.NEAG03_vaSp_Sheet1.Columns.Get(10).CellType = TextCellType12
		Me.NEAG03_vaSp_Sheet1.Columns.Get(10).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_vaSp_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
		Me.NEAG03_vaSp_Sheet1.Columns.Get(10).Width = 93.0!
		Me.NEAG03_vaSp_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.NEAG03_vaSp_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
		Me.NEAG03_vaSp_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.NEAG03_vaSp_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
		Me.NEAG03_vaSp_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.NEAG03_vaSp_Sheet1.RowHeader.Columns.Default.Resizable = False
		Me.NEAG03_vaSp_Sheet1.RowHeader.Columns.Get(0).Width = 55.0!
		Me.NEAG03_vaSp_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.NEAG03_vaSp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
		Me.NEAG03_vaSp_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
		Me.NEAG03_vaSp_Sheet1.SheetCornerStyle.Parent = "RowHeaderDefault"
		Me.NEAG03_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'NEAG03_cmdDelLine
		'
		Me.NEAG03_cmdDelLine.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG03_cmdDelLine.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_cmdDelLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_cmdDelLine.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG03_cmdDelLine.Location = New System.Drawing.Point(552, 425)
		Me.NEAG03_cmdDelLine.Name = "NEAG03_cmdDelLine"
		Me.NEAG03_cmdDelLine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_cmdDelLine.Size = New System.Drawing.Size(101, 31)
		Me.NEAG03_cmdDelLine.TabIndex = 10
		Me.NEAG03_cmdDelLine.Text = "行削除(&K)"
		Me.NEAG03_cmdDelLine.UseVisualStyleBackColor = False
		'
		'NEAG03_cmdAddLine
		'
		Me.NEAG03_cmdAddLine.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG03_cmdAddLine.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG03_cmdAddLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG03_cmdAddLine.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG03_cmdAddLine.Location = New System.Drawing.Point(312, 425)
		Me.NEAG03_cmdAddLine.Name = "NEAG03_cmdAddLine"
		Me.NEAG03_cmdAddLine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG03_cmdAddLine.Size = New System.Drawing.Size(101, 31)
		Me.NEAG03_cmdAddLine.TabIndex = 9
		Me.NEAG03_cmdAddLine.Text = "行追加(&A)"
		Me.NEAG03_cmdAddLine.UseVisualStyleBackColor = False
		'
		'Timer03
		'
		Me.Timer03.Enabled = True
		Me.Timer03.Interval = 1
		'
		'NEAG03
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(999, 753)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame8)
		Me.Controls.Add(Me.StatusBar1)
		Me.Controls.Add(Me.Frame7)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.Frame4)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(28, 48)
		Me.Name = "NEAG03"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "介護給付費再審査申立書（NEAG03）"
		Me.Frame2.ResumeLayout(False)
		Me.Frame8.ResumeLayout(False)
		Me.StatusBar1.ResumeLayout(False)
		Me.StatusBar1.PerformLayout()
		Me.Frame7.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		CType(Me.NEAG03_vaSp, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NEAG03_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
End Class
