' Marks the current insurer's appeal (N9003) or benefit (N9001) rows as transmitted and writes a
' CSV file of the appeal rows for the federation, all on the shared connection g_objADOCn. Each
' update function opens a transaction, runs its UPDATE, then calls a CSV builder. It commits only
' if the builder returns True; otherwise it rolls back, so the flag change and the file succeed or
' fail together. The shared globals g_strHihknNo, g_strCreDate, g_strSinsaYm and
' g_strDensoCsvFileName must be set before either update is called.
Option Strict Off
Option Explicit On

Partial Friend Class NEAG05
    Inherits System.Windows.Forms.Form


    '     **********************************************************************************
    '//     機能   : 国保連へのデータ提供用のファイルを作成
    '//              する。
    '//     引数   : First . lngErrCode         : Err.Number設定(O)
    '//              Second. strErrMsg          : Err.Desctiption設定(O)
    '//     返値   : True:OK   False:NG
    '//     機能詳細
    '//      処理概要：
    '     ***********************************************************************************
    Public Function NEAG05_N9003_KAGOTBL_Update(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strflag As String) As Boolean

        Dim rsUpdate As ADODB.Recordset                             'レコードセットオブジェクト
        Dim strUpdateSQL As String                                  'SQL

        rsUpdate = New ADODB.Recordset

        On Error GoTo NEAG05_N9003_KAGOTBL_Update_Err

        ' The caller tests strflag for "false" to tell a CSV failure from a database failure; it
        ' is cleared first so an earlier value does not carry over.
        strflag = ""
        ' トランザクション開始
        g_objADOCn.BeginTrans()

        ' Storedの初期化
        strUpdateSQL = "UPDATE N9003_KAGOTBL "
        strUpdateSQL = strUpdateSQL & "SET N9003_TRANSKBN='" & "1" & "'"               '伝送区分
        ' Now is evaluated here and again for SYSUPDDATE, so the two stamps can differ if the
        ' clock ticks between the two lines.
        strUpdateSQL = strUpdateSQL & ", N9003_TRANSDATE=#" & Now & "#"                '伝送日時
        strUpdateSQL = strUpdateSQL & ", N9003_SINSAYM=" & g_strSinsaYm                '診療年月
        strUpdateSQL = strUpdateSQL & ", N9003_MEDIAKBN='" & "1" & "'"                 '媒体区分
        strUpdateSQL = strUpdateSQL & ", N9003_SYSUPDDATE=#" & Now & "#"               'システム日付
        ' Characters 2 to 11 of g_strHihknNo are used as the insurer number, and the CSV query
        ' below filters on the same key and creation date, so it reads exactly the rows updated
        ' here.
        strUpdateSQL = strUpdateSQL & " WHERE N9003_HOKENSYANO='" & Mid(g_strHihknNo, 2, 10) & "'"
        strUpdateSQL = strUpdateSQL & " AND N9003_CREDATE=#" & g_strCreDate & "#"

        ' Update処理
        rsUpdate = g_objADOCn.Execute(strUpdateSQL)

        '国保連へのデータ提供用のCSVファイルの作成
        If NEAG05_KGCsvFile_Create(lngErrCode, strErrMsg) = False Then
            ' The message box is shown here, inside the transaction, before the rollback runs.
            strflag = "false"
            MsgBox("介護給付費過誤申立書伝送用CSVファイルの作成でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & CStr(lngErrCode) & vbCrLf & " Reason=" & strErrMsg, vbCritical, Me.Text)

            ' トランザクション終了
            g_objADOCn.RollbackTrans()

            '処理を終了
            NEAG05_N9003_KAGOTBL_Update = False
            Exit Function
        End If

        ' トランザクション終了
        g_objADOCn.CommitTrans()

        lngErrCode = 0
        strErrMsg = vbNullString
        NEAG05_N9003_KAGOTBL_Update = True
        Exit Function

' Any runtime error in the update, or an error raised out of the CSV call, lands here and is
' reported through the ByRef arguments.
NEAG05_N9003_KAGOTBL_Update_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_N9003_KAGOTBL_Update = False

        ' Resume Next keeps a failing rollback, for example when no transaction was begun yet,
        ' from raising a second error out of the handler.
        On Error Resume Next
        ' トランザクション終了
        g_objADOCn.RollbackTrans()
        Exit Function

    End Function
    '     **********************************************************************************
    '//     機能   : 国保連へのデータ提供用のCSVファイルを作成
    '//              する。
    '//     引数   : First . lngErrCode         : Err.Number設定(O)
    '//              Second. strErrMsg          : Err.Desctiption設定(O)
    '//     返値   : True:OK   False:NG
    '//     機能詳細
    '//      処理概要：
    '     ***********************************************************************************
    Public Function NEAG05_KGCsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        Dim rsCsv As ADODB.Recordset
        Dim strCsvFile As String
        Dim intHndl As Integer
        Dim strRec As String
        Dim strRecord As String

        Dim i As Short
        Dim SeqCount As Short
        Dim strMsisaki As String

        rsCsv = New ADODB.Recordset

        ' The file is written while the caller's transaction is still open, and an error here
        ' makes the caller roll back its update.
        On Error GoTo NEAG05_KGCsvFile_Create_Err

        '暫定的に前に処理を行う為に、ＯＫ
        NEAG05_KGCsvFile_Create = True

        rsCsv = CreateObject("ADODB.Recordset")         'Recordsetオブジェクト生成

        ' CSVファイルを作成するデータを取り出す
        strRec = "SELECT * from N9003_KAGOTBL WHERE N9003_HOKENSYANO='" & Mid(g_strHihknNo, 2, 10) & "'"
        strRec = strRec & " AND N9003_CREDATE=#" & g_strCreDate & "# ORDER BY N9003_RECSEQ"
        ' A keyset cursor is used because RecordCount must return the real row count for the
        ' header and the loop bound.
        rsCsv.Open(strRec, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        'レコードが無い場合終了
        If rsCsv.EOF = True Then
            rsCsv.Close()
            Exit Function
        End If

        'CSVファイルを作成
        strCsvFile = g_strDensoCsvFileName
        intHndl = FreeFile()
        ' Output mode replaces any existing file with the same name.
        FileOpen(intHndl, strCsvFile, OpenMode.Output)

        '点検情報
        strRecord = "1" & ","           '処理対象
        strRecord = strRecord & "1" & ","           '処理対象
        strRecord = strRecord & "0" & ","           '処理対象
        ' The header holds the number of detail rows. For 3 rows, this field is 3.
        strRecord = strRecord & CStr(rsCsv.RecordCount) & ","    '明細数
        strRecord = strRecord & """" & "173" & ""","

        '事業所番号	
        If Strings.Left(g_strHihknNo, 1) = "H" Then
            strRecord = strRecord & "00" & ","
            strRecord = strRecord & """" & Strings.Right(g_strOwnNo, 6) & ""","
        Else
            strRecord = strRecord & Mid(g_strHihknNo, 4, 2) & ","
            strRecord = strRecord & """" & Strings.Right(g_strOwnNo, 6) & ""","
        End If

        '予備	
        strRecord = strRecord & "0000000000" & ","
        '認証者数
        strRecord = strRecord & "00" & ","
        strRecord = strRecord & """" & "1" & ""","
        '審査月
        strRecord = strRecord & g_strSinsaYm & ","
        '請求件数
        strRecord = strRecord & "0"

        'ファイル書き込み
        PrintLine(intHndl, strRecord)

        SeqCount = 1
        ' i is a Short, so more than 32767 rows overflows it, and the error handler then runs and
        ' closes the file.
        For i = 1 To rsCsv.RecordCount
            strRecord = ""
            '過誤情報
            SeqCount = SeqCount + 1
            ' 処理対象
            strRecord = "2" & ","

            ' レコード連番
            strRecord = strRecord & CStr(SeqCount) & ","

            ' 様式番号
            strMsisaki = "1731"
            strRecord = strRecord & """" & strMsisaki & ""","

            '過誤処理年月日
            strRecord = strRecord & IIf(IsDBNull(rsCsv.Fields("N9003_MOUSITATEYMD").Value), "", rsCsv.Fields("N9003_MOUSITATEYMD").Value) & ","
            strRecord = strRecord & """" & "2" & ""","
            '事業所番号
            strRecord = strRecord & IIf(IsDBNull(rsCsv.Fields("N9003_JIGYOSYONO").Value), "", rsCsv.Fields("N9003_JIGYOSYONO").Value) & ","
            '該当被保険者に対応する旧証の被保険者番号
            strRecord = strRecord & IIf(IsDBNull(rsCsv.Fields("N9003_KISAIHKNNO").Value), "", rsCsv.Fields("N9003_KISAIHKNNO").Value) & ","
            '介護保険被保険者証番号	
            strRecord = strRecord & """" & IIf(IsDBNull(rsCsv.Fields("N9003_HIHKNNO").Value), "", rsCsv.Fields("N9003_HIHKNNO").Value) & """" & ","
            '認定有効期間	
            strRecord = strRecord & IIf(IsDBNull(rsCsv.Fields("N9003_SVCETEIKYOYM").Value), "", rsCsv.Fields("N9003_SVCETEIKYOYM").Value) & ","
            '過誤要旨番号及び内容	
            strRecord = strRecord & """" & IIf(IsDBNull(rsCsv.Fields("N9003_KAGOYOSIKINO").Value), "", rsCsv.Fields("N9003_KAGOYOSIKINO").Value) & _
            IIf(IsDBNull(rsCsv.Fields("N9003_KAGORIYUCD").Value), "", rsCsv.Fields("N9003_KAGORIYUCD").Value) & """"

            'ファイル書き込み
            PrintLine(intHndl, strRecord)
            rsCsv.MoveNext()
        Next i
        'トレイラー
        strRec = "3" & ","
        ' The trailer holds the total line count. For 3 rows, the details are numbered 2 to 4 and
        ' the trailer writes 5.
        strRec = strRec & CStr(SeqCount + 1)

        PrintLine(intHndl, strRec)
        'ファイルクローズ
        FileClose(intHndl)

        rsCsv.Close()

        Exit Function

NEAG05_KGCsvFile_Create_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_KGCsvFile_Create = False

        On Error Resume Next
        'ファイルクローズ
        If intHndl <> 0 Then
            FileClose(intHndl)
        End If
        ' Under Resume Next, closing a recordset that is already closed is ignored.
        rsCsv.Close()
        Exit Function

    End Function

    '     **********************************************************************************
    '//     機能   : 国保連へのデータ提供用のファイルを作成
    '//              する。
    '//     引数   : First . lngErrCode         : Err.Number設定(O)
    '//              Second. strErrMsg          : Err.Desctiption設定(O)
    '//     返値   : True:OK   False:NG
    '//     機能詳細
    '//      処理概要：
    '     ***********************************************************************************
    Public Function NEAG05_N9001_KYUFUTBL_Update(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strflag As String) As Boolean

        Dim rsUpdate As ADODB.Recordset                             'レコードセットオブジェクト
        Dim strUpdateSQL As String                                  'SQL

        rsUpdate = New ADODB.Recordset

        On Error GoTo NEAG05_N9001_KYUFUTBL_Update_Err

        ' strflag is cleared so the caller sees "false" only when the CSV step fails on this call.
        strflag = ""
        ' トランザクション開始
        g_objADOCn.BeginTrans()

        ' Storedの初期化
        strUpdateSQL = "UPDATE N9001_KYUFUTBL "
        strUpdateSQL = strUpdateSQL & "SET N9001_TRANSKBN='" & "1" & "'"               '伝送区分
        ' Both dates come from datSystem rather than Now, so TRANSDATE and SYSUPDDATE always
        ' match.
        strUpdateSQL = strUpdateSQL & ", N9001_TRANSDATE=#" & datSystem & "#"                '伝送日時
        strUpdateSQL = strUpdateSQL & ", N9001_SINSAYM=" & g_strSinsaYm                '診療年月
        strUpdateSQL = strUpdateSQL & ", N9001_MEDIAKBN='" & "1" & "'"                 '媒体区分
        strUpdateSQL = strUpdateSQL & ", N9001_SYSUPDDATE=#" & datSystem & "#"               'システム日付
        strUpdateSQL = strUpdateSQL & " WHERE N9001_HOKENSYANO='" & Mid(g_strHihknNo, 2, 10) & "'"
        ' Only rows still marked '0' are updated, and the update sets them to '1', so a second run
        ' skips rows already sent. Unlike the N9003 update, no creation date limits the rows.
        strUpdateSQL = strUpdateSQL & " AND N9001_TRANSKBN='" & "0" & "'"

        ' Update処理
        rsUpdate = g_objADOCn.Execute(strUpdateSQL)

        '国保連へのデータ提供用のCSVファイルの作成
        If NEAG05_KFCsvFile_Create(lngErrCode, strErrMsg) = False Then
            strflag = "false"
            MsgBox("給付管理票伝送用CSVファイルの作成でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & CStr(lngErrCode) & vbCrLf & " Reason=" & strErrMsg, vbCritical, Me.Text)

            ' トランザクション終了
            g_objADOCn.RollbackTrans()

            '処理を終了
            NEAG05_N9001_KYUFUTBL_Update = False
            Exit Function
        End If

        ' トランザクション終了
        g_objADOCn.CommitTrans()

        lngErrCode = 0
        strErrMsg = vbNullString
        NEAG05_N9001_KYUFUTBL_Update = True
        Exit Function

NEAG05_N9001_KYUFUTBL_Update_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_N9001_KYUFUTBL_Update = False

        ' Errors are ignored from here on, so a failed rollback still returns False with the first
        ' error's code and message.
        On Error Resume Next
        ' トランザクション終了
        g_objADOCn.RollbackTrans()
        Exit Function

    End Function
End Class
