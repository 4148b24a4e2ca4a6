''' <summary>
''' Brings three database tables up to an expected column layout, and reports failure through the
''' process exit code and a log file. Main sets a Japanese culture with the Gregorian calendar and
''' stops at once if another process with the same name is running. It then opens the shared ADO
''' connection, starts a transaction and calls the three table routines in a fixed order. Each
''' routine reads column metadata through its own short-lived ODBC connection, which uses the same
''' connection string, and sends its ALTER TABLE statements through the shared ADO connection after
''' BeginTrans. Main commits only after all three return; on any exception it rolls back and hands
''' the message to AP_end, which sets exit code 1 and writes the message with WriteErrLog.
''' </summary>
Module NUTSUB110

    '終了ステイタス
    '  0 : 正常終了
    '  1 : 異常終了
    '非0 : 警告終了

    Private Const ERR_LOGNM As String = "Err.log"

    ''' <summary>
    ''' Shared ADO connection that Main opens, wraps in a transaction, and commits or rolls back.
    ''' Every ALTER TABLE in the three setup routines is executed through it, so those routines must
    ''' only be called after Main has opened it and begun the transaction.
    ''' </summary>
    Dim m_objADOCn As ADODB.Connection

    ''' <summary>
    ''' The positions of TABLE_NAME and COLUMN_NAME in the ODBC Columns result, which the schema
    ''' loops read.
    ''' </summary>
    Private Const m_ColIndex_TableName As Integer = 2
    Private Const m_ColIndex_ColName As Integer = 3

    '環境依存---------------------------------

    '修正時ははここ
    Dim m_connString As String = "DSN=N_EntryDB;pwd=password"


    '----------------------------------------

    Public Sub Main()

        Dim strErrMsg As String

        Dim DsnName As String           'DSN名

        Try
            ' The culture is built with user overrides off (False) and its calendar forced to
            ' Gregorian, so culture-dependent formatting on this thread does not depend on the
            ' machine's regional settings.
            Dim CurCulture As New System.Globalization.CultureInfo("ja-JP", False)
            CurCulture.DateTimeFormat.Calendar = New System.Globalization.GregorianCalendar
            System.Threading.Thread.CurrentThread.CurrentCulture = CurCulture

            '多重起動チェック
            If (System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess().ProcessName).Length - 1) > 0 Then

                'アプリケーションの終了
                End

            End If

            ' DsnName holds the whole connection string, not just a DSN name; it is the same
            ' string the ODBC schema reads use, so both connections reach the same database.
            DsnName = m_connString

            Try
                '環境依存---------------------------------
                m_objADOCn = New ADODB.Connection

                ' adConnectUnspecified leaves the open synchronous, so the connection is ready
                ' before BeginTrans on the next line.
                m_objADOCn.Open(DsnName, , , ADODB.ConnectOptionEnum.adConnectUnspecified)
                ' From here on, every statement run through m_objADOCn belongs to this transaction
                ' until Main commits or rolls it back.
                m_objADOCn.BeginTrans()
                '----------------------------------------

            Catch

                ' Any failure while opening the connection or starting the transaction surfaces
                ' only as this fixed message, which the outer Catch passes to AP_end and which is
                ' written to the log.
                Throw New Exception("ＯＤＢＣのＤＳＮ情報が取得できません。")

            End Try

            'DB処理
            N9004_DBSetup_Alter()
            ' The routines run in this order; if one throws, the later ones are skipped and
            ' control goes straight to the Catch below.
            N9006_DBSetup_Alter()
            N9008_DBSetup_Alter()

            ' Reached only when all three routines returned without an exception; on success
            ' nothing is logged and the exit code is left unchanged by this module.
            m_objADOCn.CommitTrans()

        Catch ex As Exception

            strErrMsg = ex.Message

            ' The connection is Nothing if the failure came before it was created, and not open if
            ' Open failed; RollbackTrans is attempted only when it is open.
            If IsNothing(m_objADOCn) = False Then
                If m_objADOCn.State = ADODB.ObjectStateEnum.adStateOpen Then
                    m_objADOCn.RollbackTrans()
                End If
            End If

            ' Status 1 matches the "abnormal end" code listed at the top; AP_end records it as the
            ' exit code and writes the message, after which Main continues to the Finally block
            ' and returns.
            AP_end("異常終了：" & strErrMsg, 1)

        Finally

            ' Runs after both commit and rollback, so the shared connection is closed on every
            ' path that opened it.
            If IsNothing(m_objADOCn) = False Then
                If m_objADOCn.State = ADODB.ObjectStateEnum.adStateOpen Then
                    m_objADOCn.Close()
                End If
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Reconciles N9004_TEISEITBL from one column snapshot: it drops N9004_SIN1GENGAK if present
    ''' and adds N9004_TOKSYOKUGENGAKTAN if absent. Both decisions are made before either ALTER
    ''' runs. With both columns present, the drop runs and the add is skipped; with neither present,
    ''' only the add runs. A second run after a successful commit therefore issues nothing.
    ''' </summary>
    Private Sub N9004_DBSetup_Alter()

        Dim SQL As String = String.Empty
        ' exec_flg stays True while N9004_SIN1GENGAK is not found; False means the column exists
        ' and must be dropped, which is the reverse of its use in the other routines.
        Dim exec_flg As Boolean = True
        ' Tbl_flg stays True while N9004_TOKSYOKUGENGAKTAN is not found; True means the column
        ' must be added.
        Dim Tbl_flg As Boolean = True

        Try
            ' A separate ODBC connection is used only to read metadata; the Using block disposes
            ' it at the end of the routine, while the changes themselves go through m_objADOCn.
            Using cn As New System.Data.Odbc.OdbcConnection()
                cn.ConnectionString = m_connString
                cn.Open()

                Dim dt As New DataTable
                ' 列
                dt = cn.GetSchema("Columns", New String() {Nothing, Nothing, "N9004_TEISEITBL"})
                For Each dr As DataRow In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9004_TEISEITBL" Then
                        '1996/10/26(土)
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9004_TOKSYOKUGENGAKTAN") Then
                            Tbl_flg = False
                            Exit For
                        End If
                    End If
                Next

                ' Second pass over the same snapshot; each pass stops at its first match, so the
                ' two columns are searched independently.
                For Each dr As DataRow In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9004_TEISEITBL" Then
                        '期限付きフラグ
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9004_SIN1GENGAK") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next

                If exec_flg = False Then
                    SQL = "ALTER TABLE N9004_TEISEITBL DROP N9004_SIN1GENGAK"
                    ' The -1 argument leaves the ADO options at their default; the statement runs
                    ' inside Main's transaction, and any error it raises propagates through the
                    ' Catch below to Main.
                    m_objADOCn.Execute(SQL, , -1)

                End If
                '1996/10/26(土)
                If Tbl_flg Then
                    ' The new column is a 4-character text column; the add is issued after the
                    ' drop, so the two changes are applied in that order.
                    SQL = "ALTER TABLE N9004_TEISEITBL ADD N9004_TOKSYOKUGENGAKTAN TEXT(4)"
                    m_objADOCn.Execute(SQL, , -1)

                End If

            End Using
        Catch ex As Exception

            ' Rethrowing hands the exception to Main, which rolls back and logs ex.Message.
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Ensures N9006_SGSARVIDOTBL has ten columns, N9006_YOKAIG1JSKBNCD through
    ''' N9006_YOKAIG5JSKBNNM, adding each one missing from a single snapshot taken before any ALTER.
    ''' For each number 1 to 5 the CD column is added as TEXT(1) and then the NM column as TEXT(20).
    ''' If the table already has only the two columns numbered 1, eight ALTER statements run; if it
    ''' has all ten, none run.
    ''' </summary>
    Private Sub N9006_DBSetup_Alter()

        Dim SQL As String = String.Empty

        Try

            Dim exec_flg As Boolean

            Dim dr As DataRow
            Dim dt As DataTable

            Using cn As New System.Data.Odbc.OdbcConnection()

                cn.ConnectionString = m_connString
                cn.Open()

                dt = New DataTable
                ' 列
                dt = cn.GetSchema("Columns", New String() {Nothing, Nothing, "N9006_SGSARVIDOTBL"})

                ' exec_flg must be reset to True before every scan, otherwise a match found for an
                ' earlier column would suppress the add for the next one.
                exec_flg = True
                For Each dr In dt.Rows
                    '1997/12/09
                    If dr.Item(m_ColIndex_TableName).ToString = "N9006_SGSARVIDOTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9006_YOKAIG1JSKBNCD") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    ' Executed on the shared ADO connection, so a failure here rolls back every
                    ' change made earlier in this run, including those from N9004_DBSetup_Alter.
                    SQL = "ALTER TABLE N9006_SGSARVIDOTBL ADD N9006_YOKAIG1JSKBNCD TEXT(1)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                '1997/12/09
                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9006_SGSARVIDOTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9006_YOKAIG1JSKBNNM") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9006_SGSARVIDOTBL ADD N9006_YOKAIG1JSKBNNM TEXT(20)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                '1997/12/09
                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9006_SGSARVIDOTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9006_YOKAIG2JSKBNCD") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9006_SGSARVIDOTBL ADD N9006_YOKAIG2JSKBNCD TEXT(1)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                '1997/12/09
                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9006_SGSARVIDOTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9006_YOKAIG2JSKBNNM") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9006_SGSARVIDOTBL ADD N9006_YOKAIG2JSKBNNM TEXT(20)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                '1997/12/09
                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9006_SGSARVIDOTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9006_YOKAIG3JSKBNCD") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9006_SGSARVIDOTBL ADD N9006_YOKAIG3JSKBNCD TEXT(1)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                '1997/12/09
                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9006_SGSARVIDOTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9006_YOKAIG3JSKBNNM") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9006_SGSARVIDOTBL ADD N9006_YOKAIG3JSKBNNM TEXT(20)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                '1997/12/09
                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9006_SGSARVIDOTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9006_YOKAIG4JSKBNCD") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9006_SGSARVIDOTBL ADD N9006_YOKAIG4JSKBNCD TEXT(1)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                '1997/12/09
                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9006_SGSARVIDOTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9006_YOKAIG4JSKBNNM") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9006_SGSARVIDOTBL ADD N9006_YOKAIG4JSKBNNM TEXT(20)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                '1997/12/09
                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9006_SGSARVIDOTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9006_YOKAIG5JSKBNCD") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9006_SGSARVIDOTBL ADD N9006_YOKAIG5JSKBNCD TEXT(1)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                '1997/12/09
                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9006_SGSARVIDOTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9006_YOKAIG5JSKBNNM") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9006_SGSARVIDOTBL ADD N9006_YOKAIG5JSKBNNM TEXT(20)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

            End Using

        Catch ex As Exception

            ' Passes the failure back to Main, where the whole transaction is rolled back.
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' Applies the same ten checks and column types as N9006_DBSetup_Alter, but to
    ''' N9008_SGSARVTSTBL with N9008_-prefixed column names, again from one snapshot read before any
    ''' ALTER and in the same CD-then-NM order for numbers 1 to 5.
    ''' </summary>
    Private Sub N9008_DBSetup_Alter()

        Dim SQL As String = String.Empty

        Try

            Dim exec_flg As Boolean

            Dim dr As DataRow
            Dim dt As DataTable

            Using cn As New System.Data.Odbc.OdbcConnection()

                cn.ConnectionString = m_connString
                cn.Open()

                dt = New DataTable
                ' 列
                dt = cn.GetSchema("Columns", New String() {Nothing, Nothing, "N9008_SGSARVTSTBL"})

                ' Reset before each scan so each column's result is independent of the previous
                ' one.
                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9008_SGSARVTSTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9008_YOKAIG1JSKBNCD") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    ' Any error raised here escapes to Main through the Catch below, and the later
                    ' adds in this routine are not attempted.
                    SQL = "ALTER TABLE N9008_SGSARVTSTBL ADD N9008_YOKAIG1JSKBNCD TEXT(1)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9008_SGSARVTSTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9008_YOKAIG1JSKBNNM") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9008_SGSARVTSTBL ADD N9008_YOKAIG1JSKBNNM TEXT(20)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9008_SGSARVTSTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9008_YOKAIG2JSKBNCD") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9008_SGSARVTSTBL ADD N9008_YOKAIG2JSKBNCD TEXT(1)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9008_SGSARVTSTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9008_YOKAIG2JSKBNNM") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9008_SGSARVTSTBL ADD N9008_YOKAIG2JSKBNNM TEXT(20)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9008_SGSARVTSTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9008_YOKAIG3JSKBNCD") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9008_SGSARVTSTBL ADD N9008_YOKAIG3JSKBNCD TEXT(1)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9008_SGSARVTSTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9008_YOKAIG3JSKBNNM") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9008_SGSARVTSTBL ADD N9008_YOKAIG3JSKBNNM TEXT(20)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9008_SGSARVTSTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9008_YOKAIG4JSKBNCD") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9008_SGSARVTSTBL ADD N9008_YOKAIG4JSKBNCD TEXT(1)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9008_SGSARVTSTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9008_YOKAIG4JSKBNNM") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9008_SGSARVTSTBL ADD N9008_YOKAIG4JSKBNNM TEXT(20)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9008_SGSARVTSTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9008_YOKAIG5JSKBNCD") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9008_SGSARVTSTBL ADD N9008_YOKAIG5JSKBNCD TEXT(1)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

                exec_flg = True
                For Each dr In dt.Rows
                    If dr.Item(m_ColIndex_TableName).ToString = "N9008_SGSARVTSTBL" Then
                        If (dr.Item(m_ColIndex_ColName).ToString = "N9008_YOKAIG5JSKBNNM") Then
                            exec_flg = False
                            Exit For
                        End If
                    End If
                Next
                If exec_flg Then
                    SQL = "ALTER TABLE N9008_SGSARVTSTBL ADD N9008_YOKAIG5JSKBNNM TEXT(20)"
                    m_objADOCn.Execute(SQL, , -1)
                End If

            End Using

        Catch ex As Exception

            ' Main turns this into a rollback and an exit code of 1.
            Throw ex

        End Try

    End Sub

    ''' <summary>
    ''' lngEndStatus becomes the process exit code. End is reached only if logging raises an error.
    ''' </summary>
    Private Sub AP_end(ByVal strMsg As String, ByVal lngEndStatus As Integer)

        ' Errors from here on jump to AP_end_Err instead of propagating to Main's Catch block.
        On Error GoTo AP_end_Err

        ' Set before the log is written, so the status is already recorded even if writing the log
        ' fails.
        Environment.ExitCode = lngEndStatus

        'エラー用ログ出力
        WriteErrLog(strMsg)

        Return

AP_end_Err:

        End

    End Sub

    ''' <summary>
    ''' Writes one message to Err.log in the application's directory. OpenMode.Output creates or
    ''' truncates the file, so it holds only the message from the latest failed run.
    ''' </summary>
    Private Sub WriteErrLog(ByVal pStrMsg As String)

        ' Any error while opening or writing the file jumps to the label at the end and returns
        ' quietly, so a logging failure is not raised to AP_end.
        On Error GoTo AP_end_Err

        Dim intFileNo As Short

        ' FreeFile supplies a file number not already in use, which the later VB file calls refer
        ' to.
        intFileNo = FreeFile()

        FileOpen(intFileNo, My.Application.Info.DirectoryPath & "\" & ERR_LOGNM, OpenMode.Output)

        PrintLine(intFileNo, pStrMsg)

        FileClose(intFileNo)
        Return

' Reaching this label ends the routine without raising anything; the caller cannot tell whether
' the message was written.
AP_end_Err:

    End Sub


End Module
