<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NEAG42
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.prg_Shinchoku = New System.Windows.Forms.ProgressBar()
        Me.lbl_Info = New System.Windows.Forms.Label()
        Me.cmd_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'prg_Shinchoku
        '
        Me.prg_Shinchoku.Location = New System.Drawing.Point(12, 12)
        Me.prg_Shinchoku.Name = "prg_Shinchoku"
        Me.prg_Shinchoku.Size = New System.Drawing.Size(418, 23)
        Me.prg_Shinchoku.TabIndex = 0
        '
        'lbl_Info
        '
        Me.lbl_Info.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Info.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Info.Location = New System.Drawing.Point(23, 45)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(393, 18)
        Me.lbl_Info.TabIndex = 1
        Me.lbl_Info.Text = "普段は非表示です"
        Me.lbl_Info.Visible = False
        '
        'cmd_Cancel
        '
        Me.cmd_Cancel.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_Cancel.Location = New System.Drawing.Point(159, 72)
        Me.cmd_Cancel.Name = "cmd_Cancel"
        Me.cmd_Cancel.Size = New System.Drawing.Size(115, 32)
        Me.cmd_Cancel.TabIndex = 2
        Me.cmd_Cancel.Text = "キャンセル"
        Me.cmd_Cancel.UseVisualStyleBackColor = True
        '
        'NEAG42
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(442, 114)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmd_Cancel)
        Me.Controls.Add(Me.lbl_Info)
        Me.Controls.Add(Me.prg_Shinchoku)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(448, 146)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(448, 146)
        Me.Name = "NEAG42"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "処理進捗状況"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents prg_Shinchoku As ProgressBar
    Friend WithEvents lbl_Info As Label
    Friend WithEvents cmd_Cancel As Button
End Class
