Partial Class NEAG00
#Region "Windows フォーム デザイナで必要です。"
	Inherits System.Windows.Forms.Form

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents mnuOpt As ToolStripMenuItem
	Friend WithEvents mnuOptSet As ToolStripMenuItem
	Public WithEvents lstListView As System.Windows.Forms.ListView
	Public WithEvents _tbToolbar_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tbToolbar_Button2 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tbToolbar_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tbToolbar_Button4 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _tbToolbar_Button5 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tbToolbar_Button6 As System.Windows.Forms.ToolStripButton
	Public WithEvents _tbToolbar_Button7 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _tbToolbar_Button8 As System.Windows.Forms.ToolStripButton
	Public WithEvents tbToolbar As System.Windows.Forms.ToolStrip
	Public WithEvents _NEAG01_stbInf_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _NEAG01_stbInf_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _NEAG01_stbInf_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents NEAG01_stbInf As System.Windows.Forms.StatusStrip
	Public WithEvents ImageList As System.Windows.Forms.ImageList
	Public WithEvents tvTreeView As System.Windows.Forms.TreeView
	Public WithEvents mnuFileDataCreate As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuDeleteRevision As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuExlPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuDataSend As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuDataDelete As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCSVRead As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuMailBar2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG00))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.lstListView = New System.Windows.Forms.ListView()
		Me.tbToolbar = New System.Windows.Forms.ToolStrip()
		Me._tbToolbar_Button1 = New System.Windows.Forms.ToolStripButton()
		Me._tbToolbar_Button2 = New System.Windows.Forms.ToolStripButton()
		Me._tbToolbar_Button3 = New System.Windows.Forms.ToolStripButton()
		Me._tbToolbar_Button4 = New System.Windows.Forms.ToolStripSeparator()
		Me._tbToolbar_Button5 = New System.Windows.Forms.ToolStripButton()
		Me._tbToolbar_Button6 = New System.Windows.Forms.ToolStripButton()
		Me._tbToolbar_Button7 = New System.Windows.Forms.ToolStripSeparator()
		Me._tbToolbar_Button8 = New System.Windows.Forms.ToolStripButton()
		Me.NEAG01_stbInf = New System.Windows.Forms.StatusStrip()
		Me._NEAG01_stbInf_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._NEAG01_stbInf_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._NEAG01_stbInf_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
		Me.tvTreeView = New System.Windows.Forms.TreeView()
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileDataCreate = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuDeleteRevision = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuExlPrint = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuDataSend = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuDataDelete = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuCSVRead = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuMailBar2 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuOpt = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuOptSet = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.tbToolbar.SuspendLayout()
		Me.NEAG01_stbInf.SuspendLayout()
		Me.MainMenu1.SuspendLayout()
		Me.SuspendLayout()
		'
		'lstListView
		'
		Me.lstListView.BackColor = System.Drawing.SystemColors.Window
		Me.lstListView.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.lstListView.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstListView.FullRowSelect = True
		Me.lstListView.GridLines = True
		Me.lstListView.HideSelection = False
		Me.lstListView.Location = New System.Drawing.Point(367, 66)
		Me.lstListView.MultiSelect = False
		Me.lstListView.Name = "lstListView"
		Me.lstListView.Size = New System.Drawing.Size(635, 582)
		Me.lstListView.TabIndex = 2
		Me.lstListView.TabStop = False
		Me.lstListView.UseCompatibleStateImageBehavior = False
		Me.lstListView.View = System.Windows.Forms.View.Details
		'
		'tbToolbar
		'
		Me.tbToolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._tbToolbar_Button1, Me._tbToolbar_Button2, Me._tbToolbar_Button3, Me._tbToolbar_Button4, Me._tbToolbar_Button5, Me._tbToolbar_Button6, Me._tbToolbar_Button7, Me._tbToolbar_Button8})
		Me.tbToolbar.Location = New System.Drawing.Point(0, 26)
		Me.tbToolbar.Name = "tbToolbar"
		Me.tbToolbar.Size = New System.Drawing.Size(999, 39)
		Me.tbToolbar.TabIndex = 0
		'
		'_tbToolbar_Button1
		'
		Me._tbToolbar_Button1.AutoSize = False
		Me._tbToolbar_Button1.AutoToolTip = False
		Me._tbToolbar_Button1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._tbToolbar_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tbToolbar_Button1.Name = "_tbToolbar_Button1"
		Me._tbToolbar_Button1.Size = New System.Drawing.Size(96, 36)
		Me._tbToolbar_Button1.Text = " 新規データ作成 "
		Me._tbToolbar_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_tbToolbar_Button2
		'
		Me._tbToolbar_Button2.AutoSize = False
		Me._tbToolbar_Button2.AutoToolTip = False
		Me._tbToolbar_Button2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._tbToolbar_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tbToolbar_Button2.Name = "_tbToolbar_Button2"
		Me._tbToolbar_Button2.Size = New System.Drawing.Size(96, 36)
		Me._tbToolbar_Button2.Text = " データ修正"
		Me._tbToolbar_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_tbToolbar_Button3
		'
		Me._tbToolbar_Button3.AutoSize = False
		Me._tbToolbar_Button3.AutoToolTip = False
		Me._tbToolbar_Button3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._tbToolbar_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tbToolbar_Button3.Name = "_tbToolbar_Button3"
		Me._tbToolbar_Button3.Size = New System.Drawing.Size(94, 36)
		Me._tbToolbar_Button3.Text = "帳票印刷"
		Me._tbToolbar_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_tbToolbar_Button4
		'
		Me._tbToolbar_Button4.AutoSize = False
		Me._tbToolbar_Button4.Name = "_tbToolbar_Button4"
		Me._tbToolbar_Button4.Size = New System.Drawing.Size(20, 36)
		'
		'_tbToolbar_Button5
		'
		Me._tbToolbar_Button5.AutoSize = False
		Me._tbToolbar_Button5.AutoToolTip = False
		Me._tbToolbar_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tbToolbar_Button5.Name = "_tbToolbar_Button5"
		Me._tbToolbar_Button5.Size = New System.Drawing.Size(94, 36)
		Me._tbToolbar_Button5.Text = "CSV作成"
		Me._tbToolbar_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_tbToolbar_Button6
		'
		Me._tbToolbar_Button6.AutoSize = False
		Me._tbToolbar_Button6.AutoToolTip = False
		Me._tbToolbar_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tbToolbar_Button6.Name = "_tbToolbar_Button6"
		Me._tbToolbar_Button6.Size = New System.Drawing.Size(94, 36)
		Me._tbToolbar_Button6.Text = "データ削除"
		Me._tbToolbar_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_tbToolbar_Button7
		'
		Me._tbToolbar_Button7.AutoSize = False
		Me._tbToolbar_Button7.Name = "_tbToolbar_Button7"
		Me._tbToolbar_Button7.Size = New System.Drawing.Size(20, 36)
		'
		'_tbToolbar_Button8
		'
		Me._tbToolbar_Button8.AutoSize = False
		Me._tbToolbar_Button8.AutoToolTip = False
		Me._tbToolbar_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._tbToolbar_Button8.Name = "_tbToolbar_Button8"
		Me._tbToolbar_Button8.Size = New System.Drawing.Size(94, 36)
		Me._tbToolbar_Button8.Text = "CSV取込"
		Me._tbToolbar_Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'NEAG01_stbInf
		'
		Me.NEAG01_stbInf.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._NEAG01_stbInf_Panel1, Me._NEAG01_stbInf_Panel2, Me._NEAG01_stbInf_Panel3})
		Me.NEAG01_stbInf.Location = New System.Drawing.Point(0, 651)
		Me.NEAG01_stbInf.Name = "NEAG01_stbInf"
		Me.NEAG01_stbInf.Size = New System.Drawing.Size(999, 25)
		Me.NEAG01_stbInf.TabIndex = 1
		'
		'_NEAG01_stbInf_Panel1
		'
		Me._NEAG01_stbInf_Panel1.AutoSize = False
		Me._NEAG01_stbInf_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._NEAG01_stbInf_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._NEAG01_stbInf_Panel1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._NEAG01_stbInf_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._NEAG01_stbInf_Panel1.Name = "_NEAG01_stbInf_Panel1"
		Me._NEAG01_stbInf_Panel1.Size = New System.Drawing.Size(788, 25)
		Me._NEAG01_stbInf_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_NEAG01_stbInf_Panel2
		'
		Me._NEAG01_stbInf_Panel2.AutoSize = False
		Me._NEAG01_stbInf_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._NEAG01_stbInf_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._NEAG01_stbInf_Panel2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._NEAG01_stbInf_Panel2.Margin = New System.Windows.Forms.Padding(0)
		Me._NEAG01_stbInf_Panel2.Name = "_NEAG01_stbInf_Panel2"
		Me._NEAG01_stbInf_Panel2.Size = New System.Drawing.Size(99, 25)
		'
		'_NEAG01_stbInf_Panel3
		'
		Me._NEAG01_stbInf_Panel3.AutoSize = False
		Me._NEAG01_stbInf_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._NEAG01_stbInf_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._NEAG01_stbInf_Panel3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me._NEAG01_stbInf_Panel3.Margin = New System.Windows.Forms.Padding(0)
		Me._NEAG01_stbInf_Panel3.Name = "_NEAG01_stbInf_Panel3"
		Me._NEAG01_stbInf_Panel3.Size = New System.Drawing.Size(99, 25)
		'
		'ImageList
		'
		Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList.TransparentColor = System.Drawing.Color.Fuchsia
		Me.ImageList.Images.SetKeyName(0, "ROOT")
		Me.ImageList.Images.SetKeyName(1, "BOX")
		Me.ImageList.Images.SetKeyName(2, "INPUT")
		Me.ImageList.Images.SetKeyName(3, "MAKE")
		Me.ImageList.Images.SetKeyName(4, "CSV")
		'
		'tvTreeView
		'
		Me.tvTreeView.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.tvTreeView.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.tvTreeView.HideSelection = False
		Me.tvTreeView.ImageIndex = 0
		Me.tvTreeView.ImageList = Me.ImageList
		Me.tvTreeView.Indent = 25
		Me.tvTreeView.Location = New System.Drawing.Point(4, 66)
		Me.tvTreeView.Name = "tvTreeView"
		Me.tvTreeView.SelectedImageIndex = 0
		Me.tvTreeView.Size = New System.Drawing.Size(360, 582)
		Me.tvTreeView.TabIndex = 3
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOpt, Me.mnuHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(999, 26)
		Me.MainMenu1.TabIndex = 4
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileDataCreate, Me.mnuDeleteRevision, Me.mnuExlPrint, Me.mnuDataSend, Me.mnuDataDelete, Me.mnuCSVRead, Me.mnuMailBar2, Me.mnuFileClose})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Size = New System.Drawing.Size(85, 22)
		Me.mnuFile.Text = "ファイル(&F)"
		'
		'mnuFileDataCreate
		'
		Me.mnuFileDataCreate.Name = "mnuFileDataCreate"
		Me.mnuFileDataCreate.Size = New System.Drawing.Size(179, 22)
		Me.mnuFileDataCreate.Text = "新規データ作成(&N)"
		'
		'mnuDeleteRevision
		'
		Me.mnuDeleteRevision.Name = "mnuDeleteRevision"
		Me.mnuDeleteRevision.Size = New System.Drawing.Size(179, 22)
		Me.mnuDeleteRevision.Text = "データ修正(&R)"
		'
		'mnuExlPrint
		'
		Me.mnuExlPrint.Name = "mnuExlPrint"
		Me.mnuExlPrint.Size = New System.Drawing.Size(179, 22)
		Me.mnuExlPrint.Text = "帳票印刷(&P)"
		'
		'mnuDataSend
		'
		Me.mnuDataSend.Name = "mnuDataSend"
		Me.mnuDataSend.Size = New System.Drawing.Size(179, 22)
		Me.mnuDataSend.Text = "CSV作成(&S)"
		'
		'mnuDataDelete
		'
		Me.mnuDataDelete.Name = "mnuDataDelete"
		Me.mnuDataDelete.Size = New System.Drawing.Size(179, 22)
		Me.mnuDataDelete.Text = "データ削除(&D)"
		'
		'mnuCSVRead
		'
		Me.mnuCSVRead.Name = "mnuCSVRead"
		Me.mnuCSVRead.Size = New System.Drawing.Size(179, 22)
		Me.mnuCSVRead.Text = "CSV取込(&T)"
		'
		'mnuMailBar2
		'
		Me.mnuMailBar2.Name = "mnuMailBar2"
		Me.mnuMailBar2.Size = New System.Drawing.Size(176, 6)
		'
		'mnuFileClose
		'
		Me.mnuFileClose.Name = "mnuFileClose"
		Me.mnuFileClose.Size = New System.Drawing.Size(179, 22)
		Me.mnuFileClose.Text = "閉じる(&X)"
		'
		'mnuOpt
		'
		Me.mnuOpt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptSet})
		Me.mnuOpt.Name = "mnuOpt"
		Me.mnuOpt.Size = New System.Drawing.Size(99, 22)
		Me.mnuOpt.Text = "オプション(&O)"
		'
		'mnuOptSet
		'
		Me.mnuOptSet.Name = "mnuOptSet"
		Me.mnuOptSet.Size = New System.Drawing.Size(165, 22)
		Me.mnuOptSet.Text = "環境設定情報(&E)"
		'
		'mnuHelp
		'
		Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout})
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(75, 22)
		Me.mnuHelp.Text = "ヘルプ(&H)"
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Size = New System.Drawing.Size(178, 22)
		Me.mnuHelpAbout.Text = "バージョン情報(&A)"
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		'
		'NEAG00
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(999, 676)
		Me.Controls.Add(Me.lstListView)
		Me.Controls.Add(Me.tbToolbar)
		Me.Controls.Add(Me.NEAG01_stbInf)
		Me.Controls.Add(Me.tvTreeView)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(28, 67)
		Me.Name = "NEAG00"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "保険者エントリー機能"
		Me.tbToolbar.ResumeLayout(False)
		Me.tbToolbar.PerformLayout()
		Me.NEAG01_stbInf.ResumeLayout(False)
		Me.NEAG01_stbInf.PerformLayout()
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region

End Class
