<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NEAG66
	Inherits System.Windows.Forms.Form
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
	Public WithEvents NEAG66_KTitle As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG66_cmdExec As System.Windows.Forms.Button
	Public WithEvents NEAG66_cmdEnd As System.Windows.Forms.Button
	Public WithEvents NEAG66_cmdReset As System.Windows.Forms.Button
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG66_Title As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG66_cmdDelLine As System.Windows.Forms.Button
	Public WithEvents NEAG66_cmdAddLine As System.Windows.Forms.Button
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
        Dim IFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Dim DefaultScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim DefaultScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG66))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NEAG66_KTitle = New System.Windows.Forms.Label()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.NEAG66_cmdExec = New System.Windows.Forms.Button()
        Me.NEAG66_cmdEnd = New System.Windows.Forms.Button()
        Me.NEAG66_cmdReset = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.NEAG66_Title = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG66_vaSp = New FarPoint.Win.Spread.FpSpread()
        Me.NEAG66_vaSp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.NEAG66_cmdDelLine = New System.Windows.Forms.Button()
        Me.NEAG66_cmdAddLine = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer66 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame2.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.NEAG66_vaSp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NEAG66_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.NEAG66_KTitle)
        Me.Frame2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(2, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(994, 50)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        '
        'NEAG66_KTitle
        '
        Me.NEAG66_KTitle.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG66_KTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG66_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG66_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG66_KTitle.Location = New System.Drawing.Point(8, 19)
        Me.NEAG66_KTitle.Name = "NEAG66_KTitle"
        Me.NEAG66_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG66_KTitle.Size = New System.Drawing.Size(977, 21)
        Me.NEAG66_KTitle.TabIndex = 11
        Me.NEAG66_KTitle.Text = "保険者エントリー機能"
        Me.NEAG66_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.NEAG66_cmdExec)
        Me.Frame7.Controls.Add(Me.NEAG66_cmdEnd)
        Me.Frame7.Controls.Add(Me.NEAG66_cmdReset)
        Me.Frame7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(2, 604)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(994, 62)
        Me.Frame7.TabIndex = 7
        Me.Frame7.TabStop = False
        '
        'NEAG66_cmdExec
        '
        Me.NEAG66_cmdExec.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG66_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG66_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG66_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG66_cmdExec.Location = New System.Drawing.Point(552, 21)
        Me.NEAG66_cmdExec.Name = "NEAG66_cmdExec"
        Me.NEAG66_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG66_cmdExec.Size = New System.Drawing.Size(101, 29)
        Me.NEAG66_cmdExec.TabIndex = 25
        Me.NEAG66_cmdExec.Text = "実行(&G)"
        Me.NEAG66_cmdExec.UseVisualStyleBackColor = False
        '
        'NEAG66_cmdEnd
        '
        Me.NEAG66_cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG66_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG66_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG66_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG66_cmdEnd.Location = New System.Drawing.Point(876, 21)
        Me.NEAG66_cmdEnd.Name = "NEAG66_cmdEnd"
        Me.NEAG66_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG66_cmdEnd.Size = New System.Drawing.Size(101, 29)
        Me.NEAG66_cmdEnd.TabIndex = 27
        Me.NEAG66_cmdEnd.Text = "終了(&X)"
        Me.NEAG66_cmdEnd.UseVisualStyleBackColor = False
        '
        'NEAG66_cmdReset
        '
        Me.NEAG66_cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG66_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG66_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG66_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG66_cmdReset.Location = New System.Drawing.Point(715, 21)
        Me.NEAG66_cmdReset.Name = "NEAG66_cmdReset"
        Me.NEAG66_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG66_cmdReset.Size = New System.Drawing.Size(101, 29)
        Me.NEAG66_cmdReset.TabIndex = 26
        Me.NEAG66_cmdReset.Text = "クリア(&C)"
        Me.NEAG66_cmdReset.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG66_Title)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(2, 49)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(994, 47)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        '
        'NEAG66_Title
        '
        Me.NEAG66_Title.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG66_Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG66_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG66_Title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG66_Title.Location = New System.Drawing.Point(8, 16)
        Me.NEAG66_Title.Name = "NEAG66_Title"
        Me.NEAG66_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG66_Title.Size = New System.Drawing.Size(978, 23)
        Me.NEAG66_Title.TabIndex = 8
        Me.NEAG66_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG66_vaSp)
        Me.Frame4.Controls.Add(Me.NEAG66_cmdDelLine)
        Me.Frame4.Controls.Add(Me.NEAG66_cmdAddLine)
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
        'NEAG66_vaSp
        '
        Me.NEAG66_vaSp.AccessibleDescription = "NEAG66_vaSp, Sheet1, Row 0, Column 1"
        Me.NEAG66_vaSp.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG66_vaSp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NEAG66_vaSp.FocusRenderer = IFocusIndicatorRenderer1
        Me.NEAG66_vaSp.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG66_vaSp.HorizontalScrollBar.Name = ""
        Me.NEAG66_vaSp.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
        Me.NEAG66_vaSp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG66_vaSp.Location = New System.Drawing.Point(18, 23)
        Me.NEAG66_vaSp.Name = "NEAG66_vaSp"
        Me.NEAG66_vaSp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG66_vaSp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.NEAG66_vaSp_Sheet1})
        Me.NEAG66_vaSp.Size = New System.Drawing.Size(963, 414)
        Me.NEAG66_vaSp.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.NEAG66_vaSp.TabIndex = 0
        Me.NEAG66_vaSp.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG66_vaSp.VerticalScrollBar.Name = ""
        Me.NEAG66_vaSp.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
        Me.NEAG66_vaSp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG66_vaSp.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'NEAG66_vaSp_Sheet1
        '
        Me.NEAG66_vaSp_Sheet1.Reset()
        Me.NEAG66_vaSp_Sheet1.SheetName = "Sheet1"
        Me.NEAG66_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.NEAG66_vaSp_Sheet1.ColumnCount = 10
        Me.NEAG66_vaSp_Sheet1.RowCount = 1
        Me.NEAG66_vaSp_Sheet1.ActiveColumnIndex = 0
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 0).CellType = TextCellType1
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 0).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopRight
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 1).CellType = TextCellType2
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 2).CellType = ComboBoxCellType1
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 3).CellType = TextCellType3
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType2.AllowEditorVerticalAlign = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 4).CellType = ComboBoxCellType2
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 5).CellType = TextCellType4
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 6).CellType = TextCellType5
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 7).CellType = TextCellType6
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 8).CellType = TextCellType7
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 9).CellType = TextCellType8
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.NEAG66_vaSp_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.NEAG66_vaSp_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.ColumnFooterSheetCornerStyle.Parent = "RowHeaderDefault"
        Me.NEAG66_vaSp_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.NEAG66_vaSp_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.NEAG66_vaSp_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        TextCellType9.MaxLength = 18
        Me.NEAG66_vaSp_Sheet1.Columns.Get(0).CellType = TextCellType9
        Me.NEAG66_vaSp_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG66_vaSp_Sheet1.Columns.Get(1).CellType = TextCellType10
        Me.NEAG66_vaSp_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType3.AllowEditorVerticalAlign = True
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        Me.NEAG66_vaSp_Sheet1.Columns.Get(2).CellType = ComboBoxCellType3
        Me.NEAG66_vaSp_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG66_vaSp_Sheet1.Columns.Get(3).CellType = TextCellType11
        Me.NEAG66_vaSp_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType4.AllowEditorVerticalAlign = True
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Left
        Me.NEAG66_vaSp_Sheet1.Columns.Get(4).CellType = ComboBoxCellType4
        Me.NEAG66_vaSp_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType12.MaxLength = 14
        Me.NEAG66_vaSp_Sheet1.Columns.Get(5).CellType = TextCellType12
        Me.NEAG66_vaSp_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG66_vaSp_Sheet1.Columns.Get(6).CellType = TextCellType13
        Me.NEAG66_vaSp_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG66_vaSp_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG66_vaSp_Sheet1.Columns.Get(6).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopLeft
        Me.NEAG66_vaSp_Sheet1.Columns.Get(7).CellType = TextCellType14
        Me.NEAG66_vaSp_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG66_vaSp_Sheet1.Columns.Get(8).CellType = TextCellType15
        Me.NEAG66_vaSp_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.NEAG66_vaSp_Sheet1.Columns.Get(9).CellType = TextCellType16
        Me.NEAG66_vaSp_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.NEAG66_vaSp_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.NEAG66_vaSp_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.NEAG66_vaSp_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.NEAG66_vaSp_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.NEAG66_vaSp_Sheet1.RowHeader.Columns.Get(0).Width = 53.0!
        Me.NEAG66_vaSp_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.NEAG66_vaSp_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG66_vaSp_Sheet1.SheetCornerStyle.Parent = "RowHeaderDefault"
        Me.NEAG66_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'NEAG66_cmdDelLine
        '
        Me.NEAG66_cmdDelLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG66_cmdDelLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG66_cmdDelLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG66_cmdDelLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG66_cmdDelLine.Location = New System.Drawing.Point(552, 456)
        Me.NEAG66_cmdDelLine.Name = "NEAG66_cmdDelLine"
        Me.NEAG66_cmdDelLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG66_cmdDelLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG66_cmdDelLine.TabIndex = 24
        Me.NEAG66_cmdDelLine.Text = "行削除(&K)"
        Me.NEAG66_cmdDelLine.UseVisualStyleBackColor = False
        '
        'NEAG66_cmdAddLine
        '
        Me.NEAG66_cmdAddLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG66_cmdAddLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG66_cmdAddLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG66_cmdAddLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG66_cmdAddLine.Location = New System.Drawing.Point(328, 456)
        Me.NEAG66_cmdAddLine.Name = "NEAG66_cmdAddLine"
        Me.NEAG66_cmdAddLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG66_cmdAddLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG66_cmdAddLine.TabIndex = 23
        Me.NEAG66_cmdAddLine.Text = "行追加(&A)"
        Me.NEAG66_cmdAddLine.UseVisualStyleBackColor = False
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
        Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(788, 26)
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_StatusBar1_Panel2
        '
        Me._StatusBar1_Panel2.AutoSize = False
        Me._StatusBar1_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
        Me._StatusBar1_Panel2.Size = New System.Drawing.Size(99, 26)
        '
        '_StatusBar1_Panel3
        '
        Me._StatusBar1_Panel3.AutoSize = False
        Me._StatusBar1_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel3.Name = "_StatusBar1_Panel3"
        Me._StatusBar1_Panel3.Size = New System.Drawing.Size(99, 26)
        '
        'Timer66
        '
        Me.Timer66.Enabled = True
        Me.Timer66.Interval = 1
        '
        'NEAG66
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
        Me.Name = "NEAG66"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Frame2.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        CType(Me.NEAG66_vaSp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NEAG66_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NEAG66_vaSp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents NEAG66_vaSp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer66 As System.Windows.Forms.Timer
#End Region
End Class
