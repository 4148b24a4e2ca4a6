' Declares the controls and per-instance state of the NEAG53 form: a FarPoint Spread grid with one
' sheet, command buttons to execute, reset, end, and add or delete lines, a three-panel status
' strip and a timer. It also holds string state such as the headquarters ID and processing
' category, an ADODB recordset for fetched information, string arrays, and one ComboBoxCellType
' per selectable column. The constructor builds the controls, and Dispose releases the components
' container before the base form.
#Region "参照構造"
#End Region

Option Strict On

Imports System.data.SqlClient
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class NEAG53
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispose checks this container for Nothing before disposing it, so disposal does not throw
    ''' when it was never assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#Region "Windows フォーム グラデザイナで必要です。"
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers attach to these fields through Handles clauses, and assigning
    ''' another control to a field moves those handlers to it.
    ''' </summary>
    Public WithEvents NEAG53_KTitle As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG53_cmdExec As System.Windows.Forms.Button
    Public WithEvents NEAG53_cmdEnd As System.Windows.Forms.Button
    Public WithEvents NEAG53_cmdReset As System.Windows.Forms.Button
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG53_Title As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG53_cmdDelLine As System.Windows.Forms.Button
    Public WithEvents NEAG53_cmdAddLine As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Friend WithEvents NEAG53_vaSp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer53 As System.Windows.Forms.Timer
#End Region

    Private m_strTblCreateDate As String '最新テーブル作成日付

    Private m_strHonkenId As String '本部ＩＤ
    Private m_strTranskbn As String '_処理区分
    Private strSQL As String
    Private m_retNEAG53info As ADODB.Recordset  '情報取得用レコードセット

    Dim arrTeiseikbn As String() '訂正区分
    Dim arrSvcesr As String() 'サービス種類
    Dim arrSougojgstty As String() '総合事業種類
    Dim arrSanteikys As String() '算定期間
    Dim arrSikyugd As String() '支給限度額対象
    Dim arrJissiKBN As String() '実施区分
    ''' <summary>
    ''' These four start as Nothing, like the unassigned arrays above, so reading their length or an
    ''' element before assignment throws NullReferenceException.
    ''' </summary>
    Dim arrUndoknktSei As String() = Nothing '運動器機能向上_個別(算定)
    Dim arrEiyomngtSei As String() = Nothing '栄養改善管理_個別(算定)
    Dim arrKokuknktSei As String() = Nothing '口腔機能向上_個別(算定)
    Dim arrJigyohyokkSn As String() = Nothing '一体的実施体制(算定)
    Dim strCode As String


    Dim iCount As Integer
    ''' <summary>
    ''' Field initializers run after MyBase.New and before InitializeComponent, so each cell type
    ''' exists once per form instance before any control is built.
    ''' </summary>
    Dim cmbTeiseikbnType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '訂正区分
    Dim cmbSvcesrType As New FarPoint.Win.Spread.CellType.ComboBoxCellType 'サービス種類
    Dim cmbSougojgsttyType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '総合事業種類
    Dim cmbSanteikysType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '算定期間
    Dim cmbSikyugdType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '支給限度額対象
    Dim cmbJigyotysType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '事業所住所地特例
    Dim cmbYosienYitiType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '要支援１
    Dim cmbYosienNiType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '要支援２
    Dim cmbYokaigoYitiType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '要介護１
    Dim cmbYokaigoNiType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '要介護２
    Dim cmbYokaigoSanType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '要介護３
    Dim cmbYokaigoShiType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '要介護４
    Dim cmbYokaigoGoType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '要介護５
    Dim cmbUndoknktSeiType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '運動器機能向上(算定)
    Dim cmbEiyomngtSeiType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '栄養（算定）
    Dim cmbKokuknktSeiType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '口腔（算定）
    Dim cmbJigyohyokkSnType As New FarPoint.Win.Spread.CellType.ComboBoxCellType '一体的実施体制（算定）

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' InitializeComponent creates the controls declared above, so any code that touches them
        ' must run after this call.
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, not for finalization, so the
        ' components are released only then, while the base form is disposed in both cases.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
End Class
