' Runs the program's startup sequence and provides the ADO helpers the rest of the program uses to
' reach its Access databases through ODBC DSNs. Main refuses a second instance, checks and reads
' two ini files, checks the print work folder, loads the user list from N_DensoDB, shows NEAGWT,
' then reopens g_objADOCn on N_EntryDB and shows NEAG99. Three connection functions each open a
' DSN into their own shared global (g_objADOCn, g_objADOCn_HCAD, g_objADOCn_HCAJ). The query
' functions read through those globals, so the matching connection must be open before they are
' called. Results go into shared arrays (g_UserIdTbl, g_D5211Tbl, g_D5311Tbl), and failures are
' reported through a Boolean return plus ByRef code and message.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic

Partial Module NEA_Comn

    Public Sub Main()
        Dim intErrCode As Integer
        Dim strErrMsg As String

        '_/_/_/ 2010/10/27 ADD START 二重起動（同一端末）抑止　_/_/_/
        On Error GoTo Main_Err
        strErrMsg = ""

        ' The returned array includes this process, so a UBound above zero means at least two
        ' processes share the name. A lone instance gives a one-element array with UBound 0 and
        ' passes.
        If UBound(System.Diagnostics.Process.GetProcessesByName _
                            (System.Diagnostics.Process.GetCurrentProcess.ProcessName)) > 0 Then
            MsgBox(NEA_MSG_MILTI_ERR, MsgBoxStyle.Critical, NEA_MSG_ID)
            End
        End If
        '_/_/_/ 2010/10/27 ADD E N D　_/_/_/

        If NEA_ExtFile(My.Application.Info.DirectoryPath & "\N_Denso.ini") = False Then
            ' End terminates the whole application at once, so a missing ini file stops startup
            ' before either file is read.
            MsgBox(NEA_MSG_EXISTINI_ERR, MsgBoxStyle.Critical, NEA_MSG_ID)
            End
        End If

        If NEA_ExtFile(My.Application.Info.DirectoryPath & "\N_Entry.ini") = False Then
            MsgBox(NEA_MSG_EXISTINI_ERR, MsgBoxStyle.Critical, NEA_MSG_ID)
            End
        End If

        ' Both reads reuse intErrCode and strErrMsg, which the called function fills ByRef for the
        ' message shown on failure.
        If NEAP01_ReadIni(My.Application.Info.DirectoryPath & "\N_Denso.ini", intErrCode, strErrMsg) = False Then
            MsgBox("iniファイルの読み込みでエラーが発生しました。" & vbCrLf & _
                   "処理を終了します。" & vbCrLf & vbCrLf & _
                   " Code=" & intErrCode & vbCrLf & _
                   " Reason=" & strErrMsg, MsgBoxStyle.Critical, NEA_MSG_ID)
            End
        End If

        If NEAP01_ReadIni(My.Application.Info.DirectoryPath & "\N_Entry.ini", intErrCode, strErrMsg) = False Then
            MsgBox("iniファイルの読み込みでエラーが発生しました。" & vbCrLf & _
                   "処理を終了します。" & vbCrLf & vbCrLf & _
                   " Code=" & intErrCode & vbCrLf & _
                   " Reason=" & strErrMsg, MsgBoxStyle.Critical, NEA_MSG_ID)
            End
        End If

        If NEAP01_PrintWorkFolderCheck(intErrCode, strErrMsg) = False Then
            MsgBox("エントリー用印刷作業フォルダのチェック時にエラーが発生しました。" & vbCrLf & _
                   "処理を終了します。" & vbCrLf & vbCrLf & _
                   " Code=" & intErrCode & vbCrLf & _
                   " Reason=" & strErrMsg, MsgBoxStyle.Critical, NEA_MSG_ID)
            End
        End If

        ' Opening a connection replaces g_objADOCn, which NEAP01_N2010_UserID_Get reads from next.
        If NEA_MdbConnection("N_DensoDB;pwd=password", intErrCode, strErrMsg) = False Then
            MsgBox("ユーザ情報MDBへの接続に失敗しました。" & vbCrLf & vbCrLf & _
                   " Code=" & intErrCode & vbCrLf & _
                   " Reason=" & strErrMsg, MsgBoxStyle.Critical, NEA_MSG_ID)
            End
        End If

        If NEAP01_N2010_UserID_Get(intErrCode, strErrMsg) = False Then
            MsgBox("ユーザ情報取得でエラーが発生しました。" & vbCrLf & _
                   "処理を終了します。" & vbCrLf & vbCrLf & _
                   " Code=" & intErrCode & vbCrLf & _
                   " Reason=" & strErrMsg, MsgBoxStyle.Critical, NEA_MSG_ID)
            End
        End If
        ' NEAP01_N2010_UserID_Get always sizes g_UserIdTbl to at least one element. With zero
        ' matching rows, element 0 keeps a Nothing user ID, which this test treats as "no users".
        If g_UserIdTbl(0).strTblUserID = Nothing Then
            MsgBox(NEA_MSG_USERID_NONERR, MsgBoxStyle.Critical, NEA_MSG_ID)
            End
        End If
        ' The users are read, so N_DensoDB is closed here; NEAGWT opens and closes its own
        ' connection to N_ValderiaDB.
        g_objADOCn.Close()
        ' ShowDialog blocks until NEAGWT closes, so the entry database is not opened while that
        ' form is up.
        NEAGWT.ShowDialog()
        g_objADOCn = Nothing
        ' This connection stays open in g_objADOCn for NEAG99 and for the helpers below that use
        ' it without opening their own.
        If NEA_MdbConnection("N_EntryDB;pwd=password", intErrCode, strErrMsg) = False Then
            MsgBox("エントリー用MDB (N_EntryDB.mdb)の接続に失敗しました。" & vbCrLf & vbCrLf & _
                   " Code=" & intErrCode & vbCrLf & _
                   " Reason=" & strErrMsg, MsgBoxStyle.Critical, NEA_MSG_ID)
            End
        End If

        NEAG99.ShowDialog()

        NEAG99.Dispose()

        Exit Sub

' Any runtime error raised in Main lands here, is shown with its number and description, and ends
' the application.
Main_Err:
        strErrMsg = "NEA_Comn(" & "Main関数" & ")でエラーが発生しました。" & vbCrLf & vbCrLf & _
                                       " Code=" & Err.Number & vbCrLf & _
                                       " Reason=" & Err.Description

        MsgBox(strErrMsg, MsgBoxStyle.Critical, NEA_MSG_ID)

        End
    End Sub

    ''' <summary>
    ''' A new Connection object is assigned on every call without closing the previous one, so
    ''' callers close any open connection first, as Main and NEA_GetEntryDBInfo do. strMdbName is
    ''' appended after "DSN=", so it may carry further attributes after a semicolon.
    ''' </summary>
    Public Function NEA_MdbConnection(ByVal strMdbName As String, ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean
        Dim blnRc As Boolean

        On Error GoTo NEA_MdbConnection_Err
        blnRc = False

        g_objADOCn = New ADODB.Connection

        g_objADOCn.Open("DSN=" & strMdbName)

        ' The cursor location set here is inherited by recordsets opened later on this connection.
        ' Client-side cursors give the accurate RecordCount that NEA_GetEntryDBInfo sizes its
        ' array from.
        g_objADOCn.CursorLocation = ADODB.CursorLocationEnum.adUseClient

        ' If Open returned without raising an error but the connection is not open, control falls
        ' through and reports whatever Err holds, which is zero when nothing was raised.
        If g_objADOCn.State = ADODB.ObjectStateEnum.adStateOpen Then
            lngErrCode = 0
            strErrMsg = Nothing
            Return True
        End If

        lngErrCode = Err.Number
        strErrMsg = Err.Description
        Return False

NEA_MdbConnection_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        Return False

    End Function

    ''' <summary>
    ''' Works like NEA_MdbConnection, but fills g_objADOCn_HCAD, the connection NEAP01_D5211GetValue
    ''' queries.
    ''' </summary>
    Public Function NEA_MdbConnection_HCAD(ByVal strMdbName As String, ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean
        Dim blnRc As Boolean

        On Error GoTo NEA_MdbConnection_HCAD_Err
        blnRc = False

        g_objADOCn_HCAD = New ADODB.Connection

        g_objADOCn_HCAD.Open("DSN=" & strMdbName)

        g_objADOCn_HCAD.CursorLocation = ADODB.CursorLocationEnum.adUseClient

        If g_objADOCn_HCAD.State = ADODB.ObjectStateEnum.adStateOpen Then
            lngErrCode = 0
            strErrMsg = Nothing
            Return True
        End If

        lngErrCode = Err.Number
        strErrMsg = Err.Description
        Return False

NEA_MdbConnection_HCAD_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        Return False

    End Function

    ''' <summary>
    ''' Works like NEA_MdbConnection, but fills g_objADOCn_HCAJ, the connection NEAP01_D5311GetValue
    ''' queries.
    ''' </summary>
    Public Function NEA_MdbConnection_HCAJ(ByVal strMdbName As String, ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean
        Dim blnRc As Boolean

        On Error GoTo NEA_MdbConnection_HCAJ_Err
        blnRc = False

        g_objADOCn_HCAJ = New ADODB.Connection

        g_objADOCn_HCAJ.Open("DSN=" & strMdbName)

        g_objADOCn_HCAJ.CursorLocation = ADODB.CursorLocationEnum.adUseClient

        If g_objADOCn_HCAJ.State = ADODB.ObjectStateEnum.adStateOpen Then
            lngErrCode = 0
            strErrMsg = Nothing
            Return True
        End If

        lngErrCode = Err.Number
        strErrMsg = Err.Description
        Return False

NEA_MdbConnection_HCAJ_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        Return False

    End Function

    '====================================================================
    '機能      :  MDBアクセス用  SQL発行
    '戻り      :  レコードセット
    '引数      :  strSQL（I)     ： SQL文字列
    '補足      :
    '====================================================================
    Public Function NEA_GetMdbRcd(ByVal strSQL As String) As ADODB.Recordset
        ' The recordset is kept in the shared g_objADORs and replaced on every call, and the
        ' caller closes it. There is no handler here, so an error propagates to the caller's On
        ' Error handler.
        g_objADORs = New ADODB.Recordset
        g_objADORs.Open(strSQL, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        Return g_objADORs
    End Function

    Public Function NEA_RequestQuery(ByVal strQuery As String, ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        On Error GoTo NEA_RequestQuery_Err

        ' The single statement runs inside its own transaction, so a failing statement is rolled
        ' back in the handler and the function returns False.
        g_objADOCn.BeginTrans()

        NEA_RequestQuery = False
        Dim adoRs As New ADODB.Recordset
        adoRs = g_objADOCn.Execute(strQuery, , ADODB.CommandTypeEnum.adCmdText)

        g_objADOCn.CommitTrans()

        lngErrCode = 0
        strErrMsg = Nothing
        Return True

NEA_RequestQuery_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEA_RequestQuery = False
        g_objADOCn.RollbackTrans()

    End Function

    Public Function NEA_GetEntryDBInfo(ByVal strCode As String) As String()
        Dim lngErrCode As Integer
        Dim strQuery As String
        Dim rs As ADODB.Recordset
        Dim strArrayTemp As String()
        Dim lngCount As Integer
        Dim strErrMsg As String = ""
        NEA_GetEntryDBInfo = Nothing
        On Error GoTo NEA_GetEntryDBInfo_Err

        ' strCode is inserted as-is without quotes, so it must be text that the code-category
        ' column can compare directly.
        strQuery = "select N9010_CODEKBN,N9010_CODEDATA,N9010_CODEITEMNM from N9010_CODETBL where N9010_CODEKBN=" & strCode & " order by N9010_CODEDATA"

        ' Whatever database g_objADOCn pointed at before, it refers to N_EntryDB after this call.
        If Not g_objADOCn Is Nothing AndAlso g_objADOCn.State = ADODB.ObjectStateEnum.adStateOpen Then g_objADOCn.Close()
        If NEA_MdbConnection("N_EntryDB;pwd=password", lngErrCode, strErrMsg) = False Then
            MsgBox("介護給付費再審査申立書MDBへの接続に失敗しました。" & vbCrLf & vbCrLf & _
                    " Code=" & lngErrCode & vbCrLf & _
                    " Reason=" & strErrMsg, MsgBoxStyle.Critical, NEA_MSG_ID)
            ' On a connection failure the function returns Nothing, not an empty array.
            Exit Function
        End If

        rs = NEA_GetMdbRcd(strQuery)
        ' With zero rows this becomes ReDim(-1), an empty array, so callers get an empty array
        ' rather than Nothing. With three rows the indices run 0 to 2.
        ReDim strArrayTemp(rs.RecordCount - 1)
        If rs.RecordCount <> 0 Then
            For lngCount = 0 To rs.RecordCount - 1
                ' Fields 1 and 2 follow the select order, so a row with code data 5 and item name
                ' A becomes "5:A". Field 0, the category, is not used.
                strArrayTemp(lngCount) = CStr(rs.Fields(1).Value & ":" & rs.Fields(2).Value)
                rs.MoveNext()
            Next lngCount
        End If
        rs.Close()
        Return strArrayTemp

' After reporting the error, the function closes any open recordset with errors suppressed and
' returns Nothing.
NEA_GetEntryDBInfo_Err:
        strErrMsg = "NEA_Comn(" & "NEA_GetEntryDBInfo関数" & ")でエラーが発生しました。" & vbCrLf & vbCrLf & _
                        " Code=" & Err.Number & vbCrLf & _
                        " Reason=" & Err.Description

        MsgBox(strErrMsg, MsgBoxStyle.Critical, NEA_MSG_ID)

        On Error Resume Next
        If Not rs Is Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()

        Exit Function
    End Function

    ''' <summary>
    ''' Fetches every office name recorded for one office number from the HCAD connection, newest
    ''' change date first, into g_D5211Tbl. Single quotes in the number are doubled so the literal
    ''' stays intact.
    ''' </summary>
    Public Function NEAP01_D5211GetValue(ByVal strJNo As String, ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        Dim strSQL As String
        Dim adoRs As New ADODB.Recordset
        Dim lngCount As Integer

        On Error GoTo NEAP01_D5211GetValue_Err

        strSQL = "SELECT 事業所名 FROM D5211_事業所台帳_サービス"
        strSQL = strSQL & " where 事業所番号=" & "'" & Replace(strJNo, "'", "''") & "'" & ""
        strSQL = strSQL & " ORDER BY 異動年月日 DESC"

        adoRs = g_objADOCn_HCAD.Execute(strSQL)

        lngCount = 0
        ' The array starts with one element, so a number with no rows leaves g_D5211Tbl as one
        ' Nothing entry. Three rows grow it through ReDim Preserve to indices 0 to 2, and a null
        ' name is stored as "".
        ReDim g_D5211Tbl(lngCount)
        Do While Not adoRs.EOF
            ReDim Preserve g_D5211Tbl(lngCount)
            If IsDBNull(adoRs.Fields("事業所名").Value) = True Then
                g_D5211Tbl(lngCount) = ""
            Else
                g_D5211Tbl(lngCount) = adoRs.Fields("事業所名").Value
            End If

            lngCount = lngCount + 1
            adoRs.MoveNext()
        Loop
        adoRs.Close()

        '正常終了
        lngErrCode = 0
        strErrMsg = Nothing
        Return True

NEAP01_D5211GetValue_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAP01_D5211GetValue = False

        '開いているテーブル・クエリがある場合はクローズする
        On Error Resume Next
        ' State is a number, and any nonzero value (open) converts to True under Option Strict
        ' Off.
        If adoRs.State Then adoRs.Close()

    End Function

    ''' <summary>
    ''' Works like NEAP01_D5211GetValue: it fetches kana names for one insured number from the HCAJ
    ''' connection, newest first, into g_D5311Tbl.
    ''' </summary>
    Public Function NEAP01_D5311GetValue(ByVal strHNo As String, ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        Dim strSQL As String
        Dim adoRs As New ADODB.Recordset
        Dim lngCount As Integer

        On Error GoTo NEAP01_D5311GetValue_Err

        strSQL = "SELECT 氏名カナ FROM D5311_受給者台帳"
        strSQL = strSQL & " where 被保険者番号=" & "'" & Replace(strHNo, "'", "''") & "'" & ""
        strSQL = strSQL & " ORDER BY 異動年月日 DESC"

        adoRs = g_objADOCn_HCAJ.Execute(strSQL)

        lngCount = 0
        ' As in NEAP01_D5211GetValue, an insured number with no rows leaves a single Nothing
        ' element.
        ReDim g_D5311Tbl(lngCount)
        Do While Not adoRs.EOF
            ReDim Preserve g_D5311Tbl(lngCount)
            If IsDBNull(adoRs.Fields("氏名カナ").Value) = True Then
                g_D5311Tbl(lngCount) = ""
            Else
                g_D5311Tbl(lngCount) = adoRs.Fields("氏名カナ").Value
            End If

            lngCount = lngCount + 1
            adoRs.MoveNext()
        Loop
        adoRs.Close()

        '正常終了
        lngErrCode = 0
        strErrMsg = Nothing
        Return True

NEAP01_D5311GetValue_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAP01_D5311GetValue = False

        '開いているテーブル・クエリがある場合はクローズする
        On Error Resume Next
        If adoRs.State Then adoRs.Close()

    End Function

    ''' <summary>
    ''' Rotates the backups, _1 to _2 and _0 to _1, with errors ignored so missing backups do not
    ''' stop the run. _0 is then deleted, because CompactDatabase cannot write to an existing file.
    ''' </summary>
    Public Function NEAP01_CompactDataBase_Proc(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        On Error Resume Next
        'コンパクトするバックアップファイルをCopy
        System.IO.File.Copy(My.Application.Info.DirectoryPath & "\N_EntryDB_Befor_1.mdb", My.Application.Info.DirectoryPath & "\N_EntryDB_Befor_2.mdb", True)
        ' Errors are trapped again from the compaction onward. The compacted copy written to _0 is
        ' then copied over N_EntryDB.mdb, so _0 always matches the live file after a successful
        ' run.
        System.IO.File.Copy(My.Application.Info.DirectoryPath & "\N_EntryDB_Befor_0.mdb", My.Application.Info.DirectoryPath & "\N_EntryDB_Befor_1.mdb", True)
        System.IO.File.Delete(My.Application.Info.DirectoryPath & "\N_EntryDB_Befor_0.mdb")
        On Error GoTo NEAP01_CompactDataBase_Proc_Err

        'コンパクトするバックアップファイルを作成
        DAODBEngine_definst.CompactDatabase(My.Application.Info.DirectoryPath & "\N_EntryDB.mdb", My.Application.Info.DirectoryPath & "\N_EntryDB_Befor_0.mdb", , , ";pwd=password")
        'コンパクトしたファイルをCopyする
        System.IO.File.Copy(My.Application.Info.DirectoryPath & "\N_EntryDB_Befor_0.mdb", My.Application.Info.DirectoryPath & "\N_EntryDB.mdb", True)
        lngErrCode = 0
        strErrMsg = Nothing
        Return True

NEAP01_CompactDataBase_Proc_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        Return False

    End Function

    ''' <summary>
    ''' Loads every user whose ID begins with H or F, sorted by ID, into g_UserIdTbl from the
    ''' connection currently open in g_objADOCn. Main calls it while that connection points at
    ''' N_DensoDB.
    ''' </summary>
    Public Function NEAP01_N2010_UserID_Get(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean
        Dim strSQL As String
        Dim adoRs As New ADODB.Recordset
        Dim lngCount As Integer

        On Error GoTo NEAP01_N2010_UserID_Get_Err

        strSQL = "SELECT * FROM N2010_USERIDTBL "
        strSQL = strSQL & "WHERE N2010_USERID LIKE 'H%' OR N2010_USERID LIKE 'F%' "
        strSQL = strSQL & "ORDER BY N2010_USERID"

        adoRs = g_objADOCn.Execute(strSQL)

        lngCount = 0
        ' Sizing to one element before the loop is what lets Main detect an empty result through a
        ' Nothing ID in element 0.
        ReDim g_UserIdTbl(lngCount)
        Do While Not adoRs.EOF
            ReDim Preserve g_UserIdTbl(lngCount)
            g_UserIdTbl(lngCount).strTblUserID = adoRs.Fields("N2010_USERID").Value
            g_UserIdTbl(lngCount).strTblUserPassword = adoRs.Fields("N2010_USERPASSWORD").Value
            g_UserIdTbl(lngCount).strTblEntryName = adoRs.Fields("N2010_ENTRYNAME").Value
            g_UserIdTbl(lngCount).strTblSmtpServer = adoRs.Fields("N2010_SMTPSERVER").Value
            g_UserIdTbl(lngCount).strTblPop3Server = adoRs.Fields("N2010_POP3SERVER").Value
            g_UserIdTbl(lngCount).strTblKUserName = adoRs.Fields("N2010_K_USERNAME").Value
            g_UserIdTbl(lngCount).strTblKDomain = adoRs.Fields("N2010_K_DOMAIN").Value
            ' Nullable columns are mapped to "" here, or to 0 for the encryption switch. The other
            ' columns are assigned directly, so a null in one of them raises an error and the
            ' handler returns False.
            g_UserIdTbl(lngCount).strTblNUserName = IIf(IsDBNull(adoRs.Fields("N2010_N_USERNAME").Value), "", adoRs.Fields("N2010_N_USERNAME").Value)
            g_UserIdTbl(lngCount).strTblNDomain = IIf(IsDBNull(adoRs.Fields("N2010_N_DOMAIN").Value), "", adoRs.Fields("N2010_N_DOMAIN").Value)
            g_UserIdTbl(lngCount).strTblKUserName = adoRs.Fields("N2010_K_USERNAME").Value
            g_UserIdTbl(lngCount).strTblKDomain = adoRs.Fields("N2010_K_DOMAIN").Value
            g_UserIdTbl(lngCount).lngTblEncSW = IIf(IsDBNull(adoRs.Fields("N2010_USEENCSW").Value), 0, adoRs.Fields("N2010_USEENCSW").Value)
            g_UserIdTbl(lngCount).strTblEncPassword = IIf(IsDBNull(adoRs.Fields("N2010_ENCPASSWORD").Value), "", adoRs.Fields("N2010_ENCPASSWORD").Value)
            lngCount = lngCount + 1
            adoRs.MoveNext()
        Loop
        adoRs.Close()

        lngErrCode = 0
        strErrMsg = Nothing
        Return True

NEAP01_N2010_UserID_Get_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAP01_N2010_UserID_Get = False

        On Error Resume Next
        If adoRs.State Then adoRs.Close()
    End Function

End Module
