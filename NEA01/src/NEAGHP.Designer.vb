<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NEAGHP
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーロードします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public WithEvents NEAGHP_lblName As System.Windows.Forms.Label
	Public WithEvents NEAGHP_lblVersion As System.Windows.Forms.Label
	Public WithEvents NEAGHP_cmdOK As System.Windows.Forms.Button
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAGHP))
		Me.NEAGHP_lblName = New System.Windows.Forms.Label()
		Me.NEAGHP_lblVersion = New System.Windows.Forms.Label()
		Me.NEAGHP_cmdOK = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'NEAGHP_lblName
		'
		Me.NEAGHP_lblName.BackColor = System.Drawing.SystemColors.Control
		Me.NEAGHP_lblName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAGHP_lblName.Location = New System.Drawing.Point(26, 27)
		Me.NEAGHP_lblName.Name = "NEAGHP_lblName"
		Me.NEAGHP_lblName.Size = New System.Drawing.Size(356, 22)
		Me.NEAGHP_lblName.TabIndex = 0
		'
		'NEAGHP_lblVersion
		'
		Me.NEAGHP_lblVersion.BackColor = System.Drawing.SystemColors.Control
		Me.NEAGHP_lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAGHP_lblVersion.Location = New System.Drawing.Point(26, 62)
		Me.NEAGHP_lblVersion.Name = "NEAGHP_lblVersion"
		Me.NEAGHP_lblVersion.Size = New System.Drawing.Size(356, 22)
		Me.NEAGHP_lblVersion.TabIndex = 1
		'
		'NEAGHP_cmdOK
		'
		Me.NEAGHP_cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.NEAGHP_cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAGHP_cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAGHP_cmdOK.Location = New System.Drawing.Point(283, 104)
		Me.NEAGHP_cmdOK.Name = "NEAGHP_cmdOK"
		Me.NEAGHP_cmdOK.Size = New System.Drawing.Size(105, 41)
		Me.NEAGHP_cmdOK.TabIndex = 2
		Me.NEAGHP_cmdOK.Text = "ＯＫ"
		Me.NEAGHP_cmdOK.UseVisualStyleBackColor = False
		'
		'NEAGHP
		'
		Me.AcceptButton = Me.NEAGHP_cmdOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.NEAGHP_cmdOK
		Me.ClientSize = New System.Drawing.Size(410, 165)
		Me.Controls.Add(Me.NEAGHP_cmdOK)
		Me.Controls.Add(Me.NEAGHP_lblVersion)
		Me.Controls.Add(Me.NEAGHP_lblName)
		Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "NEAGHP"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "バージョン情報"
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
