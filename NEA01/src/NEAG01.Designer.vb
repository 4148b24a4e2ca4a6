<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class NEAG01
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents _Frame1_3 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG01_cboSYOMM As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboSYOGG As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboSYOYY As System.Windows.Forms.ComboBox
    Public WithEvents _Label3_3 As Label
    Public WithEvents _Label3_2 As Label
    Public WithEvents NEAG01_lblSyoGYMD As Label
    Public WithEvents _Frame1_2 As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG01_cmdExec As System.Windows.Forms.Button
    Public WithEvents NEAG01_cmdEnd As System.Windows.Forms.Button
    Public WithEvents NEAG01_cmdReset As System.Windows.Forms.Button
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG01_txtItakuSenmoninNo As System.Windows.Forms.TextBox
    Public WithEvents NEAG01_txtItakuJigyosyoNo As System.Windows.Forms.TextBox
    Public WithEvents NEAG01_txtSenmoninNo As System.Windows.Forms.TextBox
    Public WithEvents NEAG01_cboStartFGG As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboStartFMM As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboStartFYY As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboEndGG As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboEndMM As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboEndYY As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboStartYY As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboStartMM As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboStartDD As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboStartGG As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_cboSex As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_txtHihokenNo As System.Windows.Forms.TextBox
    Public WithEvents NEAG01_txtHokenNo As System.Windows.Forms.TextBox
    Public WithEvents NEAG01_cboSituation As System.Windows.Forms.ComboBox
    Public WithEvents NEAG01_txtMoney As System.Windows.Forms.TextBox
    Public WithEvents _NEAG01_lblSituation_2 As System.Windows.Forms.Label
    Public WithEvents _NEAG01_lblSituation_1 As System.Windows.Forms.Label
    Public WithEvents _NEAG01_lblSituation_0 As System.Windows.Forms.Label
    Public WithEvents NEAG01_lblNameText As System.Windows.Forms.Label
    Public WithEvents _Label3_7 As System.Windows.Forms.Label
    Public WithEvents _Label3_6 As System.Windows.Forms.Label
    Public WithEvents _Label3_5 As System.Windows.Forms.Label
    Public WithEvents _Label3_4 As System.Windows.Forms.Label
    Public WithEvents _Label3_1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents _Label3_0 As System.Windows.Forms.Label
    Public WithEvents _NEAG01_lblSex_3 As System.Windows.Forms.Label
    Public WithEvents _NEAG01_lblStartGYMD_0 As System.Windows.Forms.Label
    Public WithEvents _NEAG01_lblMoney_4 As System.Windows.Forms.Label
    Public WithEvents _NEAG01_lblSituation_3 As System.Windows.Forms.Label
    Public WithEvents _NEAG01_lblHihokenNo_2 As System.Windows.Forms.Label
    Public WithEvents _NEAG01_lblHokenNo_2 As System.Windows.Forms.Label
    Public WithEvents lblSeiriNoKara As System.Windows.Forms.Label
    Public WithEvents NEAG01_lblSeiriNo As System.Windows.Forms.Label
    Public WithEvents _NEAG01_lblName_0 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG01_cmdDelLine As System.Windows.Forms.Button
    Public WithEvents NEAG01_cmdAddLine As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _NEAG01_stbInf_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _NEAG01_stbInf_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _NEAG01_stbInf_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents NEAG01_stbInf As System.Windows.Forms.StatusStrip
    Public WithEvents NEAG01_vaSp As FarPoint.Win.Spread.FpSpread
    Public WithEvents NEAG01_vaSp_Sheet1 As FarPoint.Win.Spread.SheetView
    Public WithEvents Timer01 As System.Windows.Forms.Timer
    Public WithEvents _NEAG01_optMode_2 As System.Windows.Forms.RadioButton
    Public WithEvents _NEAG01_optMode_1 As System.Windows.Forms.RadioButton
    Public WithEvents _NEAG01_optMode_0 As System.Windows.Forms.RadioButton

    Private m_strTblCreateDate As String
    Private m_strHonkenId As String
    Private m_strTranskbn As String
    Private m_retNEAG01info As ADODB.Recordset
    Private m_retNEAG01info_SUM As ADODB.Recordset
    Private strSQL As String
    Private i As Integer
    Private strErrMsg As String
    Private lngErrCode As Integer
    Private arrJGYK() As String
    Private arrSvcesr() As String
    Private strCode As String
    Private iCount As Integer
    Private cmbJGYKType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private cmbSvcesrType As New FarPoint.Win.Spread.CellType.ComboBoxCellType
    Private lActiveNum As Long

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
End Class
