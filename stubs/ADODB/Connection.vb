' Stand-in for ADODB.Connection (Microsoft ActiveX Data Objects) over System.Data.Odbc.
' Opens an ODBC data source ("DSN=..." or a bare DSN name), runs statements, holds one transaction,
' and lists tables for OpenSchema(adSchemaTables) from the SQLite catalogue behind the DSN.
Imports System.Data.Odbc
Imports System.Runtime.InteropServices

<ProgId("ADODB.Connection")>
Public Class Connection

    Private m_cn As OdbcConnection
    Private m_tx As OdbcTransaction

    ' Recordsets are always client-side here (exact RecordCount), so this is only kept.
    Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseClient

    Public ReadOnly Property State As Integer
        Get
            If m_cn IsNot Nothing AndAlso m_cn.State = System.Data.ConnectionState.Open Then Return ObjectStateEnum.adStateOpen
            Return ObjectStateEnum.adStateClosed
        End Get
    End Property

    Public Sub Open(Optional ConnectionString As String = "", Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
        If State = ObjectStateEnum.adStateOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
        Dim cn As New OdbcConnection(ToOdbcConnectionString(ConnectionString, UserID, Password))
        cn.Open()
        m_cn = cn
    End Sub

    ' "N_EntryDB;pwd=x" names the DSN as its first part; ODBC wants "DSN=N_EntryDB;pwd=x".
    Friend Shared Function ToOdbcConnectionString(ByVal s As String, ByVal userID As String, ByVal password As String) As String
        s = If(s, "").Trim()
        Dim first As String = s.Split(";"c)(0)
        If first <> "" AndAlso first.IndexOf("="c) < 0 Then s = "DSN=" & s
        If userID <> "" Then s &= ";UID=" & userID
        If password <> "" Then s &= ";PWD=" & password
        Return s
    End Function

    Public Sub Close()
        CheckOpen()
        If m_tx IsNot Nothing Then m_tx.Rollback() : m_tx = Nothing
        m_cn.Close()
        m_cn = Nothing
    End Sub

    ''' <summary>
    ''' Options is ignored here, unlike ADO, where it sets the command type and execution flags.
    ''' </summary>
    Public Function Execute(CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional Options As Integer = -1) As Recordset
        Dim cmd As OdbcCommand = CreateOdbcCommand(CommandText)
        Dim rs As New Recordset
        RecordsAffected = rs.Load(cmd)
        Return rs
    End Function

    Public Function BeginTrans() As Integer
        CheckOpen()
        ' A second BeginTrans always throws here, whereas ADO nests transactions on providers that
        ' support nesting and returns the nesting level.
        If m_tx IsNot Nothing Then Throw New InvalidOperationException("A transaction is already active.")
        m_tx = m_cn.BeginTransaction()
        Return 1
    End Function

    Public Sub CommitTrans()
        CheckOpen()
        If m_tx Is Nothing Then Throw New InvalidOperationException("No transaction is active.")
        m_tx.Commit()
        m_tx = Nothing
    End Sub

    Public Sub RollbackTrans()
        CheckOpen()
        If m_tx Is Nothing Then Throw New InvalidOperationException("No transaction is active.")
        m_tx.Rollback()
        m_tx = Nothing
    End Sub

    ' The table list comes from the database's own catalogue through this connection: on Mono,
    ' OdbcConnection.GetSchema cannot be used.
    Public Function OpenSchema(Schema As SchemaEnum) As Recordset
        ' Only the table schema is served here, read from the SQLite catalogue, and no Criteria
        ' argument is taken, unlike ADO, whose OpenSchema covers many schemas and filters.
        If Schema <> SchemaEnum.adSchemaTables Then Throw New NotSupportedException("OpenSchema: " & Schema.ToString())
        Dim cmd As OdbcCommand = CreateOdbcCommand(
            "SELECT NULL AS TABLE_CATALOG, NULL AS TABLE_SCHEMA, name AS TABLE_NAME," &
            " CASE WHEN name LIKE 'sqlite!_%' ESCAPE '!' THEN 'SYSTEM TABLE' WHEN type = 'view' THEN 'VIEW' ELSE 'TABLE' END AS TABLE_TYPE," &
            " NULL AS TABLE_GUID, NULL AS DESCRIPTION, NULL AS TABLE_PROPID, NULL AS DATE_CREATED, NULL AS DATE_MODIFIED" &
            " FROM sqlite_master WHERE type IN ('table', 'view') ORDER BY name")
        Dim rs As New Recordset
        rs.Load(cmd)
        Return rs
    End Function

    Friend Function CreateOdbcCommand(ByVal sql As String) As OdbcCommand
        CheckOpen()
        Dim cmd As OdbcCommand = m_cn.CreateCommand()
        cmd.CommandText = sql
        cmd.Transaction = m_tx
        Return cmd
    End Function

    Private Sub CheckOpen()
        If State <> ObjectStateEnum.adStateOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
    End Sub

End Class
