<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NEAG90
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
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG90_txtKiSaiHKNNo As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG90))
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.NEAG90_txtKiSaiHKNNo = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.NEAG90_cmdEnd = New System.Windows.Forms.Button()
		Me.NEAG90_cmdExec = New System.Windows.Forms.Button()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.NEAG90_txtKiSaiHKNNo)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Location = New System.Drawing.Point(26, 27)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(356, 94)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "初期値設定"
		'
		'NEAG90_txtKiSaiHKNNo
		'
		Me.NEAG90_txtKiSaiHKNNo.AcceptsReturn = True
		Me.NEAG90_txtKiSaiHKNNo.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG90_txtKiSaiHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.NEAG90_txtKiSaiHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.NEAG90_txtKiSaiHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG90_txtKiSaiHKNNo.HideSelection = False
		Me.NEAG90_txtKiSaiHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG90_txtKiSaiHKNNo.Location = New System.Drawing.Point(176, 40)
		Me.NEAG90_txtKiSaiHKNNo.MaxLength = 6
		Me.NEAG90_txtKiSaiHKNNo.Name = "NEAG90_txtKiSaiHKNNo"
		Me.NEAG90_txtKiSaiHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG90_txtKiSaiHKNNo.Size = New System.Drawing.Size(121, 20)
		Me.NEAG90_txtKiSaiHKNNo.TabIndex = 42
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(26, 40)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(149, 21)
		Me.Label1.TabIndex = 43
		Me.Label1.Text = "証記載保険者番号"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'NEAG90_cmdEnd
		'
		Me.NEAG90_cmdEnd.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG90_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG90_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG90_cmdEnd.Location = New System.Drawing.Point(283, 154)
		Me.NEAG90_cmdEnd.Name = "NEAG90_cmdEnd"
		Me.NEAG90_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG90_cmdEnd.Size = New System.Drawing.Size(105, 41)
		Me.NEAG90_cmdEnd.TabIndex = 4
		Me.NEAG90_cmdEnd.Text = "キャンセル"
		Me.NEAG90_cmdEnd.UseVisualStyleBackColor = False
		'
		'NEAG90_cmdExec
		'
		Me.NEAG90_cmdExec.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG90_cmdExec.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG90_cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG90_cmdExec.Location = New System.Drawing.Point(163, 154)
		Me.NEAG90_cmdExec.Name = "NEAG90_cmdExec"
		Me.NEAG90_cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG90_cmdExec.Size = New System.Drawing.Size(105, 41)
		Me.NEAG90_cmdExec.TabIndex = 4
		Me.NEAG90_cmdExec.Text = "登録"
		Me.NEAG90_cmdExec.UseVisualStyleBackColor = False
		'
		'NEAG90
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(410, 217)
		Me.Controls.Add(Me.NEAG90_cmdExec)
		Me.Controls.Add(Me.NEAG90_cmdEnd)
		Me.Controls.Add(Me.GroupBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "NEAG90"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "環境設定情報"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
    Public WithEvents NEAG90_cmdEnd As System.Windows.Forms.Button
    Public WithEvents NEAG90_cmdExec As System.Windows.Forms.Button
#End Region
End Class
