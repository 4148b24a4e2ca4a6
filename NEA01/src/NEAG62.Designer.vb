<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NEAG62
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents NEAG62_KTitle As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG62_cmdExec As System.Windows.Forms.Button
	Public WithEvents NEAG62_cmdEnd As System.Windows.Forms.Button
	Public WithEvents NEAG62_cmdReset As System.Windows.Forms.Button
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG62_Title As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG62_cmdDelLine As System.Windows.Forms.Button
	Public WithEvents NEAG62_cmdAddLine As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG62))
		Dim NEAG62_vaSp3MainFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
		Dim NEAG62_vaSp3MainScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
		Dim NEAG62_vaSp3MainScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
		Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Frame2 = New System.Windows.Forms.GroupBox()
		NEAG62_KTitle = New System.Windows.Forms.Label()
		Frame7 = New System.Windows.Forms.GroupBox()
		NEAG62_cmdExec = New System.Windows.Forms.Button()
		NEAG62_cmdEnd = New System.Windows.Forms.Button()
		NEAG62_cmdReset = New System.Windows.Forms.Button()
		Frame1 = New System.Windows.Forms.GroupBox()
		NEAG62_Title = New System.Windows.Forms.Label()
		Frame4 = New System.Windows.Forms.GroupBox()
		Me.NEAG62_vaSp = New FarPoint.Win.Spread.FpSpread()
		Me.NEAG62_vaSp_Sheet1 = New FarPoint.Win.Spread.SheetView()
		NEAG62_cmdDelLine = New System.Windows.Forms.Button()
		NEAG62_cmdAddLine = New System.Windows.Forms.Button()
		StatusBar1 = New System.Windows.Forms.StatusStrip()
		Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.Timer62 = New System.Windows.Forms.Timer(Me.components)
		Frame2.SuspendLayout()
		Frame7.SuspendLayout()
		Frame1.SuspendLayout()
		Frame4.SuspendLayout()
		CType(Me.NEAG62_vaSp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NEAG62_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		StatusBar1.SuspendLayout()
		SuspendLayout()
		''
		''Frame2
		''
		Frame2.BackColor = System.Drawing.SystemColors.Control
		Frame2.Controls.Add(NEAG62_KTitle)
		Frame2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Frame2.Location = New System.Drawing.Point(2, 0)
		Frame2.Name = "Frame2"
		Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Frame2.Size = New System.Drawing.Size(994, 50)
		Frame2.TabIndex = 10
		Frame2.TabStop = False
		''
		''NEAG62_KTitle
		''
		NEAG62_KTitle.BackColor = System.Drawing.SystemColors.Control
		NEAG62_KTitle.Cursor = System.Windows.Forms.Cursors.Default
		NEAG62_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		NEAG62_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
		NEAG62_KTitle.Location = New System.Drawing.Point(8, 19)
		NEAG62_KTitle.Name = "NEAG62_KTitle"
		NEAG62_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		NEAG62_KTitle.Size = New System.Drawing.Size(977, 21)
		NEAG62_KTitle.TabIndex = 11
		NEAG62_KTitle.Text = "保険者エントリー機能"
		NEAG62_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		''
		''Frame7
		''
		Frame7.BackColor = System.Drawing.SystemColors.Control
		Frame7.Controls.Add(NEAG62_cmdExec)
		Frame7.Controls.Add(NEAG62_cmdEnd)
		Frame7.Controls.Add(NEAG62_cmdReset)
		Frame7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Frame7.Location = New System.Drawing.Point(2, 604)
		Frame7.Name = "Frame7"
		Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Frame7.Size = New System.Drawing.Size(994, 62)
		Frame7.TabIndex = 7
		Frame7.TabStop = False
		''
		''NEAG62_cmdExec
		''
		NEAG62_cmdExec.BackColor = System.Drawing.SystemColors.Control
		NEAG62_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
		NEAG62_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		NEAG62_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
		NEAG62_cmdExec.Location = New System.Drawing.Point(552, 21)
		NEAG62_cmdExec.Name = "NEAG62_cmdExec"
		NEAG62_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
		NEAG62_cmdExec.Size = New System.Drawing.Size(101, 29)
		NEAG62_cmdExec.TabIndex = 25
		NEAG62_cmdExec.Text = "実行(&G)"
		NEAG62_cmdExec.UseVisualStyleBackColor = False
		''
		''NEAG62_cmdEnd
		''
		NEAG62_cmdEnd.BackColor = System.Drawing.SystemColors.Control
		NEAG62_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
		NEAG62_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		NEAG62_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
		NEAG62_cmdEnd.Location = New System.Drawing.Point(876, 21)
		NEAG62_cmdEnd.Name = "NEAG62_cmdEnd"
		NEAG62_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		NEAG62_cmdEnd.Size = New System.Drawing.Size(101, 29)
		NEAG62_cmdEnd.TabIndex = 27
		NEAG62_cmdEnd.Text = "終了(&X)"
		NEAG62_cmdEnd.UseVisualStyleBackColor = False
		''
		''NEAG62_cmdReset
		''
		NEAG62_cmdReset.BackColor = System.Drawing.SystemColors.Control
		NEAG62_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
		NEAG62_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		NEAG62_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
		NEAG62_cmdReset.Location = New System.Drawing.Point(715, 21)
		NEAG62_cmdReset.Name = "NEAG62_cmdReset"
		NEAG62_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
		NEAG62_cmdReset.Size = New System.Drawing.Size(101, 29)
		NEAG62_cmdReset.TabIndex = 26
		NEAG62_cmdReset.Text = "クリア(&C)"
		NEAG62_cmdReset.UseVisualStyleBackColor = False
		''
		''Frame1
		''
		Frame1.BackColor = System.Drawing.SystemColors.Control
		Frame1.Controls.Add(NEAG62_Title)
		Frame1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Frame1.Location = New System.Drawing.Point(2, 49)
		Frame1.Name = "Frame1"
		Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Frame1.Size = New System.Drawing.Size(994, 47)
		Frame1.TabIndex = 7
		Frame1.TabStop = False
		''
		''NEAG62_Title
		''
		NEAG62_Title.BackColor = System.Drawing.SystemColors.Control
		NEAG62_Title.Cursor = System.Windows.Forms.Cursors.Default
		NEAG62_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		NEAG62_Title.ForeColor = System.Drawing.SystemColors.ControlText
		NEAG62_Title.Location = New System.Drawing.Point(8, 16)
		NEAG62_Title.Name = "NEAG62_Title"
		NEAG62_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
		NEAG62_Title.Size = New System.Drawing.Size(978, 23)
		NEAG62_Title.TabIndex = 8
		NEAG62_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
		''
		''Frame4
		''
		Frame4.BackColor = System.Drawing.SystemColors.Control
		Frame4.Controls.Add(Me.NEAG62_vaSp)
		Frame4.Controls.Add(NEAG62_cmdDelLine)
		Frame4.Controls.Add(NEAG62_cmdAddLine)
		Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Frame4.ImeMode = System.Windows.Forms.ImeMode.Disable
		Frame4.Location = New System.Drawing.Point(2, 96)
		Frame4.Name = "Frame4"
		Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Frame4.Size = New System.Drawing.Size(994, 504)
		Frame4.TabIndex = 6
		Frame4.TabStop = False
		Frame4.Text = "明細情報"
		''
		''NEAG62_vaSp
		''
		Me.NEAG62_vaSp.AccessibleDescription = "NEAG62_vaSp, Sheet1, Row 0, Column 0"
		Me.NEAG62_vaSp.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG62_vaSp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.NEAG62_vaSp.FocusRenderer = NEAG62_vaSp3MainFocusIndicatorRenderer1
		Me.NEAG62_vaSp.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
		Me.NEAG62_vaSp.HorizontalScrollBar.Name = ""
		Me.NEAG62_vaSp.HorizontalScrollBar.Renderer = NEAG62_vaSp3MainScrollBarRenderer1
		Me.NEAG62_vaSp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.NEAG62_vaSp.Location = New System.Drawing.Point(18, 23)
		Me.NEAG62_vaSp.Name = "NEAG62_vaSp"
		Me.NEAG62_vaSp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG62_vaSp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.NEAG62_vaSp_Sheet1})
		Me.NEAG62_vaSp.Size = New System.Drawing.Size(963, 414)
		Me.NEAG62_vaSp.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
		Me.NEAG62_vaSp.TabIndex = 0
		Me.NEAG62_vaSp.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
		Me.NEAG62_vaSp.VerticalScrollBar.Name = ""
		Me.NEAG62_vaSp.VerticalScrollBar.Renderer = NEAG62_vaSp3MainScrollBarRenderer2
		Me.NEAG62_vaSp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.NEAG62_vaSp.VisualStyles = FarPoint.Win.VisualStyles.Off
		''
		''NEAG62_vaSp_Sheet1
		''
		Me.NEAG62_vaSp_Sheet1.Reset()
		Me.NEAG62_vaSp_Sheet1.SheetName = "Sheet1"
		' Formulas and custom names must be loaded with R1C1 reference style
		Me.NEAG62_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.NEAG62_vaSp_Sheet1.ColumnCount = 9
		Me.NEAG62_vaSp_Sheet1.RowCount = 1
		Me.NEAG62_vaSp_Sheet1.ActiveColumnIndex = 0
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 0).CellType = TextCellType2
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 0).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopRight
		ComboBoxCellType2.AllowEditorVerticalAlign = True
		ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 1).CellType = ComboBoxCellType2
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 2).CellType = TextCellType3
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType3.AllowEditorVerticalAlign = True
		ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 3).CellType = ComboBoxCellType3
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 4).CellType = TextCellType4
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 5).CellType = TextCellType5
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 6).CellType = TextCellType6
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 7).CellType = TextCellType7
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 8).CellType = TextCellType8
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.NEAG62_vaSp_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
		Me.NEAG62_vaSp_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.ColumnFooterSheetCornerStyle.Parent = "RowHeaderDefault"
		Me.NEAG62_vaSp_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
		Me.NEAG62_vaSp_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
		Me.NEAG62_vaSp_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
		TextCellType9.MaxLength = 18
		Me.NEAG62_vaSp_Sheet1.Columns.Get(0).CellType = TextCellType9
		Me.NEAG62_vaSp_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType4.AllowEditorVerticalAlign = True
		ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG62_vaSp_Sheet1.Columns.Get(1).CellType = ComboBoxCellType4
		Me.NEAG62_vaSp_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG62_vaSp_Sheet1.Columns.Get(2).CellType = TextCellType10
		Me.NEAG62_vaSp_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType5.AllowEditorVerticalAlign = True
		ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG62_vaSp_Sheet1.Columns.Get(3).CellType = ComboBoxCellType5
		Me.NEAG62_vaSp_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG62_vaSp_Sheet1.Columns.Get(4).CellType = TextCellType11
		Me.NEAG62_vaSp_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		TextCellType12.MaxLength = 14
		Me.NEAG62_vaSp_Sheet1.Columns.Get(5).CellType = TextCellType12
		Me.NEAG62_vaSp_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG62_vaSp_Sheet1.Columns.Get(6).CellType = TextCellType13
		Me.NEAG62_vaSp_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG62_vaSp_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG62_vaSp_Sheet1.Columns.Get(6).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopLeft
		Me.NEAG62_vaSp_Sheet1.Columns.Get(7).CellType = TextCellType14
		Me.NEAG62_vaSp_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.NEAG62_vaSp_Sheet1.Columns.Get(8).CellType = TextCellType15
		Me.NEAG62_vaSp_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.NEAG62_vaSp_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
		Me.NEAG62_vaSp_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
		Me.NEAG62_vaSp_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.NEAG62_vaSp_Sheet1.RowHeader.Columns.Default.Resizable = False
		Me.NEAG62_vaSp_Sheet1.RowHeader.Columns.Get(0).Width = 53.0!
		Me.NEAG62_vaSp_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
		Me.NEAG62_vaSp_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG62_vaSp_Sheet1.SheetCornerStyle.Parent = "RowHeaderDefault"
		Me.NEAG62_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		''
		''NEAG62_cmdDelLine
		''
		NEAG62_cmdDelLine.BackColor = System.Drawing.SystemColors.Control
		NEAG62_cmdDelLine.Cursor = System.Windows.Forms.Cursors.Default
		NEAG62_cmdDelLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		NEAG62_cmdDelLine.ForeColor = System.Drawing.SystemColors.ControlText
		NEAG62_cmdDelLine.Location = New System.Drawing.Point(552, 456)
		NEAG62_cmdDelLine.Name = "NEAG62_cmdDelLine"
		NEAG62_cmdDelLine.RightToLeft = System.Windows.Forms.RightToLeft.No
		NEAG62_cmdDelLine.Size = New System.Drawing.Size(101, 29)
		NEAG62_cmdDelLine.TabIndex = 24
		NEAG62_cmdDelLine.Text = "行削除(&K)"
		NEAG62_cmdDelLine.UseVisualStyleBackColor = False
		''
		''NEAG62_cmdAddLine
		''
		NEAG62_cmdAddLine.BackColor = System.Drawing.SystemColors.Control
		NEAG62_cmdAddLine.Cursor = System.Windows.Forms.Cursors.Default
		NEAG62_cmdAddLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		NEAG62_cmdAddLine.ForeColor = System.Drawing.SystemColors.ControlText
		NEAG62_cmdAddLine.Location = New System.Drawing.Point(328, 456)
		NEAG62_cmdAddLine.Name = "NEAG62_cmdAddLine"
		NEAG62_cmdAddLine.RightToLeft = System.Windows.Forms.RightToLeft.No
		NEAG62_cmdAddLine.Size = New System.Drawing.Size(101, 29)
		NEAG62_cmdAddLine.TabIndex = 23
		NEAG62_cmdAddLine.Text = "行追加(&A)"
		NEAG62_cmdAddLine.UseVisualStyleBackColor = False
		''
		''StatusBar1
		''
		StatusBar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
		StatusBar1.Location = New System.Drawing.Point(0, 669)
		StatusBar1.Name = "StatusBar1"
		StatusBar1.Size = New System.Drawing.Size(999, 26)
		StatusBar1.TabIndex = 12
		''
		''_StatusBar1_Panel1
		''
		Me._StatusBar1_Panel1.AutoSize = False
		Me._StatusBar1_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
		Me._StatusBar1_Panel1.Size = New System.Drawing.Size(788, 26)
		Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		''
		''_StatusBar1_Panel2
		''
		Me._StatusBar1_Panel2.AutoSize = False
		Me._StatusBar1_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
		Me._StatusBar1_Panel2.Size = New System.Drawing.Size(99, 26)
		''
		''_StatusBar1_Panel3
		''
		Me._StatusBar1_Panel3.AutoSize = False
		Me._StatusBar1_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
					Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel3.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel3.Name = "_StatusBar1_Panel3"
		Me._StatusBar1_Panel3.Size = New System.Drawing.Size(99, 26)
		''
		''Timer62
		''
		Me.Timer62.Enabled = True
		Me.Timer62.Interval = 1
		''
		''NEAG62
		''
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(999, 695)
		Me.Controls.Add(Frame2)
		Me.Controls.Add(Frame7)
		Me.Controls.Add(Frame1)
		Me.Controls.Add(Frame4)
		Me.Controls.Add(StatusBar1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Name = "NEAG62"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Frame2.ResumeLayout(False)
		Frame7.ResumeLayout(False)
		Frame1.ResumeLayout(False)
		Frame4.ResumeLayout(False)
		CType(Me.NEAG62_vaSp, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NEAG62_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		StatusBar1.ResumeLayout(False)
		StatusBar1.PerformLayout()
		ResumeLayout(False)
		PerformLayout()

	End Sub
	Friend WithEvents NEAG62_vaSp As FarPoint.Win.Spread.FpSpread
	Friend WithEvents NEAG62_vaSp_Sheet1 As FarPoint.Win.Spread.SheetView
	Friend WithEvents Timer62 As Timer
#End Region
End Class
