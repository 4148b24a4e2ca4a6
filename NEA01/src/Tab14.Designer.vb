Partial Class Tab14
    Inherits System.Windows.Forms.UserControl
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()>  _
	Private Sub InitializeComponent()
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.NEAG04_txtKNPKJNNo = New System.Windows.Forms.TextBox
        Me.NEAG04_txtKNPHIHKNNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.NEAG04_txtKNPHKNNo = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.NEAG04_txtKOKIHIHKNNo = New System.Windows.Forms.TextBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.NEAG04_txtKOKIHKNNo = New System.Windows.Forms.TextBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.NEAG04_cboYobouEndYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboYobouEndYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboYobouEndYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboYobouStrYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboYobouStrYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboYobouStrYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboYobouStrYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboYobouEndYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboYobouKBN = New System.Windows.Forms.ComboBox
        Me._Label10_4 = New System.Windows.Forms.Label
        Me._Label11_4 = New System.Windows.Forms.Label
        Me._Label12_4 = New System.Windows.Forms.Label
        Me._Label10_1 = New System.Windows.Forms.Label
        Me._Label11_1 = New System.Windows.Forms.Label
        Me._Label12_1 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.NEAG04_txtSisetuHKNNo = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.NEAG04_cboTokureiEndYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokureiEndYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokureiEndYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokureiStrYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokureiStrYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokureiStrYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokureiStrYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokureiEndYMDGG = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboTokureiKBN = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.NEAG04_cboNiwariEndYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboNiwariEndYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboNiwariEndYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboNiwariEndYMDGG = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.NEAG04_cboNiwariStrYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboNiwariStrYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboNiwariStrYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboNiwariStrYMDGG = New System.Windows.Forms.ComboBox
        Me._Label10_0 = New System.Windows.Forms.Label
        Me._Label11_0 = New System.Windows.Forms.Label
        Me._Label12_0 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.NEAG04_cboSanwariEndYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboSanwariEndYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboSanwariEndYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboSanwariEndYMDGG = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.NEAG04_cboSanwariStrYMDYY = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboSanwariStrYMDMM = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboSanwariStrYMDDD = New System.Windows.Forms.ComboBox
        Me.NEAG04_cboSanwariStrYMDGG = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.NEAG04_txtPostCode3Bit = New System.Windows.Forms.TextBox
        Me.NEAG04_txtPostCode4Bit = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Frame6.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.Label10)
        Me.Frame6.Controls.Add(Me.NEAG04_txtKNPKJNNo)
        Me.Frame6.Controls.Add(Me.NEAG04_txtKNPHIHKNNo)
        Me.Frame6.Controls.Add(Me.Label5)
        Me.Frame6.Controls.Add(Me.NEAG04_txtKNPHKNNo)
        Me.Frame6.Controls.Add(Me.Label9)
        Me.Frame6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(3, 49)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(965, 43)
        Me.Frame6.TabIndex = 38
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "国民健康保険資格"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(682, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(154, 21)
        Me.Label10.TabIndex = 59
        Me.Label10.Text = "宛名番号"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG04_txtKNPKJNNo
        '
        Me.NEAG04_txtKNPKJNNo.AcceptsReturn = True
        Me.NEAG04_txtKNPKJNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtKNPKJNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtKNPKJNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtKNPKJNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtKNPKJNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtKNPKJNNo.Location = New System.Drawing.Point(842, 17)
        Me.NEAG04_txtKNPKJNNo.MaxLength = 10
        Me.NEAG04_txtKNPKJNNo.Name = "NEAG04_txtKNPKJNNo"
        Me.NEAG04_txtKNPKJNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtKNPKJNNo.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtKNPKJNNo.TabIndex = 45
        '
        'NEAG04_txtKNPHIHKNNo
        '
        Me.NEAG04_txtKNPHIHKNNo.AcceptsReturn = True
        Me.NEAG04_txtKNPHIHKNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtKNPHIHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtKNPHIHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtKNPHIHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtKNPHIHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtKNPHIHKNNo.Location = New System.Drawing.Point(441, 17)
        Me.NEAG04_txtKNPHIHKNNo.MaxLength = 20
        Me.NEAG04_txtKNPHIHKNNo.Name = "NEAG04_txtKNPHIHKNNo"
        Me.NEAG04_txtKNPHIHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtKNPHIHKNNo.Size = New System.Drawing.Size(235, 20)
        Me.NEAG04_txtKNPHIHKNNo.TabIndex = 44
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(294, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(142, 21)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "被保険者証番号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG04_txtKNPHKNNo
        '
        Me.NEAG04_txtKNPHKNNo.AcceptsReturn = True
        Me.NEAG04_txtKNPHKNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtKNPHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtKNPHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtKNPHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtKNPHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtKNPHKNNo.Location = New System.Drawing.Point(161, 17)
        Me.NEAG04_txtKNPHKNNo.MaxLength = 8
        Me.NEAG04_txtKNPHKNNo.Name = "NEAG04_txtKNPHKNNo"
        Me.NEAG04_txtKNPHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtKNPHKNNo.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtKNPHKNNo.TabIndex = 43
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(20, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(137, 21)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "保険者番号"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(20, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(219, 21)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "保険者番号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(504, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(213, 21)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "被保険者番号"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG04_txtKOKIHIHKNNo
        '
        Me.NEAG04_txtKOKIHIHKNNo.AcceptsReturn = True
        Me.NEAG04_txtKOKIHIHKNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtKOKIHIHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtKOKIHIHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtKOKIHIHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtKOKIHIHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtKOKIHIHKNNo.Location = New System.Drawing.Point(720, 16)
        Me.NEAG04_txtKOKIHIHKNNo.MaxLength = 8
        Me.NEAG04_txtKOKIHIHKNNo.Name = "NEAG04_txtKOKIHIHKNNo"
        Me.NEAG04_txtKOKIHIHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtKOKIHIHKNNo.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtKOKIHIHKNNo.TabIndex = 42
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG04_txtKOKIHKNNo)
        Me.Frame1.Controls.Add(Me.NEAG04_txtKOKIHIHKNNo)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(965, 43)
        Me.Frame1.TabIndex = 14
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "後期高齢者医療資格"
        '
        'NEAG04_txtKOKIHKNNo
        '
        Me.NEAG04_txtKOKIHKNNo.AcceptsReturn = True
        Me.NEAG04_txtKOKIHKNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtKOKIHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtKOKIHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtKOKIHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtKOKIHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtKOKIHKNNo.Location = New System.Drawing.Point(242, 16)
        Me.NEAG04_txtKOKIHKNNo.MaxLength = 8
        Me.NEAG04_txtKOKIHKNNo.Name = "NEAG04_txtKOKIHKNNo"
        Me.NEAG04_txtKOKIHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtKOKIHKNNo.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtKOKIHKNNo.TabIndex = 41
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.NEAG04_cboYobouEndYMDYY)
        Me.Frame3.Controls.Add(Me.NEAG04_cboYobouEndYMDMM)
        Me.Frame3.Controls.Add(Me.NEAG04_cboYobouEndYMDDD)
        Me.Frame3.Controls.Add(Me.NEAG04_cboYobouStrYMDYY)
        Me.Frame3.Controls.Add(Me.NEAG04_cboYobouStrYMDMM)
        Me.Frame3.Controls.Add(Me.NEAG04_cboYobouStrYMDDD)
        Me.Frame3.Controls.Add(Me.NEAG04_cboYobouStrYMDGG)
        Me.Frame3.Controls.Add(Me.NEAG04_cboYobouEndYMDGG)
        Me.Frame3.Controls.Add(Me.NEAG04_cboYobouKBN)
        Me.Frame3.Controls.Add(Me._Label10_4)
        Me.Frame3.Controls.Add(Me._Label11_4)
        Me.Frame3.Controls.Add(Me._Label12_4)
        Me.Frame3.Controls.Add(Me._Label10_1)
        Me.Frame3.Controls.Add(Me._Label11_1)
        Me.Frame3.Controls.Add(Me._Label12_1)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(3, 94)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(965, 68)
        Me.Frame3.TabIndex = 39
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "二次予防事業"
        '
        'NEAG04_cboYobouEndYMDYY
        '
        Me.NEAG04_cboYobouEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboYobouEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboYobouEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboYobouEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboYobouEndYMDYY.Location = New System.Drawing.Point(784, 41)
        Me.NEAG04_cboYobouEndYMDYY.Name = "NEAG04_cboYobouEndYMDYY"
        Me.NEAG04_cboYobouEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboYobouEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboYobouEndYMDYY.TabIndex = 52
        '
        'NEAG04_cboYobouEndYMDMM
        '
        Me.NEAG04_cboYobouEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboYobouEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboYobouEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboYobouEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboYobouEndYMDMM.Location = New System.Drawing.Point(843, 41)
        Me.NEAG04_cboYobouEndYMDMM.Name = "NEAG04_cboYobouEndYMDMM"
        Me.NEAG04_cboYobouEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboYobouEndYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboYobouEndYMDMM.TabIndex = 53
        '
        'NEAG04_cboYobouEndYMDDD
        '
        Me.NEAG04_cboYobouEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboYobouEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboYobouEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboYobouEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboYobouEndYMDDD.Location = New System.Drawing.Point(898, 41)
        Me.NEAG04_cboYobouEndYMDDD.Name = "NEAG04_cboYobouEndYMDDD"
        Me.NEAG04_cboYobouEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboYobouEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboYobouEndYMDDD.TabIndex = 54
        '
        'NEAG04_cboYobouStrYMDYY
        '
        Me.NEAG04_cboYobouStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboYobouStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboYobouStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboYobouStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboYobouStrYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboYobouStrYMDYY.Location = New System.Drawing.Point(306, 41)
        Me.NEAG04_cboYobouStrYMDYY.Name = "NEAG04_cboYobouStrYMDYY"
        Me.NEAG04_cboYobouStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboYobouStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboYobouStrYMDYY.TabIndex = 48
        '
        'NEAG04_cboYobouStrYMDMM
        '
        Me.NEAG04_cboYobouStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboYobouStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboYobouStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboYobouStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboYobouStrYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboYobouStrYMDMM.Location = New System.Drawing.Point(362, 41)
        Me.NEAG04_cboYobouStrYMDMM.Name = "NEAG04_cboYobouStrYMDMM"
        Me.NEAG04_cboYobouStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboYobouStrYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboYobouStrYMDMM.TabIndex = 49
        '
        'NEAG04_cboYobouStrYMDDD
        '
        Me.NEAG04_cboYobouStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboYobouStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboYobouStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboYobouStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboYobouStrYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboYobouStrYMDDD.Location = New System.Drawing.Point(419, 41)
        Me.NEAG04_cboYobouStrYMDDD.Name = "NEAG04_cboYobouStrYMDDD"
        Me.NEAG04_cboYobouStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboYobouStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboYobouStrYMDDD.TabIndex = 50
        '
        'NEAG04_cboYobouStrYMDGG
        '
        Me.NEAG04_cboYobouStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboYobouStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboYobouStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboYobouStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboYobouStrYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboYobouStrYMDGG.Location = New System.Drawing.Point(242, 41)
        Me.NEAG04_cboYobouStrYMDGG.Name = "NEAG04_cboYobouStrYMDGG"
        Me.NEAG04_cboYobouStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboYobouStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboYobouStrYMDGG.TabIndex = 47
        '
        'NEAG04_cboYobouEndYMDGG
        '
        Me.NEAG04_cboYobouEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboYobouEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboYobouEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboYobouEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboYobouEndYMDGG.Location = New System.Drawing.Point(720, 41)
        Me.NEAG04_cboYobouEndYMDGG.Name = "NEAG04_cboYobouEndYMDGG"
        Me.NEAG04_cboYobouEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboYobouEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboYobouEndYMDGG.TabIndex = 51
        '
        'NEAG04_cboYobouKBN
        '
        Me.NEAG04_cboYobouKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboYobouKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboYobouKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboYobouKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboYobouKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboYobouKBN.Location = New System.Drawing.Point(242, 17)
        Me.NEAG04_cboYobouKBN.MaxLength = 1
        Me.NEAG04_cboYobouKBN.Name = "NEAG04_cboYobouKBN"
        Me.NEAG04_cboYobouKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboYobouKBN.Size = New System.Drawing.Size(116, 21)
        Me.NEAG04_cboYobouKBN.TabIndex = 46
        '
        '_Label10_4
        '
        Me._Label10_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_4.Location = New System.Drawing.Point(935, 41)
        Me._Label10_4.Name = "_Label10_4"
        Me._Label10_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_4.Size = New System.Drawing.Size(20, 21)
        Me._Label10_4.TabIndex = 59
        Me._Label10_4.Text = "日"
        '
        '_Label11_4
        '
        Me._Label11_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_4.Location = New System.Drawing.Point(880, 41)
        Me._Label11_4.Name = "_Label11_4"
        Me._Label11_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_4.Size = New System.Drawing.Size(20, 21)
        Me._Label11_4.TabIndex = 60
        Me._Label11_4.Text = "月"
        '
        '_Label12_4
        '
        Me._Label12_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_4.Location = New System.Drawing.Point(822, 41)
        Me._Label12_4.Name = "_Label12_4"
        Me._Label12_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_4.Size = New System.Drawing.Size(20, 21)
        Me._Label12_4.TabIndex = 61
        Me._Label12_4.Text = "年"
        '
        '_Label10_1
        '
        Me._Label10_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_1.Location = New System.Drawing.Point(455, 41)
        Me._Label10_1.Name = "_Label10_1"
        Me._Label10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_1.Size = New System.Drawing.Size(20, 21)
        Me._Label10_1.TabIndex = 2
        Me._Label10_1.Text = "日"
        '
        '_Label11_1
        '
        Me._Label11_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_1.Location = New System.Drawing.Point(399, 41)
        Me._Label11_1.Name = "_Label11_1"
        Me._Label11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_1.Size = New System.Drawing.Size(20, 21)
        Me._Label11_1.TabIndex = 3
        Me._Label11_1.Text = "月"
        '
        '_Label12_1
        '
        Me._Label12_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_1.Location = New System.Drawing.Point(342, 41)
        Me._Label12_1.Name = "_Label12_1"
        Me._Label12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_1.Size = New System.Drawing.Size(20, 21)
        Me._Label12_1.TabIndex = 4
        Me._Label12_1.Text = "年"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(504, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(213, 21)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "有効期間終了年月日"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(20, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(219, 21)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "有効期間開始年月日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(20, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(219, 21)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "区分コード"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.NEAG04_txtSisetuHKNNo)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.NEAG04_cboTokureiEndYMDYY)
        Me.GroupBox1.Controls.Add(Me.NEAG04_cboTokureiEndYMDMM)
        Me.GroupBox1.Controls.Add(Me.NEAG04_cboTokureiEndYMDDD)
        Me.GroupBox1.Controls.Add(Me.NEAG04_cboTokureiStrYMDYY)
        Me.GroupBox1.Controls.Add(Me.NEAG04_cboTokureiStrYMDMM)
        Me.GroupBox1.Controls.Add(Me.NEAG04_cboTokureiStrYMDDD)
        Me.GroupBox1.Controls.Add(Me.NEAG04_cboTokureiStrYMDGG)
        Me.GroupBox1.Controls.Add(Me.NEAG04_cboTokureiEndYMDGG)
        Me.GroupBox1.Controls.Add(Me.NEAG04_cboTokureiKBN)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(3, 165)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(965, 69)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "住所地特例"
        '
        'NEAG04_txtSisetuHKNNo
        '
        Me.NEAG04_txtSisetuHKNNo.AcceptsReturn = True
        Me.NEAG04_txtSisetuHKNNo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_txtSisetuHKNNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG04_txtSisetuHKNNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_txtSisetuHKNNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_txtSisetuHKNNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_txtSisetuHKNNo.Location = New System.Drawing.Point(720, 17)
        Me.NEAG04_txtSisetuHKNNo.MaxLength = 6
        Me.NEAG04_txtSisetuHKNNo.Name = "NEAG04_txtSisetuHKNNo"
        Me.NEAG04_txtSisetuHKNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_txtSisetuHKNNo.Size = New System.Drawing.Size(116, 20)
        Me.NEAG04_txtSisetuHKNNo.TabIndex = 56
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(504, 17)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(219, 21)
        Me.Label18.TabIndex = 63
        Me.Label18.Text = "施設所在保険者番号"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG04_cboTokureiEndYMDYY
        '
        Me.NEAG04_cboTokureiEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokureiEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokureiEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokureiEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokureiEndYMDYY.Location = New System.Drawing.Point(784, 41)
        Me.NEAG04_cboTokureiEndYMDYY.MaxLength = 2
        Me.NEAG04_cboTokureiEndYMDYY.Name = "NEAG04_cboTokureiEndYMDYY"
        Me.NEAG04_cboTokureiEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokureiEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokureiEndYMDYY.TabIndex = 62
        '
        'NEAG04_cboTokureiEndYMDMM
        '
        Me.NEAG04_cboTokureiEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokureiEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokureiEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokureiEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokureiEndYMDMM.Location = New System.Drawing.Point(843, 41)
        Me.NEAG04_cboTokureiEndYMDMM.MaxLength = 2
        Me.NEAG04_cboTokureiEndYMDMM.Name = "NEAG04_cboTokureiEndYMDMM"
        Me.NEAG04_cboTokureiEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokureiEndYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokureiEndYMDMM.TabIndex = 63
        '
        'NEAG04_cboTokureiEndYMDDD
        '
        Me.NEAG04_cboTokureiEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokureiEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokureiEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokureiEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokureiEndYMDDD.Location = New System.Drawing.Point(898, 41)
        Me.NEAG04_cboTokureiEndYMDDD.MaxLength = 2
        Me.NEAG04_cboTokureiEndYMDDD.Name = "NEAG04_cboTokureiEndYMDDD"
        Me.NEAG04_cboTokureiEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokureiEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokureiEndYMDDD.TabIndex = 64
        '
        'NEAG04_cboTokureiStrYMDYY
        '
        Me.NEAG04_cboTokureiStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokureiStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokureiStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokureiStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokureiStrYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboTokureiStrYMDYY.Location = New System.Drawing.Point(306, 41)
        Me.NEAG04_cboTokureiStrYMDYY.MaxLength = 2
        Me.NEAG04_cboTokureiStrYMDYY.Name = "NEAG04_cboTokureiStrYMDYY"
        Me.NEAG04_cboTokureiStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokureiStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokureiStrYMDYY.TabIndex = 58
        '
        'NEAG04_cboTokureiStrYMDMM
        '
        Me.NEAG04_cboTokureiStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokureiStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokureiStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokureiStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokureiStrYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboTokureiStrYMDMM.Location = New System.Drawing.Point(362, 41)
        Me.NEAG04_cboTokureiStrYMDMM.MaxLength = 2
        Me.NEAG04_cboTokureiStrYMDMM.Name = "NEAG04_cboTokureiStrYMDMM"
        Me.NEAG04_cboTokureiStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokureiStrYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokureiStrYMDMM.TabIndex = 59
        '
        'NEAG04_cboTokureiStrYMDDD
        '
        Me.NEAG04_cboTokureiStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokureiStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokureiStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokureiStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokureiStrYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboTokureiStrYMDDD.Location = New System.Drawing.Point(419, 41)
        Me.NEAG04_cboTokureiStrYMDDD.MaxLength = 2
        Me.NEAG04_cboTokureiStrYMDDD.Name = "NEAG04_cboTokureiStrYMDDD"
        Me.NEAG04_cboTokureiStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokureiStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboTokureiStrYMDDD.TabIndex = 60
        '
        'NEAG04_cboTokureiStrYMDGG
        '
        Me.NEAG04_cboTokureiStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokureiStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokureiStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokureiStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokureiStrYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboTokureiStrYMDGG.Location = New System.Drawing.Point(242, 41)
        Me.NEAG04_cboTokureiStrYMDGG.Name = "NEAG04_cboTokureiStrYMDGG"
        Me.NEAG04_cboTokureiStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokureiStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboTokureiStrYMDGG.TabIndex = 57
        '
        'NEAG04_cboTokureiEndYMDGG
        '
        Me.NEAG04_cboTokureiEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokureiEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokureiEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokureiEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokureiEndYMDGG.Location = New System.Drawing.Point(720, 41)
        Me.NEAG04_cboTokureiEndYMDGG.Name = "NEAG04_cboTokureiEndYMDGG"
        Me.NEAG04_cboTokureiEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokureiEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboTokureiEndYMDGG.TabIndex = 61
        '
        'NEAG04_cboTokureiKBN
        '
        Me.NEAG04_cboTokureiKBN.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboTokureiKBN.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboTokureiKBN.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboTokureiKBN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboTokureiKBN.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG04_cboTokureiKBN.Location = New System.Drawing.Point(242, 17)
        Me.NEAG04_cboTokureiKBN.MaxLength = 1
        Me.NEAG04_cboTokureiKBN.Name = "NEAG04_cboTokureiKBN"
        Me.NEAG04_cboTokureiKBN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboTokureiKBN.Size = New System.Drawing.Size(116, 21)
        Me.NEAG04_cboTokureiKBN.TabIndex = 55
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(935, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(20, 21)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "日"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(880, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(20, 21)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "月"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(822, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(20, 21)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "年"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(455, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(20, 21)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "日"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(399, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(20, 21)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "月"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(342, 41)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(20, 21)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "年"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(504, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(213, 21)
        Me.Label15.TabIndex = 62
        Me.Label15.Text = "住所地特例適用終了年月日"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(20, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(219, 21)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "住所地特例適用開始年月日"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(20, 17)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(219, 21)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "住所地特例対象者区分コード"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.NEAG04_cboNiwariEndYMDYY)
        Me.GroupBox2.Controls.Add(Me.NEAG04_cboNiwariEndYMDMM)
        Me.GroupBox2.Controls.Add(Me.NEAG04_cboNiwariEndYMDDD)
        Me.GroupBox2.Controls.Add(Me.NEAG04_cboNiwariEndYMDGG)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.NEAG04_cboNiwariStrYMDYY)
        Me.GroupBox2.Controls.Add(Me.NEAG04_cboNiwariStrYMDMM)
        Me.GroupBox2.Controls.Add(Me.NEAG04_cboNiwariStrYMDDD)
        Me.GroupBox2.Controls.Add(Me.NEAG04_cboNiwariStrYMDGG)
        Me.GroupBox2.Controls.Add(Me._Label10_0)
        Me.GroupBox2.Controls.Add(Me._Label11_0)
        Me.GroupBox2.Controls.Add(Me._Label12_0)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 237)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(965, 42)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "二割負担"
        '
        'NEAG04_cboNiwariEndYMDYY
        '
        Me.NEAG04_cboNiwariEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNiwariEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNiwariEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNiwariEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNiwariEndYMDYY.Location = New System.Drawing.Point(784, 15)
        Me.NEAG04_cboNiwariEndYMDYY.Name = "NEAG04_cboNiwariEndYMDYY"
        Me.NEAG04_cboNiwariEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNiwariEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboNiwariEndYMDYY.TabIndex = 80
        '
        'NEAG04_cboNiwariEndYMDMM
        '
        Me.NEAG04_cboNiwariEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNiwariEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNiwariEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNiwariEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNiwariEndYMDMM.Location = New System.Drawing.Point(843, 15)
        Me.NEAG04_cboNiwariEndYMDMM.Name = "NEAG04_cboNiwariEndYMDMM"
        Me.NEAG04_cboNiwariEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNiwariEndYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboNiwariEndYMDMM.TabIndex = 81
        '
        'NEAG04_cboNiwariEndYMDDD
        '
        Me.NEAG04_cboNiwariEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNiwariEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNiwariEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNiwariEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNiwariEndYMDDD.Location = New System.Drawing.Point(898, 15)
        Me.NEAG04_cboNiwariEndYMDDD.Name = "NEAG04_cboNiwariEndYMDDD"
        Me.NEAG04_cboNiwariEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNiwariEndYMDDD.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboNiwariEndYMDDD.TabIndex = 82
        '
        'NEAG04_cboNiwariEndYMDGG
        '
        Me.NEAG04_cboNiwariEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNiwariEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNiwariEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNiwariEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNiwariEndYMDGG.Location = New System.Drawing.Point(720, 15)
        Me.NEAG04_cboNiwariEndYMDGG.Name = "NEAG04_cboNiwariEndYMDGG"
        Me.NEAG04_cboNiwariEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNiwariEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboNiwariEndYMDGG.TabIndex = 79
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(935, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(20, 21)
        Me.Label19.TabIndex = 75
        Me.Label19.Text = "日"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(880, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(20, 21)
        Me.Label20.TabIndex = 76
        Me.Label20.Text = "月"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(822, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(20, 21)
        Me.Label21.TabIndex = 77
        Me.Label21.Text = "年"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(504, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(213, 21)
        Me.Label32.TabIndex = 78
        Me.Label32.Text = "二割負担適用終了年月日"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG04_cboNiwariStrYMDYY
        '
        Me.NEAG04_cboNiwariStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNiwariStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNiwariStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNiwariStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNiwariStrYMDYY.Location = New System.Drawing.Point(305, 15)
        Me.NEAG04_cboNiwariStrYMDYY.Name = "NEAG04_cboNiwariStrYMDYY"
        Me.NEAG04_cboNiwariStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNiwariStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboNiwariStrYMDYY.TabIndex = 72
        '
        'NEAG04_cboNiwariStrYMDMM
        '
        Me.NEAG04_cboNiwariStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNiwariStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNiwariStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNiwariStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNiwariStrYMDMM.Location = New System.Drawing.Point(361, 15)
        Me.NEAG04_cboNiwariStrYMDMM.Name = "NEAG04_cboNiwariStrYMDMM"
        Me.NEAG04_cboNiwariStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNiwariStrYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboNiwariStrYMDMM.TabIndex = 73
        '
        'NEAG04_cboNiwariStrYMDDD
        '
        Me.NEAG04_cboNiwariStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNiwariStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNiwariStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNiwariStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNiwariStrYMDDD.Location = New System.Drawing.Point(417, 15)
        Me.NEAG04_cboNiwariStrYMDDD.Name = "NEAG04_cboNiwariStrYMDDD"
        Me.NEAG04_cboNiwariStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNiwariStrYMDDD.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboNiwariStrYMDDD.TabIndex = 74
        '
        'NEAG04_cboNiwariStrYMDGG
        '
        Me.NEAG04_cboNiwariStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboNiwariStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboNiwariStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboNiwariStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboNiwariStrYMDGG.Location = New System.Drawing.Point(242, 15)
        Me.NEAG04_cboNiwariStrYMDGG.Name = "NEAG04_cboNiwariStrYMDGG"
        Me.NEAG04_cboNiwariStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboNiwariStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboNiwariStrYMDGG.TabIndex = 70
        '
        '_Label10_0
        '
        Me._Label10_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_0.Location = New System.Drawing.Point(453, 15)
        Me._Label10_0.Name = "_Label10_0"
        Me._Label10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_0.Size = New System.Drawing.Size(20, 21)
        Me._Label10_0.TabIndex = 67
        Me._Label10_0.Text = "日"
        '
        '_Label11_0
        '
        Me._Label11_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_0.Location = New System.Drawing.Point(397, 15)
        Me._Label11_0.Name = "_Label11_0"
        Me._Label11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_0.Size = New System.Drawing.Size(20, 21)
        Me._Label11_0.TabIndex = 68
        Me._Label11_0.Text = "月"
        '
        '_Label12_0
        '
        Me._Label12_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_0.Location = New System.Drawing.Point(341, 15)
        Me._Label12_0.Name = "_Label12_0"
        Me._Label12_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_0.Size = New System.Drawing.Size(20, 21)
        Me._Label12_0.TabIndex = 69
        Me._Label12_0.Text = "年"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(20, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(219, 21)
        Me.Label37.TabIndex = 71
        Me.Label37.Text = "二割負担適用開始年月日"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.NEAG04_cboSanwariEndYMDYY)
        Me.GroupBox3.Controls.Add(Me.NEAG04_cboSanwariEndYMDMM)
        Me.GroupBox3.Controls.Add(Me.NEAG04_cboSanwariEndYMDDD)
        Me.GroupBox3.Controls.Add(Me.NEAG04_cboSanwariEndYMDGG)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.NEAG04_cboSanwariStrYMDYY)
        Me.GroupBox3.Controls.Add(Me.NEAG04_cboSanwariStrYMDMM)
        Me.GroupBox3.Controls.Add(Me.NEAG04_cboSanwariStrYMDDD)
        Me.GroupBox3.Controls.Add(Me.NEAG04_cboSanwariStrYMDGG)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 283)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(965, 42)
        Me.GroupBox3.TabIndex = 83
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "三割負担"
        '
        'NEAG04_cboSanwariEndYMDYY
        '
        Me.NEAG04_cboSanwariEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSanwariEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSanwariEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSanwariEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSanwariEndYMDYY.Location = New System.Drawing.Point(784, 15)
        Me.NEAG04_cboSanwariEndYMDYY.Name = "NEAG04_cboSanwariEndYMDYY"
        Me.NEAG04_cboSanwariEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSanwariEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSanwariEndYMDYY.TabIndex = 91
        '
        'NEAG04_cboSanwariEndYMDMM
        '
        Me.NEAG04_cboSanwariEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSanwariEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSanwariEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSanwariEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSanwariEndYMDMM.Location = New System.Drawing.Point(843, 15)
        Me.NEAG04_cboSanwariEndYMDMM.Name = "NEAG04_cboSanwariEndYMDMM"
        Me.NEAG04_cboSanwariEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSanwariEndYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboSanwariEndYMDMM.TabIndex = 92
        '
        'NEAG04_cboSanwariEndYMDDD
        '
        Me.NEAG04_cboSanwariEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSanwariEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSanwariEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSanwariEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSanwariEndYMDDD.Location = New System.Drawing.Point(898, 15)
        Me.NEAG04_cboSanwariEndYMDDD.Name = "NEAG04_cboSanwariEndYMDDD"
        Me.NEAG04_cboSanwariEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSanwariEndYMDDD.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboSanwariEndYMDDD.TabIndex = 93
        '
        'NEAG04_cboSanwariEndYMDGG
        '
        Me.NEAG04_cboSanwariEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSanwariEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSanwariEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSanwariEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSanwariEndYMDGG.Location = New System.Drawing.Point(720, 15)
        Me.NEAG04_cboSanwariEndYMDGG.Name = "NEAG04_cboSanwariEndYMDGG"
        Me.NEAG04_cboSanwariEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSanwariEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboSanwariEndYMDGG.TabIndex = 90
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(935, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(20, 21)
        Me.Label22.TabIndex = 75
        Me.Label22.Text = "日"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(880, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(20, 21)
        Me.Label23.TabIndex = 76
        Me.Label23.Text = "月"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(822, 15)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(20, 21)
        Me.Label24.TabIndex = 92
        Me.Label24.Text = "年"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(504, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(213, 21)
        Me.Label25.TabIndex = 89
        Me.Label25.Text = "三割負担適用終了年月日"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG04_cboSanwariStrYMDYY
        '
        Me.NEAG04_cboSanwariStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSanwariStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSanwariStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSanwariStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSanwariStrYMDYY.Location = New System.Drawing.Point(305, 15)
        Me.NEAG04_cboSanwariStrYMDYY.Name = "NEAG04_cboSanwariStrYMDYY"
        Me.NEAG04_cboSanwariStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSanwariStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG04_cboSanwariStrYMDYY.TabIndex = 86
        '
        'NEAG04_cboSanwariStrYMDMM
        '
        Me.NEAG04_cboSanwariStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSanwariStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSanwariStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSanwariStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSanwariStrYMDMM.Location = New System.Drawing.Point(361, 15)
        Me.NEAG04_cboSanwariStrYMDMM.Name = "NEAG04_cboSanwariStrYMDMM"
        Me.NEAG04_cboSanwariStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSanwariStrYMDMM.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboSanwariStrYMDMM.TabIndex = 87
        '
        'NEAG04_cboSanwariStrYMDDD
        '
        Me.NEAG04_cboSanwariStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSanwariStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSanwariStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSanwariStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSanwariStrYMDDD.Location = New System.Drawing.Point(417, 15)
        Me.NEAG04_cboSanwariStrYMDDD.Name = "NEAG04_cboSanwariStrYMDDD"
        Me.NEAG04_cboSanwariStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSanwariStrYMDDD.Size = New System.Drawing.Size(37, 21)
        Me.NEAG04_cboSanwariStrYMDDD.TabIndex = 88
        '
        'NEAG04_cboSanwariStrYMDGG
        '
        Me.NEAG04_cboSanwariStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG04_cboSanwariStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG04_cboSanwariStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG04_cboSanwariStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG04_cboSanwariStrYMDGG.Location = New System.Drawing.Point(242, 15)
        Me.NEAG04_cboSanwariStrYMDGG.Name = "NEAG04_cboSanwariStrYMDGG"
        Me.NEAG04_cboSanwariStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG04_cboSanwariStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG04_cboSanwariStrYMDGG.TabIndex = 85
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(453, 15)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(20, 21)
        Me.Label26.TabIndex = 67
        Me.Label26.Text = "日"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(397, 15)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(20, 21)
        Me.Label27.TabIndex = 68
        Me.Label27.Text = "月"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(341, 15)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(20, 21)
        Me.Label28.TabIndex = 69
        Me.Label28.Text = "年"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(20, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(219, 21)
        Me.Label29.TabIndex = 84
        Me.Label29.Text = "三割負担適用開始年月日"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(23, 332)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(219, 20)
        Me.Label30.TabIndex = 84
        Me.Label30.Text = "住所地郵便番号"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG04_txtPostCode3Bit
        '
        Me.NEAG04_txtPostCode3Bit.Location = New System.Drawing.Point(245, 333)
        Me.NEAG04_txtPostCode3Bit.MaxLength = 3
        Me.NEAG04_txtPostCode3Bit.Name = "NEAG04_txtPostCode3Bit"
        Me.NEAG04_txtPostCode3Bit.Size = New System.Drawing.Size(35, 19)
        Me.NEAG04_txtPostCode3Bit.TabIndex = 100
        '
        'NEAG04_txtPostCode4Bit
        '
        Me.NEAG04_txtPostCode4Bit.Location = New System.Drawing.Point(305, 333)
        Me.NEAG04_txtPostCode4Bit.MaxLength = 4
        Me.NEAG04_txtPostCode4Bit.Name = "NEAG04_txtPostCode4Bit"
        Me.NEAG04_txtPostCode4Bit.Size = New System.Drawing.Size(48, 19)
        Me.NEAG04_txtPostCode4Bit.TabIndex = 103
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(283, 333)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(20, 19)
        Me.Label31.TabIndex = 87
        Me.Label31.Text = "-"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tab14
        '
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.NEAG04_txtPostCode4Bit)
        Me.Controls.Add(Me.NEAG04_txtPostCode3Bit)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame6)
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Name = "Tab14"
        Me.Size = New System.Drawing.Size(977, 381)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
