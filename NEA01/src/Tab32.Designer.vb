<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tab32
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
    Friend WithEvents _Label12_10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents _Label10_10 As System.Windows.Forms.Label
    Friend WithEvents NEAG57_cboSyokiboKyotakuServiceRiyo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents _Label10_1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents NEAG57_cboHMNGNDStrYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboHMNGNDStrYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboHMNGNDStrYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboHMNGNDEndYMDDD As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboHMNGNDEndYMDMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboHMNGNDEndYMDYY As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboHMNGNDEndYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_cboHMNGNDStrYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents NEAG57_txtHMNGNDGK As System.Windows.Forms.TextBox
    Friend WithEvents _Label11_10 As System.Windows.Forms.Label
    Friend WithEvents _Label12_1 As System.Windows.Forms.Label
    Friend WithEvents _Label11_1 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NEAG57_txtPostCode4Bit As System.Windows.Forms.TextBox
    Friend WithEvents NEAG57_txtPostCode3Bit As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._Label12_10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me._Label10_10 = New System.Windows.Forms.Label()
        Me.NEAG57_cboSyokiboKyotakuServiceRiyo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._Label10_1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.NEAG57_cboHMNGNDStrYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboHMNGNDStrYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboHMNGNDStrYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboHMNGNDEndYMDDD = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboHMNGNDEndYMDMM = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboHMNGNDEndYMDYY = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboHMNGNDEndYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG57_cboHMNGNDStrYMDGG = New System.Windows.Forms.ComboBox()
        Me.NEAG57_txtHMNGNDGK = New System.Windows.Forms.TextBox()
        Me._Label11_10 = New System.Windows.Forms.Label()
        Me._Label12_1 = New System.Windows.Forms.Label()
        Me._Label11_1 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NEAG57_txtPostCode4Bit = New System.Windows.Forms.TextBox()
        Me.NEAG57_txtPostCode3Bit = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_Label12_10
        '
        Me._Label12_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_10.Location = New System.Drawing.Point(825, 18)
        Me._Label12_10.Name = "_Label12_10"
        Me._Label12_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_10.Size = New System.Drawing.Size(20, 21)
        Me._Label12_10.TabIndex = 100
        Me._Label12_10.Text = "年"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(610, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(116, 21)
        Me.Label13.TabIndex = 102
        Me.Label13.Text = "管理終了年月日"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label10_10
        '
        Me._Label10_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_10.Location = New System.Drawing.Point(937, 18)
        Me._Label10_10.Name = "_Label10_10"
        Me._Label10_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_10.Size = New System.Drawing.Size(20, 21)
        Me._Label10_10.TabIndex = 96
        Me._Label10_10.Text = "日"
        '
        'NEAG57_cboSyokiboKyotakuServiceRiyo
        '
        Me.NEAG57_cboSyokiboKyotakuServiceRiyo.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboSyokiboKyotakuServiceRiyo.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboSyokiboKyotakuServiceRiyo.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboSyokiboKyotakuServiceRiyo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboSyokiboKyotakuServiceRiyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboSyokiboKyotakuServiceRiyo.Location = New System.Drawing.Point(216, 76)
        Me.NEAG57_cboSyokiboKyotakuServiceRiyo.Name = "NEAG57_cboSyokiboKyotakuServiceRiyo"
        Me.NEAG57_cboSyokiboKyotakuServiceRiyo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboSyokiboKyotakuServiceRiyo.Size = New System.Drawing.Size(129, 21)
        Me.NEAG57_cboSyokiboKyotakuServiceRiyo.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(254, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(117, 21)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "管理開始年月日"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label10_1
        '
        Me._Label10_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label10_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label10_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label10_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label10_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label10_1.Location = New System.Drawing.Point(582, 18)
        Me._Label10_1.Name = "_Label10_1"
        Me._Label10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label10_1.Size = New System.Drawing.Size(20, 21)
        Me._Label10_1.TabIndex = 111
        Me._Label10_1.Text = "日"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(117, 21)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "支給限度基準額"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.NEAG57_cboHMNGNDStrYMDDD)
        Me.Frame1.Controls.Add(Me.NEAG57_cboHMNGNDStrYMDMM)
        Me.Frame1.Controls.Add(Me.NEAG57_cboHMNGNDStrYMDYY)
        Me.Frame1.Controls.Add(Me.NEAG57_cboHMNGNDEndYMDDD)
        Me.Frame1.Controls.Add(Me.NEAG57_cboHMNGNDEndYMDMM)
        Me.Frame1.Controls.Add(Me.NEAG57_cboHMNGNDEndYMDYY)
        Me.Frame1.Controls.Add(Me.NEAG57_cboHMNGNDEndYMDGG)
        Me.Frame1.Controls.Add(Me.NEAG57_cboHMNGNDStrYMDGG)
        Me.Frame1.Controls.Add(Me.NEAG57_txtHMNGNDGK)
        Me.Frame1.Controls.Add(Me._Label11_10)
        Me.Frame1.Controls.Add(Me._Label12_1)
        Me.Frame1.Controls.Add(Me._Label11_1)
        Me.Frame1.Controls.Add(Me._Label10_1)
        Me.Frame1.Controls.Add(Me._Label12_10)
        Me.Frame1.Controls.Add(Me._Label10_10)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 11)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(965, 50)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "訪問通所サービス支給限度基準額"
        '
        'NEAG57_cboHMNGNDStrYMDDD
        '
        Me.NEAG57_cboHMNGNDStrYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboHMNGNDStrYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboHMNGNDStrYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboHMNGNDStrYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboHMNGNDStrYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboHMNGNDStrYMDDD.Location = New System.Drawing.Point(546, 18)
        Me.NEAG57_cboHMNGNDStrYMDDD.Name = "NEAG57_cboHMNGNDStrYMDDD"
        Me.NEAG57_cboHMNGNDStrYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboHMNGNDStrYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboHMNGNDStrYMDDD.TabIndex = 6
        '
        'NEAG57_cboHMNGNDStrYMDMM
        '
        Me.NEAG57_cboHMNGNDStrYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboHMNGNDStrYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboHMNGNDStrYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboHMNGNDStrYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboHMNGNDStrYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboHMNGNDStrYMDMM.Location = New System.Drawing.Point(490, 18)
        Me.NEAG57_cboHMNGNDStrYMDMM.Name = "NEAG57_cboHMNGNDStrYMDMM"
        Me.NEAG57_cboHMNGNDStrYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboHMNGNDStrYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboHMNGNDStrYMDMM.TabIndex = 5
        '
        'NEAG57_cboHMNGNDStrYMDYY
        '
        Me.NEAG57_cboHMNGNDStrYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboHMNGNDStrYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboHMNGNDStrYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboHMNGNDStrYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboHMNGNDStrYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboHMNGNDStrYMDYY.Location = New System.Drawing.Point(434, 18)
        Me.NEAG57_cboHMNGNDStrYMDYY.Name = "NEAG57_cboHMNGNDStrYMDYY"
        Me.NEAG57_cboHMNGNDStrYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboHMNGNDStrYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboHMNGNDStrYMDYY.TabIndex = 4
        '
        'NEAG57_cboHMNGNDEndYMDDD
        '
        Me.NEAG57_cboHMNGNDEndYMDDD.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboHMNGNDEndYMDDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboHMNGNDEndYMDDD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboHMNGNDEndYMDDD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboHMNGNDEndYMDDD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboHMNGNDEndYMDDD.Location = New System.Drawing.Point(901, 18)
        Me.NEAG57_cboHMNGNDEndYMDDD.Name = "NEAG57_cboHMNGNDEndYMDDD"
        Me.NEAG57_cboHMNGNDEndYMDDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboHMNGNDEndYMDDD.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboHMNGNDEndYMDDD.TabIndex = 10
        '
        'NEAG57_cboHMNGNDEndYMDMM
        '
        Me.NEAG57_cboHMNGNDEndYMDMM.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboHMNGNDEndYMDMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboHMNGNDEndYMDMM.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboHMNGNDEndYMDMM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboHMNGNDEndYMDMM.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboHMNGNDEndYMDMM.Location = New System.Drawing.Point(845, 18)
        Me.NEAG57_cboHMNGNDEndYMDMM.Name = "NEAG57_cboHMNGNDEndYMDMM"
        Me.NEAG57_cboHMNGNDEndYMDMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboHMNGNDEndYMDMM.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboHMNGNDEndYMDMM.TabIndex = 9
        '
        'NEAG57_cboHMNGNDEndYMDYY
        '
        Me.NEAG57_cboHMNGNDEndYMDYY.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboHMNGNDEndYMDYY.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboHMNGNDEndYMDYY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboHMNGNDEndYMDYY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboHMNGNDEndYMDYY.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboHMNGNDEndYMDYY.Location = New System.Drawing.Point(789, 18)
        Me.NEAG57_cboHMNGNDEndYMDYY.Name = "NEAG57_cboHMNGNDEndYMDYY"
        Me.NEAG57_cboHMNGNDEndYMDYY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboHMNGNDEndYMDYY.Size = New System.Drawing.Size(36, 21)
        Me.NEAG57_cboHMNGNDEndYMDYY.TabIndex = 8
        '
        'NEAG57_cboHMNGNDEndYMDGG
        '
        Me.NEAG57_cboHMNGNDEndYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboHMNGNDEndYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboHMNGNDEndYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboHMNGNDEndYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboHMNGNDEndYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboHMNGNDEndYMDGG.Location = New System.Drawing.Point(726, 18)
        Me.NEAG57_cboHMNGNDEndYMDGG.Name = "NEAG57_cboHMNGNDEndYMDGG"
        Me.NEAG57_cboHMNGNDEndYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboHMNGNDEndYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG57_cboHMNGNDEndYMDGG.TabIndex = 7
        '
        'NEAG57_cboHMNGNDStrYMDGG
        '
        Me.NEAG57_cboHMNGNDStrYMDGG.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_cboHMNGNDStrYMDGG.Cursor = System.Windows.Forms.Cursors.Default
        Me.NEAG57_cboHMNGNDStrYMDGG.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_cboHMNGNDStrYMDGG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_cboHMNGNDStrYMDGG.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_cboHMNGNDStrYMDGG.Location = New System.Drawing.Point(371, 18)
        Me.NEAG57_cboHMNGNDStrYMDGG.Name = "NEAG57_cboHMNGNDStrYMDGG"
        Me.NEAG57_cboHMNGNDStrYMDGG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_cboHMNGNDStrYMDGG.Size = New System.Drawing.Size(63, 21)
        Me.NEAG57_cboHMNGNDStrYMDGG.TabIndex = 3
        '
        'NEAG57_txtHMNGNDGK
        '
        Me.NEAG57_txtHMNGNDGK.AcceptsReturn = True
        Me.NEAG57_txtHMNGNDGK.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_txtHMNGNDGK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG57_txtHMNGNDGK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_txtHMNGNDGK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_txtHMNGNDGK.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_txtHMNGNDGK.Location = New System.Drawing.Point(123, 18)
        Me.NEAG57_txtHMNGNDGK.MaxLength = 6
        Me.NEAG57_txtHMNGNDGK.Name = "NEAG57_txtHMNGNDGK"
        Me.NEAG57_txtHMNGNDGK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_txtHMNGNDGK.Size = New System.Drawing.Size(84, 20)
        Me.NEAG57_txtHMNGNDGK.TabIndex = 2
        Me.NEAG57_txtHMNGNDGK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Label11_10
        '
        Me._Label11_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_10.Location = New System.Drawing.Point(881, 18)
        Me._Label11_10.Name = "_Label11_10"
        Me._Label11_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_10.Size = New System.Drawing.Size(20, 21)
        Me._Label11_10.TabIndex = 98
        Me._Label11_10.Text = "月"
        '
        '_Label12_1
        '
        Me._Label12_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label12_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label12_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label12_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label12_1.Location = New System.Drawing.Point(470, 18)
        Me._Label12_1.Name = "_Label12_1"
        Me._Label12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label12_1.Size = New System.Drawing.Size(20, 21)
        Me._Label12_1.TabIndex = 113
        Me._Label12_1.Text = "年"
        '
        '_Label11_1
        '
        Me._Label11_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._Label11_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label11_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label11_1.Location = New System.Drawing.Point(526, 18)
        Me._Label11_1.Name = "_Label11_1"
        Me._Label11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_1.Size = New System.Drawing.Size(20, 21)
        Me._Label11_1.TabIndex = 112
        Me._Label11_1.Text = "月"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(14, 76)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(201, 21)
        Me.Label44.TabIndex = 128
        Me.Label44.Text = "小規模居宅サービス利用"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(731, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(20, 21)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "-"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NEAG57_txtPostCode4Bit
        '
        Me.NEAG57_txtPostCode4Bit.AcceptsReturn = True
        Me.NEAG57_txtPostCode4Bit.AccessibleRole = System.Windows.Forms.AccessibleRole.WhiteSpace
        Me.NEAG57_txtPostCode4Bit.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_txtPostCode4Bit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG57_txtPostCode4Bit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_txtPostCode4Bit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_txtPostCode4Bit.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_txtPostCode4Bit.Location = New System.Drawing.Point(757, 76)
        Me.NEAG57_txtPostCode4Bit.MaxLength = 4
        Me.NEAG57_txtPostCode4Bit.Name = "NEAG57_txtPostCode4Bit"
        Me.NEAG57_txtPostCode4Bit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_txtPostCode4Bit.Size = New System.Drawing.Size(51, 20)
        Me.NEAG57_txtPostCode4Bit.TabIndex = 155
        '
        'NEAG57_txtPostCode3Bit
        '
        Me.NEAG57_txtPostCode3Bit.AcceptsReturn = True
        Me.NEAG57_txtPostCode3Bit.AccessibleRole = System.Windows.Forms.AccessibleRole.WhiteSpace
        Me.NEAG57_txtPostCode3Bit.BackColor = System.Drawing.SystemColors.Window
        Me.NEAG57_txtPostCode3Bit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NEAG57_txtPostCode3Bit.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NEAG57_txtPostCode3Bit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NEAG57_txtPostCode3Bit.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.NEAG57_txtPostCode3Bit.Location = New System.Drawing.Point(688, 75)
        Me.NEAG57_txtPostCode3Bit.MaxLength = 3
        Me.NEAG57_txtPostCode3Bit.Name = "NEAG57_txtPostCode3Bit"
        Me.NEAG57_txtPostCode3Bit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NEAG57_txtPostCode3Bit.Size = New System.Drawing.Size(37, 20)
        Me.NEAG57_txtPostCode3Bit.TabIndex = 153
        '
        'Label3
        '
        Me.Label3.AccessibleRole = System.Windows.Forms.AccessibleRole.WhiteSpace
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.Label3.Location = New System.Drawing.Point(486, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 21)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "住所地郵便番号"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Tab32
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NEAG57_txtPostCode4Bit)
        Me.Controls.Add(Me.NEAG57_txtPostCode3Bit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NEAG57_cboSyokiboKyotakuServiceRiyo)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label44)
        Me.Name = "Tab32"
        Me.Size = New System.Drawing.Size(977, 353)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
