' Declares the designer-managed half of a Windows Forms dialog: the constructor builds its
' controls, and Dispose releases them along with the designer's component container. The fields
' hold the on-screen parts (a FarPoint spread sheet, action and line buttons, group boxes, a
' three-panel status strip and a timer). They also hold per-form working state: ADODB query state,
' unsized string arrays, and one combo-box cell type per selectable column. With Option Strict
' Off, late binding and implicit narrowing conversions compile here, so type mismatches surface
' only at run time.
Option Strict Off
Option Explicit On

Imports NEA01.MF_CMPTAN
Imports NEA01.CMPFNC01
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class NEAG52
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form must be constructed before InitializeComponent adds child controls to it.
        ' Field initializers in this class run right after this call, so every combo cell type
        ' below already exists when InitializeComponent runs.
        MyBase.New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only on an explicit Dispose (Disposing = True). On the finalizer
        ' path the managed objects may already be finalized and must not be touched.
        If Disposing Then
            ' The container stays Nothing when no container-hosted component was created, and this
            ' check avoids a NullReferenceException in that case.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not Disposing is True, so the form's own window handle and its controls
        ' are always released.
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses. Assigning a new object to one of
    ''' these fields moves those handlers onto it.
    ''' </summary>
    Public WithEvents NEAG52_KTitle As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG52_cmdExec As System.Windows.Forms.Button
    Public WithEvents NEAG52_cmdEnd As System.Windows.Forms.Button
    Public WithEvents NEAG52_cmdReset As System.Windows.Forms.Button
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG52_Title As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents NEAG52_cmdDelLine As System.Windows.Forms.Button
    Public WithEvents NEAG52_cmdAddLine As System.Windows.Forms.Button
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Friend WithEvents NEAG52_vaSp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents NEAG52_vaSp_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Timer52 As System.Windows.Forms.Timer

    Private m_strTblCreateDate As String 'テーブル作成日付
    Private m_strHonkenId As String
    Private m_strTranskbn As String

    Private strSQL As String
    Private m_retNEAG52info As ADODB.Recordset

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or ReDim'd, and
    ''' reading Length or an index before then throws.
    ''' </summary>
    Private arrIdokbn() As String

    Private arrSvcesr() As String

    Private arrSougojgstty() As String

    Private arrSanteikys() As String

    Private arrSikyugd() As String

    Private arrJissiKBN519() As String

    Private strCode As String
    Private iCount As Integer

    ''' <summary>
    ''' An explicit Nothing gives the same start state as the unsized arrays above, so code must
    ''' test for Nothing before indexing.
    ''' </summary>
    Private arrUndoknktSei() As String = Nothing
    Private arrEiyomngtSei() As String = Nothing
    Private arrKokuknktSei() As String = Nothing
    Private arrJigyohyokkSn() As String = Nothing

    ''' <summary>
    ''' At class level, Dim means Private. Each form instance gets its own cell-type objects, so
    ''' changing one form's items never affects another open form.
    ''' </summary>
    Dim cmbIdokbnType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbSvcesrType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbSougojgsttyType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbSanteikysType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbSikyugdType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbJigyotysType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbYosienYitiType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbYosienNiType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbYokaigoYitiType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbYokaigoNiType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbYokaigoSanType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbYokaigoSiType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbYokaigoGoType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbUndoknktSeiType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbEiyomngtSeiType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbKokuknktSeiType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim cmbJigyohyokkSnType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType

    ''' <summary>
    ''' Long is a 64-bit integer in Visual Basic .NET.
    ''' </summary>
    Private lActiveNum As Long

End Class
