' Writes the correction records of N9004_TEISEITBL that match one insurer number, creation date
' and transfer class to the format-04 CSV file named by strCSV_04. A parameterized ADO command
' fetches the rows in N9004_RECSEQ order. If no row matches, the function returns True and leaves
' the file untouched. Otherwise each row becomes a fixed block of 23 lines tagged H1–H3 and
' T1–T20, and one empty line follows the last block. Any runtime error jumps to the handler, which
' reports Err number and text through the ByRef arguments, closes whatever was opened and returns
' False.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class NEAG00
	Inherits System.Windows.Forms.Form
	
	'********************************************************************************
	'*    関数名    : NEAG00_SSPrintCsvFile04_Create(lngErrCode, strErrMsg, strClass, strCreatDate)
	'*    機能      : CSVﾃﾞｰﾀ出力  フォーマット04
	'*    返り値    : True   - 終了 , False - Error End
	'*    機能説明  :
	'*    備考      : lngErrCode     - Error Number                                    (Output)
	'*                strErrMsg      - Error Message                                   (Output)
	'*    作成      : 2008/02/18
	'********************************************************************************
	
	Function NEAG00_SSPrintCsvFile04_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String, ByRef strClass As String, ByRef strCreatDate As String) As Boolean
		' Each strLine_04 variable holds one output line of the current block: H1–H3 are header
		' lines, T1–T20 are detail lines, and strLine_04End is the single line written once after
		' all blocks.
		Dim strLine_04H1 As String
		Dim strLine_04H2 As String
		Dim strLine_04H3 As String
		Dim strLine_04T1 As String
		Dim strLine_04T2 As String
		Dim strLine_04T3 As String
		Dim strLine_04T4 As String
		Dim strLine_04T5 As String
		Dim strLine_04T6 As String
		Dim strLine_04T7 As String
		Dim strLine_04T8 As String
		Dim strLine_04T9 As String
		Dim strLine_04T10 As String
		Dim strLine_04T11 As String
		Dim strLine_04T12 As String
		Dim strLine_04T13 As String
		Dim strLine_04T14 As String
		Dim strLine_04T15 As String
		Dim strLine_04T16 As String
        Dim strLine_04T17 As String
		Dim strLine_04T18 As String
		Dim strLine_04T19 As String
		Dim strLine_04T20 As String
		Dim strLine_04End As String
		
		Dim strHIHOKENSYA_BIRTHDAY As String
		Dim strHIHOKENSYA_SEX As String
		Dim strHIHOKENSYA_SEXNM As String
		Dim strHOKENSYA_POSTCODE As String
		Dim strFileName As String
		Dim lngFF As Integer
		' Used only as the loop counter; the rows themselves are walked with MoveNext.
		Dim lngRecCnt As Integer

		Dim dtTenkiYMD As String
		Dim i As Integer
		
		lngRecCnt = 0
		'********
		On Error GoTo NEAG00_SSPrintCsvFile04_Create_Err
		
		' The result defaults to True and only the error handler sets False, so the no-rows exit
		' below also reports success.
		NEAG00_SSPrintCsvFile04_Create = True
		' Left empty so the closing PrintLine writes just a line terminator after the last block.
		strLine_04End = ""
		
		' ｶｽﾀﾑﾚｺｰﾄﾞｾｯﾄ作成
        Dim objADORSSAKU As Recordset
		
		'************************************************

        objADORSSAKU = New Recordset

		' This CreateObject instance replaces the one assigned just above, and it is the object
		' the command is opened into.
		objADORSSAKU = CreateObject("ADODB.Recordset")

		'Cst              = 2008/10/22FROM(*****************************************)
		Dim objADOCmd As Command = New Command
		' The command runs on the shared connection g_objADOCn, which must already be open.
		' Otherwise the Open below raises an error and the function returns False.
		objADOCmd.ActiveConnection = NEA_Comn.g_objADOCn
		' The three ? placeholders are bound by position, so the Append order below must stay
		' insurer number, creation date, transfer class, matching the WHERE clause.
		objADOCmd.CommandText = "SELECT * FROM N9004_TEISEITBL WHERE N9004_HOKENSYANO=? AND N9004_CREDATE=? and N9004_TRANSKBN=? ORDER BY N9004_RECSEQ"
		' strHihknNo is not an argument of this function. Appending "" turns a Nothing value into
		' an empty string before binding.
		objADOCmd.Parameters.Append(objADOCmd.CreateParameter("HOKENSYANO", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, strHihknNo & ""))
		' CDate raises an error for text that is not a date. That sends control to the handler
		' before any file is opened, while lngFF is still 0.
		objADOCmd.Parameters.Append(objADOCmd.CreateParameter("CREDATE", DataTypeEnum.adDate, ParameterDirectionEnum.adParamInput, 0, CDate(strCreatDate)))
		objADOCmd.Parameters.Append(objADOCmd.CreateParameter("TRANSKBN", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, strClass & ""))
		' A static cursor is required because the loop bound is RecordCount, which a forward-only
		' cursor reports as -1. Read-only locking is enough since nothing is written back.
		objADORSSAKU.Open(objADOCmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		'Cst              = 2008/10/22TO  (*****************************************)
		
		If objADORSSAKU.EOF Then
			' With no matching rows the recordset is closed and the function returns True without
			' creating or truncating the CSV file.
			objADORSSAKU.Close()
			Exit Function
		End If
		
		strFileName = strCSV_04
		
		'ファイルオープン
		lngFF = FreeFile
		' OpenMode.Output truncates any existing file of that name. After this, lngFF is non-zero,
		' which the handler checks before closing.
		FileOpen(lngFF, strFileName, OpenMode.Output)
		
		
		'日付をシステム縦目システムにあわせて変換
		dtTenkiYMD = FormatDate(Today, "yyyy/MM/dd")

        ' Runs exactly RecordCount times, and MoveNext at the end of each pass advances the row.
        ' The loop does not test EOF, so the count and the row position must stay in step.
        For lngRecCnt = 1 To objADORSSAKU.RecordCount
            strLine_04H1 = ""
            ' Every output line starts with an empty first field followed by its quoted tag, e.g.
            ' ,"H1", then today's date as yyyy/MM/dd.
            strLine_04H1 = ",""H1"","
            ' The date is computed once before the loop, so every H1 line of a run carries the
            ' same date.
            strLine_04H1 = strLine_04H1 & dtTenkiYMD
            PrintLine(lngFF, strLine_04H1)

            strLine_04H2 = ""
            strLine_04H2 = ",""H2"","

            ' Mid takes up to 6 characters starting at character 5. For a 10-character value such
            ' as "0000123456" it yields "123456". A value of 4 characters or fewer yields an empty
            ' quoted field.
            strLine_04H2 = strLine_04H2 & """" & Mid(objADORSSAKU.Fields("N9004_HOKENSYANO").Value, 5, 6) & ""","      '保険者番号・・・左のケタ分をカットし、右6ケタを出力
            ' The empty quoted field "" keeps the following columns in their fixed positions.
            strLine_04H2 = strLine_04H2 & """"","               '将来のため除外 NO.90 040217

            ' Code and number fields are wrapped in double quotes, while dates such as
            ' N9004_IDOYMD are appended unquoted. Embedded quote characters are not doubled.
            strLine_04H2 = strLine_04H2 & """" & objADORSSAKU.Fields("N9004_HIHKNNO").Value & """" & ","
            strLine_04H2 = strLine_04H2 & objADORSSAKU.Fields("N9004_IDOYMD").Value & ","    '異動年月日
            strLine_04H2 = strLine_04H2 & """" & objADORSSAKU.Fields("N9004_KISAIHKNNO").Value & """" & ","
            strLine_04H2 = strLine_04H2 & """"","   '2008/11/05 この項目を入力するとエラーになってしまう。

            PrintLine(lngFF, strLine_04H2)

            ' H3 starts with two empty quoted fields before the change reason code.
            strLine_04H3 = ",""H3"","
            strLine_04H3 = strLine_04H3 & """"","
            '2008/11/05 省略されるとなぜかエラーがでてしまう。
            '異動事由
            strLine_04H3 = strLine_04H3 & """"","   '2008/11/05 この項目を入力するとエラーになってしまう。

            strLine_04H3 = strLine_04H3 & """" & objADORSSAKU.Fields("N9004_IDOJIYU").Value & """" & ","
            ' IsDBNull maps a Null name to an empty string, so the field is written as "". Most
            ' other fields are concatenated without this check.
            strLine_04H3 = strLine_04H3 & """" & IIf(IsDBNull(objADORSSAKU.Fields("N9004_IDOJIYUNM").Value), "", objADORSSAKU.Fields("N9004_IDOJIYUNM").Value) & """" & ","
            strLine_04H3 = strLine_04H3 & objADORSSAKU.Fields("N9004_TEISEIYMD").Value & ","
            strLine_04H3 = strLine_04H3 & """" & objADORSSAKU.Fields("N9004_TEISEIKBN").Value & """" & ","
            ' Only TEISEIKBN "2" is labelled 修正; any other value, including blank, is labelled 削除.
            ' For example, "2" writes "2","修正",.
            strLine_04H3 = strLine_04H3 & """" & IIf(objADORSSAKU.Fields("N9004_TEISEIKBN").Value = "2", "修正", "削除") & """" & ","

            PrintLine(lngFF, strLine_04H3)

            strLine_04T1 = ""
            strLine_04T1 = ",""T1"","
            ' A Null kana name becomes an empty quoted field, as with the change reason name in
            ' H3.
            strLine_04T1 = strLine_04T1 & """" & IIf(IsDBNull(objADORSSAKU.Fields("N9004_HIHKNKANA").Value), "", objADORSSAKU.Fields("N9004_HIHKNKANA").Value) & """" & ","     '被保険者氏名カナ
            strLine_04T1 = strLine_04T1 & objADORSSAKU.Fields("N9004_BIRTHDAY").Value & ","    '生年月日

            ' T1 writes the raw sex code and then its label, so both the code and its name appear
            ' in the CSV.
            strLine_04T1 = strLine_04T1 & """" & objADORSSAKU.Fields("N9004_SEX").Value & """" & ","        '性別コード

            ' Maps "1" to 男 and "2" to 女. Any other code gives an empty quoted label while the
            ' code itself is still written in the previous field.
            strLine_04T1 = strLine_04T1 & """" & IIf(objADORSSAKU.Fields("N9004_SEX").Value = "1", "男", _
                                                     IIf(objADORSSAKU.Fields("N9004_SEX").Value = "2", "女", "")) & """" & ","       '性別名称設定
            PrintLine(lngFF, strLine_04T1)

            strLine_04T2 = ""
            strLine_04T2 = ",""T2"","
            strLine_04T2 = strLine_04T2 & objADORSSAKU.Fields("N9004_SKAKGETYMD").Value & "," '資格取得年月日
            strLine_04T2 = strLine_04T2 & objADORSSAKU.Fields("N9004_SKAKLOSYMD").Value & "," '資格喪失年月日
            PrintLine(lngFF, strLine_04T2)

            strLine_04T3 = ""
            strLine_04T3 = ",""T3"","
            strLine_04T3 = strLine_04T3 & """" & objADORSSAKU.Fields("N9004_MYOKAIGKBN").Value & """" & ","  '民間在宅介護支援対象者の区分
            strLine_04T3 = strLine_04T3 & """" & objADORSSAKU.Fields("N9004_MYOKAIGKBNNM").Value & """" & ","    '民間在宅介護支援対象者の区分名称
            strLine_04T3 = strLine_04T3 & """" & objADORSSAKU.Fields("N9004_YOKAIGKBN").Value & """" & ","        '要介護の区分
            strLine_04T3 = strLine_04T3 & """" & objADORSSAKU.Fields("N9004_YOKAIGKBNNM").Value & """" & ","      '要介護の区分名称
            strLine_04T3 = strLine_04T3 & objADORSSAKU.Fields("N9004_NYUKOSTRYMD").Value & ","      '入居開始年月日
            strLine_04T3 = strLine_04T3 & objADORSSAKU.Fields("N9004_NYUKOENDYMD").Value & ","      '入居終了年月日
            PrintLine(lngFF, strLine_04T3)

            strLine_04T4 = ""
            strLine_04T4 = ",""T4"","

            strLine_04T4 = strLine_04T4 & """" & objADORSSAKU.Fields("N9004_KOHIFTJGNUM").Value & """" & ","              '公費負担者の数
            ' Maps "1" to 無し and "2" to 有り. Any other value gives an empty quoted label after the
            ' raw value.
            strLine_04T4 = strLine_04T4 & """" & IIf(objADORSSAKU.Fields("N9004_KOHIFTJGNUM").Value = "1", "無し", _
                                                     IIf(objADORSSAKU.Fields("N9004_KOHIFTJGNUM").Value = "2", "有り", "")) & """" & ","       '公費負担名称
            PrintLine(lngFF, strLine_04T4)

            strLine_04T5 = ""
            strLine_04T5 = ",""T5"","
            strLine_04T5 = strLine_04T5 & """" & objADORSSAKU.Fields("N9004_SAKUSEIKBN").Value & """" & ","            '作成区分コード
            strLine_04T5 = strLine_04T5 & """" & objADORSSAKU.Fields("N9004_SAKUSEIKBNNM").Value & """" & ","          '作成区分名称
            strLine_04T5 = strLine_04T5 & """" & objADORSSAKU.Fields("N9004_SIENJGYSYONO").Value & """" & ","        '支援事業所番号
            strLine_04T5 = strLine_04T5 & objADORSSAKU.Fields("N9004_KTKPLNSTRYMD").Value & ","      '計画作成開始年月日
            strLine_04T5 = strLine_04T5 & objADORSSAKU.Fields("N9004_KTKPLNENDYMD").Value & ","      '計画作成終了年月日
            PrintLine(lngFF, strLine_04T5)

            strLine_04T6 = ""
            strLine_04T6 = ",""T6"","
            strLine_04T6 = strLine_04T6 & """" & objADORSSAKU.Fields("N9004_SNSEISBT").Value & """" & ","            '審査請求種別コード
            strLine_04T6 = strLine_04T6 & """" & objADORSSAKU.Fields("N9004_SNSEISBTNM").Value & """" & ","          '審査請求種別名称
            strLine_04T6 = strLine_04T6 & """" & objADORSSAKU.Fields("N9004_HNSNSEIKBN").Value & """" & ","          '変更申請区分コード
            strLine_04T6 = strLine_04T6 & """" & objADORSSAKU.Fields("N9004_HNSNSEIKBNNM").Value & """" & ","          '変更申請区分名称
            strLine_04T6 = strLine_04T6 & objADORSSAKU.Fields("N9004_SNSEIYMD").Value & ","             '審査請求年月日
            PrintLine(lngFF, strLine_04T6)

            strLine_04T7 = ""
            strLine_04T7 = ",""T7"","
            ' T7 writes the amounts and their dates unquoted, so numeric columns stay unquoted in
            ' the CSV.
            strLine_04T7 = strLine_04T7 & objADORSSAKU.Fields("N9004_HMNGNDGK").Value & ","             '給付金額
            strLine_04T7 = strLine_04T7 & objADORSSAKU.Fields("N9004_HMNGNDSTRYMD").Value & ","              '給付開始年月日
            strLine_04T7 = strLine_04T7 & objADORSSAKU.Fields("N9004_HMNGNDENDYMD").Value & ","              '給付終了年月日
            strLine_04T7 = strLine_04T7 & objADORSSAKU.Fields("N9004_TNKGNDGK").Value & ","             '単価
            strLine_04T7 = strLine_04T7 & objADORSSAKU.Fields("N9004_TNKGNDSTRYMD").Value & ","              '単価開始年月日
            strLine_04T7 = strLine_04T7 & objADORSSAKU.Fields("N9004_TNKGNDENDYMD").Value & ","              '単価終了年月日
            PrintLine(lngFF, strLine_04T7)

            strLine_04T8 = ""
            strLine_04T8 = ",""T8"","
            strLine_04T8 = strLine_04T8 & """" & objADORSSAKU.Fields("N9004_HYJNKBN").Value & """" & ","            '表示区分コード
            strLine_04T8 = strLine_04T8 & """" & objADORSSAKU.Fields("N9004_HYJNKBNNM").Value & """" & ","          '表示区分名称
            ' The pension amount sits unquoted between the quoted code and name fields and the
            ' unquoted dates.
            strLine_04T8 = strLine_04T8 & objADORSSAKU.Fields("N9004_NFTNGK").Value & ","              '年金額
            strLine_04T8 = strLine_04T8 & objADORSSAKU.Fields("N9004_HYJNSTRYMD").Value & ","              '表示開始年月日
            strLine_04T8 = strLine_04T8 & objADORSSAKU.Fields("N9004_HYJNENDYMD").Value & ","              '表示終了年月日
            PrintLine(lngFF, strLine_04T8)

            strLine_04T9 = ""
            strLine_04T9 = ",""T9"","
            strLine_04T9 = strLine_04T9 & """" & objADORSSAKU.Fields("N9004_GENSNSEIKBN").Value & """" & ","              '減免申請区分コード
            strLine_04T9 = strLine_04T9 & """" & objADORSSAKU.Fields("N9004_GENSNSEIKBNNM").Value & """" & ","          '減免申請区分名称
            strLine_04T9 = strLine_04T9 & """" & objADORSSAKU.Fields("N9004_RIYOKBN").Value & """" & ","          '利用区分コード
            strLine_04T9 = strLine_04T9 & """" & objADORSSAKU.Fields("N9004_RIYOKBNNM").Value & """" & ","          '利用区分名称
            ' The burden rate is appended unquoted, like the amounts in T7 and T8.
            strLine_04T9 = strLine_04T9 & objADORSSAKU.Fields("N9004_RIYOKYFRIT").Value & ","               '利用料負担率
            strLine_04T9 = strLine_04T9 & objADORSSAKU.Fields("N9004_RIYOSTRYMD").Value & ","               '利用開始年月日
            strLine_04T9 = strLine_04T9 & objADORSSAKU.Fields("N9004_RIYOENDYMD").Value & ","               '利用終了年月日
            PrintLine(lngFF, strLine_04T9)

            strLine_04T10 = ""
            strLine_04T10 = ",""T10"","
            strLine_04T10 = strLine_04T10 & objADORSSAKU.Fields("N9004_SKNSTRYMD").Value & ","              '請求開始年月日
            strLine_04T10 = strLine_04T10 & objADORSSAKU.Fields("N9004_SKNENDYMD").Value & ","              '請求終了年月日
            PrintLine(lngFF, strLine_04T10)

            strLine_04T11 = ""
            strLine_04T11 = ",""T11"","
            strLine_04T11 = strLine_04T11 & objADORSSAKU.Fields("N9004_KYFDWNSTRYMD").Value & ","              '給付制限開始年月日
            strLine_04T11 = strLine_04T11 & objADORSSAKU.Fields("N9004_KYFDWNENDYMD").Value & ","              '給付制限終了年月日
            PrintLine(lngFF, strLine_04T11)

            strLine_04T12 = ""
            strLine_04T12 = ",""T12"","
            ' Municipality and recipient numbers are quoted, so leading zeros survive for a
            ' consumer that reads quoted fields as text.
            strLine_04T12 = strLine_04T12 & """" & objADORSSAKU.Fields("N9004_RJNSICYOSNNO").Value & """" & ","    '老人市町村番号
            strLine_04T12 = strLine_04T12 & """" & objADORSSAKU.Fields("N9004_RJNJUKYUNO").Value & """" & ","      '老人受給者番号
            PrintLine(lngFF, strLine_04T12)

            strLine_04T13 = ""
            strLine_04T13 = ",""T13"","
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKSINCHUKBN").Value & """" & ","      '特別療養費－審査中区分
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKKAISAKBN").Value & """" & ","      '特別療養費－高額介護サービス費区分
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKGENTAI").Value & """" & ","                '特別療養費－限度額
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKSYOKUGENGAK").Value & """" & ","              '特別療養費－食事療養限度額
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKUNIKOGENGAK").Value & """" & ","              '特別療養費－生活療養限度額（一般）
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKUNIJUNGENGAK").Value & """" & ","              '特別療養費－生活療養限度額（住民）
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKJURTOKGENGAK").Value & """" & ","              '特別療養費－就労自立給付費支給限度額_特定
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKJURROUGENGAK").Value & """" & ","              '特別療養費－就労自立給付費支給限度額_老健
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKTATOGENGAK").Value & """" & ","                '特別療養費－算定額
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKSYOKUGENGAKTAN").Value & """" & ","              '特別療養費－食事療養限度額（単価）
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_SIN2GENGAK").Value & """" & ","                '特別療養費－上限額
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_SIN3GENGAK").Value & """" & ","                '特別療養費－適用を受けている被保険者負担上限額
            ' From T13 onward the date fields are wrapped in quotes, unlike the unquoted dates in
            ' H2 through T11.
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKSTRYMD").Value & """" & ","                        '特別療養費就労自立給付費取得年月日
            strLine_04T13 = strLine_04T13 & """" & objADORSSAKU.Fields("N9004_TOKENDYMD").Value & """" & ","                        '特別療養費喪失年月日
            PrintLine(lngFF, strLine_04T13)

            strLine_04T14 = ""
            strLine_04T14 = ",""T14"","
            ' T14 quotes all three fields, including the rate and both dates.
            strLine_04T14 = strLine_04T14 & """" & objADORSSAKU.Fields("N9004_FUKUKEIGENRT").Value & """" & ","         '福祉事務所－恵護率
            strLine_04T14 = strLine_04T14 & """" & objADORSSAKU.Fields("N9004_FUKUSTRYMD").Value & """" & ","           '福祉事務所適用開始年月日
            strLine_04T14 = strLine_04T14 & """" & objADORSSAKU.Fields("N9004_FUKUENDYMD").Value & """" & ","           '福祉事務所適用終了年月日
            PrintLine(lngFF, strLine_04T14)

            strLine_04T15 = ""
            strLine_04T15 = ",""T15"","
            strLine_04T15 = strLine_04T15 & """" & objADORSSAKU.Fields("N9004_SKBFKIGSVCUSE").Value & """" & ","        '指定基準該当サービスの利用の有無区分コード
            strLine_04T15 = strLine_04T15 & """" & objADORSSAKU.Fields("N9004_SKBFKIGSVCUSENM").Value & """" & ","  '指定基準該当サービスの利用の有無区分名称
            PrintLine(lngFF, strLine_04T15)

            strLine_04T16 = ""
            strLine_04T16 = ",""T16"","
            ' T16 quotes every field, both insurer and insured numbers and the request dates.
            strLine_04T16 = strLine_04T16 & """" & objADORSSAKU.Fields("N9004_KOKIHKNNO").Value & """" & ","          '後期_保険者番号
            strLine_04T16 = strLine_04T16 & """" & objADORSSAKU.Fields("N9004_KOKIHIHKNNO").Value & """" & ","          '後期_被保険者証番号
            strLine_04T16 = strLine_04T16 & """" & objADORSSAKU.Fields("N9004_KNPHKNNO").Value & """" & ","             '国保_保険者番号
            strLine_04T16 = strLine_04T16 & """" & objADORSSAKU.Fields("N9004_KNPHIHKNNO").Value & """" & ","           '国保_被保険者証番号
            strLine_04T16 = strLine_04T16 & """" & objADORSSAKU.Fields("N9004_KNPKJNNO").Value & """" & ","             '国保_加入者番号
            strLine_04T16 = strLine_04T16 & """" & objADORSSAKU.Fields("N9004_YOBOUKBN").Value & """" & ","             '要望書区分コード
            strLine_04T16 = strLine_04T16 & """" & objADORSSAKU.Fields("N9004_YOBOUKBNNM").Value & """" & ","             '要望書区分名称
            strLine_04T16 = strLine_04T16 & """" & objADORSSAKU.Fields("N9004_YOBOUSTRYMD").Value & """" & ","           '要望書開始年月日
            strLine_04T16 = strLine_04T16 & """" & objADORSSAKU.Fields("N9004_YOBOUENDYMD").Value & """" & ","           '要望書終了年月日
            PrintLine(lngFF, strLine_04T16)

            '---2008/10/22追加 Start
            strLine_04T17 = ""
            ' T17 through T19 follow the T13 pattern, with every field quoted including the dates.
            strLine_04T17 = ",""T17"","
            strLine_04T17 = strLine_04T17 & """" & objADORSSAKU.Fields("N9004_TOKUREITSKBN").Value & """" & ","          '特例対象被保険者等該当区分コード
            strLine_04T17 = strLine_04T17 & """" & objADORSSAKU.Fields("N9004_TOKUREITSKBNNM").Value & """" & ","          '特例対象被保険者等該当区分名称
            strLine_04T17 = strLine_04T17 & """" & objADORSSAKU.Fields("N9004_SISETUSZHKNNO").Value & """" & ","       '施設入所被保険者証番号
            strLine_04T17 = strLine_04T17 & """" & objADORSSAKU.Fields("N9004_TOKUREISTRYMD").Value & """" & ","        '特例対象被保険者取得年月日
            strLine_04T17 = strLine_04T17 & """" & objADORSSAKU.Fields("N9004_TOKUREIENDYMD").Value & """" & ","        '特例対象被保険者喪失年月日
            PrintLine(lngFF, strLine_04T17)

            strLine_04T18 = ""
            strLine_04T18 = ",""T18"","
            ' T18 and T19 each hold a start and end date pair, written quoted.
            strLine_04T18 = strLine_04T18 & """" & objADORSSAKU.Fields("N9004_NIWARISTRYMD").Value & """" & ","            '２割負担取得年月日
            strLine_04T18 = strLine_04T18 & """" & objADORSSAKU.Fields("N9004_NIWARIENDYMD").Value & """" & ","            '２割負担喪失年月日
            PrintLine(lngFF, strLine_04T18)

            strLine_04T19 = ""
            strLine_04T19 = ",""T19"","
            strLine_04T19 = strLine_04T19 & """" & objADORSSAKU.Fields("N9004_SANWARISTRYMD").Value & """" & ","          '３割負担取得年月日
            strLine_04T19 = strLine_04T19 & """" & objADORSSAKU.Fields("N9004_SANWARIENDYMD").Value & """" & ","          '３割負担喪失年月日
            PrintLine(lngFF, strLine_04T19)
            '---2008/10/22 追加 End

            strLine_04T20 = ""
            strLine_04T20 = ",""T20"","
            ' Element 0 of the lookup result is checked against "*". In that case both T20 fields
            ' are written as "*" and element 1 is never read.
            strHOKENSYA_POSTCODE = NEA_Comn.NEA_GetPostCodeInfo(objADORSSAKU.Fields("N9004_POSTCODE").Value)(0)
            If strHOKENSYA_POSTCODE = "*" Then
                strLine_04T20 = strLine_04T20 & """" & "*" & """" & ","
                strLine_04T20 = strLine_04T20 & """" & "*" & """" & ","
            Else
                strLine_04T20 = strLine_04T20 & """" & strHOKENSYA_POSTCODE & """" & ","
                ' The lookup is called a second time here to read element 1 for the same postcode.
                strLine_04T20 = strLine_04T20 & """" & NEA_Comn.NEA_GetPostCodeInfo(objADORSSAKU.Fields("N9004_POSTCODE").Value)(1) & """" & ","
            End If
            PrintLine(lngFF, strLine_04T20)

            ' MoveNext must stay the last step of each pass; moving it earlier would shift every
            ' later block to the next row.
            objADORSSAKU.MoveNext()
        Next '被保険者情報のループ

        'レポートデータレコードを作成
        PrintLine(lngFF, strLine_04End)

		'ファイルクローズ
		FileClose(lngFF)
		
		'Record.Close
		objADORSSAKU.Close()
		
		
		' Leaves before the handler label, so a normal run returns True and keeps lngErrCode and
		' strErrMsg as the caller passed them.
		Exit Function
		
NEAG00_SSPrintCsvFile04_Create_Err: 
		
		' The error outputs are assigned only on this path, before cleanup can overwrite Err.
		lngErrCode = Err.Number
		strErrMsg = Err.Description
		
		' On this path the record set and file number opened above are closed here.
		On Error Resume Next
		' lngFF is 0 until FreeFile runs, so an error raised before the file was opened skips
		' FileClose.
		If lngFF <> 0 Then FileClose(lngFF)
		' Closing a recordset that was never opened or is already closed raises an error, which On
		' Error Resume Next discards.
		If Not objADORSSAKU Is Nothing Then objADORSSAKU.Close()
		' False is the only failure signal; the caller reads the reason from lngErrCode and
		' strErrMsg.
		NEAG00_SSPrintCsvFile04_Create = False
	End Function
End Class
