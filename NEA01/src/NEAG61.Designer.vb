<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NEAG61
#Region "Windows フォーム デザイナーで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'このフォームは、Windows フォーム デザイナーで必要です。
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
    Public WithEvents NEAG61_KTitle As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG61_cmdExec As System.Windows.Forms.Button
    Public WithEvents NEAG61_cmdEnd As System.Windows.Forms.Button
    Public WithEvents NEAG61_cmdReset As System.Windows.Forms.Button
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG61_Title As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG61_cmdDelLine As System.Windows.Forms.Button
    Public WithEvents NEAG61_cmdAddLine As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG61))
        Dim FpCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FpCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim FpCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FpCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim FpCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FpCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim FpCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim FpCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim FpCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim FpCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FpCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim FpCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FpCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim FpCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FpCellType15 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim FpCellType16 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim FpCellType17 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim FpCellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NEAG61_KTitle = New System.Windows.Forms.Label()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.NEAG61_cmdExec = New System.Windows.Forms.Button()
        Me.NEAG61_cmdEnd = New System.Windows.Forms.Button()
        Me.NEAG61_cmdReset = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.NEAG61_Title = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG61_vaSp = New FarPoint.Win.Spread.FpSpread()
        Me.NEAG61_vaSp_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.NEAG61_cmdDelLine = New System.Windows.Forms.Button()
        Me.NEAG61_cmdAddLine = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer61 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame2.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.NEAG61_vaSp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NEAG61_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.NEAG61_KTitle)
        Me.Frame2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(2, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(994, 50)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        '
        'NEAG61_KTitle
        '
        Me.NEAG61_KTitle.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG61_KTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG61_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG61_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG61_KTitle.Location = New System.Drawing.Point(8, 19)
        Me.NEAG61_KTitle.Name = "NEAG61_KTitle"
        Me.NEAG61_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG61_KTitle.Size = New System.Drawing.Size(977, 21)
        Me.NEAG61_KTitle.TabIndex = 11
        Me.NEAG61_KTitle.Text = "保険者エントリー機能"
        Me.NEAG61_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.NEAG61_cmdExec)
        Me.Frame7.Controls.Add(Me.NEAG61_cmdEnd)
        Me.Frame7.Controls.Add(Me.NEAG61_cmdReset)
        Me.Frame7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(2, 604)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(994, 62)
        Me.Frame7.TabIndex = 7
        Me.Frame7.TabStop = False
        '
        'NEAG61_cmdExec
        '
        Me.NEAG61_cmdExec.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG61_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG61_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG61_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG61_cmdExec.Location = New System.Drawing.Point(552, 21)
        Me.NEAG61_cmdExec.Name = "NEAG61_cmdExec"
        Me.NEAG61_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG61_cmdExec.Size = New System.Drawing.Size(101, 29)
        Me.NEAG61_cmdExec.TabIndex = 25
        Me.NEAG61_cmdExec.Text = "実行(&G)"
        Me.NEAG61_cmdExec.UseVisualStyleBackColor = False
        '
        'NEAG61_cmdEnd
        '
        Me.NEAG61_cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG61_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG61_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG61_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG61_cmdEnd.Location = New System.Drawing.Point(876, 21)
        Me.NEAG61_cmdEnd.Name = "NEAG61_cmdEnd"
        Me.NEAG61_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG61_cmdEnd.Size = New System.Drawing.Size(101, 29)
        Me.NEAG61_cmdEnd.TabIndex = 27
        Me.NEAG61_cmdEnd.Text = "終了(&X)"
        Me.NEAG61_cmdEnd.UseVisualStyleBackColor = False
        '
        'NEAG61_cmdReset
        '
        Me.NEAG61_cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG61_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG61_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG61_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG61_cmdReset.Location = New System.Drawing.Point(715, 21)
        Me.NEAG61_cmdReset.Name = "NEAG61_cmdReset"
        Me.NEAG61_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG61_cmdReset.Size = New System.Drawing.Size(101, 29)
        Me.NEAG61_cmdReset.TabIndex = 26
        Me.NEAG61_cmdReset.Text = "クリア(&C)"
        Me.NEAG61_cmdReset.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG61_Title)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(2, 49)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(994, 47)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        '
        'NEAG61_Title
        '
        Me.NEAG61_Title.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG61_Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG61_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG61_Title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG61_Title.Location = New System.Drawing.Point(8, 16)
        Me.NEAG61_Title.Name = "NEAG61_Title"
        Me.NEAG61_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG61_Title.Size = New System.Drawing.Size(978, 23)
        Me.NEAG61_Title.TabIndex = 8
        Me.NEAG61_Title.Text = "原案作成委託料異動連絡票（基本）情報"
        Me.NEAG61_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG61_vaSp)
        Me.Frame4.Controls.Add(Me.NEAG61_cmdDelLine)
        Me.Frame4.Controls.Add(Me.NEAG61_cmdAddLine)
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
        'NEAG61_vaSp
        '
        Me.NEAG61_vaSp.AccessibleDescription = "NEAG61_vaSp, Sheet1, Row 0, Column 0"
        Me.NEAG61_vaSp.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG61_vaSp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NEAG61_vaSp.FocusRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Me.NEAG61_vaSp.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG61_vaSp.HorizontalScrollBar.Name = ""
        Me.NEAG61_vaSp.HorizontalScrollBar.Renderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Me.NEAG61_vaSp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG61_vaSp.Location = New System.Drawing.Point(16, 24)
        Me.NEAG61_vaSp.Name = "NEAG61_vaSp"
        Me.NEAG61_vaSp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG61_vaSp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.NEAG61_vaSp_Sheet1})
        Me.NEAG61_vaSp.Size = New System.Drawing.Size(961, 414)
        Me.NEAG61_vaSp.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.NEAG61_vaSp.TabIndex = 0
        Me.NEAG61_vaSp.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG61_vaSp.VerticalScrollBar.Name = ""
        Me.NEAG61_vaSp.VerticalScrollBar.Renderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Me.NEAG61_vaSp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG61_vaSp.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'NEAG61_vaSp_Sheet1
        '
        Me.NEAG61_vaSp_Sheet1.Reset()
        Me.NEAG61_vaSp_Sheet1.SheetName = "Sheet1"
        Me.NEAG61_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.NEAG61_vaSp_Sheet1.ColumnCount = 9
        Me.NEAG61_vaSp_Sheet1.RowCount = 1
        Me.NEAG61_vaSp_Sheet1.ActiveColumnIndex = 0
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 0).CellType = FpCellType1
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 0).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopRight
        FpCellType2.AllowEditorVerticalAlign = True
        FpCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 1).CellType = FpCellType2
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 2).CellType = FpCellType3
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpCellType4.AllowEditorVerticalAlign = True
        FpCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 3).CellType = FpCellType4
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 4).CellType = FpCellType5
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpCellType6.AllowEditorVerticalAlign = True
        FpCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 5).CellType = FpCellType6
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpCellType7.AllowEditorVerticalAlign = True
        FpCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 6).CellType = FpCellType7
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpCellType8.AllowEditorVerticalAlign = True
        FpCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 7).CellType = FpCellType8
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpCellType9.AllowEditorVerticalAlign = True
        FpCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 8).CellType = FpCellType9
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG61_vaSp_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.NEAG61_vaSp_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.ColumnFooterSheetCornerStyle.Parent = "RowHeaderDefault"
        Me.NEAG61_vaSp_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.NEAG61_vaSp_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.NEAG61_vaSp_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        FpCellType10.MaxLength = 18
        Me.NEAG61_vaSp_Sheet1.Columns.Get(0).CellType = FpCellType10
        Me.NEAG61_vaSp_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpCellType11.AllowEditorVerticalAlign = True
        FpCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Columns.Get(1).CellType = FpCellType11
        Me.NEAG61_vaSp_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG61_vaSp_Sheet1.Columns.Get(2).CellType = FpCellType12
        Me.NEAG61_vaSp_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpCellType13.AllowEditorVerticalAlign = True
        FpCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Columns.Get(3).CellType = FpCellType13
        Me.NEAG61_vaSp_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG61_vaSp_Sheet1.Columns.Get(4).CellType = FpCellType14
        Me.NEAG61_vaSp_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpCellType15.AllowEditorVerticalAlign = True
        FpCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Columns.Get(5).CellType = FpCellType15
        Me.NEAG61_vaSp_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpCellType16.AllowEditorVerticalAlign = True
        FpCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Columns.Get(6).CellType = FpCellType16
        Me.NEAG61_vaSp_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.NEAG61_vaSp_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG61_vaSp_Sheet1.Columns.Get(6).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopLeft
        FpCellType17.AllowEditorVerticalAlign = True
        FpCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Columns.Get(7).CellType = FpCellType17
        Me.NEAG61_vaSp_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        FpCellType18.AllowEditorVerticalAlign = True
        FpCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.NEAG61_vaSp_Sheet1.Columns.Get(8).CellType = FpCellType18
        Me.NEAG61_vaSp_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.NEAG61_vaSp_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.NEAG61_vaSp_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.NEAG61_vaSp_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.NEAG61_vaSp_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.NEAG61_vaSp_Sheet1.RowHeader.Columns.Get(0).Width = 53.0!
        Me.NEAG61_vaSp_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.NEAG61_vaSp_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.NEAG61_vaSp_Sheet1.SheetCornerStyle.Parent = "RowHeaderDefault"
        Me.NEAG61_vaSp_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'NEAG61_cmdDelLine
        '
        Me.NEAG61_cmdDelLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG61_cmdDelLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG61_cmdDelLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG61_cmdDelLine.Location = New System.Drawing.Point(552, 456)
        Me.NEAG61_cmdDelLine.Name = "NEAG61_cmdDelLine"
        Me.NEAG61_cmdDelLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG61_cmdDelLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG61_cmdDelLine.TabIndex = 24
        Me.NEAG61_cmdDelLine.Text = "行削除(&K)"
        Me.NEAG61_cmdDelLine.UseVisualStyleBackColor = False
        '
        'NEAG61_cmdAddLine
        '
        Me.NEAG61_cmdAddLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG61_cmdAddLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG61_cmdAddLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG61_cmdAddLine.Location = New System.Drawing.Point(328, 456)
        Me.NEAG61_cmdAddLine.Name = "NEAG61_cmdAddLine"
        Me.NEAG61_cmdAddLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG61_cmdAddLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG61_cmdAddLine.TabIndex = 23
        Me.NEAG61_cmdAddLine.Text = "行追加(&A)"
        Me.NEAG61_cmdAddLine.UseVisualStyleBackColor = False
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
        'Timer61
        '
        Me.Timer61.Enabled = True
        Me.Timer61.Interval = 1
        '
        'NEAG61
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
        Me.Name = "NEAG61"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "原案作成委託料異動連絡票（基本）情報（NEAG61）"
        Me.Frame2.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        CType(Me.NEAG61_vaSp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NEAG61_vaSp_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NEAG61_vaSp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents NEAG61_vaSp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer61 As System.Windows.Forms.Timer
#End Region
End Class
