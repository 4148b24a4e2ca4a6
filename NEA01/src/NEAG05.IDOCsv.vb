' Exports rows of N9011_HIHGSIDOTBL to a CSV file as one header line, one detail line per row and
' one trailer line. A single function reads the table through the shared connection g_objADOCn,
' filtered by part of g_strHihknNo and by datSystem, and writes to the path in
' g_strDensoCsvFileName. The header holds the row count, detail lines hold running line numbers
' from 2, and the trailer holds the total line count, so the three parts must be written in that
' order from the same recordset. Failures come back through the ByRef code and message instead of
' as exceptions.
Option Strict Off
Option Explicit On

Imports ADODB
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win


Partial Friend Class NEAG05
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Returns True only when the file was fully written. When no row matches, it returns False but
    ''' leaves lngErrCode and strErrMsg unchanged, so callers can tell "nothing to export" from a
    ''' failure only by those two values.
    ''' </summary>
    Public Function NEAG05_IDOCsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean
        Dim strBuff As String
        Dim strBuffEx As String
        Dim strBuffRe As String
        Dim lngFileno As Integer
        ' Short counters limit the loop and line numbers to the Int16 range.
        Dim lngCnt As Short
        Dim strCsvFileName As String
        Dim lngRowCnt As Short
        Dim Rs As New ADODB.Recordset
        Dim sql As String

        ' Everything through the trailer sits in one Try, so any failure falls through to the
        ' cleanup in the Catch.
        Try
            Rs = CreateObject("ADODB.Recordset")
            '2010/02/17 EDIT START
            sql = "SELECT * FROM N9011_HIHGSIDOTBL WHERE N9011_FUKUSJMSNO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "' AND N9011_TRANSDATE=#" & datSystem & "# ORDER BY N9011_IDOYMD,N9011_HIHKNNO, N9011_CREDATE"
            '2010/02/17 EDIT END
            Rs.Open(sql, g_objADOCn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

            ' On a freshly opened recordset, EOF means no rows matched. Exiting here means the CSV
            ' file is never created or truncated, so a file left from an earlier run stays as it
            ' was.
            If Rs.EOF Then
                Rs.Close()
                Exit Function
            End If

            ' OpenMode.Output creates the file or empties an existing one, so each run replaces
            ' the whole file.
            strCsvFileName = g_strDensoCsvFileName
            lngFileno = FreeFile()
            FileOpen(lngFileno, strCsvFileName, OpenMode.Output)

            'ヘッダセット
            strBuff = "1,"
            strBuff = strBuff & "1,"
            strBuff = strBuff & "0,"
            ' The header's row-count field. A keyset cursor gives an exact RecordCount, whereas a
            ' forward-only cursor would report -1.
            strBuff = strBuff & Rs.RecordCount & ","        '明細行数
            ' Fixed header values are written quoted or unquoted exactly as here, and the
            ' receiving format depends on that quoting.
            strBuff = strBuff & "" & """" & "531" & """" & ","
            strBuff = strBuff & "12,"
            ' Strings.Right keeps the last six characters, or the whole string if g_strOwnNo is
            ' shorter than six.
            strBuff = strBuff & "" & """" & Strings.Right(g_strOwnNo, 6) & """" & ","

            '2010/03/04 EDIT START
            strBuff = strBuff & "" & """" & "0000000000" & """" & ","
            ' Unquoted fixed value.
            strBuff = strBuff & "00,"
            ' Quoted fixed value.
            strBuff = strBuff & """1""" & ","
            '2010/03/04 End END

            strBuff = strBuff & "" & g_strSinsaYm & ","         '審査年月
            ' The last header field has no trailing comma, so the line does not end with an empty
            ' column.
            strBuff = strBuff & "0"                             '突合結果
            PrintLine(lngFileno, strBuff)

            lngRowCnt = 1

            ' The upper bound is read once, and each pass consumes exactly one record through the
            ' MoveNext at the bottom. For 3 rows the detail lines are numbered 2, 3 and 4.
            For lngCnt = 1 To Rs.RecordCount
                strBuffRe = ""
                lngRowCnt = lngRowCnt + 1
                ' The same constant code is set on every pass and written as the third field of
                ' each detail line.
                Dim strHoteiKoumokuCD As String '20100127
                strHoteiKoumokuCD = "5311" '20100127

                strBuffRe = ""

                ' A leading 2 marks a detail line, in the same way that 1 marks the header and 3
                ' the trailer.
                strBuffRe = "2,"
                '行番号
                strBuffRe = strBuffRe & lngRowCnt & ","

                '対象種別（NUM4）
                strBuffRe = strBuffRe & "" & """" & strHoteiKoumokuCD & """" & ","
                '異動年月日
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_IDOYMD").Value), "", Rs("N9011_IDOYMD").Value)) & """" & ","

                '異動区分
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_IDOKBNCD").Value), "", Rs("N9011_IDOKBNCD").Value)) & """" & ","

                '異動事由
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_IDOJIYU").Value), "", Rs("N9011_IDOJIYU").Value)) & """" & ","

                '旧被保険者証番号(NUM26)
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_KISAIHKNNO").Value), "", Rs("N9011_KISAIHKNNO").Value)) & """" & ","

                '被保険者証番号(NUM26)
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_HIHKNNO").Value), "", Rs("N9011_HIHKNNO").Value)) & """" & ","

                '被保険者カナ
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_HIHKNKANA").Value), "", Rs("N9011_HIHKNKANA").Value)) & """" & ","

                '生年月日
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_BIRTHDAY").Value), "", Rs("N9011_BIRTHDAY").Value)) & """" & ","

                '性別
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_SEX").Value), "", Rs("N9011_SEX").Value)) & """" & ","
                '資格取得年月日
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_SKAKGETYMD").Value), "", Rs("N9011_SKAKGETYMD").Value)) & """" & ","
                '資格喪失年月日
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_SKAKLOSYMD").Value), "", Rs("N9011_SKAKLOSYMD").Value)) & """" & ","

                '会社名
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","

                '事業所名
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","

                '後期高齢被保険者証番号()
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_KOHIFTNNO").Value), "", Rs("N9011_KOHIFTNNO").Value)) & """" & ","

                '国保連広域連合被保険者番号()
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_KOUIKIRAHKNNO").Value), "", Rs("N9011_KOUIKIRAHKNNO").Value)) & """" & ","

                '新生児種別
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_SNSEISBT").Value), "", Rs("N9011_SNSEISBT").Value)) & """" & ","

                '届出人被保険者新規区分
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_HNSNSEIKBN").Value), "", Rs("N9011_HNSNSEIKBN").Value)) & """" & ","

                '新生児異動年月日
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_SNSEIYMD").Value), "", Rs("N9011_SNSEIYMD").Value)) & """" & ","

                '妊娠届出用金額減免区分
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_MYOKAIGKBN").Value), "", Rs("N9011_MYOKAIGKBN").Value)) & """" & ","

                '出産予定日用金額減免区分
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_YOKAIGKBN").Value), "", Rs("N9011_YOKAIGKBN").Value)) & """" & ","

                '入国開始年月日()
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_NYUKOSTRYMD").Value), "", Rs("N9011_NYUKOSTRYMD").Value)) & """" & ","

                '入国終了年月日()
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_NYUKOENDYMD").Value), "", Rs("N9011_NYUKOENDYMD").Value)) & """" & ","

                '作成区分()
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_SAKUSEIKBN").Value), "", Rs("N9011_SAKUSEIKBN").Value)) & """" & ","

                '支援情報制御番号()
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_SIENJGYSYONO").Value), "", Rs("N9011_SIENJGYSYONO").Value)) & """" & ","

                '交換科学種計画開始日
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_KTKPLNSTRYMD").Value), "", Rs("N9011_KTKPLNSTRYMD").Value)) & """" & ","

                '交換科学種計画終了日
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_KTKPLNENDYMD").Value), "", Rs("N9011_KTKPLNENDYMD").Value)) & """" & ","

                '保険料段階
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_HMNGNDGK").Value), "", Rs("N9011_HMNGNDGK").Value)) & """" & ","

                '保険料段階適用開始日
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_HMNGNDSTRYMD").Value), "", Rs("N9011_HMNGNDSTRYMD").Value)) & """" & ","

                '保険料段階適用終了日
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_HMNGNDENDYMD").Value), "", Rs("N9011_HMNGNDENDYMD").Value)) & """" & ","

                '生活L計画開始日
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","

                '生活L計画終了日
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","

                '生活L計画開始日（避難後）
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","


                '後期高齢被保険者負担分
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_KOHIFTJGNUM").Value), "", Rs("N9011_KOHIFTJGNUM").Value)) & """" & ","
                ' From here on, "" marks a placeholder column. It is written as an empty quoted
                ' value so that every detail line keeps the same column count and the later
                ' populated columns stay in position.
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," '当該国保加入者の所得区分(数値)（１５桁）
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," '既に高額療養費に係る現金給付を受けている場合には、（更新前被保険者証番号（２６桁)+高額療養費支給申請書整理番号(９桁)+高額療養費支給決定通知書整理番号(６桁)+一部負担金計算書情報管理番号(７桁))=４９桁を入力する。
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," '当該現金給付に係る請求申請年月日(数値)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," '１箇月応答金額（月集計単位 １暦月における高額自己負担額と支給額との差を入力する。）14桁
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," 'レセプト単位の金額（１レセプト単位の高額自己負担額）
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' 既往支給金額
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," '併用支給レセプトの詳細(1)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," '併用支給レセプトの詳細(2)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' レセプト単位の金額（１レセプト単位の高額自己負担額）
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' 既往支給金額
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," '併用支給レセプトの詳細(1)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," '併用支給レセプトの詳細(2)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' レセプト単位の金額（１レセプト単位の高額自己負担額）
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' 既往支給金額
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' 併用支給レセプトの詳細(1)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' 併用支給レセプトの詳細(2)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' レセプト単位の金額（１レセプト単位の高額自己負担額）
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' 既往支給金額
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' 併用支給レセプトの詳細(1)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' 併用支給レセプトの詳細(2)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' レセプト単位の金額（１レセプト単位の高額自己負担額）
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' 既往支給金額
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," '併用支給レセプトの詳細(1)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' 併用支給レセプトの詳細(2)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' 支給申請決定額（計)
                strBuffRe = strBuffRe & "" & """" & "" & """" & "," ' （メモ欄）

                ' Each populated column uses the same pattern: a DBNull becomes an empty string
                ' and any other value becomes its default string conversion, wrapped in double
                ' quotes. Date columns therefore come out in whatever form that conversion
                ' produces.
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_SKBFKIGSVCUSE").Value), "", Rs("N9011_SKBFKIGSVCUSE").Value)) & """" & "," 'N9011_SKBFKIGSVCUSE
                ' Another run of empty quoted placeholders, which holds POSTCODE in the final
                ' column.
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                strBuffRe = strBuffRe & "" & """" & "" & """" & ","
                ' POSTCODE closes the detail line with no trailing comma, matching the header's
                ' last field.
                strBuffRe = strBuffRe & """" & (IIf(IsDBNull(Rs("N9011_POSTCODE").Value), "", Rs("N9011_POSTCODE").Value)) & """"

                ' PrintLine appends the line terminator, so each record sits on its own line.
                PrintLine(lngFileno, strBuffRe)

                ' Without this advance, every pass would re-read the first record and the file
                ' would repeat one row RecordCount times.
                Rs.MoveNext()
            Next

            'フッタセット
            strBuffEx = "3,"
            ' The trailer counts every line, including itself. With 3 rows, lngRowCnt ends at 4
            ' (header 1 plus details 2 to 4), so the trailer reads "3,5".
            strBuffEx = strBuffEx & (lngRowCnt + 1)
            PrintLine(lngFileno, strBuffEx)

            ' Closing the file flushes buffered output. Before this point the file on disk may be
            ' incomplete.
            FileClose(lngFileno)
            ' The recordset is closed only after the whole loop, because all reading goes through
            ' it.
            Rs.Close()

            ' The success flag is set only after the file and recordset have both been closed.
            NEAG05_IDOCsvFile_Create = True

        Catch ex As Exception
            ' Within this Catch, the VB Err object reflects the caught exception, so its number
            ' and description are handed back to the caller.
            lngErrCode = Err.Number
            strErrMsg = Err.Description

            ' Release the output file and the recordset so a later run can reuse them.
            If lngFileno <> 0 Then FileClose(lngFileno)
            ' The state check skips Close when the failure happened before Rs.Open succeeded or
            ' after the recordset had already been closed.
            If Not Rs Is Nothing AndAlso Rs.State = ObjectStateEnum.adStateOpen Then Rs.Close()

            ' The caller sees False together with the error details. A partly written file may
            ' remain on disk.
            NEAG05_IDOCsvFile_Create = False
        End Try

    End Function
End Class
