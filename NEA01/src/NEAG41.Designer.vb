<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NEAG41
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
	Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG41_KTitle As System.Windows.Forms.Label
	Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG41_cboBirthdayYY As System.Windows.Forms.ComboBox
	Public WithEvents NEAG41_cboBirthdayMM As System.Windows.Forms.ComboBox
	Public WithEvents NEAG41_cboBirthdayDD As System.Windows.Forms.ComboBox
	Public WithEvents NEAG41_cboBirthdayGG As System.Windows.Forms.ComboBox
	Public WithEvents NEAG41_txtKiSaiHKNNo As System.Windows.Forms.TextBox
	Public WithEvents _Label10_0 As System.Windows.Forms.Label
	Public WithEvents _Label11_0 As System.Windows.Forms.Label
	Public WithEvents _Label4_0 As System.Windows.Forms.Label
	Public WithEvents NEAG41_txtHiHKNNo As System.Windows.Forms.TextBox
	Public WithEvents _Label12_0 As System.Windows.Forms.Label
	Public WithEvents _Label5_0 As System.Windows.Forms.Label
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
	Public WithEvents NEAG41_txtHiHKNKaNa As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents NEAG41_cboYoKaiGKBN As System.Windows.Forms.ComboBox
	Friend WithEvents Label38 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents NEAG41_cmdSearch As System.Windows.Forms.Button
	Public WithEvents NEAG41_cmdCancel As System.Windows.Forms.Button
	Friend WithEvents NEAG41_chkEndOmit As System.Windows.Forms.CheckBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents NEAG41_chkSaisin As System.Windows.Forms.CheckBox
	Public WithEvents NEAG41_cboIDoYMDYY As System.Windows.Forms.ComboBox
	Public WithEvents NEAG41_cboIDoYMDMM As System.Windows.Forms.ComboBox
	Public WithEvents NEAG41_cboIDoYMDDD As System.Windows.Forms.ComboBox
	Public WithEvents NEAG41_cboIDoYMDGG As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'変更するには、Windows フォーム デザイナを使用します。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me._Frame1_1 = New System.Windows.Forms.GroupBox
        Me.NEAG41_KTitle = New System.Windows.Forms.Label
        Me._Frame1_0 = New System.Windows.Forms.GroupBox
        Me.NEAG41_chkEndOmit = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.NEAG41_chkSaisin = New System.Windows.Forms.CheckBox
        Me.NEAG41_cboIDoYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG41_cboIDoYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG41_cboIDoYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG41_cboIDoYMDGG = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.NEAG41_cboYoKaiGKBN = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.NEAG41_txtHiHKNKaNa = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.NEAG41_cboBirthdayYY = New System.Windows.Forms.ComboBox
        Me.NEAG41_cboBirthdayMM = New System.Windows.Forms.ComboBox
        Me.NEAG41_cboBirthdayDD = New System.Windows.Forms.ComboBox
        Me.NEAG41_cboBirthdayGG = New System.Windows.Forms.ComboBox
        Me.NEAG41_txtKiSaiHKNNo = New System.Windows.Forms.TextBox
        Me._Label10_0 = New System.Windows.Forms.Label
        Me._Label11_0 = New System.Windows.Forms.Label
        Me._Label4_0 = New System.Windows.Forms.Label
        Me.NEAG41_txtHiHKNNo = New System.Windows.Forms.TextBox
        Me._Label12_0 = New System.Windows.Forms.Label
        Me._Label5_0 = New System.Windows.Forms.Label
        Me._Label3_0 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.NEAG41_cmdSearch = New System.Windows.Forms.Button
        Me.NEAG41_cmdCancel = New System.Windows.Forms.Button
        Me._Frame1_1.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG41))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        '
        '_Frame1_1
        '
        Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_1.Controls.Add(Me.NEAG41_KTitle)
        Me._Frame1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_1.Location = New System.Drawing.Point(12, 12)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(737, 49)
        Me._Frame1_1.TabIndex = 13
        Me._Frame1_1.TabStop = False
        '
        'NEAG41_KTitle
        '
        Me.NEAG41_KTitle.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG41_KTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_KTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_KTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG41_KTitle.Location = New System.Drawing.Point(152, 18)
        Me.NEAG41_KTitle.Name = "NEAG41_KTitle"
        Me.NEAG41_KTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_KTitle.Size = New System.Drawing.Size(407, 25)
        Me.NEAG41_KTitle.TabIndex = 29
        Me.NEAG41_KTitle.Text = "受給者台帳検索"
        Me.NEAG41_KTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Frame1_0
        '
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(Me.NEAG41_chkEndOmit)
        Me._Frame1_0.Controls.Add(Me.Label6)
        Me._Frame1_0.Controls.Add(Me.NEAG41_chkSaisin)
        Me._Frame1_0.Controls.Add(Me.NEAG41_cboIDoYMDYY)
        Me._Frame1_0.Controls.Add(Me.NEAG41_cboIDoYMDMM)
        Me._Frame1_0.Controls.Add(Me.NEAG41_cboIDoYMDDD)
        Me._Frame1_0.Controls.Add(Me.NEAG41_cboIDoYMDGG)
        Me._Frame1_0.Controls.Add(Me.Label2)
        Me._Frame1_0.Controls.Add(Me.Label3)
        Me._Frame1_0.Controls.Add(Me.Label4)
        Me._Frame1_0.Controls.Add(Me.Label5)
        Me._Frame1_0.Controls.Add(Me.NEAG41_cboYoKaiGKBN)
        Me._Frame1_0.Controls.Add(Me.Label38)
        Me._Frame1_0.Controls.Add(Me.NEAG41_txtHiHKNKaNa)
        Me._Frame1_0.Controls.Add(Me.Label1)
        Me._Frame1_0.Controls.Add(Me.NEAG41_cboBirthdayYY)
        Me._Frame1_0.Controls.Add(Me.NEAG41_cboBirthdayMM)
        Me._Frame1_0.Controls.Add(Me.NEAG41_cboBirthdayDD)
        Me._Frame1_0.Controls.Add(Me.NEAG41_cboBirthdayGG)
        Me._Frame1_0.Controls.Add(Me.NEAG41_txtKiSaiHKNNo)
        Me._Frame1_0.Controls.Add(Me._Label10_0)
        Me._Frame1_0.Controls.Add(Me._Label11_0)
        Me._Frame1_0.Controls.Add(Me._Label4_0)
        Me._Frame1_0.Controls.Add(Me.NEAG41_txtHiHKNNo)
        Me._Frame1_0.Controls.Add(Me._Label12_0)
        Me._Frame1_0.Controls.Add(Me._Label5_0)
        Me._Frame1_0.Controls.Add(Me._Label3_0)
        Me._Frame1_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_0.Location = New System.Drawing.Point(12, 67)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_0.Size = New System.Drawing.Size(737, 313)
        Me._Frame1_0.TabIndex = 14
        Me._Frame1_0.TabStop = False
        Me._Frame1_0.Text = "検索条件"
        '
        'NEAG41_chkEndOmit
        '
        Me.NEAG41_chkEndOmit.AutoSize = True
        Me.NEAG41_chkEndOmit.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_chkEndOmit.Location = New System.Drawing.Point(229, 256)
        Me.NEAG41_chkEndOmit.Name = "NEAG41_chkEndOmit"
        Me.NEAG41_chkEndOmit.Size = New System.Drawing.Size(186, 19)
        Me.NEAG41_chkEndOmit.TabIndex = 23
        Me.NEAG41_chkEndOmit.Text = "終了受給者を除外する"
        Me.NEAG41_chkEndOmit.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(67, 256)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(149, 21)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "受給者異動区分"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG41_chkSaisin
        '
        Me.NEAG41_chkSaisin.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.NEAG41_chkSaisin.AutoSize = True
        Me.NEAG41_chkSaisin.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_chkSaisin.Location = New System.Drawing.Point(486, 221)
        Me.NEAG41_chkSaisin.Name = "NEAG41_chkSaisin"
        Me.NEAG41_chkSaisin.Size = New System.Drawing.Size(138, 19)
        Me.NEAG41_chkSaisin.TabIndex = 22
        Me.NEAG41_chkSaisin.Text = "最新データのみ"
        Me.NEAG41_chkSaisin.UseVisualStyleBackColor = True
        '
        'NEAG41_cboIDoYMDYY
        '
        Me.NEAG41_cboIDoYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_cboIDoYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_cboIDoYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_cboIDoYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_cboIDoYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG41_cboIDoYMDYY.Location = New System.Drawing.Point(302, 221)
        Me.NEAG41_cboIDoYMDYY.MaxLength = 2
        Me.NEAG41_cboIDoYMDYY.Name = "NEAG41_cboIDoYMDYY"
        Me.NEAG41_cboIDoYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_cboIDoYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG41_cboIDoYMDYY.TabIndex = 19
        '
        'NEAG41_cboIDoYMDMM
        '
        Me.NEAG41_cboIDoYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_cboIDoYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_cboIDoYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_cboIDoYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_cboIDoYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG41_cboIDoYMDMM.Location = New System.Drawing.Point(360, 221)
        Me.NEAG41_cboIDoYMDMM.MaxLength = 2
        Me.NEAG41_cboIDoYMDMM.Name = "NEAG41_cboIDoYMDMM"
        Me.NEAG41_cboIDoYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_cboIDoYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG41_cboIDoYMDMM.TabIndex = 20
        '
        'NEAG41_cboIDoYMDDD
        '
        Me.NEAG41_cboIDoYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_cboIDoYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_cboIDoYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_cboIDoYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_cboIDoYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG41_cboIDoYMDDD.Location = New System.Drawing.Point(417, 221)
        Me.NEAG41_cboIDoYMDDD.MaxLength = 2
        Me.NEAG41_cboIDoYMDDD.Name = "NEAG41_cboIDoYMDDD"
        Me.NEAG41_cboIDoYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_cboIDoYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG41_cboIDoYMDDD.TabIndex = 21
        '
        'NEAG41_cboIDoYMDGG
        '
        Me.NEAG41_cboIDoYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_cboIDoYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_cboIDoYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_cboIDoYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_cboIDoYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG41_cboIDoYMDGG.Location = New System.Drawing.Point(229, 221)
        Me.NEAG41_cboIDoYMDGG.Name = "NEAG41_cboIDoYMDGG"
        Me.NEAG41_cboIDoYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_cboIDoYMDGG.Size = New System.Drawing.Size(73, 21)
        Me.NEAG41_cboIDoYMDGG.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(454, 221)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(20, 21)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "日"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(397, 221)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(20, 21)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "月"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(67, 221)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(149, 21)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "異動年月日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(339, 221)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(20, 21)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "年"
        '
        'NEAG41_cboYoKaiGKBN
        '
        Me.NEAG41_cboYoKaiGKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_cboYoKaiGKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_cboYoKaiGKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_cboYoKaiGKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_cboYoKaiGKBN.Location = New System.Drawing.Point(229, 184)
        Me.NEAG41_cboYoKaiGKBN.Name = "NEAG41_cboYoKaiGKBN"
        Me.NEAG41_cboYoKaiGKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_cboYoKaiGKBN.Size = New System.Drawing.Size(168, 21)
        Me.NEAG41_cboYoKaiGKBN.TabIndex = 17
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(67, 184)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(149, 21)
        Me.Label38.TabIndex = 67
        Me.Label38.Text = "要介護状態区分"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG41_txtHiHKNKaNa
        '
        Me.NEAG41_txtHiHKNKaNa.AcceptsReturn = True
        Me.NEAG41_txtHiHKNKaNa.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_txtHiHKNKaNa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG41_txtHiHKNKaNa.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_txtHiHKNKaNa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_txtHiHKNKaNa.HideSelection = False
        Me.NEAG41_txtHiHKNKaNa.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.NEAG41_txtHiHKNKaNa.Location = New System.Drawing.Point(229, 113)
        Me.NEAG41_txtHiHKNKaNa.MaxLength = 25
        Me.NEAG41_txtHiHKNKaNa.Name = "NEAG41_txtHiHKNKaNa"
        Me.NEAG41_txtHiHKNKaNa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_txtHiHKNKaNa.Size = New System.Drawing.Size(388, 20)
        Me.NEAG41_txtHiHKNKaNa.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(67, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(149, 21)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "被保険者氏名ｶﾅ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG41_cboBirthdayYY
        '
        Me.NEAG41_cboBirthdayYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_cboBirthdayYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_cboBirthdayYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_cboBirthdayYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_cboBirthdayYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG41_cboBirthdayYY.Location = New System.Drawing.Point(302, 149)
        Me.NEAG41_cboBirthdayYY.MaxLength = 2
        Me.NEAG41_cboBirthdayYY.Name = "NEAG41_cboBirthdayYY"
        Me.NEAG41_cboBirthdayYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_cboBirthdayYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG41_cboBirthdayYY.TabIndex = 14
        '
        'NEAG41_cboBirthdayMM
        '
        Me.NEAG41_cboBirthdayMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_cboBirthdayMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_cboBirthdayMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_cboBirthdayMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_cboBirthdayMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG41_cboBirthdayMM.Location = New System.Drawing.Point(360, 149)
        Me.NEAG41_cboBirthdayMM.MaxLength = 2
        Me.NEAG41_cboBirthdayMM.Name = "NEAG41_cboBirthdayMM"
        Me.NEAG41_cboBirthdayMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_cboBirthdayMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG41_cboBirthdayMM.TabIndex = 15
        '
        'NEAG41_cboBirthdayDD
        '
        Me.NEAG41_cboBirthdayDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_cboBirthdayDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_cboBirthdayDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_cboBirthdayDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_cboBirthdayDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG41_cboBirthdayDD.Location = New System.Drawing.Point(417, 149)
        Me.NEAG41_cboBirthdayDD.MaxLength = 2
        Me.NEAG41_cboBirthdayDD.Name = "NEAG41_cboBirthdayDD"
        Me.NEAG41_cboBirthdayDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_cboBirthdayDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG41_cboBirthdayDD.TabIndex = 16
        '
        'NEAG41_cboBirthdayGG
        '
        Me.NEAG41_cboBirthdayGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_cboBirthdayGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_cboBirthdayGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_cboBirthdayGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_cboBirthdayGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG41_cboBirthdayGG.Location = New System.Drawing.Point(229, 149)
        Me.NEAG41_cboBirthdayGG.Name = "NEAG41_cboBirthdayGG"
        Me.NEAG41_cboBirthdayGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_cboBirthdayGG.Size = New System.Drawing.Size(73, 21)
        Me.NEAG41_cboBirthdayGG.TabIndex = 13
        '
        'NEAG41_txtKiSaiHKNNo
        '
        Me.NEAG41_txtKiSaiHKNNo.AcceptsReturn = True
        Me.NEAG41_txtKiSaiHKNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_txtKiSaiHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG41_txtKiSaiHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_txtKiSaiHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_txtKiSaiHKNNo.HideSelection = False
        Me.NEAG41_txtKiSaiHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG41_txtKiSaiHKNNo.Location = New System.Drawing.Point(229, 42)
        Me.NEAG41_txtKiSaiHKNNo.MaxLength = 6
        Me.NEAG41_txtKiSaiHKNNo.Name = "NEAG41_txtKiSaiHKNNo"
        Me.NEAG41_txtKiSaiHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_txtKiSaiHKNNo.Size = New System.Drawing.Size(110, 20)
        Me.NEAG41_txtKiSaiHKNNo.TabIndex = 10
        '
        '_Label10_0
        '
        Me._Label10_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_0.Location = New System.Drawing.Point(454, 149)
        Me._Label10_0.Name = "_Label10_0"
        Me._Label10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_0.Size = New System.Drawing.Size(20, 21)
        Me._Label10_0.TabIndex = 30
        Me._Label10_0.Text = "日"
        '
        '_Label11_0
        '
        Me._Label11_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_0.Location = New System.Drawing.Point(397, 149)
        Me._Label11_0.Name = "_Label11_0"
        Me._Label11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_0.Size = New System.Drawing.Size(20, 21)
        Me._Label11_0.TabIndex = 31
        Me._Label11_0.Text = "月"
        '
        '_Label4_0
        '
        Me._Label4_0.BackColor = System.Drawing.Color.Transparent
        Me._Label4_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_0.Location = New System.Drawing.Point(67, 149)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_0.Size = New System.Drawing.Size(149, 21)
        Me._Label4_0.TabIndex = 33
        Me._Label4_0.Text = "生年月日"
        Me._Label4_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG41_txtHiHKNNo
        '
        Me.NEAG41_txtHiHKNNo.AcceptsReturn = True
        Me.NEAG41_txtHiHKNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG41_txtHiHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG41_txtHiHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_txtHiHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG41_txtHiHKNNo.HideSelection = False
        Me.NEAG41_txtHiHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG41_txtHiHKNNo.Location = New System.Drawing.Point(229, 78)
        Me.NEAG41_txtHiHKNNo.MaxLength = 10
        Me.NEAG41_txtHiHKNNo.Name = "NEAG41_txtHiHKNNo"
        Me.NEAG41_txtHiHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_txtHiHKNNo.Size = New System.Drawing.Size(168, 20)
        Me.NEAG41_txtHiHKNNo.TabIndex = 11
        '
        '_Label12_0
        '
        Me._Label12_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_0.Location = New System.Drawing.Point(339, 149)
        Me._Label12_0.Name = "_Label12_0"
        Me._Label12_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_0.Size = New System.Drawing.Size(20, 21)
        Me._Label12_0.TabIndex = 32
        Me._Label12_0.Text = "年"
        '
        '_Label5_0
        '
        Me._Label5_0.BackColor = System.Drawing.Color.Transparent
        Me._Label5_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label5_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label5_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label5_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label5_0.Location = New System.Drawing.Point(67, 42)
        Me._Label5_0.Name = "_Label5_0"
        Me._Label5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label5_0.Size = New System.Drawing.Size(149, 21)
        Me._Label5_0.TabIndex = 29
        Me._Label5_0.Text = "証記載保険者番号"
        Me._Label5_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label3_0
        '
        Me._Label3_0.BackColor = System.Drawing.Color.Transparent
        Me._Label3_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label3_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label3_0.Location = New System.Drawing.Point(67, 78)
        Me._Label3_0.Name = "_Label3_0"
        Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label3_0.Size = New System.Drawing.Size(149, 21)
        Me._Label3_0.TabIndex = 34
        Me._Label3_0.Text = "被保険者番号"
        Me._Label3_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.NEAG41_cmdSearch)
        Me.Frame4.Controls.Add(Me.NEAG41_cmdCancel)
        Me.Frame4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(12, 386)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(737, 49)
        Me.Frame4.TabIndex = 33
        Me.Frame4.TabStop = False
        '
        'NEAG41_cmdSearch
        '
        Me.NEAG41_cmdSearch.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG41_cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_cmdSearch.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG41_cmdSearch.Location = New System.Drawing.Point(487, 14)
        Me.NEAG41_cmdSearch.Name = "NEAG41_cmdSearch"
        Me.NEAG41_cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_cmdSearch.Size = New System.Drawing.Size(101, 29)
        Me.NEAG41_cmdSearch.TabIndex = 30
        Me.NEAG41_cmdSearch.Text = "検索"
        Me.NEAG41_cmdSearch.UseVisualStyleBackColor = False
        '
        'NEAG41_cmdCancel
        '
        Me.NEAG41_cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.NEAG41_cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG41_cmdCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG41_cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NEAG41_cmdCancel.Location = New System.Drawing.Point(617, 14)
        Me.NEAG41_cmdCancel.Name = "NEAG41_cmdCancel"
        Me.NEAG41_cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG41_cmdCancel.Size = New System.Drawing.Size(101, 29)
        Me.NEAG41_cmdCancel.TabIndex = 31
        Me.NEAG41_cmdCancel.Text = "キャンセル"
        Me.NEAG41_cmdCancel.UseVisualStyleBackColor = False
        '
        'NEAG41
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 447)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me._Frame1_1)
        Me.Controls.Add(Me._Frame1_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "NEAG41"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "受給者台帳検索(NEAG41)"
        Me._Frame1_1.ResumeLayout(False)
        Me._Frame1_0.ResumeLayout(False)
        Me._Frame1_0.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
