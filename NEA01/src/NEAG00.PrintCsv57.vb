Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

    '********************************************************************************
    '*    関数名    : NEAG00_SSPrintCsvFile57_Create(lngErrCode, strErrMsg, strClass, strCreatDate)
    '*    機能      : CSVﾃﾞｰﾀ出力  被保護者訂正連絡票
    '*    返り値    : True   - 終了 , False - Error End
    '*    備考      : lngErrCode     - Error Number                                    (Output)
    '*                strErrMsg      - Error Message                                   (Output)
    '*                strClass       - 処理区分 入力データ:"0" 作成済データ:"1"        (Input)
    '*                strCreatDate   - 入力日時                                        (Input)
    '********************************************************************************
    Public Function NEAG00_SSPrintCsvFile57_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strClass As String, ByVal strCreatDate As String) As Boolean
        ' The recordset and command are created after On Error is set, so a failure while creating
        ' them also reaches the handler.
        Dim objADORSSAKU As ADODB.Recordset
        Dim objADOCmd As ADODB.Command
        Dim lngFF As Integer
        Dim strLine As String
        Dim strToday As String
        Dim strPostCode() As String
        Dim lngRecCnt As Integer

        ' Any runtime error goes to the handler at the end, including a failed query, a bad date
        ' or a failed write.
        On Error GoTo NEAG00_SSPrintCsvFile57_Create_Err

        ' Only the handler sets the result to False. With no matching rows the function returns
        ' True and leaves any existing file untouched.
        NEAG00_SSPrintCsvFile57_Create = True

        '名称列のない訂正区分・性別・公費負担上限額減額はコード表の名称（一覧・入力画面と同じ）
        objADOCmd = New ADODB.Command
        objADOCmd.ActiveConnection = g_objADOCn
        ' Each subquery fetches a name from N9010_CODETBL by code kind and this row's code, and
        ' returns null when no entry matches. Sex and the reduction amount use kinds 18 and 28,
        ' the same kinds the change routine uses, so both files show the same names for the same
        ' codes.
        objADOCmd.CommandText = "SELECT A.*," &
            "(SELECT N9010_CODEITEMNM FROM N9010_CODETBL WHERE N9010_CODEKBN=26 AND N9010_CODEDATA=A.N9012_TEISEIKBN) AS TEISEIKBNNM," &
            "(SELECT N9010_CODEITEMNM FROM N9010_CODETBL WHERE N9010_CODEKBN=18 AND N9010_CODEDATA=A.N9012_SEX) AS SEXNM," &
            "(SELECT N9010_CODEITEMNM FROM N9010_CODETBL WHERE N9010_CODEKBN=28 AND N9010_CODEDATA=A.N9012_KOHIFTJGNUM) AS KOHIFTJGNUMNM " &
            "FROM N9012_HIHGSTSTBL A WHERE A.N9012_FUKUSJMSNO=? AND A.N9012_CREDATE=? AND A.N9012_TRANSKBN=? ORDER BY A.N9012_RECSEQ"
        ' Placeholders bind by position, so these Append calls must keep the WHERE clause order.
        ' The office number is read from the strHihknNo field, which must be set before the call.
        objADOCmd.Parameters.Append(objADOCmd.CreateParameter("FUKUSJMSNO", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strHihknNo & ""))
        ' CDate throws on an unparsable strCreatDate, which reaches the handler before any file is
        ' opened.
        objADOCmd.Parameters.Append(objADOCmd.CreateParameter("CREDATE", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, 0, CDate(strCreatDate)))
        objADOCmd.Parameters.Append(objADOCmd.CreateParameter("TRANSKBN", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, strClass & ""))
        objADORSSAKU = New ADODB.Recordset
        ' A static cursor is needed because the loop runs on RecordCount, which a forward-only
        ' cursor does not report.
        objADORSSAKU.Open(objADOCmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        ' An empty result closes the recordset and exits with True, and no file is opened.
        If objADORSSAKU.EOF Then
            objADORSSAKU.Close()
            Exit Function
        End If

        'ファイルオープン
        lngFF = FreeFile()
        ' strCSV_57 must hold the target path. OpenMode.Output replaces any existing file there.
        FileOpen(lngFF, strCSV_57, OpenMode.Output)

        ' The date is formatted once before the loop, so every H1 line in one file carries the
        ' same date.
        strToday = Format(Today, "yyyy/MM/dd")

        ' Each record becomes a fixed block of twelve lines, H1 to H3 and T1 to T9, so 4 records
        ' give 48 lines.
        For lngRecCnt = 1 To objADORSSAKU.RecordCount
            PrintLine(lngFF, ",""H1""," & strToday)

            strLine = ",""H2"","
            ' H2 columns run office number, certificate insurer number, insured number and then
            ' change date. The change routine puts the certificate insurer number last, and
            ' readers depend on these positions.
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_FUKUSJMSNO").Value & ""","                             '福祉事務所番号
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_KISAIHKNNO").Value & ""","                             '証記載保険者番号
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_HIHKNNO").Value & ""","                                '被保険者番号
            ' Appending "" hands FormatDate a string form of the field. Every date in this routine
            ' is shaped with the "0000/00/00" pattern and written unquoted, whereas the change
            ' routine writes its dates unformatted.
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_IDOYMD").Value & "", "0000/00/00") & ","           '異動年月日
            PrintLine(lngFF, strLine)

            strLine = ",""H3"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_IDOJIYU").Value & ""","                                '異動事由
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_IDOJIYUNM").Value & ""","
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_TEISEIYMD").Value & "", "0000/00/00") & ","        '訂正年月日
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_TEISEIKBN").Value & ""","                              '訂正区分
            ' TEISEIKBNNM, SEXNM and KOHIFTJGNUMNM are the aliased subquery columns from the
            ' SELECT, not columns of N9012_HIHGSTSTBL.
            strLine = strLine & """" & objADORSSAKU.Fields("TEISEIKBNNM").Value & ""","
            PrintLine(lngFF, strLine)

            strLine = ",""T1"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_HIHKNKANA").Value & ""","                              '被保険者氏名ｶﾅ
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_BIRTHDAY").Value & "", "0000/00/00") & ","         '生年月日
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_SEX").Value & ""","                                    '性別
            strLine = strLine & """" & objADORSSAKU.Fields("SEXNM").Value & ""","
            PrintLine(lngFF, strLine)

            strLine = ",""T2"","
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_SKAKGETYMD").Value & "", "0000/00/00") & ","       '資格取得年月日
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_SKAKLOSYMD").Value & "", "0000/00/00") & ","       '資格喪失年月日
            PrintLine(lngFF, strLine)

            strLine = ",""T3"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_MYOKAIGKBN").Value & ""","                             'みなし区分
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_MYOKAIGKBNNM").Value & ""","
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_YOKAIGKBN").Value & ""","                              '要介護状態
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_YOKAIGKBNNM").Value & ""","
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_NYUKOSTRYMD").Value & "", "0000/00/00") & ","      '要介護認定 開始年月日
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_NYUKOENDYMD").Value & "", "0000/00/00") & ","      '要介護認定 終了年月日
            PrintLine(lngFF, strLine)

            strLine = ",""T4"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_KOHIFTJGNUM").Value & ""","                            '公費負担上限額減額
            strLine = strLine & """" & objADORSSAKU.Fields("KOHIFTJGNUMNM").Value & ""","
            PrintLine(lngFF, strLine)

            strLine = ",""T5"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_SAKUSEIKBN").Value & ""","                             '計画作成区分
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_SAKUSEIKBNNM").Value & ""","
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_SIENJGYSYONO").Value & ""","                           '居宅介護支援事業所番号
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_KTKPLNSTRYMD").Value & "", "0000/00/00") & ","     '適用開始年月日
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_KTKPLNENDYMD").Value & "", "0000/00/00") & ","     '適用終了年月日
            PrintLine(lngFF, strLine)

            strLine = ",""T6"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_SNSEISBT").Value & ""","                               '申請種別
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_SNSEISBTNM").Value & ""","
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_HNSNSEIKBN").Value & ""","                             '変更申請中区分
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_HNSNSEIKBNNM").Value & ""","
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_SNSEIYMD").Value & "", "0000/00/00") & ","         '申請年月日
            PrintLine(lngFF, strLine)

            strLine = ",""T7"","
            ' The amount is written unquoted, so it reads as a numeric column.
            strLine = strLine & objADORSSAKU.Fields("N9012_HMNGNDGK").Value & ","                                         '支給限度基準額
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_HMNGNDSTRYMD").Value & "", "0000/00/00") & ","     '管理開始年月日
            strLine = strLine & FormatDate(objADORSSAKU.Fields("N9012_HMNGNDENDYMD").Value & "", "0000/00/00") & ","     '管理終了年月日
            PrintLine(lngFF, strLine)

            strLine = ",""T8"","
            ' T8 holds only the small-scale service code and name here. The change routine's T8
            ' also starts with a wide-area insurer number, so the column counts differ.
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_SKBFKIGSVCUSE").Value & ""","                          '小規模居宅サービス利用
            strLine = strLine & """" & objADORSSAKU.Fields("N9012_SKBFKIGSVCUSENM").Value & ""","
            PrintLine(lngFF, strLine)

            '住所地郵便番号（3桁・4桁）
            strPostCode = NEA_GetPostCodeInfo(objADORSSAKU.Fields("N9012_POSTCODE").Value)
            ' The trailing comma leaves an empty last column, as on every other line.
            PrintLine(lngFF, ",""T9"",""" & strPostCode(0) & """,""" & strPostCode(1) & """,")

            ' The loop runs on the count rather than EOF, so one MoveNext per pass keeps each
            ' block tied to its own record.
            objADORSSAKU.MoveNext()
        Next

        'ファイルクローズ
        FileClose(lngFF)
        objADORSSAKU.Close()

        ' Exit Function keeps the success path out of the handler.
        Exit Function

' The error code and message go back through the ByRef arguments, and the function returns False.
NEAG00_SSPrintCsvFile57_Create_Err:
        lngErrCode = Err.Number
        strErrMsg = Err.Description
        ' The output file is closed so the file number is released even after a mid-write failure.
        FileClose(lngFF)
        NEAG00_SSPrintCsvFile57_Create = False
    End Function
End Class
