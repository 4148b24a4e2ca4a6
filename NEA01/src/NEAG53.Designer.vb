Partial Friend Class NEAG53
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Dim DefaultScrollBarRenderer5 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim DefaultScrollBarRenderer6 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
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
        Dim ComboBoxCellType18 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType19 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType20 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType21 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType22 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG53))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.NEAG53_KTitle = New System.Windows.Forms.Label()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.NEAG53_cmdExec = New System.Windows.Forms.Button()
        Me.NEAG53_cmdEnd = New System.Windows.Forms.Button()
        Me.NEAG53_cmdReset = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.NEAG53_Title = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG53_vaSp = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.NEAG53_cmdDelLine = New System.Windows.Forms.Button()
        Me.NEAG53_cmdAddLine = New System.Windows.Forms.Button()
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer53 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame2.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.NEAG53_vaSp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.NEAG53_KTitle)
        Me.Frame2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(2, 0)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(993, 45)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        '
        'NEAG53_KTitle
        '
        Me.NEAG53_KTitle.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG53_KTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG53_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG53_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG53_KTitle.Location = New System.Drawing.Point(168, 16)
        Me.NEAG53_KTitle.Name = "NEAG53_KTitle"
        Me.NEAG53_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG53_KTitle.Size = New System.Drawing.Size(673, 25)
        Me.NEAG53_KTitle.TabIndex = 11
        Me.NEAG53_KTitle.Text = "保険者エントリー機能"
        Me.NEAG53_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.NEAG53_cmdExec)
        Me.Frame7.Controls.Add(Me.NEAG53_cmdEnd)
        Me.Frame7.Controls.Add(Me.NEAG53_cmdReset)
        Me.Frame7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(2, 612)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(993, 57)
        Me.Frame7.TabIndex = 7
        Me.Frame7.TabStop = False
        '
        'NEAG53_cmdExec
        '
        Me.NEAG53_cmdExec.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG53_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG53_cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG53_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG53_cmdExec.Location = New System.Drawing.Point(552, 18)
        Me.NEAG53_cmdExec.Name = "NEAG53_cmdExec"
        Me.NEAG53_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG53_cmdExec.Size = New System.Drawing.Size(101, 29)
        Me.NEAG53_cmdExec.TabIndex = 26
        Me.NEAG53_cmdExec.Text = "実行(&G)"
        Me.NEAG53_cmdExec.UseVisualStyleBackColor = False
        '
        'NEAG53_cmdEnd
        '
        Me.NEAG53_cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG53_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG53_cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG53_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG53_cmdEnd.Location = New System.Drawing.Point(876, 18)
        Me.NEAG53_cmdEnd.Name = "NEAG53_cmdEnd"
        Me.NEAG53_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG53_cmdEnd.Size = New System.Drawing.Size(101, 29)
        Me.NEAG53_cmdEnd.TabIndex = 28
        Me.NEAG53_cmdEnd.Text = "終了(&X)"
        Me.NEAG53_cmdEnd.UseVisualStyleBackColor = False
        '
        'NEAG53_cmdReset
        '
        Me.NEAG53_cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG53_cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG53_cmdReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG53_cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG53_cmdReset.Location = New System.Drawing.Point(715, 18)
        Me.NEAG53_cmdReset.Name = "NEAG53_cmdReset"
        Me.NEAG53_cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG53_cmdReset.Size = New System.Drawing.Size(101, 29)
        Me.NEAG53_cmdReset.TabIndex = 27
        Me.NEAG53_cmdReset.Text = "クリア(&C)"
        Me.NEAG53_cmdReset.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG53_Title)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(2, 48)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(993, 50)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        '
        'NEAG53_Title
        '
        Me.NEAG53_Title.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG53_Title.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG53_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG53_Title.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG53_Title.Location = New System.Drawing.Point(6, 16)
        Me.NEAG53_Title.Name = "NEAG53_Title"
        Me.NEAG53_Title.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG53_Title.Size = New System.Drawing.Size(971, 21)
        Me.NEAG53_Title.TabIndex = 8
        Me.NEAG53_Title.Text = "介護予防・日常生活支援総合事業サービスコード訂正連絡票情報"
        Me.NEAG53_Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG53_vaSp)
        Me.Frame4.Controls.Add(Me.NEAG53_cmdDelLine)
        Me.Frame4.Controls.Add(Me.NEAG53_cmdAddLine)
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
        'NEAG53_vaSp
        '
        Me.NEAG53_vaSp.AccessibleDescription = "NEAG53_vaSp, Sheet1, Row 0, Column 22"
        Me.NEAG53_vaSp.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG53_vaSp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NEAG53_vaSp.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.NEAG53_vaSp.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG53_vaSp.HorizontalScrollBar.Name = ""
        Me.NEAG53_vaSp.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer5
        Me.NEAG53_vaSp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG53_vaSp.Location = New System.Drawing.Point(16, 24)
        Me.NEAG53_vaSp.Name = "NEAG53_vaSp"
        Me.NEAG53_vaSp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG53_vaSp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        Me.NEAG53_vaSp.Size = New System.Drawing.Size(961, 414)
        Me.NEAG53_vaSp.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.NEAG53_vaSp.TabIndex = 0
        Me.NEAG53_vaSp.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.NEAG53_vaSp.VerticalScrollBar.Name = ""
        Me.NEAG53_vaSp.VerticalScrollBar.Renderer = DefaultScrollBarRenderer6
        Me.NEAG53_vaSp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.NEAG53_vaSp.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "Sheet1"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView1.ColumnCount = 28
        Me.SheetView1.RowCount = 1
        Me.SheetView1.ActiveColumnIndex = 22
        Me.SheetView1.Cells.Get(0, 0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 0).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopRight
        Me.SheetView1.Cells.Get(0, 1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 1).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopRight
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 2).CellType = ComboBoxCellType1
        Me.SheetView1.Cells.Get(0, 2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 3).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType2.AllowEditorVerticalAlign = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 4).CellType = ComboBoxCellType2
        Me.SheetView1.Cells.Get(0, 4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 7).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 8).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 9).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        ComboBoxCellType3.AllowEditorVerticalAlign = True
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 10).CellType = ComboBoxCellType3
        Me.SheetView1.Cells.Get(0, 10).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 11).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        ComboBoxCellType4.AllowEditorVerticalAlign = True
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 12).CellType = ComboBoxCellType4
        Me.SheetView1.Cells.Get(0, 12).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType5.AllowEditorVerticalAlign = True
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 13).CellType = ComboBoxCellType5
        Me.SheetView1.Cells.Get(0, 13).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Cells.Get(0, 14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SheetView1.Cells.Get(0, 15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        ComboBoxCellType6.AllowEditorVerticalAlign = True
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 16).CellType = ComboBoxCellType6
        ComboBoxCellType7.AllowEditorVerticalAlign = True
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 17).CellType = ComboBoxCellType7
        ComboBoxCellType8.AllowEditorVerticalAlign = True
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 18).CellType = ComboBoxCellType8
        ComboBoxCellType9.AllowEditorVerticalAlign = True
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 19).CellType = ComboBoxCellType9
        Me.SheetView1.Cells.Get(0, 19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        ComboBoxCellType10.AllowEditorVerticalAlign = True
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 20).CellType = ComboBoxCellType10
        Me.SheetView1.Cells.Get(0, 20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        ComboBoxCellType11.AllowEditorVerticalAlign = True
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 21).CellType = ComboBoxCellType11
        Me.SheetView1.Cells.Get(0, 21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        ComboBoxCellType12.AllowEditorVerticalAlign = True
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 22).CellType = ComboBoxCellType12
        Me.SheetView1.Cells.Get(0, 22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        ComboBoxCellType13.AllowEditorVerticalAlign = True
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 23).CellType = ComboBoxCellType13
        ComboBoxCellType14.AllowEditorVerticalAlign = True
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 24).CellType = ComboBoxCellType14
        Me.SheetView1.Cells.Get(0, 24).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType15.AllowEditorVerticalAlign = True
        ComboBoxCellType15.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 25).CellType = ComboBoxCellType15
        Me.SheetView1.Cells.Get(0, 25).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType16.AllowEditorVerticalAlign = True
        ComboBoxCellType16.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 26).CellType = ComboBoxCellType16
        Me.SheetView1.Cells.Get(0, 26).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType17.AllowEditorVerticalAlign = True
        ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        Me.SheetView1.Cells.Get(0, 27).CellType = ComboBoxCellType17
        Me.SheetView1.Cells.Get(0, 27).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Cells.Get(0, 27).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooterSheetCornerStyle.Parent = "RowHeaderDefault"
        Me.SheetView1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.SheetView1.ColumnHeader.Cells.Get(0, 0).Value = "1"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 1).Value = "2"
        Me.SheetView1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView1.ColumnHeader.Rows.Get(0).Height = 35.0!
        TextCellType1.MaxLength = 18
        Me.SheetView1.Columns.Get(0).CellType = TextCellType1
        Me.SheetView1.Columns.Get(0).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType2.MaxLength = 18
        Me.SheetView1.Columns.Get(1).CellType = TextCellType2
        Me.SheetView1.Columns.Get(1).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType18.AllowEditorVerticalAlign = True
        ComboBoxCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType18.CharacterSet = FarPoint.Win.ComboCharacterSet.AlphaNumeric
        ComboBoxCellType18.ListWidth = 0
        ComboBoxCellType18.MaxDrop = 6
        ComboBoxCellType18.MaxLength = 150
        Me.SheetView1.Columns.Get(2).CellType = ComboBoxCellType18
        Me.SheetView1.Columns.Get(2).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType3.MaxLength = 6
        TextCellType3.WordWrap = True
        Me.SheetView1.Columns.Get(3).CellType = TextCellType3
        Me.SheetView1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        ComboBoxCellType19.AllowEditorVerticalAlign = True
        ComboBoxCellType19.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType19.ListWidth = 0
        ComboBoxCellType19.MaxDrop = 6
        Me.SheetView1.Columns.Get(4).CellType = ComboBoxCellType19
        Me.SheetView1.Columns.Get(4).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType4.MaxLength = 4
        Me.SheetView1.Columns.Get(5).CellType = TextCellType4
        Me.SheetView1.Columns.Get(5).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType5.MaxLength = 14
        Me.SheetView1.Columns.Get(6).CellType = TextCellType5
        Me.SheetView1.Columns.Get(6).Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.SheetView1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(6).NoteIndicatorPosition = FarPoint.Win.Spread.NoteIndicatorPosition.TopLeft
        TextCellType6.MaxLength = 14
        Me.SheetView1.Columns.Get(7).CellType = TextCellType6
        Me.SheetView1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType7.MaxLength = 64
        Me.SheetView1.Columns.Get(8).CellType = TextCellType7
        Me.SheetView1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType8.MaxLength = 5
        Me.SheetView1.Columns.Get(9).CellType = TextCellType8
        Me.SheetView1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        TextCellType9.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType9.MaxLength = 2
        Me.SheetView1.Columns.Get(10).CellType = TextCellType9
        Me.SheetView1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType10.MaxLength = 2
        Me.SheetView1.Columns.Get(11).CellType = TextCellType10
        Me.SheetView1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SheetView1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(13).CellType = TextCellType11
        Me.SheetView1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        TextCellType12.MaxLength = 3
        Me.SheetView1.Columns.Get(14).CellType = TextCellType12
        Me.SheetView1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        TextCellType13.MaxLength = 5
        Me.SheetView1.Columns.Get(15).CellType = TextCellType13
        Me.SheetView1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SheetView1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.SheetView1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.SheetView1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.SheetView1.RowHeader.Columns.Default.Resizable = False
        Me.SheetView1.RowHeader.Columns.Get(0).Width = 55.0!
        Me.SheetView1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SheetView1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.SheetCornerStyle.Parent = "RowHeaderDefault"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'NEAG53_cmdDelLine
        '
        Me.NEAG53_cmdDelLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG53_cmdDelLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG53_cmdDelLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG53_cmdDelLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG53_cmdDelLine.Location = New System.Drawing.Point(552, 459)
        Me.NEAG53_cmdDelLine.Name = "NEAG53_cmdDelLine"
        Me.NEAG53_cmdDelLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG53_cmdDelLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG53_cmdDelLine.TabIndex = 25
        Me.NEAG53_cmdDelLine.Text = "行削除(&K)"
        Me.NEAG53_cmdDelLine.UseVisualStyleBackColor = False
        '
        'NEAG53_cmdAddLine
        '
        Me.NEAG53_cmdAddLine.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG53_cmdAddLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG53_cmdAddLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG53_cmdAddLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG53_cmdAddLine.Location = New System.Drawing.Point(312, 459)
        Me.NEAG53_cmdAddLine.Name = "NEAG53_cmdAddLine"
        Me.NEAG53_cmdAddLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG53_cmdAddLine.Size = New System.Drawing.Size(101, 29)
        Me.NEAG53_cmdAddLine.TabIndex = 24
        Me.NEAG53_cmdAddLine.Text = "行追加(&A)"
        Me.NEAG53_cmdAddLine.UseVisualStyleBackColor = False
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
        'Timer53
        '
        Me.Timer53.Enabled = True
        Me.Timer53.Interval = 1
        '
        'NEAG53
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
        Me.Name = "NEAG53"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "介護予防・日常生活支援総合事業サービスコード訂正連絡票情報(NEAG53)"
        Me.Frame2.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        CType(Me.NEAG53_vaSp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
