' Stand-in for ADODB.Recordset, Fields and Field (Microsoft ActiveX Data Objects), as a client-side
' static cursor: Open reads every row at once, so RecordCount is exact and the cursor moves freely.
' rs("NAME") means rs.Fields("NAME"), as ADO's default member does.
Imports System.Data.Odbc
Imports System.Runtime.InteropServices

<ProgId("ADODB.Recordset")>
Public Class Recordset

    Private m_open As Boolean
    Private m_names As New List(Of String)
    Private m_rows As New List(Of Object())
    Private m_pos As Integer

    Public ReadOnly Property State As Integer
        Get
            Return If(m_open, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
        End Get
    End Property

    ''' <summary>
    ''' CursorType, LockType and Options are not read, and ActiveConnection must be a Connection
    ''' object; ADO also accepts a connection string there and opens its own connection for the
    ''' recordset.
    ''' </summary>
    Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = -1, Optional LockType As LockTypeEnum = -1, Optional Options As Integer = -1)
        If m_open Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
        Dim cmd As OdbcCommand
        If TypeOf Source Is Command Then
            cmd = DirectCast(Source, Command).CreateOdbcCommand()
        ElseIf TypeOf ActiveConnection Is Connection Then
            cmd = DirectCast(ActiveConnection, Connection).CreateOdbcCommand(CStr(Source))
        Else
            Throw New InvalidOperationException("The connection cannot be used to perform this operation.")
        End If
        Load(cmd)
    End Sub

    ' Runs the command and keeps its rows. A statement without rows leaves the recordset closed, as in
    ' ADO. Returns the number of rows the statement changed.
    Friend Function Load(ByVal cmd As OdbcCommand) As Integer
        Dim affected As Integer
        Using cmd
            Using rd As OdbcDataReader = cmd.ExecuteReader()
                If rd.FieldCount > 0 Then
                    m_names.Clear()
                    m_rows.Clear()
                    For i As Integer = 0 To rd.FieldCount - 1
                        m_names.Add(rd.GetName(i))
                    Next
                    While rd.Read()
                        Dim row(rd.FieldCount - 1) As Object
                        For i As Integer = 0 To rd.FieldCount - 1
                            row(i) = If(rd.IsDBNull(i), DBNull.Value, rd.GetValue(i))
                        Next
                        m_rows.Add(row)
                    End While
                    m_pos = 0
                    m_open = True
                End If
                affected = rd.RecordsAffected
            End Using
        End Using
        Return affected
    End Function

    Public Sub Close()
        CheckOpen()
        m_open = False
        m_rows.Clear()
        m_names.Clear()
    End Sub

    Public ReadOnly Property RecordCount As Integer
        Get
            CheckOpen()
            Return m_rows.Count
        End Get
    End Property

    Public ReadOnly Property EOF As Boolean
        Get
            CheckOpen()
            Return m_pos >= m_rows.Count
        End Get
    End Property

    Public ReadOnly Property Fields As Fields
        Get
            CheckOpen()
            Return New Fields(Me)
        End Get
    End Property

    Default Public ReadOnly Property Item(Index As Object) As Field
        Get
            Return Fields(Index)
        End Get
    End Property

    Public Sub MoveFirst()
        CheckOpen()
        If m_rows.Count = 0 Then Throw NoCurrentRecord()
        m_pos = 0
    End Sub

    Public Sub MoveLast()
        CheckOpen()
        If m_rows.Count = 0 Then Throw NoCurrentRecord()
        m_pos = m_rows.Count - 1
    End Sub

    Public Sub MoveNext()
        If EOF Then Throw NoCurrentRecord()
        m_pos += 1
    End Sub

    ' Criteria is "column op value" with op one of = <> < > <= >= and value a 'quoted string',
    ' a #date# or a number. The search starts at the current row (after SkipRecords) and leaves the
    ' cursor on the first match, or at EOF (BOF when searching backward) when none matches.
    Public Sub Find(Criteria As String, Optional SkipRecords As Integer = 0, Optional SearchDirection As Integer = 1, Optional Start As Object = Nothing)
        CheckOpen()
        ' Only the six comparison operators are understood, so a LIKE criterion with wildcards
        ' throws here, while ADO's Find accepts it; Start is also not read, where ADO begins the
        ' search at the bookmark given in it.
        Dim m = System.Text.RegularExpressions.Regex.Match(Criteria, "^\s*\[?([^\]<>=\s]+)\]?\s*(<>|<=|>=|=|<|>)\s*(.*?)\s*$")
        If Not m.Success Then Throw New ArgumentException("Find: criteria not understood: " & Criteria)
        Dim col As Integer = FieldIndex(m.Groups(1).Value)
        Dim op As String = m.Groups(2).Value
        Dim lit As String = m.Groups(3).Value
        Dim target As Object
        If lit.Length >= 2 AndAlso lit.StartsWith("'") AndAlso lit.EndsWith("'") Then
            target = lit.Substring(1, lit.Length - 2).Replace("''", "'")
        ElseIf lit.Length >= 2 AndAlso lit.StartsWith("#") AndAlso lit.EndsWith("#") Then
            target = CDate(lit.Substring(1, lit.Length - 2))
        Else
            target = CDbl(lit)
        End If
        Dim dirn As Integer = If(SearchDirection < 0, -1, 1)
        Dim i As Integer = m_pos + SkipRecords * dirn
        While i >= 0 AndAlso i < m_rows.Count
            If Matches(m_rows(i)(col), op, target) Then
                m_pos = i
                Return
            End If
            i += dirn
        End While
        m_pos = If(dirn > 0, m_rows.Count, -1)
    End Sub

    Private Shared Function Matches(ByVal v As Object, ByVal op As String, ByVal target As Object) As Boolean
        If v Is Nothing OrElse IsDBNull(v) Then Return False
        Dim c As Integer
        If TypeOf target Is String Then
            c = String.Compare(CStr(v), CStr(target), StringComparison.OrdinalIgnoreCase)
        ElseIf TypeOf target Is Date Then
            c = CDate(v).CompareTo(CDate(target))
        Else
            c = CDbl(v).CompareTo(CDbl(target))
        End If
        Select Case op
            Case "=" : Return c = 0
            Case "<>" : Return c <> 0
            Case "<" : Return c < 0
            Case ">" : Return c > 0
            Case "<=" : Return c <= 0
            Case Else : Return c >= 0
        End Select
    End Function

    Friend Function FieldIndex(ByVal index As Object) As Integer
        CheckOpen()
        If TypeOf index Is String Then
            For i As Integer = 0 To m_names.Count - 1
                If String.Equals(m_names(i), CStr(index), StringComparison.OrdinalIgnoreCase) Then Return i
            Next
        Else
            Dim n As Integer = CInt(index)
            If n >= 0 AndAlso n < m_names.Count Then Return n
        End If
        Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & CStr(index))
    End Function

    Friend Function GetValue(ByVal col As Integer) As Object
        CheckOpen()
        If m_pos < 0 OrElse m_pos >= m_rows.Count Then Throw NoCurrentRecord()
        Return m_rows(m_pos)(col)
    End Function

    Private Shared Function NoCurrentRecord() As Exception
        Return New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
    End Function

    Private Sub CheckOpen()
        If Not m_open Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
    End Sub

End Class

Public Class Fields

    Private ReadOnly m_rs As Recordset

    Friend Sub New(ByVal rs As Recordset)
        m_rs = rs
    End Sub

    Default Public ReadOnly Property Item(Index As Object) As Field
        Get
            Return New Field(m_rs, m_rs.FieldIndex(Index))
        End Get
    End Property

End Class

Public Class Field

    Private ReadOnly m_rs As Recordset
    Private ReadOnly m_col As Integer

    Friend Sub New(ByVal rs As Recordset, ByVal col As Integer)
        m_rs = rs
        m_col = col
    End Sub

    ' The value in the current row; DBNull for NULL.
    Public ReadOnly Property Value As Object
        Get
            ' Read-only in this stub, while ADO's Field.Value can also be assigned to change the
            ' value in the current row.
            Return m_rs.GetValue(m_col)
        End Get
    End Property

End Class
