' Writes the SS52 CSV file from N9006_SGSARVIDOTBL rows that match the strHihknNo value, a
' creation date and a transfer class, reading them over g_objADOCn and writing to the path in
' strCSV_52. Rows are read sorted by issuer number, and each becomes one D1 line of 27 quoted
' fields. An H1 line with today's date and an H2 line with the issuer number come first, and again
' whenever the issuer number changes or five D1 lines have followed the last headers. The function
' returns True on success or when nothing matches, in which case no file is created. It returns
' False, with the error number and text in lngErrCode and strErrMsg, after any runtime error.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

    '==================================================================================================
    '   機能: 請求CSVファイル出力処理(サービス年月分割)_SS52｢居宅サービス受給者情報｣
    '   引数： CSV区分
    '
    '【 O U T P U T 】
    '   戻り値： True        正常終了
    '            False       異常終了
    '==================================================================================================


    '(変数設定)------------------------------------------------------------------------
    '----------------------------------------------------------------------------------

    Public Function NEAG00_SSPrintCsvFile52_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strClass As String, ByVal strCreatDate As String) As Boolean

        ' Any runtime error from here on goes to the handler at the end, which closes the file and
        ' recordset and returns False.
        On Error GoTo NEAG00_SSPrintCsvFile52_Create_ERR

        ' The result is set to True first, so both the no-data exit and the normal exit report
        ' success.
        NEAG00_SSPrintCsvFile52_Create = True

        Dim staCSV As String
        Dim strCSVData As String
        Dim rsPrintData52 As New ADODB.Recordset
        Dim intFileNo As Integer
        Dim strFilepath As String
        Dim strDate As String
        Dim dtCREDATE As String
        Dim strPrevKishuNO As String
        Dim strKishuNo As String
        Dim intGyoSu As Integer
        Dim intcount As Integer

        rsPrintData52 = CreateObject("ADODB.Recordset")

        Dim staSQL As String


        ' Single quotes are doubled inside the text literals and # is stripped from the date,
        ' because # delimits the date literal. Sorting by N9006_KISAIHKNNO first keeps each
        ' issuer's rows together, which the header logic below relies on.
        staSQL = "SELECT * FROM N9006_SGSARVIDOTBL " _
                        & "WHERE N9006_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' AND " _
                        & "N9006_CREDATE=#" & Replace(strCreatDate, "#", "") & "# and " _
                        & "N9006_TRANSKBN='" & Replace(strClass, "'", "''") & "" _
                        & "' ORDER BY N9006_KISAIHKNNO,N9006_SVCESRCD,N9006_SVCEKOCD,N9006_IDOYMD"
        ' A keyset cursor is used so RecordCount gives the real row count for the loop; a
        ' forward-only cursor would report -1 and the loop would not run.
        rsPrintData52.Open(staSQL, g_objADOCn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        '検索データ該当ゼロ件
        If rsPrintData52.EOF = True Then
            ' With no matching rows the function returns True without creating or overwriting the
            ' output file.
            rsPrintData52.Close()
            Exit Function
        End If

        strFilepath = strCSV_52

        intFileNo = FreeFile()
        FileOpen(intFileNo, strFilepath, OpenMode.Output)

        'イベント発生日を変数宣言する
        strDate = Today
        ' Today's date is formatted once, so every H1 line in the file carries the same date.
        dtCREDATE = FormatDate(strDate, "yyyy/MM/dd")

        intGyoSu = 1
        strPrevKishuNO = ""
        For intcount = 1 To rsPrintData52.RecordCount
            ' A null issuer number becomes an empty string, so consecutive null rows count as one
            ' group.
            strKishuNo = IIf(IsDBNull(rsPrintData52("N9006_KISAIHKNNO").Value) = True, "", rsPrintData52("N9006_KISAIHKNNO").Value)
            ' The first row always opens with H1 and H2 headers. intGyoSu is already 1 here and
            ' becomes 2 after the increment below.
            If intcount = 1 Then
                '先
                staCSV = ",""H1""," & dtCREDATE & ""
                PrintLine(intFileNo, staCSV)

                staCSV = ",""H2"""
                staCSV = staCSV & ",""" & strKishuNo & """"
                PrintLine(intFileNo, staCSV)
            Else
                ' A new issuer number resets the per-group counter and starts a fresh header pair.
                If strKishuNo <> strPrevKishuNO Then
                    intGyoSu = 1

                    '先
                    staCSV = ",""H1""," & dtCREDATE & ""
                    PrintLine(intFileNo, staCSV)

                    staCSV = ",""H2"""
                    staCSV = staCSV & ",""" & strKishuNo & """"
                    PrintLine(intFileNo, staCSV)
                Else
                    ' Within one issuer, headers repeat every five D1 lines. Rows counted 2 to 5
                    ' give remainders 2, 3, 4 and 0, so they get no headers. The sixth row has
                    ' intGyoSu 6, remainder 1, so it writes headers, and the same happens again at
                    ' 11, 16 and so on.
                    If intGyoSu Mod 5 = 1 Then
                        '先
                        staCSV = ",""H1""," & dtCREDATE & ""
                        PrintLine(intFileNo, staCSV)

                        staCSV = ",""H2"""
                        staCSV = staCSV & ",""" & strKishuNo & """"
                        PrintLine(intFileNo, staCSV)
                    End If
                End If
            End If

            ' The counter is advanced after the header check, so it always holds the position of
            ' the next row within its group.
            intGyoSu = intGyoSu + 1


            ' The current issuer number is kept for the comparison on the next row.
            strPrevKishuNO = strKishuNo


            ' Each D1 line starts with an empty first column, like the H1 and H2 lines, and every
            ' value is wrapped in double quotes.
            strCSVData = ""

            '後
            strCSVData = ",""D1"","

            '1. サービス提供地域コード
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_SVCESRCD").Value), "", rsPrintData52("N9006_SVCESRCD").Value) & """" & ","

            '2. サービスコード
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_SVCEKOCD").Value), "", rsPrintData52("N9006_SVCEKOCD").Value) & """" & ","


            '3. 異動年月日
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_IDOYMD").Value), "", FormatDate(rsPrintData52("N9006_IDOYMD").Value.ToString, "0000/00/00")) & """" & ","

            '4. 異動区分コード
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_IDOKBNCD").Value), "", Trim(rsPrintData52("N9006_IDOKBNCD").Value.ToString)) & """" & ","

            '5. 異動事由
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_IDOJIYUU").Value), "", Trim(rsPrintData52("N9006_IDOJIYUU").Value.ToString)) & """" & ","

            '6. 適用始期年月
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_TEKIYOUSTRYM").Value), "", FormatDate(rsPrintData52("N9006_TEKIYOUSTRYM").Value.ToString, "0000/00") & "/01") & """" & ","
            '7. 適用終期年月
            If IsDBNull(rsPrintData52("N9006_TEKIYOUENDYM").Value) = False Then
                ' When the end month equals g_strInit it is written unchanged, without date
                ' formatting or the /01 suffix.
                If String.Equals(rsPrintData52("N9006_TEKIYOUENDYM").Value.ToString, g_strInit) Then
                    strCSVData = strCSVData & """" & g_strInit & ""","
                Else
                    ' Any other end month is formatted as year/month and given day 01, in the same
                    ' way as the start month.
                    strCSVData = strCSVData & """" & FormatDate(rsPrintData52("N9006_TEKIYOUENDYM").Value.ToString, "0000/00") & "/01" & ""","
                End If
            Else
                ' A null end month becomes an empty quoted field, so the field count stays the
                ' same.
                strCSVData = strCSVData & """" & "" & ""","
            End If

            '8. 単位数
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_TANNISU").Value), "", rsPrintData52("N9006_TANNISU").Value.ToString) & """" & ","

            '9. 算定単位コード
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_SANTEITANICD").Value), "", Trim(rsPrintData52("N9006_SANTEITANICD").Value.ToString)) & """" & ","
            '10. 上限管理対象区分
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_SEIGENSU").Value), "", Trim(rsPrintData52("N9006_SEIGENSU").Value.ToString)) & """" & ","

            '11. 算定回数区分
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_SANTEIKKNCD").Value), "", Trim(rsPrintData52("N9006_SANTEIKKNCD").Value.ToString)) & """" & ","

            '12. 減額等算定区分コード
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_GENDOTSKBNCD").Value), "", Trim(rsPrintData52("N9006_GENDOTSKBNCD").Value.ToString)) & """" & ","

            '13. 給付率
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_KYUUFURITU").Value), "", Trim(rsPrintData52("N9006_KYUUFURITU").Value.ToString)) & """" & ","

            '14. 費用総額
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_FUTANNGAKU").Value), "", Trim(rsPrintData52("N9006_FUTANNGAKU").Value.ToString)) & """" & ","

            '15. サービス名称
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_SVCENM").Value), "", Trim(rsPrintData52("N9006_SVCENM").Value.ToString)) & """" & ","

            '16. 事業所通所事由
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_JIGYOTSSJSKBNCD").Value), "", Trim(rsPrintData52("N9006_JIGYOTSSJSKBNCD").Value.ToString)) & """" & ","

            '17. 予実績区分
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_YOSIEN1JSKBNCD").Value), "", Trim(rsPrintData52("N9006_YOSIEN1JSKBNCD").Value.ToString)) & """" & ","

            '18. 従事者職員区分
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_YOSIEN2JSKBNCD").Value), "", Trim(rsPrintData52("N9006_YOSIEN2JSKBNCD").Value.ToString)) & """" & ","
            '19. 要介護状態区分
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_YOKAIG1JSKBNCD").Value), "", Trim(rsPrintData52("N9006_YOKAIG1JSKBNCD").Value.ToString)) & """" & ","
            '20. 認知度
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_YOKAIG2JSKBNCD").Value), "", Trim(rsPrintData52("N9006_YOKAIG2JSKBNCD").Value.ToString)) & """" & ","
            '21. 時間帯区分
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_YOKAIG3JSKBNCD").Value), "", Trim(rsPrintData52("N9006_YOKAIG3JSKBNCD").Value.ToString)) & """" & ","
            '22. 曜日区分
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_YOKAIG4JSKBNCD").Value), "", Trim(rsPrintData52("N9006_YOKAIG4JSKBNCD").Value.ToString)) & """" & ","
            '23. 加算情報
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_YOKAIG5JSKBNCD").Value), "", Trim(rsPrintData52("N9006_YOKAIG5JSKBNCD").Value.ToString)) & """" & ","
            '24. 運動機能向上割算定区分
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_UNDOKNKTSEICD").Value), "", Trim(rsPrintData52("N9006_UNDOKNKTSEICD").Value.ToString)) & """" & ","
            '25. 栄養管理体制加算割算定区分
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_EIYOMNGTSEICD").Value), "", Trim(rsPrintData52("N9006_EIYOMNGTSEICD").Value.ToString)) & """" & ","
            '26. 口腔機能管理体制加算割算定区分
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_KOKUKNKTSEICD").Value), "", Trim(rsPrintData52("N9006_KOKUKNKTSEICD").Value.ToString)) & """" & ","
            '27. 事業所評価加算割算定区分
            strCSVData = strCSVData & """" & IIf(IsDBNull(rsPrintData52("N9006_JIGYOHYOKKSNCD").Value), "", Trim(rsPrintData52("N9006_JIGYOHYOKKSNCD").Value.ToString)) & """"

            ' The 27th field has no trailing comma, so the line closes on its last quoted value.
            PrintLine(intFileNo, strCSVData)

            ' MoveNext runs once per pass, keeping the cursor in step with the RecordCount-bounded
            ' loop.
            rsPrintData52.MoveNext()
        Next

        ' The file is closed before the recordset, and the function leaves with the True set at
        ' the start.
        FileClose(intFileNo)
        rsPrintData52.Close()

        Exit Function

NEAG00_SSPrintCsvFile52_Create_ERR:
        ' The error number and text are returned to the caller through the ByRef parameters.
        lngErrCode = Err.Number
        strErrMsg = Err.Description

        FileClose(intFileNo)
        ' State is tested as a bit mask, so Close is called only when the error happened while the
        ' recordset was open.
        If (rsPrintData52.State And ObjectStateEnum.adStateOpen) <> 0 Then
            rsPrintData52.Close()
        End If

        NEAG00_SSPrintCsvFile52_Create = False

    End Function
End Class
