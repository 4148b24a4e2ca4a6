<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NEAG11
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
	Public WithEvents NEAG11_KTitle As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG11_cmdExec As System.Windows.Forms.Button
	Public WithEvents NEAG11_cmdEnd As System.Windows.Forms.Button
	Public WithEvents NEAG11_cmdReset As System.Windows.Forms.Button
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG11_Title As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG11_cmdDelLine As System.Windows.Forms.Button
	Public WithEvents NEAG11_cmdAddLine As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG11))
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Dim DefaultScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim DefaultScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NEAG11_KTitle = New System.Windows.Forms.Label()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.NEAG11_cmdExec = New System.Windows.Forms.Button()
        Me.NEAG11_cmdEnd = New System.Windows.Forms.Button()
        Me.NEAG11_cmdReset = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.NEAG11_Title = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG11_vaSp = New FarPoint.Win.Spread.FpSpread()
        Me.NEAG11_vaSp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.NEAG11_cmdDelLine = New System.Windows.Forms.Button()
        Me.NEAG11_cmdAddLine = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame2.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.NEAG11_vaSp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NEAG11_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar1.SuspendLayout()
        Me.SuspendLayout()
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.NEAG11_KTitle)
        Me.Frame2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(2, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(993, 45)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        '
        'NEAG11_KTitle
        '
        Me.NEAG11_KTitle.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG11_KTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG11_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG11_KTitle.Location = New System.Drawing.Point(168, 16)
        Me.NEAG11_KTitle.Name = "NEAG11_KTitle"
        Me.NEAG11_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG11_KTitle.Size = New System.Drawing.Size(673, 25)
        Me.NEAG11_KTitle.TabIndex = 11
        Me.NEAG11_KTitle.Text = "保険者エントリー機能"
        Me.NEAG11_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.NEAG11_cmdExec)
        Me.Frame7.Controls.Add(Me.NEAG11_cmdEnd)
        Me.Frame7.Controls.Add(Me.NEAG11_cmdReset)
        Me.Frame7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(2, 612)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(993, 57)
        Me.Frame7.TabIndex = 7
        Me.Frame7.TabStop = False
        '
        'NEAG11_cmdExec
        '
        Me.NEAG11_cmdExec.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG11_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG11_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG11_cmdExec.Location = New System.Drawing.Point(552, 18)
        Me.NEAG11_cmdExec.Name = "NEAG11_cmdExec"
        Me.NEAG11_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG11_cmdExec.Size = New System.Drawing.Size(101, 29)
        Me.NEAG11_cmdExec.TabIndex = 3
        Me.NEAG11_cmdExec.Text = "実行(&G)"
        Me.NEAG11_cmdExec.UseVisualStyleBackColor = False
        '
        'NEAG11_cmdEnd
        '
        Me.NEAG11_cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG11_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG11_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG11_cmdEnd.Location = New System.Drawing.Point(876, 18)
        Me.NEAG11_cmdEnd.Name = "NEAG11_cmdEnd"
        Me.NEAG11_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG11_cmdEnd.Size = New System.Drawing.Size(101, 29)
        Me.NEAG11_cmdEnd.TabIndex = 5
        Me.NEAG11_cmdEnd.Text = "終了(&X)"
        Me.NEAG11_cmdEnd.UseVisualStyleBackColor = False
        '
        'NEAG11_cmdReset
        '
        Me.NEAG11_cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG11_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG11_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG11_cmdReset.Location = New System.Drawing.Point(715, 18)
        Me.NEAG11_cmdReset.Name = "NEAG11_cmdReset"
        Me.NEAG11_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG11_cmdReset.Size = New System.Drawing.Size(101, 29)
        Me.NEAG11_cmdReset.TabIndex = 4
        Me.NEAG11_cmdReset.Text = "クリア(&C)"
        Me.NEAG11_cmdReset.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG11_Title)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(2, 48)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(993, 50)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        '
        'NEAG11_Title
        '
        Me.NEAG11_Title.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG11_Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG11_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_Title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG11_Title.Location = New System.Drawing.Point(184, 16)
        Me.NEAG11_Title.Name = "NEAG11_Title"
        Me.NEAG11_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG11_Title.Size = New System.Drawing.Size(629, 21)
        Me.NEAG11_Title.TabIndex = 8
        Me.NEAG11_Title.Text = "地域密着型サービスコード異動連絡票"
        Me.NEAG11_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG11_vaSp)
        Me.Frame4.Controls.Add(Me.NEAG11_cmdDelLine)
        Me.Frame4.Controls.Add(Me.NEAG11_cmdAddLine)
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
        'NEAG11_vaSp
        '
        Me.NEAG11_vaSp.AccessibleDescription = "NEAG11_vaSp, Sheet1, Row 0, Column 0, "
        Me.NEAG11_vaSp.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG11_vaSp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NEAG11_vaSp.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.NEAG11_vaSp.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG11_vaSp.HorizontalScrollBar.Name = ""
        Me.NEAG11_vaSp.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
        Me.NEAG11_vaSp.HorizontalScrollBar.TabIndex = 2
        Me.NEAG11_vaSp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG11_vaSp.Location = New System.Drawing.Point(16, 24)
        Me.NEAG11_vaSp.Name = "NEAG11_vaSp"
        Me.NEAG11_vaSp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG11_vaSp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.NEAG11_vaSp_Sheet1})
        Me.NEAG11_vaSp.Size = New System.Drawing.Size(961, 414)
        Me.NEAG11_vaSp.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.NEAG11_vaSp.TabIndex = 0
        Me.NEAG11_vaSp.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG11_vaSp.VerticalScrollBar.Name = ""
        Me.NEAG11_vaSp.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
        Me.NEAG11_vaSp.VerticalScrollBar.TabIndex = 3
        Me.NEAG11_vaSp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG11_vaSp.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'NEAG11_vaSp_Sheet1
        '
        Me.NEAG11_vaSp_Sheet1.Reset()
        Me.NEAG11_vaSp_Sheet1.SheetName = "Sheet1"
        Me.NEAG11_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.NEAG11_vaSp_Sheet1.ColumnCount = 7
        Me.NEAG11_vaSp_Sheet1.RowCount = 1
        Me.NEAG11_vaSp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.MaxDrop = 6
        ComboBoxCellType1.MaxLength = 150
        Me.NEAG11_vaSp_Sheet1.Cells.Get(0, 1).CellType = ComboBoxCellType1
        Me.NEAG11_vaSp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_vaSp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.MaxDrop = 6
        ComboBoxCellType2.MaxLength = 150
        Me.NEAG11_vaSp_Sheet1.Cells.Get(0, 3).CellType = ComboBoxCellType2
        Me.NEAG11_vaSp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_vaSp_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_vaSp_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_vaSp_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.NEAG11_vaSp_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG11_vaSp_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.NEAG11_vaSp_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG11_vaSp_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerDefault"
        Me.NEAG11_vaSp_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.NEAG11_vaSp_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG11_vaSp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.NEAG11_vaSp_Sheet1.ColumnHeader.Rows.Get(0).Height = 19.0!
        TextCellType1.MaxLength = 18
        Me.NEAG11_vaSp_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.NEAG11_vaSp_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_vaSp_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.CharacterSet = FarPoint.Win.ComboCharacterSet.AlphaNumeric
        ComboBoxCellType3.ListWidth = 0
        ComboBoxCellType3.MaxDrop = 6
        ComboBoxCellType3.MaxLength = 150
        Me.NEAG11_vaSp_Sheet1.Columns.Get(1).CellType = ComboBoxCellType3
        Me.NEAG11_vaSp_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_vaSp_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType2.MaxLength = 4
        Me.NEAG11_vaSp_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.NEAG11_vaSp_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_vaSp_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.CharacterSet = FarPoint.Win.ComboCharacterSet.AlphaNumeric
        ComboBoxCellType4.ListWidth = 0
        ComboBoxCellType4.MaxDrop = 6
        Me.NEAG11_vaSp_Sheet1.Columns.Get(3).CellType = ComboBoxCellType4
        Me.NEAG11_vaSp_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType3.MaxLength = 18
        Me.NEAG11_vaSp_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.NEAG11_vaSp_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_vaSp_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType4.MaxLength = 18
        Me.NEAG11_vaSp_Sheet1.Columns.Get(5).CellType = TextCellType4
        Me.NEAG11_vaSp_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_vaSp_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType5.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.AlphaNumeric
        TextCellType5.MaxLength = 5
        Me.NEAG11_vaSp_Sheet1.Columns.Get(6).CellType = TextCellType5
        Me.NEAG11_vaSp_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_vaSp_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.NEAG11_vaSp_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.NEAG11_vaSp_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.NEAG11_vaSp_Sheet1.RowHeader.Columns.Get(0).Width = 55.0!
        Me.NEAG11_vaSp_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG11_vaSp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.NEAG11_vaSp_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.NEAG11_vaSp_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.NEAG11_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'NEAG11_cmdDelLine
        '
        Me.NEAG11_cmdDelLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG11_cmdDelLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG11_cmdDelLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_cmdDelLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG11_cmdDelLine.Location = New System.Drawing.Point(552, 459)
        Me.NEAG11_cmdDelLine.Name = "NEAG11_cmdDelLine"
        Me.NEAG11_cmdDelLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG11_cmdDelLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG11_cmdDelLine.TabIndex = 2
        Me.NEAG11_cmdDelLine.Text = "行削除(&K)"
        Me.NEAG11_cmdDelLine.UseVisualStyleBackColor = False
        '
        'NEAG11_cmdAddLine
        '
        Me.NEAG11_cmdAddLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG11_cmdAddLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG11_cmdAddLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG11_cmdAddLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG11_cmdAddLine.Location = New System.Drawing.Point(312, 459)
        Me.NEAG11_cmdAddLine.Name = "NEAG11_cmdAddLine"
        Me.NEAG11_cmdAddLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG11_cmdAddLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG11_cmdAddLine.TabIndex = 1
        Me.NEAG11_cmdAddLine.Text = "行追加(&A)"
        Me.NEAG11_cmdAddLine.UseVisualStyleBackColor = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 671)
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
        'Timer11
        '
        Me.Timer11.Enabled = True
        Me.Timer11.Interval = 1
        '
        'NEAG11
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
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(6, 32)
        Me.Name = "NEAG11"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "地域密着型サービスコード異動連絡票(NEAG11)"
        Me.Frame2.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        CType(Me.NEAG11_vaSp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NEAG11_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NEAG11_vaSp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents NEAG11_vaSp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer11 As System.Windows.Forms.Timer
#End Region
End Class
