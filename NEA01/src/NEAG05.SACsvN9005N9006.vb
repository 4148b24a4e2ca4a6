' Marks pending service-code change rows as transmitted and writes them to a transmission CSV
' file, with the update and the file write treated as one unit. Each update method opens a
' transaction on the shared connection g_objADOCn and updates the rows selected by the insurer
' number cut from g_strHihknNo and the creation date g_strCreDate. It then calls a CSV builder,
' and commits only if the builder succeeds. NEAG05_SACsvFile_Create reads the same N9006 rows and
' writes a header line, one data line per row and a footer line to the path in
' g_strDensoCsvFileName.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class NEAG05
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when both the N9005 update and the CSV builder succeed. On failure it
    ''' leaves the number and text in lngErrCode and strErrMsg and rolls back, so the rows stay
    ''' untransmitted.
    ''' </summary>
    Public Function NEAG05_N9005_CMSARVTBL_Update(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strflag As String) As Boolean

        Dim rs As New ADODB.Recordset
        Dim strSELECT As String

        On Error GoTo NEAG05_N9005_CMSARVTBL_Update_ERR

        ' strflag becomes "false" only when the CSV builder fails and a message box has already
        ' been shown. On the error-handler path it stays empty.
        strflag = ""

        ' The transaction opens before the UPDATE so the transmitted flag can be undone if the
        ' file cannot be written.
        g_objADOCn.BeginTrans()

        strSELECT = "UPDATE N9005_CMSARVTBL "
        strSELECT = strSELECT & "SET N9005_TRANSKBN='1'"
        ' The # delimiters make Now and g_strCreDate date literals in the SQL text.
        strSELECT = strSELECT & ", N9005_TRANSDATE=#" & Now & "#"
        ' g_strSinsaYm is inserted without quotes, so it must hold a numeric year-month.
        strSELECT = strSELECT & ", N9005_SINSAYM=" & g_strSinsaYm
        strSELECT = strSELECT & ", N9005_MEDIAKBN='1'"
        strSELECT = strSELECT & ", N9005_SYSUPDDATE=#" & Now & "#"
        ' Mid takes the 10 characters from position 2. For example, "X0123456789" yields
        ' "0123456789", which matches the insurer number column.
        strSELECT = strSELECT & " WHERE N9005_HOKENSYANO='" & Mid(g_strHihknNo, 2, 10) & "'"
        strSELECT = strSELECT & " AND N9005_CREDATE=#" & g_strCreDate & "#"

        ' The returned recordset is not read; the UPDATE is run only for its effect.
        rs = g_objADOCn.Execute(strSELECT)

        'CSVファイル作成
        If NEAG05_CRCsvFile_Create(lngErrCode, strErrMsg) = False Then
            strflag = "false"
            MsgBox("地域密着型サービスコード異動連絡票伝送用CSVファイルの作成でエラーが発生しました。" & vbNewLine & vbNewLine & " Code=" & lngErrCode & vbNewLine & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Text)
            g_objADOCn.RollbackTrans()
            Exit Function
        End If

        ' The commit is reached only after the CSV file has been written completely.
        g_objADOCn.CommitTrans()

        lngErrCode = 0
        strErrMsg = Nothing
        NEAG05_N9005_CMSARVTBL_Update = True

        Exit Function

NEAG05_N9005_CMSARVTBL_Update_ERR:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_N9005_CMSARVTBL_Update = False
        ' Resume Next keeps a failing rollback from raising a second error, for example when
        ' BeginTrans itself failed. The codes captured above are kept.
        On Error Resume Next
        g_objADOCn.RollbackTrans()

    End Function

    ''' <summary>
    ''' Same flow as the N9005 method, applied to N9006_SGSARVIDOTBL, with NEAG05_SACsvFile_Create
    ''' as the file builder.
    ''' </summary>
    Public Function NEAG05_N9006_SGSARVIDOTBL_Update(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strflag As String) As Boolean

        Dim rs As New ADODB.Recordset
        Dim strSELECT As String

        On Error GoTo NEAG05_N9006_SGSARVIDOTBL_Update_ERR

        strflag = ""

        g_objADOCn.BeginTrans()

        strSELECT = "UPDATE N9006_SGSARVIDOTBL "
        strSELECT = strSELECT & "SET N9006_TRANSKBN='1'"
        strSELECT = strSELECT & ", N9006_TRANSDATE=#" & Now & "#"
        strSELECT = strSELECT & ", N9006_SINSAYM=" & g_strSinsaYm
        strSELECT = strSELECT & ", N9006_MEDIAKBN='1'"
        strSELECT = strSELECT & ", N9006_SYSUPDDATE=#" & Now & "#"
        strSELECT = strSELECT & " WHERE N9006_HOKENSYANO='" & Mid(g_strHihknNo, 2, 10) & "'"
        strSELECT = strSELECT & " AND N9006_CREDATE=#" & g_strCreDate & "#"

        rs = g_objADOCn.Execute(strSELECT)

        'CSVファイル作成
        If NEAG05_SACsvFile_Create(lngErrCode, strErrMsg) = False Then
            strflag = "false"
            MsgBox("介護予防・日常生活支援総合事業サービスコード異動連絡票情報伝送用CSVファイルの作成でエラーが発生しました。" & vbNewLine & vbNewLine & " Code=" & lngErrCode & vbNewLine & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Text)
            g_objADOCn.RollbackTrans()
            Exit Function
        End If

        g_objADOCn.CommitTrans()

        lngErrCode = 0
        strErrMsg = Nothing
        NEAG05_N9006_SGSARVIDOTBL_Update = True

        Exit Function

NEAG05_N9006_SGSARVIDOTBL_Update_ERR:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_N9006_SGSARVIDOTBL_Update = False
        On Error Resume Next
        g_objADOCn.RollbackTrans()

    End Function

    ''' <summary>
    ''' Writes one header line, one data line per N9006 row and one footer line. The return value
    ''' starts as True and becomes False only in the error handler.
    ''' </summary>
    Public Function NEAG05_SACsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

        Dim strCsvData As String
        Dim strCsvData1 As String
        Dim strCsvFooter As String
        Dim strBinShisetuKbn As String
        Dim lngFileNo As Integer
        Dim i As Short
        Dim rs_N9006 As New ADODB.Recordset
        Dim lngRecSeq As Short
        Dim strRecSyubetu As String

        On Error GoTo NEAG05_SACsvFile_Create_ERR

        NEAG05_SACsvFile_Create = True

        rs_N9006 = CreateObject("ADODB.Recordset")

        ' The keyset cursor gives a usable RecordCount, which the header and the loop bound rely
        ' on. Ordering by N9006_RECSEQ fixes the order of the data lines.
        rs_N9006.Open("SELECT * FROM N9006_SGSARVIDOTBL WHERE N9006_HOKENSYANO='" & Mid(g_strHihknNo, 2, 10) & "' AND N9006_CREDATE=#" & g_strCreDate & "# ORDER BY N9006_RECSEQ", g_objADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        ' With no matching rows, no file is created and the result stays True, so the caller still
        ' commits.
        If rs_N9006.EOF = True Then
            rs_N9006.Close()       'クローズ
            Exit Function
        End If

        strBinShisetuKbn = g_strDensoCsvFileName

        lngFileNo = FreeFile()
        ' OpenMode.Output replaces any existing file at that path.
        FileOpen(lngFileNo, strBinShisetuKbn, OpenMode.Output)
        strCsvData1 = "1,"
        strCsvData1 = strCsvData1 & "1,"
        strCsvData1 = strCsvData1 & "0,"
        ' The header carries the number of data lines that follow.
        strCsvData1 = strCsvData1 & rs_N9006.RecordCount & ","
        strCsvData1 = strCsvData1 & """" & "5H1" & ""","
        ' When g_strHihknNo starts with "H", this field is "00". Otherwise it takes characters 4
        ' and 5 of g_strHihknNo.
        If Strings.Left(g_strHihknNo, 1) = "H" Then
            strCsvData1 = strCsvData1 & "00" & ","
            strCsvData1 = strCsvData1 & """" & Strings.Right(g_strOwnNo, 6) & ""","
        Else
            strCsvData1 = strCsvData1 & Mid(g_strHihknNo, 4, 2) & ","
            strCsvData1 = strCsvData1 & """" & Strings.Right(g_strOwnNo, 6) & ""","
        End If
        strCsvData1 = strCsvData1 & """" & "0000000000" & ""","
        strCsvData1 = strCsvData1 & "00" & ","
        strCsvData1 = strCsvData1 & """" & "1" & ""","       '処理方式
        strCsvData1 = strCsvData1 & g_strSinsaYm & ","
        strCsvData1 = strCsvData1 & "0"
        PrintLine(lngFileNo, strCsvData1)
        ' The header is record 1, so data records are numbered from 2.
        lngRecSeq = 1
        For i = 1 To rs_N9006.RecordCount
            strCsvData = ""
            lngRecSeq = lngRecSeq + 1
            strCsvData = "2,"
            strCsvData = strCsvData & lngRecSeq & ","               'レコード番号
            strRecSyubetu = "5H11"
            strCsvData = strCsvData & """" & strRecSyubetu & ""","        'レコード種別
            ' A null column is written as an empty field. Every field keeps its comma, so the
            ' column positions never shift.
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_IDOYMD").Value), "", rs_N9006.Fields("N9006_IDOYMD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_IDOKBNCD").Value), "", rs_N9006.Fields("N9006_IDOKBNCD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_IDOJIYUU").Value), "", rs_N9006.Fields("N9006_IDOJIYUU").Value) & ","
            ' If() evaluates only one branch, so Strings.Right is never applied to DBNull. IIf
            ' would evaluate both branches.
            strCsvData = strCsvData & If(IsDBNull(rs_N9006.Fields("N9006_KISAIHKNNO").Value), "", Strings.Right(rs_N9006.Fields("N9006_KISAIHKNNO").Value, 6)) & ","
            ' The two service codes and the service name are wrapped in double quotes; the other
            ' fields are written bare.
            strCsvData = strCsvData & """" & IIf(IsDBNull(rs_N9006.Fields("N9006_SVCESRCD").Value), "", rs_N9006.Fields("N9006_SVCESRCD").Value) & """" & ","          'サービスコード（事業所単位）
            strCsvData = strCsvData & """" & IIf(IsDBNull(rs_N9006.Fields("N9006_SVCEKOCD").Value), "", rs_N9006.Fields("N9006_SVCEKOCD").Value) & """" & ","          'サービスコード（サービス別）
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_TEKIYOUSTRYM").Value), "", rs_N9006.Fields("N9006_TEKIYOUSTRYM").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_TEKIYOUENDYM").Value), "", rs_N9006.Fields("N9006_TEKIYOUENDYM").Value) & ","
            strCsvData = strCsvData & """" & IIf(IsDBNull(rs_N9006.Fields("N9006_SVCENM").Value), "", rs_N9006.Fields("N9006_SVCENM").Value) & """" & ","          'サービス名
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_TANNISU").Value), "", rs_N9006.Fields("N9006_TANNISU").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_SANTEITANICD").Value), "", rs_N9006.Fields("N9006_SANTEITANICD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_SEIGENSU").Value), "", rs_N9006.Fields("N9006_SEIGENSU").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_SANTEIKKNCD").Value), "", rs_N9006.Fields("N9006_SANTEIKKNCD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_GENDOTSKBNCD").Value), "", rs_N9006.Fields("N9006_GENDOTSKBNCD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_KYUUFURITU").Value), "", rs_N9006.Fields("N9006_KYUUFURITU").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_FUTANNGAKU").Value), "", rs_N9006.Fields("N9006_FUTANNGAKU").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_JIGYOTSSJSKBNCD").Value), "", rs_N9006.Fields("N9006_JIGYOTSSJSKBNCD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_YOSIEN1JSKBNCD").Value), "", rs_N9006.Fields("N9006_YOSIEN1JSKBNCD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_YOSIEN2JSKBNCD").Value), "", rs_N9006.Fields("N9006_YOSIEN2JSKBNCD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_UNDOKNKTSEICD").Value), "", rs_N9006.Fields("N9006_UNDOKNKTSEICD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_EIYOMNGTSEICD").Value), "", rs_N9006.Fields("N9006_EIYOMNGTSEICD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_KOKUKNKTSEICD").Value), "", rs_N9006.Fields("N9006_KOKUKNKTSEICD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_JIGYOHYOKKSNCD").Value), "", rs_N9006.Fields("N9006_JIGYOHYOKKSNCD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_YOKAIG1JSKBNCD").Value), "", rs_N9006.Fields("N9006_YOKAIG1JSKBNCD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_YOKAIG2JSKBNCD").Value), "", rs_N9006.Fields("N9006_YOKAIG2JSKBNCD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_YOKAIG3JSKBNCD").Value), "", rs_N9006.Fields("N9006_YOKAIG3JSKBNCD").Value) & ","
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_YOKAIG4JSKBNCD").Value), "", rs_N9006.Fields("N9006_YOKAIG4JSKBNCD").Value) & ","
            ' The last field has no trailing comma.
            strCsvData = strCsvData & IIf(IsDBNull(rs_N9006.Fields("N9006_YOKAIG5JSKBNCD").Value), "", rs_N9006.Fields("N9006_YOKAIG5JSKBNCD").Value)
            PrintLine(lngFileNo, strCsvData)
            rs_N9006.MoveNext()
        Next i
        strCsvFooter = "3,"                    'フッター項目
        ' Because + binds tighter than &, this appends lngRecSeq + 1 as a number. With 3 rows, the
        ' data lines are numbered 2 to 4 and the footer carries 5, which is the total line count.
        strCsvFooter = strCsvFooter & lngRecSeq + 1
        PrintLine(lngFileNo, strCsvFooter)
        FileClose(lngFileNo)
        rs_N9006.Close()

        Exit Function

NEAG05_SACsvFile_Create_ERR:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        NEAG05_SACsvFile_Create = False
        ' Releases the file and recordset and removes the incomplete file; errors here are ignored
        ' so the codes above are kept.
        On Error Resume Next
        ' FreeFile never returns 0, so a nonzero value means a file number was taken. Only then is
        ' the file closed and deleted; before that point there is nothing to release.
        If lngFileNo <> 0 Then
            FileClose(lngFileNo)
            Kill(strBinShisetuKbn)
        End If
        rs_N9006.Close()

    End Function

End Class
