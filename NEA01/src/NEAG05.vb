Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class NEAG05
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナによって生成されたコード "
	''' <summary>
	''' The constructor only builds the controls; the centring, the proposed month and the log code
	''' are set later in NEAG05_Load, when the form loads.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only when Disposing is True, meaning Dispose was called
		' from code, and the base class is always called afterwards.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public dlgFileSaveSave As System.Windows.Forms.SaveFileDialog
	''' <summary>
	''' This six-character box for the target year and month is filled with next month's yyyyMM on
	''' load, with the IME disabled so only plain characters are typed.
	''' </summary>
	Public WithEvents NEAG05_SINSAYM As System.Windows.Forms.TextBox
	Public WithEvents NEAG05_cmdEnd As System.Windows.Forms.Button
	Public WithEvents NEAG05_cmdOK As System.Windows.Forms.Button
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents NEAG05_lblName As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NEAG05))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.dlgFileSaveSave = New System.Windows.Forms.SaveFileDialog
		Me.NEAG05_SINSAYM = New System.Windows.Forms.TextBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.NEAG05_cmdEnd = New System.Windows.Forms.Button
		Me.NEAG05_cmdOK = New System.Windows.Forms.Button
		Me.Label2 = New System.Windows.Forms.Label
		Me.NEAG05_lblName = New System.Windows.Forms.Label
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		Me.NEAG05_SINSAYM.AcceptsReturn = True
		Me.NEAG05_SINSAYM.BackColor = System.Drawing.SystemColors.Window
		Me.NEAG05_SINSAYM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.NEAG05_SINSAYM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NEAG05_SINSAYM.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.NEAG05_SINSAYM.Location = New System.Drawing.Point(168, 80)
		Me.NEAG05_SINSAYM.MaxLength = 6
		Me.NEAG05_SINSAYM.Name = "NEAG05_SINSAYM"
		Me.NEAG05_SINSAYM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG05_SINSAYM.Size = New System.Drawing.Size(97, 22)
		Me.NEAG05_SINSAYM.TabIndex = 0
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.NEAG05_cmdEnd)
		Me.Frame1.Controls.Add(Me.NEAG05_cmdOK)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(40, 128)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(297, 65)
		Me.Frame1.TabIndex = 2
		Me.Frame1.TabStop = False
		Me.NEAG05_cmdEnd.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG05_cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG05_cmdEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG05_cmdEnd.Location = New System.Drawing.Point(168, 16)
		Me.NEAG05_cmdEnd.Name = "NEAG05_cmdEnd"
		Me.NEAG05_cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG05_cmdEnd.Size = New System.Drawing.Size(105, 41)
		Me.NEAG05_cmdEnd.TabIndex = 4
		Me.NEAG05_cmdEnd.Text = "キャンセル"
		Me.NEAG05_cmdEnd.UseVisualStyleBackColor = False
		Me.NEAG05_cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG05_cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG05_cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG05_cmdOK.Location = New System.Drawing.Point(24, 16)
		Me.NEAG05_cmdOK.Name = "NEAG05_cmdOK"
		Me.NEAG05_cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG05_cmdOK.Size = New System.Drawing.Size(105, 41)
		Me.NEAG05_cmdOK.TabIndex = 3
		Me.NEAG05_cmdOK.Text = "ＯＫ"
		Me.NEAG05_cmdOK.UseVisualStyleBackColor = False
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(58, 83)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(105, 22)
		Me.Label2.TabIndex = 5
		Me.Label2.Text = "処理対象年月"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.NEAG05_lblName.BackColor = System.Drawing.SystemColors.Control
		Me.NEAG05_lblName.Cursor = System.Windows.Forms.Cursors.Default
		Me.NEAG05_lblName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NEAG05_lblName.Location = New System.Drawing.Point(43, 24)
		Me.NEAG05_lblName.Name = "NEAG05_lblName"
		Me.NEAG05_lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NEAG05_lblName.Size = New System.Drawing.Size(320, 49)
		Me.NEAG05_lblName.TabIndex = 1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(365, 213)
		Me.Controls.Add(Me.NEAG05_SINSAYM)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.NEAG05_lblName)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "NEAG05"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "CSV作成(NEAG05)"
		Me.Frame1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 

	'ログ情報用
	Dim m_logFormName As Integer '処理帳票名
	''' <summary>
	''' Holds the moment the form loaded, to whole seconds.
	''' </summary>
	Dim datSystem As Date

    Private Sub NEAG05_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Any error jumps to the end of Load, so the steps after it are skipped without a message.
        On Error GoTo LoadErr

        ' The flag is reset on every load, so a value left from an earlier run of the dialog does
        ' not carry over.
        g_blnSendFlg = False

        ' Centres the form on the primary screen: a 1920-pixel-wide screen and a 381-pixel form
        ' give (1920-381)/2 = 769.5, which CInt rounds to 770.
        Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
        Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)

        ' The caller must set g_strFormName before showing the form, since both this text and the
        ' log code depend on it.
        NEAG05_lblName.Text = g_strFormName & "の" & vbCrLf & "全ての入力データを、" & vbCrLf & "1つのCSVファイルに出力します。"
        Dim varToday As Object
        ' The first four characters of varToday are the year and characters five and six are the
        ' month, which the next line reads with Mid.
        varToday = NEAG00.FormatDate(Now, "yyyyMMdd")
        ' Month plus one rolls December over to January of the next year through DateSerial; the
        ' first six characters are yyyyMM, which fits the box's MaxLength of 6.
        NEAG05_SINSAYM.Text = Mid(NEAG00.FormatDate(DateSerial(Val(Mid(varToday, 1, 4)), Val(Mid(varToday, 5, 2)) + 1, 1), "yyyyMMdd"), 1, 6)
        ' Puts the caret at the start without selecting the proposed month.
        NEAG05_SINSAYM.Select(0, 0)

        ' Formatting and parsing again drops fractions of a second from the stored time.
        datSystem = CDate(NEAG00.FormatDate(Now, "yyyy/MM/dd HH:mm:ss"))

        '帳票名の取得
        If g_strFormName = "受給者訂正連絡票" Then
            ' Each recognised form name maps to a fixed log code from 1 to 13; for example,
            ' "給付管理票" maps to 1.
            m_logFormName = 4
        ElseIf g_strFormName = "介護給付費再審査申立書" Then
            m_logFormName = 3
        ElseIf g_strFormName = "介護給付費過誤申立書" Then
            m_logFormName = 2
        ElseIf g_strFormName = "給付管理票" Then
            m_logFormName = 1
        ElseIf g_strFormName = "地域密着型サービスコード異動連絡票" Then
            m_logFormName = 5
        ElseIf g_strFormName = "総合事業費過誤申立書" Then
            m_logFormName = 6
        ElseIf g_strFormName = "総合事業サービスコード異動連絡票" Then
            m_logFormName = 7
        ElseIf g_strFormName = "総合事業サービスコード訂正連絡票" Then
            m_logFormName = 8
        ElseIf g_strFormName = "ケアマネジメント負担金調整依頼書" Then
            m_logFormName = 9
        ElseIf g_strFormName = "被保護者異動連絡票情報" Then
            m_logFormName = 10
        ElseIf g_strFormName = "被保護者訂正連絡票情報" Then
            m_logFormName = 11
        ElseIf g_strFormName = "原案作成委託料異動連絡票" Then
            m_logFormName = 12
        ElseIf g_strFormName = "原案作成委託料訂正連絡票" Then
            m_logFormName = 13
        End If

' If no form name matched, m_logFormName keeps its default of 0.
LoadErr:

    End Sub

	''' <summary>
	''' The Cancel button closes the dialog without reading NEAG05_SINSAYM.
	''' </summary>
	Private Sub NEAG05_cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG05_cmdEnd.Click
		
		' Closing here leaves g_blnSendFlg at the False set in Load.
		Me.Close()
		
	End Sub
End Class
