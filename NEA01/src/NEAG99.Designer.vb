<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class NEAG99
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdEnd As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents chkCompact As System.Windows.Forms.CheckBox
	Public WithEvents cobUserId As System.Windows.Forms.ComboBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.chkCompact = New System.Windows.Forms.CheckBox
        Me.cobUserId = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdEnd
        '
        Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEnd.Location = New System.Drawing.Point(224, 144)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnd.Size = New System.Drawing.Size(101, 41)
        Me.cmdEnd.TabIndex = 4
        Me.cmdEnd.Text = "処理終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(80, 144)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(105, 41)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Text = "ＯＫ"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'chkCompact
        '
        Me.chkCompact.BackColor = System.Drawing.SystemColors.Control
        Me.chkCompact.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCompact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompact.Location = New System.Drawing.Point(24, 88)
        Me.chkCompact.Name = "chkCompact"
        Me.chkCompact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCompact.Size = New System.Drawing.Size(321, 33)
        Me.chkCompact.TabIndex = 2
        Me.chkCompact.Text = "データベースの最適化及び保存を行う"
        Me.chkCompact.UseVisualStyleBackColor = False
        '
        'cobUserId
        '
        Me.cobUserId.BackColor = System.Drawing.SystemColors.Window
        Me.cobUserId.Cursor = System.Windows.Forms.Cursors.Default
        Me.cobUserId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobUserId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cobUserId.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cobUserId.Location = New System.Drawing.Point(136, 32)
        Me.cobUserId.Name = "cobUserId"
        Me.cobUserId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cobUserId.Size = New System.Drawing.Size(153, 23)
        Me.cobUserId.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(48, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(105, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ユーザID"
        '
        'NEAG99
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(370, 213)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.chkCompact)
        Me.Controls.Add(Me.cobUserId)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "NEAG99"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "保険者エントリー機能（ログオン）"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
