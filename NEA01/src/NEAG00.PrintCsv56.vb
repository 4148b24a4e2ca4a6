Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

    '********************************************************************************
    '*    関数名    : NEAG00_SSPrintCsvFile56_Create(lngErrCode, strErrMsg, strClass, strCreatDate)
    '*    機能      : CSVﾃﾞｰﾀ出力  被保護者異動連絡票
    '*    返り値    : True   - 終了 , False - Error End
    '*    機能説明  : 入力日時 strCreatDate・処理区分 strClass の異動データを1件ずつ
    '*                H1～H3, T1～T9 の12行で出力する
    '*    備考      : lngErrCode     - Error Number                                    (Output)
    '*                strErrMsg      - Error Message                                   (Output)
    '********************************************************************************
    Function NEAG00_SSPrintCsvFile56_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strClass As String, ByRef strCreatDate As String) As Boolean
        ' strLine is rebuilt from scratch for each output line. Every line starts with a comma, so
        ' the first CSV column is always empty and the second holds the quoted line tag, such as
        ' "H2".
        Dim strLine As String
        Dim strPostCode() As String
        Dim lngFF As Integer
        Dim lngRecCnt As Integer

        ' Any runtime error jumps to the handler at the end, which reports it through the ByRef
        ' arguments. This covers a failed query, an unparsable date or a failed file write.
        On Error GoTo NEAG00_SSPrintCsvFile56_Create_Err

        ' The result starts as True and only the error handler sets it to False. An empty result
        ' set therefore returns True without creating or overwriting the file.
        NEAG00_SSPrintCsvFile56_Create = True

        ' ｶｽﾀﾑﾚｺｰﾄﾞｾｯﾄ作成（異動区分・性別・公費負担上限額減額の名称は入力画面と同じコードテーブルから）
        Dim objADORSSAKU As Recordset = New Recordset
        Dim objADOCmd As Command = New Command
        objADOCmd.ActiveConnection = NEA_Comn.g_objADOCn
        ' Each correlated subquery looks up one name in N9010_CODETBL by code kind and by this
        ' row's code, so the file can carry both code and name. A code with no table entry gives a
        ' null name column. The ORDER BY on N9011_RECSEQ fixes the order of the records in the
        ' file.
        objADOCmd.CommandText = "SELECT A.*," &
            "(SELECT N9010_CODEITEMNM FROM N9010_CODETBL WHERE N9010_CODEKBN=24 AND N9010_CODEDATA=A.N9011_IDOKBNCD) AS IDOKBNNM," &
            "(SELECT N9010_CODEITEMNM FROM N9010_CODETBL WHERE N9010_CODEKBN=18 AND N9010_CODEDATA=A.N9011_SEX) AS SEXNM," &
            "(SELECT N9010_CODEITEMNM FROM N9010_CODETBL WHERE N9010_CODEKBN=28 AND N9010_CODEDATA=A.N9011_KOHIFTJGNUM) AS KOHIFTJGNUMNM " &
            "FROM N9011_HIHGSIDOTBL A WHERE A.N9011_FUKUSJMSNO=? AND A.N9011_CREDATE=? AND A.N9011_TRANSKBN=? ORDER BY A.N9011_RECSEQ"
        ' ADODB binds "?" placeholders by position, so these three Append calls must follow the
        ' WHERE clause order. The office number comes from the strHihknNo field, not from an
        ' argument, so it must be set before the call. Appending "" turns a Nothing string into an
        ' empty one.
        objADOCmd.Parameters.Append(objADOCmd.CreateParameter("FUKUSJMSNO", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, strHihknNo & ""))
        ' CDate throws on an unparsable date, which reaches the handler before any file is opened.
        objADOCmd.Parameters.Append(objADOCmd.CreateParameter("CREDATE", DataTypeEnum.adDate, ParameterDirectionEnum.adParamInput, 0, CDate(strCreatDate)))
        objADOCmd.Parameters.Append(objADOCmd.CreateParameter("TRANSKBN", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, strClass & ""))
        ' A static cursor is needed because the loop is bounded by RecordCount, which a
        ' forward-only cursor does not report.
        objADORSSAKU.Open(objADOCmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        If objADORSSAKU.EOF Then
            objADORSSAKU.Close()
            Exit Function
        End If

        'ファイルオープン
        lngFF = FreeFile()
        ' strCSV_56 must hold the target path before the call. OpenMode.Output replaces any
        ' existing file at that path.
        FileOpen(lngFF, strCSV_56, OpenMode.Output)

        ' Each record is written as a fixed block of twelve lines, H1 to H3 and then T1 to T9, so
        ' 3 records give 36 lines.
        For lngRecCnt = 1 To objADORSSAKU.RecordCount
            ' H1 carries today's date, not strCreatDate, and it repeats at the head of every
            ' record's block.
            PrintLine(lngFF, ",""H1""," & FormatDate(Today, "yyyy/MM/dd"))

            strLine = ",""H2"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_FUKUSJMSNO").Value & ""","     '福祉事務所番号
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_KOHIFTNNO").Value & ""","      '公費負担者番号
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_HIHKNNO").Value & ""","        '被保険者番号
            ' Dates in this routine are written unquoted, in the field value's own string form,
            ' with no FormatDate pattern applied.
            strLine = strLine & objADORSSAKU.Fields("N9011_IDOYMD").Value & ","                  '異動年月日
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_KISAIHKNNO").Value & ""","     '証記載保険者番号
            PrintLine(lngFF, strLine)

            strLine = ",""H3"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_IDOKBNCD").Value & ""","       '異動区分コード
            ' IDOKBNNM, SEXNM and KOHIFTJGNUMNM are the aliased subquery columns from the SELECT,
            ' not columns of N9011_HIHGSIDOTBL.
            strLine = strLine & """" & objADORSSAKU.Fields("IDOKBNNM").Value & ""","             '異動区分名称
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_IDOJIYU").Value & ""","        '異動事由コード
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_IDOJIYUNM").Value & ""","      '異動事由名称
            PrintLine(lngFF, strLine)

            strLine = ",""T1"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_HIHKNKANA").Value & ""","      '被保険者氏名カナ
            strLine = strLine & objADORSSAKU.Fields("N9011_BIRTHDAY").Value & ","                '生年月日
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_SEX").Value & ""","            '性別コード
            strLine = strLine & """" & objADORSSAKU.Fields("SEXNM").Value & ""","                '性別名称
            PrintLine(lngFF, strLine)

            strLine = ",""T2"","
            strLine = strLine & objADORSSAKU.Fields("N9011_SKAKGETYMD").Value & ","              '資格取得年月日
            strLine = strLine & objADORSSAKU.Fields("N9011_SKAKLOSYMD").Value & ","              '資格喪失年月日
            PrintLine(lngFF, strLine)

            strLine = ",""T3"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_MYOKAIGKBN").Value & ""","     'みなし区分コード
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_MYOKAIGKBNNM").Value & ""","   'みなし区分名称
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_YOKAIGKBN").Value & ""","      '要介護状態区分コード
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_YOKAIGKBNNM").Value & ""","    '要介護状態区分名称
            strLine = strLine & objADORSSAKU.Fields("N9011_NYUKOSTRYMD").Value & ","             '認定開始年月日
            strLine = strLine & objADORSSAKU.Fields("N9011_NYUKOENDYMD").Value & ","             '認定終了年月日
            PrintLine(lngFF, strLine)

            strLine = ",""T4"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_KOHIFTJGNUM").Value & ""","    '公費負担上限額減額コード
            strLine = strLine & """" & objADORSSAKU.Fields("KOHIFTJGNUMNM").Value & ""","        '公費負担上限額減額名称
            PrintLine(lngFF, strLine)

            strLine = ",""T5"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_SAKUSEIKBN").Value & ""","     '計画作成区分コード
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_SAKUSEIKBNNM").Value & ""","   '計画作成区分名称
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_SIENJGYSYONO").Value & ""","   '居宅介護支援事業所番号
            strLine = strLine & objADORSSAKU.Fields("N9011_KTKPLNSTRYMD").Value & ","            '適用開始年月日
            strLine = strLine & objADORSSAKU.Fields("N9011_KTKPLNENDYMD").Value & ","            '適用終了年月日
            PrintLine(lngFF, strLine)

            strLine = ",""T6"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_SNSEISBT").Value & ""","       '申請種別コード
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_SNSEISBTNM").Value & ""","     '申請種別名称
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_HNSNSEIKBN").Value & ""","     '変更申請中区分コード
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_HNSNSEIKBNNM").Value & ""","   '変更申請中区分名称
            strLine = strLine & objADORSSAKU.Fields("N9011_SNSEIYMD").Value & ","                '申請年月日
            PrintLine(lngFF, strLine)

            strLine = ",""T7"","
            ' The amount is written unquoted, so it reads as a numeric column.
            strLine = strLine & objADORSSAKU.Fields("N9011_HMNGNDGK").Value & ","                '支給限度基準額
            strLine = strLine & objADORSSAKU.Fields("N9011_HMNGNDSTRYMD").Value & ","            '管理開始年月日
            strLine = strLine & objADORSSAKU.Fields("N9011_HMNGNDENDYMD").Value & ","            '管理終了年月日
            PrintLine(lngFF, strLine)

            strLine = ",""T8"","
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_KOUIKIRAHKNNO").Value & ""","  '広域（政令市）保険者番号
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_SKBFKIGSVCUSE").Value & ""","  '小規模居宅サービス利用コード
            strLine = strLine & """" & objADORSSAKU.Fields("N9011_SKBFKIGSVCUSENM").Value & ""","    '小規模居宅サービス利用名称
            PrintLine(lngFF, strLine)

            '住所地郵便番号（3桁・4桁）
            strPostCode = NEA_Comn.NEA_GetPostCodeInfo(objADORSSAKU.Fields("N9011_POSTCODE").Value)
            ' Like the other lines, T9 ends with a comma, so its last column is empty.
            PrintLine(lngFF, ",""T9"",""" & strPostCode(0) & """,""" & strPostCode(1) & """,")

            ' The loop is bounded by the count, not by EOF, so exactly one MoveNext per pass keeps
            ' each block tied to its own record.
            objADORSSAKU.MoveNext()
        Next '被保護者情報のループ

        'ファイルクローズ
        FileClose(lngFF)

        'Record.Close
        objADORSSAKU.Close()

        ' Exit Function keeps the success path from falling into the handler.
        Exit Function

' The handler passes the error code and message back through the ByRef arguments, closes the
' output file and sets the result to False.
NEAG00_SSPrintCsvFile56_Create_Err:

        lngErrCode = Err.Number
        strErrMsg = Err.Description

        FileClose(lngFF)

        NEAG00_SSPrintCsvFile56_Create = False
    End Function
End Class
