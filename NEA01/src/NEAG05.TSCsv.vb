' Writes the correction records held in N9004_TEISEITBL for one insurer and the current transfer
' date to a CSV file at the path in g_strDensoCsvFileName. One ADO query over the shared
' connection g_objADOCn supplies the rows. A header record "1" carries the row count, each row
' becomes one quoted detail record "2" in query order, and a trailer record "3" ends the file. The
' recordset is opened before the file because the header needs RecordCount, and an empty result
' exits before any file is created. Every runtime error goes to one handler that reports it
' through the ByRef arguments and releases the file and the recordset.
Imports ADODB

Partial Friend Class NEAG05
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' lngErrCode and strErrMsg are written only on the error path, so after a True return they
	''' still hold whatever the caller passed in.
	''' </summary>
	Public Function NEAG05_TSCsvFile_Create(ByRef lngErrCode As Integer, ByRef strErrMsg As String) As Boolean

		'********************************************************************************
		'*  処理概要    : 訂正CSVファイル作成
		'*  補足説明    :
		'*  備考        :
		'*  返り値      : 正常終了=True  エラー時=False
		'********************************************************************************

		Dim strWriteData As String
		' Short loop counter, so the loop over RecordCount stays within 32767 records; a larger
		' count overflows and the overflow goes to the error handler.
		Dim intCount As Short
		' Taken from the global output path; the file at that path is recreated on every run that
		' finds data.
		Dim strCsvFileName As String
		' Stays 0 until FreeFile runs, which lets the error handler tell whether a file was ever
		' opened.
		Dim intFileNo As Integer
		' Running line number shared by the detail loop and the trailer; it starts at 1 to count
		' the header line.
		Dim intDataCount As Short
		' Holds the fixed year code written into every detail record.
		Dim strSyoriNendo As String
		' This instance is replaced by the CreateObject call below before it is used.
		Dim RecADO As New Recordset

		' Any runtime error from here on, including SQL, file I/O or overflow errors, jumps to the
		' label at the end of the function.
		On Error GoTo NEAG05_TSCsvFile_Create_Err

		' The result defaults to success and is cleared only in the error handler, so the
		' empty-result exit also reports True.
		NEAG05_TSCsvFile_Create = True

		' Late-bound creation of a fresh ADO Recordset object, which is what Open is then called
		' on.
		RecADO = CreateObject("ADODB.Recordset")
		'訂正テーブルより訂正情報を取得
		'パラメーター以外のキー,処理日からデータを取得します。
		Dim strSQL As String = "SELECT * from N9004_TEISEITBL WHERE " _
				& "N9004_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''") & "' " _
				& "AND N9004_TRANSDATE=#" & datSystem & "# " _
				& "ORDER BY N9004_TEISEIYMD,N9004_HIHKNNO,N9004_CREDATE"
		' A keyset cursor is needed here because RecordCount must return the real row count for
		' the header and the loop bound; read-only locking suffices since rows are only read. The
		' insurer key is characters 2 to 11 of g_strHihknNo with single quotes doubled, and
		' datSystem is placed between # signs as a date literal.
		RecADO.Open(strSQL, g_objADOCn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

		' No correction rows for this insurer and date means no file is written at all, and the
		' function still returns True.
		If RecADO.EOF Then
			Call RecADO.Close()
			' Leaves before FileOpen, so intFileNo is still 0 and no file handle needs releasing.
			Exit Function
		End If

		'csvファイル オープン
		strCsvFileName = g_strDensoCsvFileName
		' FreeFile supplies an unused file number; Output mode creates the file or truncates an
		' existing one.
		intFileNo = FreeFile()
		FileOpen(intFileNo, strCsvFileName, OpenMode.Output)

		'----------------
		'レコード識別(1)
		'----------------
		'レコード識別"1"
		strWriteData = "1" & ","

		'データ識別 （”1”：データあり）
		strWriteData = strWriteData & "1" & ","

		'マット識別 （”0”：マット無し）
		strWriteData = strWriteData & "0" & ","

		'データ件数 （訂正該当件数）
		strWriteData = strWriteData & RecADO.RecordCount & ","

		'処理年度
		strWriteData = strWriteData & Chr(34) & "532" & Chr(34) & ","

		'保険者番号
		If Strings.Left(g_strHihknNo, 1) = "H" Then
			'後期高齢者番号の場合
			strWriteData = strWriteData & "00" & ","
			'保険者名称コード
			strWriteData = strWriteData & Chr(34) & Strings.Right(g_strOwnNo, 6) & Chr(34) & ","
		Else
			'後期高齢者番号以外の場合
			strWriteData = strWriteData & Mid(g_strHihknNo, 4, 2) & ","
			'保険者名称コード
			strWriteData = strWriteData & Chr(34) & Strings.Right(g_strOwnNo, 6) & Chr(34) & ","
		End If

		'送付元連番
		strWriteData = strWriteData & "0000000000" & ","

		'調整区分
		strWriteData = strWriteData & "00" & ","

		'訂正区分
		strWriteData = strWriteData & Chr(34) & "1" & Chr(34) & ","

		'申請年月
		strWriteData = strWriteData & g_strSinsaYm & ","

		'試行識別
		strWriteData = strWriteData & "0"

		' The header is complete once the trial flag is appended; that flag is the only header
		' field not followed by a comma. PrintLine then adds the line terminator. In the insurer
		' field above, a number not starting with "H" contributes its 4th and 5th characters, so
		' "A1234567890" gives "34", while an "H" number always gives "00". The name code is the
		' last six characters of g_strOwnNo.
		PrintLine(intFileNo, strWriteData)

		'----------------
		'レコード識別(2)
		'----------------
		intDataCount = 1
		' Working string for the one field that is post-processed before being quoted.
		Dim strBun As String
		' The loop is bounded by RecordCount instead of EOF, so it relies on the keyset count
		' matching the rows the cursor walks through.
		For intCount = 1 To RecADO.RecordCount

			' Clearing the buffer keeps the previous record's text from leaking into this line.
			strWriteData = ""

			'カウントアップ
			intDataCount = intDataCount + 1

			'レコード識別"2"
			strWriteData = "2" & ","

			'訂正連番
			strWriteData = strWriteData & intDataCount & ","

			'処理年度
			strSyoriNendo = "5321"
			' The detail year code "5321" differs from the "532" written in the header, and both
			' are fixed literals.
			strWriteData = strWriteData & Chr(34) & strSyoriNendo & Chr(34) & ","

			'データ識別
			strWriteData = strWriteData & Chr(34) & "H1" & Chr(34) & ","

			'異動日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_IDOYMD").Value) = True, "", RecADO.Fields("N9004_IDOYMD").Value) & Chr(34) & ","

			'異動事由
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_IDOJIYU").Value) = True, "", RecADO.Fields("N9004_IDOJIYU").Value) & Chr(34) & ","

			'訂正年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TEISEIYMD").Value) = True, "", RecADO.Fields("N9004_TEISEIYMD").Value) & Chr(34) & ","

			'訂正区分
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TEISEIKBN").Value) = True, "", RecADO.Fields("N9004_TEISEIKBN").Value) & Chr(34) & ","

			'再交付被保険者番号
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_KISAIHKNNO").Value) = True, "", RecADO.Fields("N9004_KISAIHKNNO").Value) & Chr(34) & ","

			'被保険者番号
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_HIHKNNO").Value) = True, "", RecADO.Fields("N9004_HIHKNNO").Value) & Chr(34) & ","

			'被保険者名(カナ)
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_HIHKNKANA").Value) = True, "", RecADO.Fields("N9004_HIHKNKANA").Value) & Chr(34) & ","

			'被保険者生年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_BIRTHDAY").Value) = True, "", RecADO.Fields("N9004_BIRTHDAY").Value) & Chr(34) & ","

			'被保険者性別
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SEX").Value) = True, "", RecADO.Fields("N9004_SEX").Value) & Chr(34) & ","

			'資格取得年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SKAKGETYMD").Value) = True, "", RecADO.Fields("N9004_SKAKGETYMD").Value) & Chr(34) & ","

			'資格喪失年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SKAKLOSYMD").Value) = True, "", RecADO.Fields("N9004_SKAKLOSYMD").Value) & Chr(34) & ","

			'レセプト資格取得事由コード
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_RJNSICYOSNNO").Value) = True, "", RecADO.Fields("N9004_RJNSICYOSNNO").Value) & Chr(34) & ","

			'レセプト資格喪失事由コード
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_RJNJUKYUNO").Value) = True, "", RecADO.Fields("N9004_RJNJUKYUNO").Value) & Chr(34) & ","

			'登録認定申請書情報_申請書種別
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SNSEISBT").Value) = True, "", RecADO.Fields("N9004_SNSEISBT").Value) & Chr(34) & ","

			'登録認定申請書情報_申請書登録認定申請区分
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_HNSNSEIKBN").Value) = True, "", RecADO.Fields("N9004_HNSNSEIKBN").Value) & Chr(34) & ","

			'登録認定申請書情報_申請書申請年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SNSEIYMD").Value) = True, "", RecADO.Fields("N9004_SNSEIYMD").Value) & Chr(34) & ","

			'登録認定申請書情報_申請書無償措置額
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_MYOKAIGKBN").Value) = True, "", RecADO.Fields("N9004_MYOKAIGKBN").Value) & Chr(34) & ","

			'登録認定申請書情報_申請書要介護状況
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_YOKAIGKBN").Value) = True, "", RecADO.Fields("N9004_YOKAIGKBN").Value) & Chr(34) & ","


			'登録認定申請書情報_申請書入院開始年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_NYUKOSTRYMD").Value) = True, "", RecADO.Fields("N9004_NYUKOSTRYMD").Value) & Chr(34) & ","

			'登録認定申請書情報_申請書入院終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_NYUKOENDYMD").Value) = True, "", RecADO.Fields("N9004_NYUKOENDYMD").Value) & Chr(34) & ","

			'登録認定申請書情報_申請書作成区分
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SAKUSEIKBN").Value) = True, "", RecADO.Fields("N9004_SAKUSEIKBN").Value) & Chr(34) & ","

			'支援事業所番号
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SIENJGYSYONO").Value) = True, "", RecADO.Fields("N9004_SIENJGYSYONO").Value) & Chr(34) & ","

			'計画作成開始年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_KTKPLNSTRYMD").Value) = True, "", RecADO.Fields("N9004_KTKPLNSTRYMD").Value) & Chr(34) & ","

			'計画作成終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_KTKPLNENDYMD").Value) = True, "", RecADO.Fields("N9004_KTKPLNENDYMD").Value) & Chr(34) & ","

			'訪問看護療養費適用額 (公費含まず)
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_HMNGNDGK").Value) = True, "", RecADO.Fields("N9004_HMNGNDGK").Value) & Chr(34) & ","

			'訪問看護療養費開始年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_HMNGNDSTRYMD").Value) = True, "", RecADO.Fields("N9004_HMNGNDSTRYMD").Value) & Chr(34) & ","

			'訪問看護療養費終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_HMNGNDENDYMD").Value) = True, "", RecADO.Fields("N9004_HMNGNDENDYMD").Value) & Chr(34) & ","

			'特別療養費適用額 (公費含まず)
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TNKGNDGK").Value) = True, "", RecADO.Fields("N9004_TNKGNDGK").Value) & Chr(34) & ","

			'特別療養費開始年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TNKGNDSTRYMD").Value) = True, "", RecADO.Fields("N9004_TNKGNDSTRYMD").Value) & Chr(34) & ","

			'特別療養費終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TNKGNDENDYMD").Value) = True, "", RecADO.Fields("N9004_TNKGNDENDYMD").Value) & Chr(34) & ","

			'後期高齢者負担割合
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_KOHIFTJGNUM").Value) = True, "", RecADO.Fields("N9004_KOHIFTJGNUM").Value) & Chr(34) & ","

			'所管局控除_開始年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SKNSTRYMD").Value) = True, "", RecADO.Fields("N9004_SKNSTRYMD").Value) & Chr(34) & ","

			'所管局控除_終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SKNENDYMD").Value) = True, "", RecADO.Fields("N9004_SKNENDYMD").Value) & Chr(34) & ","

			'拡充夫婦控除_開始年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_KYFDWNSTRYMD").Value) = True, "", RecADO.Fields("N9004_KYFDWNSTRYMD").Value) & Chr(34) & ","

			'拡充夫婦控除_終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_KYFDWNENDYMD").Value) = True, "", RecADO.Fields("N9004_KYFDWNENDYMD").Value) & Chr(34) & ","

			'現金給付区分
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_GENSNSEIKBN").Value) = True, "", RecADO.Fields("N9004_GENSNSEIKBN").Value) & Chr(34) & ","

			'利用料等区分
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_RIYOKBN").Value) = True, "", RecADO.Fields("N9004_RIYOKBN").Value) & Chr(34) & ","

			'利用料等適用年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_RIYOKYFRIT").Value) = True, "", RecADO.Fields("N9004_RIYOKYFRIT").Value) & Chr(34) & ","

			'利用料等開始年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_RIYOSTRYMD").Value) = True, "", RecADO.Fields("N9004_RIYOSTRYMD").Value) & Chr(34) & ","

			'利用料等終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_RIYOENDYMD").Value) = True, "", RecADO.Fields("N9004_RIYOENDYMD").Value) & Chr(34) & ","

			'非課税計上区分
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_HYJNKBN").Value) = True, "", RecADO.Fields("N9004_HYJNKBN").Value) & Chr(34) & ","

			'非課税額
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_NFTNGK").Value) = True, "", RecADO.Fields("N9004_NFTNGK").Value) & Chr(34) & ","

			'非課税計上開始年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_HYJNSTRYMD").Value) = True, "", RecADO.Fields("N9004_HYJNSTRYMD").Value) & Chr(34) & ","

			'非課税計上終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_HYJNENDYMD").Value) = True, "", RecADO.Fields("N9004_HYJNENDYMD").Value) & Chr(34) & ","

			'特別難病医療費_支給認定区分
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKSINCHUKBN").Value) = True, "", RecADO.Fields("N9004_TOKSINCHUKBN").Value) & Chr(34) & ","

			'特別疾病医療費_外来の解除区分
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKKAISAKBN").Value) = True, "", RecADO.Fields("N9004_TOKKAISAKBN").Value) & Chr(34) & ","

			'特別難病_当月一部負担額
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKGENTAI").Value) = True, "", RecADO.Fields("N9004_TOKGENTAI").Value) & Chr(34) & ","

			'特別難病医療費_食事療養標準負担限度額
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKSYOKUGENGAK").Value) = True, "", RecADO.Fields("N9004_TOKSYOKUGENGAK").Value) & Chr(34) & ","

			'特別難病医療費_医科入院の居住費自己負担額
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKUNIKOGENGAK").Value) = True, "", RecADO.Fields("N9004_TOKUNIKOGENGAK").Value) & Chr(34) & ","

			'特別難病医療費_医科入院の居住費自己負担額(居住費)
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKUNIJUNGENGAK").Value) = True, "", RecADO.Fields("N9004_TOKUNIJUNGENGAK").Value) & Chr(34) & ","

			'特別難病_重複支給認定区分
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKJURTOKGENGAK").Value) = True, "", RecADO.Fields("N9004_TOKJURTOKGENGAK").Value) & Chr(34) & ","

			'特別難病_重複食事療養標準負担限度額
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKJURROUGENGAK").Value) = True, "", RecADO.Fields("N9004_TOKJURROUGENGAK").Value) & Chr(34) & ","

			'特別難病_重複当月一部負担額
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKTATOGENGAK").Value) = True, "", RecADO.Fields("N9004_TOKTATOGENGAK").Value) & Chr(34) & ","

			'特別難病_一部負担額減額開始年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKSTRYMD").Value) = True, "", RecADO.Fields("N9004_TOKSTRYMD").Value) & Chr(34) & ","

			'特別難病_一部負担額減額終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKENDYMD").Value) = True, "", RecADO.Fields("N9004_TOKENDYMD").Value) & Chr(34) & ","

			'上限額管理対象公費負担者（多数回該当）
			strBun = IIf(IsDBNull(RecADO.Fields("N9004_FUKUKEIGENRT").Value) = True, "", RecADO.Fields("N9004_FUKUKEIGENRT").Value)
			' A NULL field became "" above, which contains no "." and passes through unchanged. A
			' value such as "0.9" is written as "09" and "1.5" as "15", so the value reaches the
			' file as digits only.
			If Not strBun.IndexOf(".") = -1 Then
				' Replace removes every ".", not only the first, so a value with several dots
				' loses them all.
				strBun = strBun.Replace(".", "")
			End If
			' Each field is wrapped in Chr(34) double quotes, and any field value that is NULL in
			' the table becomes an empty quoted field "". From here on, some fields append their
			' trailing comma and others prepend a leading comma to the next field. When inserting
			' or moving a field, keep exactly one comma between neighbours and none after the
			' final postcode field.
			strWriteData = strWriteData & Chr(34) & strBun & Chr(34) & ","

			'多数該当開始年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_FUKUSTRYMD").Value) = True, "", RecADO.Fields("N9004_FUKUSTRYMD").Value) & Chr(34) & ","

			'多数該当終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_FUKUENDYMD").Value) = True, "", RecADO.Fields("N9004_FUKUENDYMD").Value) & Chr(34) & ","

			'資格取得事由コード
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SKBFKIGSVCUSE").Value) = True, "", RecADO.Fields("N9004_SKBFKIGSVCUSE").Value) & Chr(34) & ","

			'旧被保険者 被保険者証番号
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_KOKIHKNNO").Value) = True, "", RecADO.Fields("N9004_KOKIHKNNO").Value) & Chr(34) & ","

			'旧被保険者 被保険者番号
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_KOKIHIHKNNO").Value) = True, "", RecADO.Fields("N9004_KOKIHIHKNNO").Value) & Chr(34) & ","

			'国保 被保険者証番号
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_KNPHKNNO").Value) = True, "", RecADO.Fields("N9004_KNPHKNNO").Value) & Chr(34) & ","

			'国保 被保険者番号
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_KNPHIHKNNO").Value) = True, "", RecADO.Fields("N9004_KNPHIHKNNO").Value) & Chr(34) & ","

			'国保 個人番号
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_KNPKJNNO").Value) = True, "", RecADO.Fields("N9004_KNPKJNNO").Value) & Chr(34) & ","

			'傷病名区分
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_YOBOUKBN").Value) = True, "", RecADO.Fields("N9004_YOBOUKBN").Value) & Chr(34) & ","

			'傷病発生年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_YOBOUSTRYMD").Value) = True, "", RecADO.Fields("N9004_YOBOUSTRYMD").Value) & Chr(34) & ","

			'傷病転帰年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_YOBOUENDYMD").Value) = True, "", RecADO.Fields("N9004_YOBOUENDYMD").Value) & Chr(34) & ""

			'特別療養費_移送区分
			strWriteData = strWriteData & "," & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKUREITSKBN").Value) = True, "", RecADO.Fields("N9004_TOKUREITSKBN").Value) & Chr(34) & ","

			'国保 施設入所確認書番号
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SISETUSZHKNNO").Value) = True, "", RecADO.Fields("N9004_SISETUSZHKNNO").Value) & Chr(34) & ","

			'特別療養費移送_医療機関から施設への移動日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKUREISTRYMD").Value) = True, "", RecADO.Fields("N9004_TOKUREISTRYMD").Value) & Chr(34) & ","

			'特別療養費移送_施設から医療機関への移動日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKUREIENDYMD").Value) = True, "", RecADO.Fields("N9004_TOKUREIENDYMD").Value) & Chr(34) & ","

			'特別難病_外来一部負担額【総括】
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_TOKSYOKUGENGAKTAN").Value) = True, "", RecADO.Fields("N9004_TOKSYOKUGENGAKTAN").Value) & Chr(34) & ","

			'特別難病_緩和ケア（食事）
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SIN2GENGAK").Value) = True, "", RecADO.Fields("N9004_SIN2GENGAK").Value) & Chr(34) & ","

			'特別難病_食事療養標準負担額（食事）
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SIN3GENGAK").Value) = True, "", RecADO.Fields("N9004_SIN3GENGAK").Value) & Chr(34)

			'入院時食事にかかる証明書 開始年月日
			strWriteData = strWriteData & "," & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_NIWARISTRYMD").Value) = True, "", RecADO.Fields("N9004_NIWARISTRYMD").Value) & Chr(34) & ","

			'入院時食事にかかる証明書 終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_NIWARIENDYMD").Value) = True, "", RecADO.Fields("N9004_NIWARIENDYMD").Value) & Chr(34)

			'標準負担額減額の特例措置にかかる確認証 開始年月日
			strWriteData = strWriteData & "," & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SANWARISTRYMD").Value) = True, "", RecADO.Fields("N9004_SANWARISTRYMD").Value) & Chr(34) & ","

			'標準負担額減額の特例措置にかかる確認証 終了年月日
			strWriteData = strWriteData & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_SANWARIENDYMD").Value) = True, "", RecADO.Fields("N9004_SANWARIENDYMD").Value) & Chr(34)

			'郵便番号
			strWriteData = strWriteData & "," & Chr(34) & IIf(IsDBNull(RecADO.Fields("N9004_POSTCODE").Value) = True, "", RecADO.Fields("N9004_POSTCODE").Value) & Chr(34)

			'csvファイル 書き込み
			PrintLine(intFileNo, strWriteData)

			' Advancing at the end of the body keeps record N of the cursor paired with correction
			' sequence number N+1.
			RecADO.MoveNext()
		Next

		'---------------
		'レコード識別(3)
		'---------------
		strWriteData = "3,"
		' The trailer number counts every line in the file, header and trailer included. For 3
		' records, intDataCount ends at 4 after the details numbered 2, 3 and 4, so the trailer
		' reads "3,5".
		strWriteData = strWriteData & (intDataCount + 1)
		PrintLine(intFileNo, strWriteData)
		' The file is closed before the recordset, so a failure while closing the recordset
		' reaches the handler with the file already closed.
		FileClose(intFileNo)

		'終了処理

		Call RecADO.Close()

		' Skips the handler so the True set at the start is returned.
		Exit Function
' Reached only through On Error GoTo; Err still describes the failing statement at this point.
NEAG05_TSCsvFile_Create_Err:
		' The error number and description are copied out before the cleanup below runs.
		lngErrCode = Err.Number
		strErrMsg = Err.Description
		' Marks the run as failed even if part of the CSV file was already written.
		NEAG05_TSCsvFile_Create = False
		' A nonzero file number means FreeFile ran and the file may still be open.
		If intFileNo <> 0 Then
			FileClose(intFileNo)
		End If
		' The recordset is closed only if Open succeeded, since closing an object that is already
		' closed would raise a new error inside the handler.
		If RecADO.State <> ObjectStateEnum.adStateClosed Then
			Call RecADO.Close()
		End If
	End Function

End Class
