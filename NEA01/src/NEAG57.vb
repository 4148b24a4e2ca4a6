' Designer half of a Windows Forms form that keeps string fields, code-list arrays and one ADODB
' Recordset for its view. Disposal frees designer components before the base form.
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NEAG57
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call (disposing True) and only
            ' when a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so base form cleanup runs even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#Region "VIEW共通項目"
    ''' <summary>
    ''' Starts as String.Empty rather than Nothing.
    ''' </summary>
    Private m_strTblCreateDate As String = String.Empty
    '取引区分
    Private m_strTranskbn As String = String.Empty
    Private m_strHonkenId As String = String.Empty
    '異動事由
    Private arrIDoJiYu() As String = Nothing
    '性別
    Private arrSex() As String = Nothing
    ''' <summary>
    ''' These arrays stay Nothing until assigned, so indexing them earlier throws
    ''' NullReferenceException.
    ''' </summary>
    Private arrMYoKaiGKbn() As String = Nothing
    Private arrYoKaiGKbn() As String = Nothing
    '作成区分
    Private arrSaKuSeiKbn() As String = Nothing
    Private arrHNSNSeiKbn() As String = Nothing
    Private arrKoHiFTJGNum() As String = Nothing
    Private arrSNSeiSbt() As String = Nothing
    Private arrSyokiboSvKbn() As String = Nothing
#End Region

#Region "テーブル情報"
    ''' <summary>
    ''' Starts as Nothing; nothing here opens or closes it.
    ''' </summary>
    Private m_retNEAG57info As Recordset = Nothing
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
