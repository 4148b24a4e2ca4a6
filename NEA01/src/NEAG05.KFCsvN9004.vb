' Builds a comma-separated transmission file from the N9001 rows for one insurer dated to
' datSystem, and moves pending N9004 correction rows to a sent state inside a database
' transaction. NEAG05_KFCsvFile_Create writes one header line, one detail line per record and a
' trailer line carrying the next sequence number. NEAG05_N9004_TEISEITBL_Update runs its UPDATE,
' then calls NEAG05_TSCsvFile_Create, and commits only when that call succeeds. Both functions
' report failure through False plus the ByRef code and message, and rely on g_objADOCn,
' g_strHihknNo, datSystem and g_strSinsaYm being set beforehand.
Option Strict Off
Option Explicit On

Partial Friend Class NEAG05
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True on success, including when no rows match; lngErrCode and strErrMsg are written
    ''' only by the error handler.
    ''' </summary>
    Public Function NEAG05_KFCsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        Dim strOutCsvBuf As String
        Dim strBuf As String

        Dim lngFileNum As Integer
        Dim strWork As String

        Dim rstN9001 As New ADODB.Recordset

        On Error GoTo NEAG05_KFCsvFile_Create_Err

        ' Set first so that the early exit for an empty result still reports success.
        NEAG05_KFCsvFile_Create = True

        rstN9001 = CreateObject("ADODB.Recordset")
        ' Mid(...,2,10) skips the first character of g_strHihknNo, which the header tests for "H",
        ' and doubling single quotes keeps the value inside the SQL literal; for example
        ' "H1234567890" becomes '1234567890'.
        strBuf = "SELECT * from N9001_KYUFUTBL WHERE N9001_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'"
        strBuf = strBuf & " AND N9001_TRANSDATE=#" & CStr(datSystem) & "#"
        ' This ordering fixes the order of the detail lines in the file.
        strBuf = strBuf & " ORDER BY N9001_SYORIYM,N9001_HIHKNNO,N9001_CREDATE,N9001_RECSEQ"
        ' A keyset cursor is used because both the header count and the loop bound read
        ' RecordCount, which forward-only ADO cursors do not supply.
        rstN9001.Open(strBuf, g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' With no rows, no file is opened, so any existing file of that name is left untouched.
        If rstN9001.EOF = True Then
            rstN9001.Close()
            Exit Function
        End If

        ' OpenMode.Output creates the file or overwrites an existing one.
        lngFileNum = FreeFile()
        FileOpen(lngFileNum, g_strDensoCsvFileName, OpenMode.Output)

        'ヘッダー情報
        'レコード区分
        strOutCsvBuf = "1,"
        '様式
        strOutCsvBuf = strOutCsvBuf & "1,"
        'データ区分
        strOutCsvBuf = strOutCsvBuf & "0,"
        'レセプトの件数
        strOutCsvBuf = strOutCsvBuf & rstN9001.RecordCount & ","
        '提出先地方公共団体コード
        strOutCsvBuf = strOutCsvBuf & """821"","
        '総括表情報
        If Microsoft.VisualBasic.Left(g_strHihknNo, 1) = "H" Then
            '保険者法別番号
            strOutCsvBuf = strOutCsvBuf & "00,"
            '保険者番号
            strOutCsvBuf = strOutCsvBuf & """" & Microsoft.VisualBasic.Right(g_strOwnNo, 6) & ""","
        Else
            '保険者法別番号
            strOutCsvBuf = strOutCsvBuf & Mid(g_strHihknNo, 4, 2) & ","
            '保険者番号
            strOutCsvBuf = strOutCsvBuf & """" & Microsoft.VisualBasic.Right(g_strOwnNo, 6) & ""","
        End If
        '医療機関コード
        strOutCsvBuf = strOutCsvBuf & "0000000000,"
        '集検（予防）率
        strOutCsvBuf = strOutCsvBuf & "00,"
        'メディア区分
        strOutCsvBuf = strOutCsvBuf & """1"","
        '審査年月
        strOutCsvBuf = strOutCsvBuf & g_strSinsaYm & ","
        '住所地特例対象レセプトの件数
        strOutCsvBuf = strOutCsvBuf & "0"

        ' Header line: the law-number field is "00" when g_strHihknNo starts with "H", otherwise
        ' characters 4-5 of g_strHihknNo; the insurer number is the last six characters of
        ' g_strOwnNo in both cases.
        PrintLine(lngFileNum, strOutCsvBuf)

        ' Short caps the sequence at 32767, and exceeding it raises an overflow that goes to the
        ' error handler.
        Dim lngRecodeCnt As Short
        Dim k As Short

        ' Starts at 1 for the header, so with 3 records the details get 2, 3 and 4 and the trailer
        ' gets 5.
        lngRecodeCnt = 1
        For k = 1 To rstN9001.RecordCount
            ' In each field below, DBNull becomes an empty field, and only the fields built with
            ' surrounding quotes are quoted.
            strOutCsvBuf = ""
            '-----明細-----
            lngRecodeCnt = lngRecodeCnt + 1
            'レコード区分
            strOutCsvBuf = "2,"
            '順序
            strOutCsvBuf = strOutCsvBuf & CStr(lngRecodeCnt) & ","
            '様式
            strWork = "8222"
            ' The form code is the fixed value "8222" in every detail line.
            strOutCsvBuf = strOutCsvBuf & """" & strWork & ""","

            '処理年月
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_SYORIYM").Value), "", rstN9001.Fields("N9001_SYORIYM").Value) & ","

            '被保険者番号-----１
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_KISAIHKNNO").Value), "", rstN9001.Fields("N9001_KISAIHKNNO").Value) & ","

            '証区分
            strOutCsvBuf = strOutCsvBuf & "0,"
            '作成区分
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_SAKUSEIKBN").Value), "", rstN9001.Fields("N9001_SAKUSEIKBN").Value) & ","
            '作成年月日
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_SAKUSEIYMD").Value), "", rstN9001.Fields("N9001_SAKUSEIYMD").Value) & ","

            '事業所番号
            strOutCsvBuf = strOutCsvBuf & "3,"
            '連番
            strOutCsvBuf = strOutCsvBuf & NEAG00.FormatDate(IIf(IsDBNull(rstN9001.Fields("N9001_RECSEQ").Value), "", rstN9001.Fields("N9001_RECSEQ").Value), "00") & ","
            '被保険者証記号番号
            strOutCsvBuf = strOutCsvBuf & """" & IIf(IsDBNull(rstN9001.Fields("N9001_HIHKNNO").Value), "", rstN9001.Fields("N9001_HIHKNNO").Value) & """" & ","
            '生年月日
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_BIRTHDAY").Value), "", rstN9001.Fields("N9001_BIRTHDAY").Value) & ","
            '性別
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_SEX").Value), "", rstN9001.Fields("N9001_SEX").Value) & ","
            '要介護度
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_YOKAIGOKBN").Value), "", rstN9001.Fields("N9001_YOKAIGOKBN").Value) & ","
            '限度適用開始年月日
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_GENDOSTRYMD").Value), "", rstN9001.Fields("N9001_GENDOSTRYMD").Value) & ","
            '限度適用終了年月日
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_GENDOENDYMD").Value), "", rstN9001.Fields("N9001_GENDOENDYMD").Value) & ","
            '支給額
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_SIKYUGAKU").Value), "", rstN9001.Fields("N9001_SIKYUGAKU").Value) & ","
            '計画区分
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_KEIKAKUKBN").Value), "", rstN9001.Fields("N9001_KEIKAKUKBN").Value) & ","
            '地域区分
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_SVCJGYSYONO").Value), "", rstN9001.Fields("N9001_SVCJGYSYONO").Value) & ","
            '事業区分
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_JGYKBN").Value), "", rstN9001.Fields("N9001_JGYKBN").Value) & ","
            '地域単価区分
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_SVCESRCD").Value), "", rstN9001.Fields("N9001_SVCESRCD").Value) & ","
            '単位数
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_TANISU").Value), "", rstN9001.Fields("N9001_TANISU").Value) & ","
            '計画日数(給付対象サービス種類ごと)
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_KEIKAKUNISSU").Value), "", rstN9001.Fields("N9001_KEIKAKUNISSU").Value) & ","
            '事業所のサービス実績
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_SITEISVCSYOKEI").Value), "", rstN9001.Fields("N9001_SITEISVCSYOKEI").Value) & ","
            '他事業所のサービス実績
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_KJNSVCSYOKEI").Value), "", rstN9001.Fields("N9001_KJNSVCSYOKEI").Value) & ","
            '限度額管理対象サービス費の合計単位数
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_GOKEITANISU").Value), "", rstN9001.Fields("N9001_GOKEITANISU").Value) & ","
            '専門員番号
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_SENMONINNO").Value), "", rstN9001.Fields("N9001_SENMONINNO").Value) & ","
            '委託事業所番号
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_ITAKUJIGYOSYONO").Value), "", rstN9001.Fields("N9001_ITAKUJIGYOSYONO").Value) & ","
            '委託専門員番号
            strOutCsvBuf = strOutCsvBuf & IIf(IsDBNull(rstN9001.Fields("N9001_ITAKUSENMONINNO").Value), "", rstN9001.Fields("N9001_ITAKUSENMONINNO").Value) & ""

            PrintLine(lngFileNum, strOutCsvBuf)

            ' The loop runs RecordCount times rather than testing EOF, so it depends on that count
            ' matching the rows read.
            rstN9001.MoveNext()
        Next

        '-----総括表更新-----
        strBuf = "3,"
        ' + binds tighter than &, so the number is added before concatenation, giving last detail
        ' sequence plus one.
        strBuf = strBuf & lngRecodeCnt + 1
        PrintLine(lngFileNum, strBuf)

        FileClose(lngFileNum)

        rstN9001.Close()

        Exit Function

' Any runtime error above lands here and turns the result into False with the error's number and
' text.
NEAG05_KFCsvFile_Create_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_KFCsvFile_Create = False

        ' Resume Next keeps a failed cleanup from raising again; lngFileNum is nonzero only once
        ' FreeFile has run.
        On Error Resume Next
        If lngFileNum <> 0 Then FileClose(lngFileNum)
        If rstN9001.State <> ADODB.ObjectStateEnum.adStateClosed Then rstN9001.Close()

    End Function

    ''' <summary>
    ''' strflag becomes "false" only when CSV creation fails; an error caught by the handler leaves
    ''' it empty, so callers must check the return value as well.
    ''' </summary>
    Public Function NEAG05_N9004_TEISEITBL_Update(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strflag As String) As Boolean
        Dim Suusei As New ADODB.Recordset
        Dim strSQL As String

        On Error GoTo NEAG05_N9004_TEISEITBL_Update_Err

        strflag = ""
        ' The update and the CSV creation share one transaction so that a failed file leaves N9004
        ' unchanged.
        g_objADOCn.BeginTrans()

        '***** 額訂正更新
        strSQL = "UPDATE N9004_TEISEITBL "
        ' Only rows with TRANSKBN '0' are changed, and they are set to '1', so a rerun after a
        ' commit finds nothing to update.
        strSQL = strSQL & "SET N9004_TRANSKBN='1'"
        strSQL = strSQL & ", N9004_TRANSDATE=#" & CStr(datSystem) & "#"
        ' CLng raises an error if g_strSinsaYm is not numeric, which sends control to the handler
        ' and its rollback.
        strSQL = strSQL & ", N9004_SINSAYM=" & CLng(g_strSinsaYm)
        strSQL = strSQL & ", N9004_MEDIAKBN='1'"
        strSQL = strSQL & ", N9004_SYSUPDDATE=#" & CStr(datSystem) & "#"
        strSQL = strSQL & " WHERE N9004_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "'"
        strSQL = strSQL & " AND N9004_TRANSKBN='0'"
        Suusei = g_objADOCn.Execute(strSQL)

        '受給者訂正連絡票伝送用CSVファイルの作成
        If NEAG05_TSCsvFile_Create(lngErrCode, strErrMsg) = False Then
            strflag = "false"
            MsgBox("受給者訂正連絡票伝送用CSVファイルの作成でエラーが発生しました。" & vbCrLf & _
                   vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg _
                   , MsgBoxStyle.Critical, Me.Text)
            ' The rollback returns the rows to TRANSKBN '0' so they can be processed again, and
            ' the function returns its default False.
            g_objADOCn.RollbackTrans()
            Exit Function
        End If

        ' Committed only after the file has been created successfully.
        g_objADOCn.CommitTrans()

        ' Clears error outputs that the CSV call may have set.
        lngErrCode = 0

        strErrMsg = Nothing

        NEAG05_N9004_TEISEITBL_Update = True

        Exit Function

' The rollback runs under Resume Next so that a rollback failure, for example after BeginTrans
' itself failed, does not raise again.
NEAG05_N9004_TEISEITBL_Update_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_N9004_TEISEITBL_Update = False

        On Error Resume Next
        g_objADOCn.RollbackTrans()

    End Function

End Class
