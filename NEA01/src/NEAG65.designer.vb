<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NEAG65
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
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
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents NEAG65_KTitle As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG65_cmdExec As System.Windows.Forms.Button
    Public WithEvents NEAG65_cmdEnd As System.Windows.Forms.Button
    Public WithEvents NEAG65_cmdReset As System.Windows.Forms.Button
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG65_Title As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG65_cmdDelLine As System.Windows.Forms.Button
    Public WithEvents NEAG65_cmdAddLine As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	'NOTE: 以下のプロシージャは Windows フォーム デザイナで必要です
	'修正するには Windows フォーム デザイナを使用します。
	'コード エディタを使って修正しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Dim DefaultScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim DefaultScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG65))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NEAG65_KTitle = New System.Windows.Forms.Label()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.NEAG65_cmdExec = New System.Windows.Forms.Button()
        Me.NEAG65_cmdEnd = New System.Windows.Forms.Button()
        Me.NEAG65_cmdReset = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.NEAG65_Title = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG65_vaSp = New FarPoint.Win.Spread.FpSpread()
        Me.NEAG65_vaSp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.NEAG65_cmdDelLine = New System.Windows.Forms.Button()
        Me.NEAG65_cmdAddLine = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer65 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame2.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.NEAG65_vaSp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NEAG65_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.NEAG65_KTitle)
        Me.Frame2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(2, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(994, 50)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        '
        'NEAG65_KTitle
        '
        Me.NEAG65_KTitle.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG65_KTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG65_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG65_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG65_KTitle.Location = New System.Drawing.Point(8, 19)
        Me.NEAG65_KTitle.Name = "NEAG65_KTitle"
        Me.NEAG65_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG65_KTitle.Size = New System.Drawing.Size(977, 21)
        Me.NEAG65_KTitle.TabIndex = 11
        Me.NEAG65_KTitle.Text = "保険者エントリー機能"
        Me.NEAG65_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.NEAG65_cmdExec)
        Me.Frame7.Controls.Add(Me.NEAG65_cmdEnd)
        Me.Frame7.Controls.Add(Me.NEAG65_cmdReset)
        Me.Frame7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(2, 604)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(994, 62)
        Me.Frame7.TabIndex = 7
        Me.Frame7.TabStop = False
        '
        'NEAG65_cmdExec
        '
        Me.NEAG65_cmdExec.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG65_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG65_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG65_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG65_cmdExec.Location = New System.Drawing.Point(552, 21)
        Me.NEAG65_cmdExec.Name = "NEAG65_cmdExec"
        Me.NEAG65_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG65_cmdExec.Size = New System.Drawing.Size(101, 29)
        Me.NEAG65_cmdExec.TabIndex = 25
        Me.NEAG65_cmdExec.Text = "実行(&G)"
        Me.NEAG65_cmdExec.UseVisualStyleBackColor = False
        '
        'NEAG65_cmdEnd
        '
        Me.NEAG65_cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG65_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG65_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG65_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG65_cmdEnd.Location = New System.Drawing.Point(876, 21)
        Me.NEAG65_cmdEnd.Name = "NEAG65_cmdEnd"
        Me.NEAG65_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG65_cmdEnd.Size = New System.Drawing.Size(101, 29)
        Me.NEAG65_cmdEnd.TabIndex = 27
        Me.NEAG65_cmdEnd.Text = "終了(&X)"
        Me.NEAG65_cmdEnd.UseVisualStyleBackColor = False
        '
        'NEAG65_cmdReset
        '
        Me.NEAG65_cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG65_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG65_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG65_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG65_cmdReset.Location = New System.Drawing.Point(715, 21)
        Me.NEAG65_cmdReset.Name = "NEAG65_cmdReset"
        Me.NEAG65_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG65_cmdReset.Size = New System.Drawing.Size(101, 29)
        Me.NEAG65_cmdReset.TabIndex = 26
        Me.NEAG65_cmdReset.Text = "クリア(&C)"
        Me.NEAG65_cmdReset.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG65_Title)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(2, 49)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(994, 47)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        '
        'NEAG65_Title
        '
        Me.NEAG65_Title.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG65_Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG65_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG65_Title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG65_Title.Location = New System.Drawing.Point(8, 16)
        Me.NEAG65_Title.Name = "NEAG65_Title"
        Me.NEAG65_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG65_Title.Size = New System.Drawing.Size(978, 23)
        Me.NEAG65_Title.TabIndex = 8
        Me.NEAG65_Title.Text = "原案作成委託料訂正連絡票（基本）情報"
        Me.NEAG65_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG65_vaSp)
        Me.Frame4.Controls.Add(Me.NEAG65_cmdDelLine)
        Me.Frame4.Controls.Add(Me.NEAG65_cmdAddLine)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Frame4.Location = New System.Drawing.Point(2, 96)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(994, 504)
        Me.Frame4.TabIndex = 6
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "明細情報"
        '
        'NEAG65_vaSp
        '
        Me.NEAG65_vaSp.AccessibleDescription = "NEAG65_vaSp, Sheet1, Row 0, Column 0"
        Me.NEAG65_vaSp.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG65_vaSp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NEAG65_vaSp.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.NEAG65_vaSp.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG65_vaSp.HorizontalScrollBar.Name = ""
        Me.NEAG65_vaSp.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
        Me.NEAG65_vaSp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG65_vaSp.Location = New System.Drawing.Point(18, 23)
        Me.NEAG65_vaSp.Name = "NEAG65_vaSp"
        Me.NEAG65_vaSp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG65_vaSp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.NEAG65_vaSp_Sheet1})
        Me.NEAG65_vaSp.Size = New System.Drawing.Size(963, 414)
        Me.NEAG65_vaSp.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.NEAG65_vaSp.TabIndex = 0
        Me.NEAG65_vaSp.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG65_vaSp.VerticalScrollBar.Name = ""
        Me.NEAG65_vaSp.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
        Me.NEAG65_vaSp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG65_vaSp.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'NEAG65_vaSp_Sheet1
        '
        Me.NEAG65_vaSp_Sheet1.Reset()
        Me.NEAG65_vaSp_Sheet1.SheetName = "Sheet1"
        Me.NEAG65_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.NEAG65_vaSp_Sheet1.ColumnCount = 10
        Me.NEAG65_vaSp_Sheet1.RowCount = 1
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 0).CellType = TextCellType6
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 0).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopRight
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 1).CellType = TextCellType7
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 2).CellType = ComboBoxCellType1
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 3).CellType = TextCellType8
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType2.AllowEditorVerticalAlign = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 4).CellType = ComboBoxCellType2
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 5).CellType = TextCellType9
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType3.AllowEditorVerticalAlign = True
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 6).CellType = ComboBoxCellType3
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType4.AllowEditorVerticalAlign = True
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 7).CellType = ComboBoxCellType4
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType5.AllowEditorVerticalAlign = True
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 8).CellType = ComboBoxCellType5
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType6.AllowEditorVerticalAlign = True
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 9).CellType = ComboBoxCellType6
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG65_vaSp_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.NEAG65_vaSp_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.ColumnFooterSheetCornerStyle.Parent = "RowHeaderDefault"
        Me.NEAG65_vaSp_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.NEAG65_vaSp_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.NEAG65_vaSp_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        TextCellType10.MaxLength = 18
        Me.NEAG65_vaSp_Sheet1.Columns.Get(0).CellType = TextCellType10
        Me.NEAG65_vaSp_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG65_vaSp_Sheet1.Columns.Get(1).CellType = TextCellType11
        Me.NEAG65_vaSp_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType7.AllowEditorVerticalAlign = True
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Columns.Get(2).CellType = ComboBoxCellType7
        Me.NEAG65_vaSp_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG65_vaSp_Sheet1.Columns.Get(3).CellType = TextCellType12
        Me.NEAG65_vaSp_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType8.AllowEditorVerticalAlign = True
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Columns.Get(4).CellType = ComboBoxCellType8
        Me.NEAG65_vaSp_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType13.MaxLength = 14
        Me.NEAG65_vaSp_Sheet1.Columns.Get(5).CellType = TextCellType13
        Me.NEAG65_vaSp_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType9.AllowEditorVerticalAlign = True
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Columns.Get(6).CellType = ComboBoxCellType9
        Me.NEAG65_vaSp_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG65_vaSp_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG65_vaSp_Sheet1.Columns.Get(6).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopLeft
        ComboBoxCellType10.AllowEditorVerticalAlign = True
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Columns.Get(7).CellType = ComboBoxCellType10
        Me.NEAG65_vaSp_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType11.AllowEditorVerticalAlign = True
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Columns.Get(8).CellType = ComboBoxCellType11
        Me.NEAG65_vaSp_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType12.AllowEditorVerticalAlign = True
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG65_vaSp_Sheet1.Columns.Get(9).CellType = ComboBoxCellType12
        Me.NEAG65_vaSp_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG65_vaSp_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.NEAG65_vaSp_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.NEAG65_vaSp_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.NEAG65_vaSp_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.NEAG65_vaSp_Sheet1.RowHeader.Columns.Get(0).Width = 53.0!
        Me.NEAG65_vaSp_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.NEAG65_vaSp_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG65_vaSp_Sheet1.SheetCornerStyle.Parent = "RowHeaderDefault"
        Me.NEAG65_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'NEAG65_cmdDelLine
        '
        Me.NEAG65_cmdDelLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG65_cmdDelLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG65_cmdDelLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG65_cmdDelLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG65_cmdDelLine.Location = New System.Drawing.Point(552, 456)
        Me.NEAG65_cmdDelLine.Name = "NEAG65_cmdDelLine"
        Me.NEAG65_cmdDelLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG65_cmdDelLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG65_cmdDelLine.TabIndex = 24
        Me.NEAG65_cmdDelLine.Text = "行削除(&K)"
        Me.NEAG65_cmdDelLine.UseVisualStyleBackColor = False
        '
        'NEAG65_cmdAddLine
        '
        Me.NEAG65_cmdAddLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG65_cmdAddLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG65_cmdAddLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG65_cmdAddLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG65_cmdAddLine.Location = New System.Drawing.Point(328, 456)
        Me.NEAG65_cmdAddLine.Name = "NEAG65_cmdAddLine"
        Me.NEAG65_cmdAddLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG65_cmdAddLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG65_cmdAddLine.TabIndex = 23
        Me.NEAG65_cmdAddLine.Text = "行追加(&A)"
        Me.NEAG65_cmdAddLine.UseVisualStyleBackColor = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 669)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(999, 26)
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
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(788, 26)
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
        Me._StatusBar1_Panel2.Size = New System.Drawing.Size(99, 26)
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
        Me._StatusBar1_Panel3.Size = New System.Drawing.Size(99, 26)
        '
        'Timer65
        '
        Me.Timer65.Enabled = True
        Me.Timer65.Interval = 1
        '
        'NEAG65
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
        Me.Name = "NEAG65"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "原案作成委託料訂正連絡票（基本）情報（NEAG65）"
        Me.Frame2.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        CType(Me.NEAG65_vaSp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NEAG65_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NEAG65_vaSp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents NEAG65_vaSp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer65 As System.Windows.Forms.Timer
#End Region
End Class
