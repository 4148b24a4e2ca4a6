Partial Class NEAG52
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
		Dim DefaultScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
		Dim DefaultScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
		Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim ComboBoxCellType17 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim ComboBoxCellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim ComboBoxCellType19 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
		Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG52))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.NEAG52_KTitle = New System.Windows.Forms.Label
		Me.Frame7 = New System.Windows.Forms.GroupBox
		Me.NEAG52_cmdExec = New System.Windows.Forms.Button
		Me.NEAG52_cmdEnd = New System.Windows.Forms.Button
		Me.NEAG52_cmdReset = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.NEAG52_Title = New System.Windows.Forms.Label
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.NEAG52_vaSp = New FarPoint.Win.Spread.FpSpread
		Me.NEAG52_vaSp_Sheet1 = New FarPoint.Win.Spread.SheetView
		Me.NEAG52_cmdDelLine = New System.Windows.Forms.Button
		Me.NEAG52_cmdAddLine = New System.Windows.Forms.Button
		Me.StatusBar1 = New System.Windows.Forms.StatusStrip
		Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
		Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
		Me.Timer52 = New System.Windows.Forms.Timer(Me.components)
		Me.Frame2.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame4.SuspendLayout()
		CType(Me.NEAG52_vaSp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NEAG52_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.StatusBar1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.NEAG52_KTitle)
		Me.Frame2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(2, 0)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(993, 45)
		Me.Frame2.TabIndex = 10
		Me.Frame2.TabStop = False
		'
		'NEAG52_KTitle
		'
		Me.NEAG52_KTitle.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG52_KTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG52_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG52_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG52_KTitle.Location = New System.Drawing.Point(168, 16)
		Me.NEAG52_KTitle.Name = "NEAG52_KTitle"
		Me.NEAG52_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG52_KTitle.Size = New System.Drawing.Size(673, 25)
		Me.NEAG52_KTitle.TabIndex = 11
		Me.NEAG52_KTitle.Text = "保険者エントリー機能"
		Me.NEAG52_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.NEAG52_cmdExec)
		Me.Frame7.Controls.Add(Me.NEAG52_cmdEnd)
		Me.Frame7.Controls.Add(Me.NEAG52_cmdReset)
		Me.Frame7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(2, 612)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(993, 57)
		Me.Frame7.TabIndex = 7
		Me.Frame7.TabStop = False
		'
		'NEAG52_cmdExec
		'
		Me.NEAG52_cmdExec.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG52_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG52_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG52_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG52_cmdExec.Location = New System.Drawing.Point(552, 18)
		Me.NEAG52_cmdExec.Name = "NEAG52_cmdExec"
		Me.NEAG52_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG52_cmdExec.Size = New System.Drawing.Size(101, 29)
		Me.NEAG52_cmdExec.TabIndex = 25
		Me.NEAG52_cmdExec.Text = "実行(&G)"
		Me.NEAG52_cmdExec.UseVisualStyleBackColor = False
		'
		'NEAG52_cmdEnd
		'
		Me.NEAG52_cmdEnd.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG52_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG52_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG52_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG52_cmdEnd.Location = New System.Drawing.Point(876, 18)
		Me.NEAG52_cmdEnd.Name = "NEAG52_cmdEnd"
		Me.NEAG52_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG52_cmdEnd.Size = New System.Drawing.Size(101, 29)
		Me.NEAG52_cmdEnd.TabIndex = 27
		Me.NEAG52_cmdEnd.Text = "終了(&X)"
		Me.NEAG52_cmdEnd.UseVisualStyleBackColor = False
		'
		'NEAG52_cmdReset
		'
		Me.NEAG52_cmdReset.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG52_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG52_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG52_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG52_cmdReset.Location = New System.Drawing.Point(715, 18)
		Me.NEAG52_cmdReset.Name = "NEAG52_cmdReset"
		Me.NEAG52_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG52_cmdReset.Size = New System.Drawing.Size(101, 29)
		Me.NEAG52_cmdReset.TabIndex = 26
		Me.NEAG52_cmdReset.Text = "クリア(&C)"
		Me.NEAG52_cmdReset.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.NEAG52_Title)
		Me.Frame1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(2, 48)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(993, 50)
		Me.Frame1.TabIndex = 7
		Me.Frame1.TabStop = False
		'
		'NEAG52_Title
		'
		Me.NEAG52_Title.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG52_Title.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG52_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG52_Title.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG52_Title.Location = New System.Drawing.Point(6, 16)
		Me.NEAG52_Title.Name = "NEAG52_Title"
		Me.NEAG52_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG52_Title.Size = New System.Drawing.Size(971, 21)
		Me.NEAG52_Title.TabIndex = 8
		Me.NEAG52_Title.Text = "介護予防・日常生活支援総合事業サービスコード異動連絡票情報"
		Me.NEAG52_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.NEAG52_vaSp)
		Me.Frame4.Controls.Add(Me.NEAG52_cmdDelLine)
		Me.Frame4.Controls.Add(Me.NEAG52_cmdAddLine)
		Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.Frame4.Location = New System.Drawing.Point(2, 104)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(993, 507)
		Me.Frame4.TabIndex = 6
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "明細情報"
		'
		'NEAG52_vaSp
		'
		Me.NEAG52_vaSp.AccessibleDescription = "NEAG52_vaSp, Sheet1, Row 0, Column 26"
		Me.NEAG52_vaSp.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG52_vaSp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.NEAG52_vaSp.FocusRenderer = DefaultFocusIndicatorRenderer1
		Me.NEAG52_vaSp.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
		Me.NEAG52_vaSp.HorizontalScrollBar.Name = ""
		Me.NEAG52_vaSp.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
		Me.NEAG52_vaSp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.NEAG52_vaSp.Location = New System.Drawing.Point(16, 24)
		Me.NEAG52_vaSp.Name = "NEAG52_vaSp"
		Me.NEAG52_vaSp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG52_vaSp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.NEAG52_vaSp_Sheet1})
		Me.NEAG52_vaSp.Size = New System.Drawing.Size(961, 414)
		Me.NEAG52_vaSp.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
		Me.NEAG52_vaSp.TabIndex = 0
		Me.NEAG52_vaSp.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
		Me.NEAG52_vaSp.VerticalScrollBar.Name = ""
		Me.NEAG52_vaSp.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
		Me.NEAG52_vaSp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
		Me.NEAG52_vaSp.VisualStyles = FarPoint.Win.VisualStyles.Off
		'
		'NEAG52_vaSp_Sheet1
		'
		Me.NEAG52_vaSp_Sheet1.Reset()
		Me.NEAG52_vaSp_Sheet1.SheetName = "Sheet1"
		Me.NEAG52_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.NEAG52_vaSp_Sheet1.ColumnCount = 27
		Me.NEAG52_vaSp_Sheet1.RowCount = 1
		Me.NEAG52_vaSp_Sheet1.ActiveColumnIndex = 26
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 0).CellType = TextCellType1
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 0).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopRight
		ComboBoxCellType1.AllowEditorVerticalAlign = True
		ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType1.MaxDrop = 6
		ComboBoxCellType1.MaxLength = 150
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 1).CellType = ComboBoxCellType1
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType2.AllowEditorVerticalAlign = True
		ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType2.MaxDrop = 6
		ComboBoxCellType2.MaxLength = 150
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 3).CellType = ComboBoxCellType2
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		TextCellType2.MaxLength = 14
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 5).CellType = TextCellType2
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		TextCellType3.MaxLength = 14
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 6).CellType = TextCellType3
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		TextCellType4.MaxLength = 64
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 7).CellType = TextCellType4
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		ComboBoxCellType3.AllowEditorVerticalAlign = True
		ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 9).CellType = ComboBoxCellType3
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 10).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		ComboBoxCellType4.AllowEditorVerticalAlign = True
		ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 11).CellType = ComboBoxCellType4
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 11).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType5.AllowEditorVerticalAlign = True
		ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 12).CellType = ComboBoxCellType5
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 12).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 13).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 14).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		ComboBoxCellType6.AllowEditorVerticalAlign = True
		ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 15).CellType = ComboBoxCellType6
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 15).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType7.AllowEditorVerticalAlign = True
		ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 16).CellType = ComboBoxCellType7
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 16).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType8.AllowEditorVerticalAlign = True
		ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 17).CellType = ComboBoxCellType8
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 17).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType9.AllowEditorVerticalAlign = True
		ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 18).CellType = ComboBoxCellType9
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 18).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType10.AllowEditorVerticalAlign = True
		ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 19).CellType = ComboBoxCellType10
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 19).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType11.AllowEditorVerticalAlign = True
		ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 20).CellType = ComboBoxCellType11
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 20).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType12.AllowEditorVerticalAlign = True
		ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 21).CellType = ComboBoxCellType12
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 21).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType13.AllowEditorVerticalAlign = True
		ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 22).CellType = ComboBoxCellType13
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 22).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType14.AllowEditorVerticalAlign = True
		ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 23).CellType = ComboBoxCellType14
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 23).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType15.AllowEditorVerticalAlign = True
		ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 24).CellType = ComboBoxCellType15
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 24).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType16.AllowEditorVerticalAlign = True
		ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 25).CellType = ComboBoxCellType16
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 25).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType17.AllowEditorVerticalAlign = True
		ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 26).CellType = ComboBoxCellType17
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 26).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Cells.Get(0, 26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
		Me.NEAG52_vaSp_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.ColumnFooterSheetCornerStyle.Parent = "RowHeaderDefault"
		Me.NEAG52_vaSp_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
		Me.NEAG52_vaSp_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
		Me.NEAG52_vaSp_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
		TextCellType5.MaxLength = 18
		Me.NEAG52_vaSp_Sheet1.Columns.Get(0).CellType = TextCellType5
		Me.NEAG52_vaSp_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType18.AllowEditorVerticalAlign = True
		ComboBoxCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType18.CharacterSet = FarPoint.Win.ComboCharacterSet.AlphaNumeric
		ComboBoxCellType18.ListWidth = 0
		ComboBoxCellType18.MaxDrop = 6
		ComboBoxCellType18.MaxLength = 150
		Me.NEAG52_vaSp_Sheet1.Columns.Get(1).CellType = ComboBoxCellType18
		Me.NEAG52_vaSp_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		TextCellType6.MaxLength = 6
		Me.NEAG52_vaSp_Sheet1.Columns.Get(2).CellType = TextCellType6
		Me.NEAG52_vaSp_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		ComboBoxCellType19.AllowEditorVerticalAlign = True
		ComboBoxCellType19.ButtonAlign = FarPoint.Win.ButtonAlign.Right
		ComboBoxCellType19.CharacterSet = FarPoint.Win.ComboCharacterSet.AlphaNumeric
		ComboBoxCellType19.ListWidth = 0
		ComboBoxCellType19.MaxDrop = 6
		Me.NEAG52_vaSp_Sheet1.Columns.Get(3).CellType = ComboBoxCellType19
		Me.NEAG52_vaSp_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		TextCellType7.MaxLength = 4
		Me.NEAG52_vaSp_Sheet1.Columns.Get(4).CellType = TextCellType7
		Me.NEAG52_vaSp_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		TextCellType8.MaxLength = 14
		Me.NEAG52_vaSp_Sheet1.Columns.Get(5).CellType = TextCellType8
		Me.NEAG52_vaSp_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		TextCellType9.MaxLength = 14
		Me.NEAG52_vaSp_Sheet1.Columns.Get(6).CellType = TextCellType9
		Me.NEAG52_vaSp_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
		Me.NEAG52_vaSp_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(6).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopLeft
		TextCellType10.MaxLength = 64
		Me.NEAG52_vaSp_Sheet1.Columns.Get(7).CellType = TextCellType10
		Me.NEAG52_vaSp_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		TextCellType11.MaxLength = 5
		Me.NEAG52_vaSp_Sheet1.Columns.Get(8).CellType = TextCellType11
		Me.NEAG52_vaSp_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.NEAG52_vaSp_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		TextCellType12.MaxLength = 2
		Me.NEAG52_vaSp_Sheet1.Columns.Get(10).CellType = TextCellType12
		Me.NEAG52_vaSp_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.NEAG52_vaSp_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		TextCellType13.MaxLength = 3
		Me.NEAG52_vaSp_Sheet1.Columns.Get(13).CellType = TextCellType13
		Me.NEAG52_vaSp_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		TextCellType14.MaxLength = 5
		Me.NEAG52_vaSp_Sheet1.Columns.Get(14).CellType = TextCellType14
		Me.NEAG52_vaSp_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.NEAG52_vaSp_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.NEAG52_vaSp_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
		Me.NEAG52_vaSp_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
		Me.NEAG52_vaSp_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
		Me.NEAG52_vaSp_Sheet1.RowHeader.Columns.Default.Resizable = False
		Me.NEAG52_vaSp_Sheet1.RowHeader.Columns.Get(0).Width = 55.0!
		Me.NEAG52_vaSp_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
		Me.NEAG52_vaSp_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
		Me.NEAG52_vaSp_Sheet1.SheetCornerStyle.Parent = "RowHeaderDefault"
		Me.NEAG52_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'NEAG52_cmdDelLine
		'
		Me.NEAG52_cmdDelLine.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG52_cmdDelLine.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG52_cmdDelLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG52_cmdDelLine.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG52_cmdDelLine.Location = New System.Drawing.Point(552, 459)
		Me.NEAG52_cmdDelLine.Name = "NEAG52_cmdDelLine"
		Me.NEAG52_cmdDelLine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG52_cmdDelLine.Size = New System.Drawing.Size(101, 29)
		Me.NEAG52_cmdDelLine.TabIndex = 24
		Me.NEAG52_cmdDelLine.Text = "行削除(&K)"
		Me.NEAG52_cmdDelLine.UseVisualStyleBackColor = False
		'
		'NEAG52_cmdAddLine
		'
		Me.NEAG52_cmdAddLine.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG52_cmdAddLine.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG52_cmdAddLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG52_cmdAddLine.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG52_cmdAddLine.Location = New System.Drawing.Point(312, 459)
		Me.NEAG52_cmdAddLine.Name = "NEAG52_cmdAddLine"
		Me.NEAG52_cmdAddLine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG52_cmdAddLine.Size = New System.Drawing.Size(101, 29)
		Me.NEAG52_cmdAddLine.TabIndex = 23
		Me.NEAG52_cmdAddLine.Text = "行追加(&A)"
		Me.NEAG52_cmdAddLine.UseVisualStyleBackColor = False
		'
		'StatusBar1
		'
		Me.StatusBar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
		Me.StatusBar1.Location = New System.Drawing.Point(0, 660)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Size = New System.Drawing.Size(999, 24)
		Me.StatusBar1.TabIndex = 12
		'
		'_StatusBar1_Panel1
		'
		Me._StatusBar1_Panel1.AutoSize = False
		Me._StatusBar1_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
				Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
				Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
		Me._StatusBar1_Panel1.Size = New System.Drawing.Size(788, 24)
		Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_StatusBar1_Panel2
		'
		Me._StatusBar1_Panel2.AutoSize = False
		Me._StatusBar1_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
				Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
				Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
		Me._StatusBar1_Panel2.Size = New System.Drawing.Size(99, 24)
		'
		'_StatusBar1_Panel3
		'
		Me._StatusBar1_Panel3.AutoSize = False
		Me._StatusBar1_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
				Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
				Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel3.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel3.Name = "_StatusBar1_Panel3"
		Me._StatusBar1_Panel3.Size = New System.Drawing.Size(99, 24)
		'
		'Timer52
		'
		Me.Timer52.Enabled = True
		Me.Timer52.Interval = 1
		'
		'NEAG52
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(999, 695)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame7)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.StatusBar1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(6, 32)
		Me.Name = "NEAG52"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "介護予防・日常生活支援総合事業サービスコード異動連絡票情報(NEAG52)"
		Me.Frame2.ResumeLayout(False)
		Me.Frame7.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		CType(Me.NEAG52_vaSp, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NEAG52_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.StatusBar1.ResumeLayout(False)
		Me.StatusBar1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
