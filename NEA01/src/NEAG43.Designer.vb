<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NEAG43
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.NEAG43_KTitle = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.NEAG43_cmdSearch = New System.Windows.Forms.Button()
        Me.NEAG43_cmdCancel = New System.Windows.Forms.Button()
        Me.NEAG43_grdDaicho = New System.Windows.Forms.DataGridView()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.NEAG43_grdDaicho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG43))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG43_KTitle)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(806, 49)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'NEAG43_KTitle
        '
        Me.NEAG43_KTitle.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG43_KTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG43_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG43_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG43_KTitle.Location = New System.Drawing.Point(189, 18)
        Me.NEAG43_KTitle.Name = "NEAG43_KTitle"
        Me.NEAG43_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG43_KTitle.Size = New System.Drawing.Size(407, 25)
        Me.NEAG43_KTitle.TabIndex = 0
        Me.NEAG43_KTitle.Text = "受給者台帳一覧"
        Me.NEAG43_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG43_cmdSearch)
        Me.Frame4.Controls.Add(Me.NEAG43_cmdCancel)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(12, 531)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(806, 49)
        Me.Frame4.TabIndex = 2
        Me.Frame4.TabStop = False
        '
        'NEAG43_cmdSearch
        '
        Me.NEAG43_cmdSearch.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG43_cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG43_cmdSearch.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG43_cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG43_cmdSearch.Location = New System.Drawing.Point(548, 14)
        Me.NEAG43_cmdSearch.Name = "NEAG43_cmdSearch"
        Me.NEAG43_cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG43_cmdSearch.Size = New System.Drawing.Size(101, 29)
        Me.NEAG43_cmdSearch.TabIndex = 3
        Me.NEAG43_cmdSearch.Text = "選択"
        Me.NEAG43_cmdSearch.UseVisualStyleBackColor = False
        '
        'NEAG43_cmdCancel
        '
        Me.NEAG43_cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG43_cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG43_cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG43_cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG43_cmdCancel.Location = New System.Drawing.Point(685, 14)
        Me.NEAG43_cmdCancel.Name = "NEAG43_cmdCancel"
        Me.NEAG43_cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG43_cmdCancel.Size = New System.Drawing.Size(101, 29)
        Me.NEAG43_cmdCancel.TabIndex = 4
        Me.NEAG43_cmdCancel.Text = "キャンセル"
        Me.NEAG43_cmdCancel.UseVisualStyleBackColor = False
        '
        'NEAG43_grdDaicho
        '
        Me.NEAG43_grdDaicho.AllowUserToAddRows = False
        Me.NEAG43_grdDaicho.AllowUserToDeleteRows = False
        Me.NEAG43_grdDaicho.AllowUserToResizeColumns = False
        Me.NEAG43_grdDaicho.AllowUserToResizeRows = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NEAG43_grdDaicho.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.NEAG43_grdDaicho.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NEAG43_grdDaicho.DefaultCellStyle = DataGridViewCellStyle14
        Me.NEAG43_grdDaicho.Location = New System.Drawing.Point(12, 77)
        Me.NEAG43_grdDaicho.MultiSelect = False
        Me.NEAG43_grdDaicho.Name = "NEAG43_grdDaicho"
        Me.NEAG43_grdDaicho.ReadOnly = True
        Me.NEAG43_grdDaicho.RowHeadersVisible = False
        Me.NEAG43_grdDaicho.RowTemplate.Height = 21
        Me.NEAG43_grdDaicho.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NEAG43_grdDaicho.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.NEAG43_grdDaicho.Size = New System.Drawing.Size(806, 448)
        Me.NEAG43_grdDaicho.StandardTab = True
        Me.NEAG43_grdDaicho.TabIndex = 1
        '
        'NEAG43
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(833, 588)
        Me.Controls.Add(Me.NEAG43_grdDaicho)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "NEAG43"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "受給者台帳一覧(NEAG43)"
        Me.Frame1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        CType(Me.NEAG43_grdDaicho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG43_KTitle As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG43_cmdSearch As System.Windows.Forms.Button
    Public WithEvents NEAG43_cmdCancel As System.Windows.Forms.Button
    Friend WithEvents NEAG43_grdDaicho As System.Windows.Forms.DataGridView
End Class
