' Defines the designer-side part of a Windows Forms class. It disposes designer components and
' holds per-form state: a table creation date, a processing kind, a holder ID, several string
' arrays and an ADODB recordset. Its constructor builds the form's controls.
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NEAG56
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            ' Components are released only when disposing is True, and only if the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#Region "グローバル変数"
    Private m_strTblCreateDate As String = String.Empty
    Private m_strTranskbn As String = String.Empty '処理区分
    Private m_strHonkenId As String = String.Empty '資格者本人id

    Private arrIDoKbn As String() = Nothing
    Private arrIDoJiYu As String() = Nothing
    Private arrSex As String() = Nothing
    Private arrMYoKaiGKbn As String() = Nothing
    Private arrYoKaiGKbn As String() = Nothing
    Private arrSaKuSeiKbn As String() = Nothing
    Private arrHNSNSeiKbn As String() = Nothing
    Private arrKoHiFTJGNum As String() = Nothing
    Private arrSNSeiSbt As String() = Nothing
    Private arrSyokiboSvKbn As String() = Nothing
    Private m_retNEAG56info As ADODB.Recordset = Nothing

#End Region

#Region "定数"
    ''' <summary>
    ''' This is the processing-kind code for new entries; its comment reads "new".
    ''' </summary>
    Const NEAG56_SHINKI As String = "1"             '新規

#End Region

    ''' <summary>
    ''' InitializeComponent creates the form's controls, so it must run before any of them is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
