' Designer-generated form that declares the controls for two dates, a four-page tab control, a
' timer and a pair of radio buttons, together with form-level string arrays and state. The
' constructor builds the controls through InitializeComponent, and Dispose releases the component
' container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class NEAG04
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public WithEvents NEAG04_KTitle As System.Windows.Forms.Label
    Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The date is entered through four combo boxes whose suffixes GG, YY, MM and DD each hold one
    ''' part of it.
    ''' </summary>
    Public WithEvents NEAG04_cboTeiSeiYMDGG As System.Windows.Forms.ComboBox
    Public WithEvents NEAG04_cboTeiSeiYMDYY As System.Windows.Forms.ComboBox
    Public WithEvents NEAG04_cboTeiSeiYMDMM As System.Windows.Forms.ComboBox
    Public WithEvents NEAG04_cboTeiSeiYMDDD As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents _Label3_1 As System.Windows.Forms.Label
    Public WithEvents _Label4_1 As System.Windows.Forms.Label
    Public WithEvents _Label5_1 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents Tab11 As Tab11
    ''' <summary>
    ''' This is a second date with the same four-part layout.
    ''' </summary>
    Public WithEvents NEAG04_cboIDoYMDYY As System.Windows.Forms.ComboBox
    Public WithEvents NEAG04_cboIDoYMDMM As System.Windows.Forms.ComboBox
    Public WithEvents NEAG04_cboIDoYMDDD As System.Windows.Forms.ComboBox
    Public WithEvents NEAG04_cboIDoYMDGG As System.Windows.Forms.ComboBox
    Friend WithEvents TabStrip1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents NEAG04_optSyuuSei As System.Windows.Forms.RadioButton
    Friend WithEvents NEAG04_optSaKuJyo As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage

    Dim m_strTblCreateDate As String
    Dim m_strHonkenId As String
    Dim m_strTranskbn As String

    ''' <summary>
    ''' These arrays stay Nothing until code assigns them. arrYoKaiGKBN is Public, so code outside
    ''' the form can read it too.
    ''' </summary>
    Dim arrIDoJiYu As String()
    Dim arrSex As String()

    Dim arrMYoKaiGKBN As String()
    Public arrYoKaiGKBN As String()
    Private arrSaKuSeiKBN As String()
    Dim arrHNSNSeiKBN As String()
    Dim arrKoHiFTJGNum As String()
    Dim arrSNSeiSBT As String()
    Dim arrHYJNKBN As String()
    Dim arrGenSNSeiKBN As String()
    Dim arrRiYoKBN As String()

    Dim arrTokSinchuKbn As String()
    Dim arrTokKaisaKbn As String()
    Dim arrTokGenTai As String()
    Dim arrSyokiboSvKbn As String()
    Dim arrNIJIKBN As String()
    Dim arrTokureiKBN As String()

    Dim dtRef As DataTable

    ''' <summary>
    ''' This flag starts as False, the Boolean default.
    ''' </summary>
    Dim blnMsgShowFlag As Boolean

    ''' <summary>
    ''' The screen identifier matches the class name.
    ''' </summary>
    Private Const GAMEN_ID As String = "NEAG04"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Container-owned components are released only on an explicit Dispose call, not when the
        ' finalizer runs with Disposing False.
        If Disposing Then
            ' The components field stays Nothing when the form has no container-owned components,
            ' so it is checked first.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form's Dispose runs in both cases.
        MyBase.Dispose(Disposing)
    End Sub

End Class
