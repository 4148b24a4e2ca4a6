<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NEAG64
#Region "Windows フォーム デザイナーで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        'この呼び出しはデザイナで必要です。
        InitializeComponent()
    End Sub
    'Form は dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    '必要です。
    Private components As System.ComponentModel.IContainer
    Public WithEvents lblTittle As System.Windows.Forms.Label
    Public WithEvents fraTittle As System.Windows.Forms.GroupBox
    Public WithEvents optGamenID_NEAG65 As System.Windows.Forms.RadioButton
    Public WithEvents optGamenID_NEAG66 As System.Windows.Forms.RadioButton
    Public WithEvents fraSelect As System.Windows.Forms.GroupBox
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG64))
        Me.fraTittle = New System.Windows.Forms.GroupBox()
        Me.lblTittle = New System.Windows.Forms.Label()
        Me.fraSelect = New System.Windows.Forms.GroupBox()
        Me.optGamenID_NEAG65 = New System.Windows.Forms.RadioButton()
        Me.optGamenID_NEAG67 = New System.Windows.Forms.RadioButton()
        Me.optGamenID_NEAG66 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.cmdExec = New System.Windows.Forms.Button()
        Me.fraTittle.SuspendLayout()
        Me.fraSelect.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraTittle
        '
        Me.fraTittle.BackColor = System.Drawing.SystemColors.Control
        Me.fraTittle.Controls.Add(Me.lblTittle)
        Me.fraTittle.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fraTittle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTittle.Location = New System.Drawing.Point(7, 2)
        Me.fraTittle.Name = "fraTittle"
        Me.fraTittle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraTittle.Size = New System.Drawing.Size(551, 47)
        Me.fraTittle.TabIndex = 41
        Me.fraTittle.TabStop = False
        '
        'lblTittle
        '
        Me.lblTittle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTittle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTittle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTittle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTittle.Location = New System.Drawing.Point(8, 16)
        Me.lblTittle.Name = "lblTittle"
        Me.lblTittle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTittle.Size = New System.Drawing.Size(537, 23)
        Me.lblTittle.TabIndex = 42
        Me.lblTittle.Text = "原案作成委託料訂正連絡票情報メニュー"
        Me.lblTittle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fraSelect
        '
        Me.fraSelect.BackColor = System.Drawing.SystemColors.Control
        Me.fraSelect.Controls.Add(Me.optGamenID_NEAG65)
        Me.fraSelect.Controls.Add(Me.optGamenID_NEAG67)
        Me.fraSelect.Controls.Add(Me.optGamenID_NEAG66)
        Me.fraSelect.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fraSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSelect.Location = New System.Drawing.Point(7, 63)
        Me.fraSelect.Name = "fraSelect"
        Me.fraSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSelect.Size = New System.Drawing.Size(551, 149)
        Me.fraSelect.TabIndex = 43
        Me.fraSelect.TabStop = False
        Me.fraSelect.Text = "表示する画面選択"
        '
        'optGamenID_NEAG65
        '
        Me.optGamenID_NEAG65.AutoSize = True
        Me.optGamenID_NEAG65.Checked = True
        Me.optGamenID_NEAG65.Location = New System.Drawing.Point(27, 34)
        Me.optGamenID_NEAG65.Size = New System.Drawing.Size(313, 19)
        Me.optGamenID_NEAG65.Name = "optGamenID_NEAG65"
        Me.optGamenID_NEAG65.TabIndex = 10
        Me.optGamenID_NEAG65.TabStop = True
        Me.optGamenID_NEAG65.Text = "原案作成委託料訂正連絡票（基本）情報"
        Me.optGamenID_NEAG65.UseVisualStyleBackColor = True
        '
        'optGamenID_NEAG67
        '
        Me.optGamenID_NEAG67.AutoSize = True
        Me.optGamenID_NEAG67.Location = New System.Drawing.Point(27, 107)
        Me.optGamenID_NEAG67.Name = "optGamenID_NEAG67"
        Me.optGamenID_NEAG67.Size = New System.Drawing.Size(361, 19)
        Me.optGamenID_NEAG67.TabIndex = 12
        Me.optGamenID_NEAG67.TabStop = True
        Me.optGamenID_NEAG67.Text = "原案作成委託料訂正連絡票（事業所単位）情報"
        Me.optGamenID_NEAG67.UseVisualStyleBackColor = True
        '
        'optGamenID_NEAG66
        '
        Me.optGamenID_NEAG66.AutoSize = True
        Me.optGamenID_NEAG66.Location = New System.Drawing.Point(27, 69)
        Me.optGamenID_NEAG66.Name = "optGamenID_NEAG66"
        Me.optGamenID_NEAG66.Size = New System.Drawing.Size(505, 19)
        Me.optGamenID_NEAG66.TabIndex = 11
        Me.optGamenID_NEAG66.TabStop = True
        Me.optGamenID_NEAG66.Text = "原案作成委託料訂正連絡票（保険者単位・証記載保険者単位）情報"
        Me.optGamenID_NEAG66.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.cmdEnd)
        Me.GroupBox1.Controls.Add(Me.cmdExec)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(7, 225)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(551, 62)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'cmdEnd
        '
        Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEnd.Location = New System.Drawing.Point(437, 20)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnd.Size = New System.Drawing.Size(101, 29)
        Me.cmdEnd.TabIndex = 61
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = False
        '
        'cmdExec
        '
        Me.cmdExec.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExec.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdExec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExec.Location = New System.Drawing.Point(305, 20)
        Me.cmdExec.Name = "cmdExec"
        Me.cmdExec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExec.Size = New System.Drawing.Size(101, 29)
        Me.cmdExec.TabIndex = 60
        Me.cmdExec.Text = "実行(&G)"
        Me.cmdExec.UseVisualStyleBackColor = False
        '
        'NEAG64
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(566, 295)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.fraTittle)
        Me.Controls.Add(Me.fraSelect)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NEAG64"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "原案作成委託料訂正連絡票情報メニュー（NEAG64）"
        Me.fraTittle.ResumeLayout(False)
        Me.fraTittle.PerformLayout()
        Me.fraSelect.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdEnd As System.Windows.Forms.Button
    Public WithEvents cmdExec As System.Windows.Forms.Button
    Public WithEvents optGamenID_NEAG67 As System.Windows.Forms.RadioButton
#End Region
End Class
