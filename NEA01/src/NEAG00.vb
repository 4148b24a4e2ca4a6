' Designer half of a partial form: the constructor runs base construction and then
' InitializeComponent, and Dispose frees the designer's component container before the base form
' cleans up. It also declares the form's private state: error code and message fields, tree,
' number and record-kind strings, paired XML/CSV strings per numbered key, a list view column
' sorter and the last selection.
Imports GrapeCity.Spreadsheet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナによって生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        ' The base Form must be built before InitializeComponent adds controls to it.
        MyBase.New()
        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    'フォームは、コンポーネントの一覧をクリーンアップするために dispose をオーバーラップします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Only an explicit Dispose call (Disposing = True) releases the managed components; the
        ' finalizer path skips them.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always frees its own resources.
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナで必要です。

#End Region

    '
    '============================================
    '  内部変数
    '============================================
    '
    Private lngErrCode As Integer
    Private strErrMsg As String
    Private strErrDisp As String
    Private intRet As Short

    Private strTree As String
    Private strHihknNo As String
    Private strRecKbn As String

    Private strXML_01 As String
    Private strCSV_01 As String
    Private strXML_02 As String
    Private strCSV_02 As String
    Private strXML_03 As String
    Private strCSV_03 As String
    Private strXML_04 As String
    Private strCSV_04 As String
    Private strXML_11 As String
    Private strCSV_11 As String
    ''' <summary>
    ''' From here on the XML/CSV pairs start as String.Empty, while the 01–11 pairs above have no
    ''' initializer and start as Nothing.
    ''' </summary>
    Private strXML_51 As String = String.Empty
    Private strCSV_51 As String = String.Empty
    Private strXML_52 As String = String.Empty
    Private strCSV_52 As String = String.Empty
    Private strXML_53 As String = String.Empty
    Private strCSV_53 As String = String.Empty
    Private strXML_54 As String = String.Empty
    Private strCSV_54 As String = String.Empty
    Private strXML_56 As String = String.Empty
    Private strCSV_56 As String = String.Empty
    Private strXML_57 As String = String.Empty
    Private strCSV_57 As String = String.Empty

    Private strXML_5K11 As String = String.Empty
    Private strCSV_5K11 As String = String.Empty
    Private strXML_5K12 As String = String.Empty
    Private strCSV_5K12 As String = String.Empty
    Private strXML_5K13 As String = String.Empty
    Private strCSV_5K13 As String = String.Empty
    Private strXML_5K21 As String = String.Empty
    Private strCSV_5K21 As String = String.Empty
    Private strXML_5K22 As String = String.Empty
    Private strCSV_5K22 As String = String.Empty
    Private strXML_5K23 As String = String.Empty
    Private strCSV_5K23 As String = String.Empty

    ''' <summary>
    ''' Stays Nothing until code outside this part assigns it.
    ''' </summary>
    Private lvwColumnSorter As NEA_Comn.ListViewColumnSorter
    Private strLastSelect As String
End Class
