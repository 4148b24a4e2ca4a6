' Saves the rows of the NEAG52_vaSp grid into table N9006_SGSARVIDOTBL when the exec button is
' clicked. Each grid row is first checked by NEAG52_InputSpCheck_Proc, and the cells it reports
' are highlighted. The form field m_strTranskbn then picks one of three write paths. With "1", the
' insurer's TRANSKBN '0' rows are replaced inside one ADO transaction. With "0" and a known
' m_strTblCreateDate, the set with that create date is replaced, copying bookkeeping columns from
' m_retNEAG52info. With "0" and no create date, rows are only inserted, one NEA_RequestQuery call
' each. All paths build INSERT text from NEAG52_GetMatrixValue items, NEA_Comn.NEA_GetValue
' code/name splits and NEAG52_SqlText quote doubling, and runtime errors go to one handler.
Imports FarPoint.Win.Spread
Imports ADODB
Imports FarPoint.Win

Partial Friend Class NEAG52
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs in four stages. First comes an overwrite prompt, only for "1". Then every grid cell's
	''' background is reset. Next, each row is validated, stopping at the first failing row. Last,
	''' one of three write paths runs, chosen by m_strTranskbn and m_strTblCreateDate. Grid rows are
	''' 0-based while validating but 1-based (row = 1 To RowCount) when values are fetched through
	''' NEAG52_GetMatrixValue for the inserts. At the end the form closes and NEAG00 is shown,
	''' whichever path ran.
	''' </summary>
	Private Sub NEAG52_cmdExec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG52_cmdExec.Click


		' Holds one INSERT at a time. Every row iteration restarts it from the column list, so no
		' text from the previous row is carried over.
		Dim strExecutionQuery As String = String.Empty
		' Holds the DELETE of the "1" path, which clears the insurer's TRANSKBN '0' rows before
		' the grid rows are inserted again.
		Dim strExecutionQuery2 As String = String.Empty
		' Holds the DELETE of the dated "0" path, keyed on the insurer and the create date taken
		' from m_strTblCreateDate.
		Dim strExecutionQuery3 As String = String.Empty

		'入力チェックエラーコード（カンマ区切り）
		Dim errno As String = ""

		Dim ret As Boolean
		' Receives the result code from NEA_Comn.NEA_RequestQuery in the insert-only path. It is
		' read only to build that path's error message.
		Dim nRet As Integer

		' Shared by three stages: the validator's message, the NEA_RequestQuery reason and the
		' handler's own text. ErrorHandle overwrites it before showing it, so text from an earlier
		' stage never appears in the handler's dialog.
		Dim errmsg As String

		Dim Ssql As String
		Dim Rs As New Recordset
		' Holds the answer of the overwrite prompt. Only vbNo is tested, so no other answer stops
		' the save.
		Dim rsret As Short

		'画面の入力データを取得
		Dim rowno As Integer
		Dim row As Integer
		' Re-read from RowCount before each loop, so each pass uses the grid size at that moment.
		' With zero rows every loop body is skipped.
		Dim MaxRows As Integer

		' Keys run from 1 to 27 and equal the 0-based grid column plus one. The validator reports
		' errors with the same numbering in errno. The dictionary is cleared for each row because
		' Dictionary.Add throws on a key that is already present, which would send the second row
		' straight to ErrorHandle.
		Dim strInputData As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)()
		' These strings only stage each cell's Text before it is added to strInputData; nothing
		' else in the method reads them.
		Dim strIokbncd As String
		Dim strIoYMD As String
		Dim strIoKbn As String
		Dim strGen As String
		Dim strGennum As String
		Dim strTanisu As String
		Dim strSntei As String
		Dim strKykuhiGengaku As String
		Dim strTkdk_STYMD As String
		Dim strTekiyouENDYM As String
		Dim strSvceNM As String
		Dim strSvceKokuFlg As String
		Dim strSvceCD As String
		Dim strSvceKM As String
		Dim strGenDoNM As String
		Dim strGenDo As String
		Dim strKyufuritu As String
		Dim strfutanKngk As String
		Dim strJigyottsKBNNM As String
		Dim strJigyottsKBN As String
		Dim strYos1jskbnNM As String
		Dim strYos1jskbncd As String
		Dim strYos2jskbnnm As String
		Dim strYos2jskbncd As String
		Dim strIdoYM As String
		Dim strCYouYMD As String
		Dim strMediaKBN As String
		Dim strUserID As String

		' Set once, after validation has passed. Every row written by one click therefore shares
		' this CREDATE, and the same value goes into SYSUPDDATE. Rows saved together can later be
		' matched by one exact create date, which is how the dated delete below selects a set.
		Dim dtmSysCurrTime As DateTime
		' True only between BeginTrans and CommitTrans. ErrorHandle reads it to decide whether
		' RollbackTrans must be called.
		Dim blnTrans As Boolean

		errmsg = ""

		' From here on, every runtime error jumps to ErrorHandle, including errors from ADO, CInt
		' and Dictionary.Add. The handler has no Resume, so the rest of the method is abandoned.
		On Error GoTo ErrorHandle

		'１．既存チェック
		If m_strTranskbn = "1" Then
			' Rs was already created with New; it is replaced here by a late-bound ADODB.Recordset
			' before Open.
			Rs = CreateObject("ADODB.Recordset")

			' The insurer number in this query is Mid of g_strHihknNo from character 2 for 10
			' characters, so "A1234567890" becomes "1234567890". A shorter value returns whatever
			' remains after the first character. The deletes further down use m_strHonkenId
			' instead.
			Ssql = "SELECT * FROM N9006_SGSARVIDOTBL WHERE N9006_HOKENSYANO='" & Mid(NEA_Comn.g_strHihknNo, 2, 10) & "' AND N9006_TRANSKBN='0'"

			' A read-only keyset cursor. Only EOF is tested afterwards, so no field values are
			' read from it.
			Rs.Open(Ssql, g_objADOCn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

			' EOF right after Open means no TRANSKBN '0' row exists for that number, so the save
			' goes ahead without a question.
			If Rs.EOF = True Then
				Rs.Close()
			Else


				Rs.Close()
				' The recordset is closed before the prompt in both branches. Answering No returns
				' before the wait cursor is set and before anything is validated or written.
				rsret = MsgBox("既に入力データが存在します。" & vbCrLf & "このデータで置き換えますか？", vbQuestion + vbYesNo, Text)
				If rsret = vbNo Then
					Exit Sub
				End If
			End If

		End If
		' The wait cursor stays on until one of the exits below sets it back to Default. That
		' happens on validation failure, an insert-only failure, success or ErrorHandle.
		Me.Cursor = Cursors.WaitCursor

		'★リスト情報のクリア
		MaxRows = NEAG52_vaSp.Sheets(0).RowCount
		' Rows and columns are counted from 1 here and shifted down by one for Cells, which is
		' 0-based. With 3 rows and 27 columns, cells (0,0) through (2,26) are reset. This clears
		' marks left by a previous failed validation before the new check runs.
		For row = 1 To MaxRows

			For col As Integer = 1 To NEAG52_vaSp.Sheets(0).ColumnCount
				NEAG52_vaSp.Sheets(0).Cells(row - 1, col - 1).BackColor = ColorTranslator.FromOle(16777215)
			Next

		Next

		'★リストデータの個数分ループ

		For rowno = 0 To NEAG52_vaSp.Sheets(0).RowCount - 1

			' Without this Clear, adding key 1 for the second row would throw, because the keys
			' are reused for every row.
			strInputData.Clear()

			' Cell Text is read, not Value, so each item reaches the validator as the displayed
			' string.
			strIokbncd = NEAG52_vaSp.Sheets(0).Cells(rowno, 0).Text
			strInputData.Add(1, strIokbncd)

			strIoYMD = NEAG52_vaSp.Sheets(0).Cells(rowno, 1).Text
			strInputData.Add(2, strIoYMD)

			strIoKbn = NEAG52_vaSp.Sheets(0).Cells(rowno, 2).Text
			strInputData.Add(3, strIoKbn)

			strGen = NEAG52_vaSp.Sheets(0).Cells(rowno, 3).Text
			strInputData.Add(4, strGen)

			strGennum = NEAG52_vaSp.Sheets(0).Cells(rowno, 4).Text
			strInputData.Add(5, strGennum)

			strTanisu = NEAG52_vaSp.Sheets(0).Cells(rowno, 5).Text
			strInputData.Add(6, strTanisu)

			strSntei = NEAG52_vaSp.Sheets(0).Cells(rowno, 6).Text
			strInputData.Add(7, strSntei)

			strKykuhiGengaku = NEAG52_vaSp.Sheets(0).Cells(rowno, 7).Text
			strInputData.Add(8, strKykuhiGengaku)

			strTkdk_STYMD = NEAG52_vaSp.Sheets(0).Cells(rowno, 8).Text
			strInputData.Add(9, strTkdk_STYMD)

			strTekiyouENDYM = NEAG52_vaSp.Sheets(0).Cells(rowno, 9).Text
			strInputData.Add(10, strTekiyouENDYM)

			' Columns 11 and 12 are read before column 10, but each key is still the column plus
			' one. The resulting key-to-column mapping is the same as reading in column order.
			strSvceCD = NEAG52_vaSp.Sheets(0).Cells(rowno, 11).Text
			strInputData.Add(12, strSvceCD)

			strSvceKokuFlg = NEAG52_vaSp.Sheets(0).Cells(rowno, 12).Text
			strInputData.Add(13, strSvceKokuFlg)

			strSvceNM = NEAG52_vaSp.Sheets(0).Cells(rowno, 10).Text
			strInputData.Add(11, strSvceNM)

			strGenDoNM = NEAG52_vaSp.Sheets(0).Cells(rowno, 13).Text
			strInputData.Add(14, strGenDoNM)

			strGenDo = NEAG52_vaSp.Sheets(0).Cells(rowno, 14).Text
			strInputData.Add(15, strGenDo)

			strKyufuritu = NEAG52_vaSp.Sheets(0).Cells(rowno, 15).Text
			strInputData.Add(16, strKyufuritu)

			strfutanKngk = NEAG52_vaSp.Sheets(0).Cells(rowno, 16).Text
			strInputData.Add(17, strfutanKngk)

			strJigyottsKBNNM = NEAG52_vaSp.Sheets(0).Cells(rowno, 17).Text
			strInputData.Add(18, strJigyottsKBNNM)

			strJigyottsKBN = NEAG52_vaSp.Sheets(0).Cells(rowno, 18).Text
			strInputData.Add(19, strJigyottsKBN)

			strYos1jskbnNM = NEAG52_vaSp.Sheets(0).Cells(rowno, 19).Text
			strInputData.Add(20, strYos1jskbnNM)

			strYos1jskbncd = NEAG52_vaSp.Sheets(0).Cells(rowno, 20).Text
			strInputData.Add(21, strYos1jskbncd)

			strYos2jskbnnm = NEAG52_vaSp.Sheets(0).Cells(rowno, 21).Text
			strInputData.Add(22, strYos2jskbnnm)

			strYos2jskbncd = NEAG52_vaSp.Sheets(0).Cells(rowno, 22).Text
			strInputData.Add(23, strYos2jskbncd)

			strIdoYM = NEAG52_vaSp.Sheets(0).Cells(rowno, 23).Text
			strInputData.Add(24, strIdoYM)

			strCYouYMD = NEAG52_vaSp.Sheets(0).Cells(rowno, 24).Text
			strInputData.Add(25, strCYouYMD)

			strMediaKBN = NEAG52_vaSp.Sheets(0).Cells(rowno, 25).Text
			strInputData.Add(26, strMediaKBN)

			strUserID = NEAG52_vaSp.Sheets(0).Cells(rowno, 26).Text
			strInputData.Add(27, strUserID)

			' The check receives the row's items keyed 1 to 27 and reports through its return
			' value, errno and errmsg. Neither errno nor errmsg is reset between rows. Only the
			' first failing row gets this far, because the loop exits there.
			ret = NEAG52_InputSpCheck_Proc(strInputData, errno, errmsg)

			'入力チェック
			If ret = False Then
				' Validation stops at the first failing row. Later rows are neither checked nor
				' marked, and nothing has been written to the table yet, so the stored data is
				' unchanged.
				MsgBox("入力された項目にエラーがあります。" & vbCrLf & vbCrLf &
					   errmsg, MsgBoxStyle.Exclamation, Text)

				',区切りでつながれた数値型文字列→配列
				If errno <> "0" Then
					'エラーになった行の背景を色付き
					Dim strno() As String = errno.Split(","c)
					' errno lists 1-based column numbers separated by commas. "3,12" colours cells
					' (rowno, 2) and (rowno, 11). A value of "0" means no cell is marked. If errno
					' comes back empty, Split yields one empty token and CInt raises, which
					' reaches ErrorHandle after the first message has been shown.
					For col As Integer = 0 To UBound(strno)
						' The marked colour stays until the next click, when the reset loop above
						' paints every cell back.
						NEAG52_vaSp.Sheets(0).Cells(rowno, CInt(strno(col)) - 1).BackColor = ColorTranslator.FromOle(12632319)
					Next
				End If

				Me.Cursor = Cursors.Default
				Exit Sub
			End If

		Next

		' NEAG00.FormatDate is given the current time and a full date-time pattern, and its result
		' is stored in a DateTime. The later inserts concatenate that DateTime between #
		' delimiters.
		dtmSysCurrTime = NEAG00.FormatDate(Now(), "yyyy/MM/dd HH:mm:ss")

		'２．登録・更新処理

		'既存を削除
		If m_strTranskbn = "0" Then
			' The delete-and-copy path runs only with a known create date; an empty
			' m_strTblCreateDate falls to the insert-only branch further down. With an empty grid
			' the delete still runs and nothing is inserted. The delete and the inserts run in one
			' transaction: a failing statement goes to ErrorHandle, which rolls it back and leaves
			' the stored set as it was.
			If Not String.Equals(m_strTblCreateDate, "") Then
				NEA_Comn.g_objADOCn.BeginTrans()
				blnTrans = True
				' The set is found by insurer and exact create date, with the stored date
				' reformatted and wrapped in # delimiters. The rows inserted next get
				' dtmSysCurrTime as their CREDATE, so after each save the replaced set carries a
				' new create date.
				strExecutionQuery3 = "delete from N9006_SGSARVIDOTBL where "

				strExecutionQuery3 = strExecutionQuery3 & "N9006_HOKENSYANO='" & m_strHonkenId & "'"
				strExecutionQuery3 = strExecutionQuery3 & " and N9006_CREDATE=#" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"

				'SQL実行
				NEA_Comn.g_objADOCn.Execute(strExecutionQuery3)


				'インサート
				'最終入力データのデータをすべてインサート

				MaxRows = NEAG52_vaSp.Sheets(0).RowCount
				' row is 1-based. It is passed unchanged both to NEAG52_GetMatrixValue and into
				' the RECSEQ value.
				For row = 1 To MaxRows

					' The recordset is rewound for every row, so each inserted row copies its
					' bookkeeping fields from the first record only. If the recordset is empty,
					' MoveFirst raises an error, which reaches ErrorHandle and rolls back the
					' delete above.
					m_retNEAG52info.MoveFirst()

					' The column list has 56 names, and the values built below must match it in
					' order and count. Each item block appends one value, or two for a code/name
					' pair, each with its trailing comma. Only the last block closes the
					' parenthesis. A column added here needs a matching value in every branch of
					' all three insert loops.
					strExecutionQuery = "insert into N9006_SGSARVIDOTBL (" &
						"N9006_HOKENSYANO" & "," &
						"N9006_CREDATE" & "," &
						"N9006_RECSEQ" & "," &
						"N9006_IDOYMD" & "," &
						"N9006_IDOKBNCD" & "," &
						"N9006_IDOKBNNM" & "," &
						"N9006_IDOJIYUU" & "," &
						"N9006_KISAIHKNNO" & "," &
						"N9006_SVCESRCD" & "," &
						"N9006_SVCESRNM" & "," &
						"N9006_SVCEKOCD" & "," &
						"N9006_TEKIYOUSTRYM" & "," &
						"N9006_TEKIYOUENDYM" & "," &
						"N9006_SVCENM" & "," &
						"N9006_TANNISU" & "," &
						"N9006_SANTEITANICD" & "," &
						"N9006_SANTEITANINM" & "," &
						"N9006_SEIGENSU" & "," &
						"N9006_SANTEIKKNCD" & "," &
						"N9006_SANTEIKKNNM" & "," &
						"N9006_GENDOTSKBNCD" & "," &
						"N9006_GENDOTSKBNNM" & "," &
						"N9006_KYUUFURITU" & "," &
						"N9006_FUTANNGAKU" & "," &
						"N9006_JIGYOTSSJSKBNCD" & "," &
						"N9006_JIGYOTSSJSKBNNM" & "," &
						"N9006_YOSIEN1JSKBNCD" & "," &
						"N9006_YOSIEN1JSKBNNM" & "," &
						"N9006_YOSIEN2JSKBNCD" & "," &
						"N9006_YOSIEN2JSKBNNM" & "," &
						"N9006_TRANSKBN" & "," &
						"N9006_TRANSDATE" & "," &
						"N9006_SINSAYM" & "," &
						"N9006_MEDIAKBN" & "," &
						"N9006_SYSUSERID" & "," &
						"N9006_SYSREGDATE" & "," &
						"N9006_SYSUPDDATE" & "," &
						"N9006_DUMMY" & "," &
						"N9006_UNDOKNKTSEICD" & "," &
						"N9006_UNDOKNKTSEINM" & "," &
						"N9006_EIYOMNGTSEICD" & "," &
						"N9006_EIYOMNGTSEINM" & "," &
						"N9006_KOKUKNKTSEICD" & "," &
						"N9006_KOKUKNKTSEINM" & "," &
						"N9006_JIGYOHYOKKSNCD" & "," &
						"N9006_JIGYOHYOKKSNNM" & "," &
						"N9006_YOKAIG1JSKBNCD" & "," &
						"N9006_YOKAIG1JSKBNNM" & "," &
						"N9006_YOKAIG2JSKBNCD" & "," &
						"N9006_YOKAIG2JSKBNNM" & "," &
						"N9006_YOKAIG3JSKBNCD" & "," &
						"N9006_YOKAIG3JSKBNNM" & "," &
						"N9006_YOKAIG4JSKBNCD" & "," &
						"N9006_YOKAIG4JSKBNNM" & "," &
						"N9006_YOKAIG5JSKBNCD" & "," &
						"N9006_YOKAIG5JSKBNNM" &
						") values("

					' HOKENSYANO comes from m_strHonkenId, the same key the DELETE above used, so
					' the new rows replace exactly the deleted set's insurer.
					strExecutionQuery = strExecutionQuery & "'" & m_strHonkenId & "',"

					' CREDATE is the one timestamp shared by all rows of this save.
					strExecutionQuery = strExecutionQuery & "#" & dtmSysCurrTime & "#,"

					' RECSEQ is derived from the 1-based grid row through NEAG00.FormatDate with
					' the pattern "0000". The sequence restarts for each save and follows the grid
					' order.
					strExecutionQuery = strExecutionQuery & "'" & NEAG00.FormatDate(CStr(row), "0000") & "',"   '識別コード

					' Items 1 to 5 have no empty check. An empty item is stored as '' rather than
					' null, and item 1 passes through NEAG52_FormatYMD before quoting.
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_FormatYMD(NEAG52_GetMatrixValue(row, 1))) & "',"    '異動年月日

					' NEA_GetValue splits item 2 into part 1 for the code column and part 2 for
					' the name column. Both parts are escaped separately.
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 2), 1)) & "',"         '異動区分コード
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 2), 2)) & "',"      '異動区分名称

					' IDOJIYUU is the fixed literal '01' for every row, whatever the grid holds.
					strExecutionQuery = strExecutionQuery & "'01',"  '異動事由コード

					' Item 3 goes to KISAIHKNNO as plain quoted text.
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_GetMatrixValue(row, 3)) & "',"     '既住保険者

					' Item 4 fills the SVCESRCD/SVCESRNM pair the same way item 2 fills
					' IDOKBNCD/IDOKBNNM.
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 4), 1)) & "',"         'サービス種類コード
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 4), 2)) & "',"      'サービス種類名称

					' Item 5 goes to SVCEKOCD as plain quoted text.
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_GetMatrixValue(row, 5)) & "',"     'サービスコード

					' Items 6 and 7 become null when empty. Only non-empty text is passed to
					' NEAG52_FormatYMD, so the formatter never sees an empty value here.
					If NEAG52_GetMatrixValue(row, 6) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"   '適用開始年月
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_FormatYMD(NEAG52_GetMatrixValue(row, 6))) & "',"   '適用開始年月
					End If

					If NEAG52_GetMatrixValue(row, 7) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"   '適用終了年月
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_FormatYMD(NEAG52_GetMatrixValue(row, 7))) & "',"    '適用終了年月
					End If

					' Item 8 goes to SVCENM, with null for empty text.
					If NEAG52_GetMatrixValue(row, 8) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"           'サービス名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_GetMatrixValue(row, 8)) & "',"  'サービス名称
					End If

					' Numeric rule, shared by items 9, 11, 14 and 15. Empty text gives null, and a
					' value equal to NEA_Comn.g_strInit is stored unchanged. Anything else goes
					' through CInt, which rounds halves to even, so "12.5" is stored as '12' and
					' "13.5" as '14'. Text such as "abc", or a number beyond the Int32 range,
					' raises and rolls back this whole transaction.
					If NEAG52_GetMatrixValue(row, 9) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"                                           '単位数
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 9), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"               '単位数
						Else
							strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 9)) & "'," '単位数
						End If
					End If


					' Pair rule, shared by items 10, 12, 13 and 16 to 27. Empty gives null,null. A
					' value equal to g_strInit is written as the code without NEAG52_SqlText, with
					' a null name. Otherwise NEA_GetValue parts 1 and 2 become the code and the
					' name.
					If NEAG52_GetMatrixValue(row, 10) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"          '算定単位数
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 10), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 10) & "',"                      '算定単位数
							strExecutionQuery = strExecutionQuery & "null,"                                                          '算定単位数
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 10), 1)) & "'," '算定単位数コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 10), 2)) & "'," '算定単位数名称
						End If
					End If

					' Item 11 feeds SEIGENSU under the numeric rule.
					If NEAG52_GetMatrixValue(row, 11) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"  '限度単位数
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 11), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"               '限度単位数
						Else
							strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 11)) & "'," '限度単位数
						End If
					End If

					' Items 12 and 13 feed the SANTEIKKN and GENDOTSKBN pairs under the pair rule.
					If NEAG52_GetMatrixValue(row, 12) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null," '算定基準コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 12), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 12) & "',"  '算定基準コード
							strExecutionQuery = strExecutionQuery & "null,"                                      '算定基準名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 12), 1)) & "'," '算定基準コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 12), 2)) & "'," '算定基準名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 13) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null," '限度額適用認定証コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 13), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 13) & "'," '限度額適用認定証コード
							strExecutionQuery = strExecutionQuery & "null,"                                     '限度額適用認定証名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 13), 1)) & "'," '限度額適用認定証コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 13), 2)) & "'," '限度額適用認定証名称
						End If
					End If

					' Items 14 and 15 feed KYUUFURITU and FUTANNGAKU under the numeric rule.
					If NEAG52_GetMatrixValue(row, 14) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"  '限度額適用区分
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 14), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"        '限度額適用区分
						Else
							strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 14)) & "'," '限度額適用区分
						End If
					End If

					If NEAG52_GetMatrixValue(row, 15) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"  '負担割合
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 15), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"        '負担割合
						Else
							strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 15)) & "'," '負担割合
						End If
					End If

					' Items 16, 17 and 18 feed the JIGYOTSSJSKBN, YOSIEN1JSKBN and YOSIEN2JSKBN
					' pairs under the pair rule.
					If NEAG52_GetMatrixValue(row, 16) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null," '事業高額支給事由コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 16), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 16) & "',"  '事業高額支給事由コード
							strExecutionQuery = strExecutionQuery & "null,"                                      '事業高額支給事由名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 16), 1)) & "'," '事業高額支給事由コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 16), 2)) & "'," '事業高額支給事由名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 17) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null," '医療保険者支給事由コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 17), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 17) & "',"  '医療保険者支給事由コード
							strExecutionQuery = strExecutionQuery & "null,"                                      '医療保険者支給事由名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 17), 1)) & "'," '医療保険者支給事由コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 17), 2)) & "'," '医療保険者支給事由名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 18) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"  '療養費支給事由区分コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 18), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 18) & "',"      '療養費支給事由区分コード
							strExecutionQuery = strExecutionQuery & "null,"                                          '療養費支給事由区分名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 18), 1)) & "'," '療養費支給事由区分コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 18), 2)) & "'," '療養費支給事由区分名称
						End If
					End If
					' From here to DUMMY, the values come from the first record of m_retNEAG52info
					' rather than from the grid. The existing set's TRANSKBN therefore survives
					' the replace.
					strExecutionQuery = strExecutionQuery & "'" & m_retNEAG52info.Fields("N9006_TRANSKBN").Value & "',"         '取引区分

					' A stored TRANSDATE of DBNull stays null. Otherwise it is reformatted and
					' wrapped in # delimiters, like the other dates.
					If IsDBNull(m_retNEAG52info.Fields("N9006_TRANSDATE").Value) Then
						strExecutionQuery = strExecutionQuery & "null,"                             '取引日時
					Else
						strExecutionQuery = strExecutionQuery & "#" & NEAG00.FormatDate(m_retNEAG52info.Fields("N9006_TRANSDATE").Value, "yyyy/MM/dd HH:mm:ss") & "#," '取引日時
					End If

					' SINSAYM, MEDIAKBN and SYSUSERID are copied into quotes as they are, without
					' NEAG52_SqlText.
					strExecutionQuery = strExecutionQuery & "'" & m_retNEAG52info.Fields("N9006_SINSAYM").Value & "',"    '審査年月
					strExecutionQuery = strExecutionQuery & "'" & m_retNEAG52info.Fields("N9006_MEDIAKBN").Value & "',"   'メディア区分
					strExecutionQuery = strExecutionQuery & "'" & m_retNEAG52info.Fields("N9006_SYSUSERID").Value & "',"  'システムユーザーID
					' SYSREGDATE keeps the stored registration time, while SYSUPDDATE gets this
					' save's timestamp. A replaced set therefore shows when it was first
					' registered and when it was last written.
					strExecutionQuery = strExecutionQuery & "#" & NEAG00.FormatDate(m_retNEAG52info.Fields("N9006_SYSREGDATE").Value, "yyyy/MM/dd HH:mm:ss") & "#," 'システム登録日時
					strExecutionQuery = strExecutionQuery & "#" & dtmSysCurrTime & "#,"                     'システム更新日時
					' DUMMY is always null.
					strExecutionQuery = strExecutionQuery & "null,"                           'ダミー

					' Items 24 to 27 are written before items 19 to 23 because their columns
					' (UNDOKNKTSEI, EIYOMNGTSEI, KOKUKNKTSEI, JIGYOHYOKKSN) come before the
					' YOKAIG1 to YOKAIG5 pairs in the column list.
					If NEAG52_GetMatrixValue(row, 24) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 24), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 24) & "',"         '運用通報等制限等コード
							strExecutionQuery = strExecutionQuery & "null,"                                             '運用通報等制限等名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 24), 1)) & "'," '運用通報等制限等コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 24), 2)) & "'," '運用通報等制限等名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 25) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 25), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 25) & "',"         '栄養管理等制限等コード
							strExecutionQuery = strExecutionQuery & "null,"                                             '栄養管理等制限等名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 25), 1)) & "'," '栄養管理等制限等コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 25), 2)) & "'," '栄養管理等制限等名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 26) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 26), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 26) & "',"         '国庫等負担対象額算定にかかる保険給付等制限等コード
							strExecutionQuery = strExecutionQuery & "null,"                                             '国庫等負担対象額算定にかかる保険給付等制限等名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 26), 1)) & "'," '国庫等負担対象額算定にかかる保険給付等制限等コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 26), 2)) & "'," '国庫等負担対象額算定にかかる保険給付等制限等名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 27) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 27), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 27) & "',"         '事業状況報告通報区分コード
							strExecutionQuery = strExecutionQuery & "null,"                                             '事業状況報告通報区分名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 27), 1)) & "'," '事業状況報告通報区分コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 27), 2)) & "'," '事業状況報告通報区分名称
						End If
					End If

					' Items 19 to 23 fill the YOKAIG1 to YOKAIG5 code/name pairs, in that order.
					If NEAG52_GetMatrixValue(row, 19) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"  '摘要１コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 19), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 19) & "',"      '摘要１コード
							strExecutionQuery = strExecutionQuery & "null,"                                          '摘要１名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 19), 1)) & "'," '摘要１コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 19), 2)) & "'," '摘要１名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 20) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"  '摘要２コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 20), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 20) & "',"      '摘要２コード
							strExecutionQuery = strExecutionQuery & "null,"                                          '摘要２名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 20), 1)) & "'," '摘要２コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 20), 2)) & "'," '摘要２名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 21) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"  '摘要３コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 21), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 21) & "',"      '摘要３コード
							strExecutionQuery = strExecutionQuery & "null,"                                          '摘要３名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 21), 1)) & "'," '摘要３コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 21), 2)) & "'," '摘要３名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 22) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"  '摘要４コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 22), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 22) & "',"      '摘要４コード
							strExecutionQuery = strExecutionQuery & "null,"                                          '摘要４名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 22), 1)) & "'," '摘要４コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 22), 2)) & "'," '摘要４名称
						End If
					End If

					' Item 23 ends the value list, and each of its three branches closes the
					' parenthesis. Here the count reaches 56, matching the column list.
					If NEAG52_GetMatrixValue(row, 23) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null)"  '摘要５コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 23), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 23) & "',"      '摘要５コード
							strExecutionQuery = strExecutionQuery & "null)"                                          '摘要５名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 23), 1)) & "'," '摘要５コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 23), 2)) & "')" '摘要５名称
						End If
					End If

					' Each row is sent as its own statement inside the transaction. A failure
					' goes to ErrorHandle, which undoes the delete and the rows already inserted.
					NEA_Comn.g_objADOCn.Execute(strExecutionQuery)

				Next row
				' Commits only after every row has executed. blnTrans is cleared so that an error
				' after this point cannot call RollbackTrans on committed work.
				NEA_Comn.g_objADOCn.CommitTrans()
				blnTrans = False

			End If
		End If

		'月遅れ介護の場合はアップデートではなく、対象テーブルの１レコードに対して１レコードインサートとする。

		If m_strTranskbn = "1" Then

			' Removes every TRANSKBN '0' row for this insurer, which is the set the prompt at the
			' top asked about. With an empty grid this delete still runs and nothing is inserted
			' afterwards. The delete and the inserts run in one transaction: a failing statement
			' goes to ErrorHandle, which rolls it back and leaves the entered rows as they were.
			NEA_Comn.g_objADOCn.BeginTrans()
			blnTrans = True
			strExecutionQuery2 = "delete from N9006_SGSARVIDOTBL where "

			strExecutionQuery2 = strExecutionQuery2 & "N9006_HOKENSYANO='" & m_strHonkenId & "'"
			strExecutionQuery2 = strExecutionQuery2 & " and N9006_TRANSKBN= '0'"

			NEA_Comn.g_objADOCn.Execute(strExecutionQuery2)

			MaxRows = NEAG52_vaSp.Sheets(0).RowCount

			' The values for the grid items follow the same rules as the dated path. Only the
			' bookkeeping columns differ, and no recordset is read in this loop.
			For row = 1 To MaxRows


				' Same 56-column list as the dated path; the three lists must be kept in step.
				strExecutionQuery = "insert into N9006_SGSARVIDOTBL (" &
					"N9006_HOKENSYANO" & "," &
					"N9006_CREDATE" & "," &
					"N9006_RECSEQ" & "," &
					"N9006_IDOYMD" & "," &
					"N9006_IDOKBNCD" & "," &
					"N9006_IDOKBNNM" & "," &
					"N9006_IDOJIYUU" & "," &
					"N9006_KISAIHKNNO" & "," &
					"N9006_SVCESRCD" & "," &
					"N9006_SVCESRNM" & "," &
					"N9006_SVCEKOCD" & "," &
					"N9006_TEKIYOUSTRYM" & "," &
					"N9006_TEKIYOUENDYM" & "," &
					"N9006_SVCENM" & "," &
					"N9006_TANNISU" & "," &
					"N9006_SANTEITANICD" & "," &
					"N9006_SANTEITANINM" & "," &
					"N9006_SEIGENSU" & "," &
					"N9006_SANTEIKKNCD" & "," &
					"N9006_SANTEIKKNNM" & "," &
					"N9006_GENDOTSKBNCD" & "," &
					"N9006_GENDOTSKBNNM" & "," &
					"N9006_KYUUFURITU" & "," &
					"N9006_FUTANNGAKU" & "," &
					"N9006_JIGYOTSSJSKBNCD" & "," &
					"N9006_JIGYOTSSJSKBNNM" & "," &
					"N9006_YOSIEN1JSKBNCD" & "," &
					"N9006_YOSIEN1JSKBNNM" & "," &
					"N9006_YOSIEN2JSKBNCD" & "," &
					"N9006_YOSIEN2JSKBNNM" & "," &
					"N9006_TRANSKBN" & "," &
					"N9006_TRANSDATE" & "," &
					"N9006_SINSAYM" & "," &
					"N9006_MEDIAKBN" & "," &
					"N9006_SYSUSERID" & "," &
					"N9006_SYSREGDATE" & "," &
					"N9006_SYSUPDDATE" & "," &
					"N9006_DUMMY" & "," &
					"N9006_UNDOKNKTSEICD" & "," &
					"N9006_UNDOKNKTSEINM" & "," &
					"N9006_EIYOMNGTSEICD" & "," &
					"N9006_EIYOMNGTSEINM" & "," &
					"N9006_KOKUKNKTSEICD" & "," &
					"N9006_KOKUKNKTSEINM" & "," &
					"N9006_JIGYOHYOKKSNCD" & "," &
					"N9006_JIGYOHYOKKSNNM" & "," &
					"N9006_YOKAIG1JSKBNCD" & "," &
					"N9006_YOKAIG1JSKBNNM" & "," &
					"N9006_YOKAIG2JSKBNCD" & "," &
					"N9006_YOKAIG2JSKBNNM" & "," &
					"N9006_YOKAIG3JSKBNCD" & "," &
					"N9006_YOKAIG3JSKBNNM" & "," &
					"N9006_YOKAIG4JSKBNCD" & "," &
					"N9006_YOKAIG4JSKBNNM" & "," &
					"N9006_YOKAIG5JSKBNCD" & "," &
					"N9006_YOKAIG5JSKBNNM" &
					") values("

				strExecutionQuery = strExecutionQuery & "'" & m_strHonkenId & "',"

				' The shared timestamp serves here as CREDATE, SYSREGDATE and SYSUPDDATE alike.
				strExecutionQuery = strExecutionQuery & "#" & dtmSysCurrTime & "#,"

				strExecutionQuery = strExecutionQuery & "'" & NEAG00.FormatDate(CStr(row), "0000") & "',"   '識別コード

				' Items 1 to 5 again have no empty check, so an empty item is stored as '' rather
				' than null.
				strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_FormatYMD(NEAG52_GetMatrixValue(row, 1))) & "',"    '異動年月日

				strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 2), 1)) & "',"         '異動区分コード
				strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 2), 2)) & "',"      '異動区分名称

				strExecutionQuery = strExecutionQuery & "'01',"  '異動事由コード

				strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_GetMatrixValue(row, 3)) & "',"     '既住保険者


				strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 4), 1)) & "',"         'サービス種類コード
				strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 4), 2)) & "',"      'サービス種類名称

				strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_GetMatrixValue(row, 5)) & "',"     'サービスコード

				If NEAG52_GetMatrixValue(row, 6) = "" Then
					strExecutionQuery = strExecutionQuery & "null,"   '適用開始年月
				Else
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_FormatYMD(NEAG52_GetMatrixValue(row, 6))) & "',"   '適用開始年月
				End If

				If NEAG52_GetMatrixValue(row, 7) = "" Then
					strExecutionQuery = strExecutionQuery & "null,"   '適用終了年月
				Else
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_FormatYMD(NEAG52_GetMatrixValue(row, 7))) & "',"    '適用終了年月
				End If

				If NEAG52_GetMatrixValue(row, 8) = "" Then
					strExecutionQuery = strExecutionQuery & "null,"           'サービス名称
				Else
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_GetMatrixValue(row, 8)) & "',"  'サービス名称
				End If

				' A CInt failure in this loop reaches ErrorHandle while blnTrans is true, so the
				' TRANSKBN '0' delete is undone along with any rows already inserted.
				If NEAG52_GetMatrixValue(row, 9) = "" Then
					strExecutionQuery = strExecutionQuery & "null,"                                           '単位数
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 9), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"               '単位数
					Else
						strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 9)) & "'," '単位数
					End If
				End If

				If NEAG52_GetMatrixValue(row, 10) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null,"          '算定単位数
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 10), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 10) & "',"                      '算定単位数
						strExecutionQuery = strExecutionQuery & "null,"                                                          '算定単位数
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 10), 1)) & "'," '算定単位数コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 10), 2)) & "'," '算定単位数名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 11) = "" Then
					strExecutionQuery = strExecutionQuery & "null,"  '限度単位数
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 11), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"               '限度単位数
					Else
						strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 11)) & "'," '限度単位数
					End If
				End If

				If NEAG52_GetMatrixValue(row, 12) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null," '算定基準コード
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 12), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 12) & "',"  '算定基準コード
						strExecutionQuery = strExecutionQuery & "null,"                                      '算定基準名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 12), 1)) & "'," '算定基準コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 12), 2)) & "'," '算定基準名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 13) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null," '限度額適用認定証コード
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 13), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 13) & "'," '限度額適用認定証コード
						strExecutionQuery = strExecutionQuery & "null,"                                     '限度額適用認定証名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 13), 1)) & "'," '限度額適用認定証コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 13), 2)) & "'," '限度額適用認定証名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 14) = "" Then
					strExecutionQuery = strExecutionQuery & "null,"  '限度額適用区分
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 14), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"        '限度額適用区分
					Else
						strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 14)) & "'," '限度額適用区分
					End If
				End If

				If NEAG52_GetMatrixValue(row, 15) = "" Then
					strExecutionQuery = strExecutionQuery & "null,"  '負担割合
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 15), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"        '負担割合
					Else
						strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 15)) & "'," '負担割合
					End If
				End If

				If NEAG52_GetMatrixValue(row, 16) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null," '事業高額支給事由コード
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 16), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 16) & "',"  '事業高額支給事由コード
						strExecutionQuery = strExecutionQuery & "null,"                                      '事業高額支給事由名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 16), 1)) & "'," '事業高額支給事由コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 16), 2)) & "'," '事業高額支給事由名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 17) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null," '医療保険者支給事由コード
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 17), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 17) & "',"  '医療保険者支給事由コード
						strExecutionQuery = strExecutionQuery & "null,"                                      '医療保険者支給事由名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 17), 1)) & "'," '医療保険者支給事由コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 17), 2)) & "'," '医療保険者支給事由名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 18) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null,"  '療養費支給事由区分コード
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 18), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 18) & "',"      '療養費支給事由区分コード
						strExecutionQuery = strExecutionQuery & "null,"                                          '療養費支給事由区分名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 18), 1)) & "'," '療養費支給事由区分コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 18), 2)) & "'," '療養費支給事由区分名称
					End If
				End If
				' Fixed bookkeeping values. TRANSKBN '0' makes these rows the ones found by the
				' next existence check and the next "1" delete. TRANSDATE and SINSAYM stay null.
				' MEDIAKBN is '1' and SYSUSERID is the literal 'NEA01'.
				strExecutionQuery = strExecutionQuery & "'" & "0" & "',"         '取引区分
				strExecutionQuery = strExecutionQuery & "null,"                             '取引日時
				strExecutionQuery = strExecutionQuery & "null,"    '審査年月
				strExecutionQuery = strExecutionQuery & "'" & "1" & "',"   'メディア区分
				strExecutionQuery = strExecutionQuery & "'" & "NEA01" & "'," 'システムユーザーID
				' Registration and update time are both this save's timestamp, because every row
				' here is freshly inserted.
				strExecutionQuery = strExecutionQuery & "#" & dtmSysCurrTime & "#," 'システム登録日時
				strExecutionQuery = strExecutionQuery & "#" & dtmSysCurrTime & "#,"                     'システム更新日時
				strExecutionQuery = strExecutionQuery & "null,"                           'ダミー

				If NEAG52_GetMatrixValue(row, 24) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null,"
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 24), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 24) & "',"         '運用通報等制限等コード
						strExecutionQuery = strExecutionQuery & "null,"                                             '運用通報等制限等名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 24), 1)) & "'," '運用通報等制限等コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 24), 2)) & "'," '運用通報等制限等名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 25) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null,"
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 25), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 25) & "',"         '栄養管理等制限等コード
						strExecutionQuery = strExecutionQuery & "null,"                                             '栄養管理等制限等名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 25), 1)) & "'," '栄養管理等制限等コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 25), 2)) & "'," '栄養管理等制限等名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 26) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null,"
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 26), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 26) & "',"         '国庫等負担対象額算定にかかる保険給付等制限等コード
						strExecutionQuery = strExecutionQuery & "null,"                                             '国庫等負担対象額算定にかかる保険給付等制限等名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 26), 1)) & "'," '国庫等負担対象額算定にかかる保険給付等制限等コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 26), 2)) & "'," '国庫等負担対象額算定にかかる保険給付等制限等名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 27) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null,"
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 27), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 27) & "',"         '事業状況報告通報区分コード
						strExecutionQuery = strExecutionQuery & "null,"                                             '事業状況報告通報区分名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 27), 1)) & "'," '事業状況報告通報区分コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 27), 2)) & "'," '事業状況報告通報区分名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 19) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null,"  '摘要１コード
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 19), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 19) & "',"      '摘要１コード
						strExecutionQuery = strExecutionQuery & "null,"                                          '摘要１名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 19), 1)) & "'," '摘要１コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 19), 2)) & "'," '摘要１名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 20) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null,"  '摘要２コード
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 20), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 20) & "',"      '摘要２コード
						strExecutionQuery = strExecutionQuery & "null,"                                          '摘要２名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 20), 1)) & "'," '摘要２コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 20), 2)) & "'," '摘要２名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 21) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null,"  '摘要３コード
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 21), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 21) & "',"      '摘要３コード
						strExecutionQuery = strExecutionQuery & "null,"                                          '摘要３名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 21), 1)) & "'," '摘要３コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 21), 2)) & "'," '摘要３名称
					End If
				End If

				If NEAG52_GetMatrixValue(row, 22) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null,"  '摘要４コード
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 22), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 22) & "',"      '摘要４コード
						strExecutionQuery = strExecutionQuery & "null,"                                          '摘要４名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 22), 1)) & "'," '摘要４コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 22), 2)) & "'," '摘要４名称
					End If
				End If

				' As in the dated path, item 23 closes the statement in each branch.
				If NEAG52_GetMatrixValue(row, 23) = "" Then
					strExecutionQuery = strExecutionQuery & "null,null)"  '摘要５コード
				Else
					If String.Equals(NEAG52_GetMatrixValue(row, 23), NEA_Comn.g_strInit) Then
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 23) & "',"      '摘要５コード
						strExecutionQuery = strExecutionQuery & "null)"                                          '摘要５名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 23), 1)) & "'," '摘要５コード
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 23), 2)) & "')" '摘要５名称
					End If
				End If

				' Executed inside the transaction, so nothing becomes visible as committed until
				' CommitTrans below.
				NEA_Comn.g_objADOCn.Execute(strExecutionQuery)

			Next
			' The commit covers the delete and every insert together. blnTrans is cleared so that
			' later errors do not roll back.
			NEA_Comn.g_objADOCn.CommitTrans()
			blnTrans = False

		End If

		' Only "0" without a create date reaches this insert-only path. "0" with a date was
		' handled above, and any other m_strTranskbn value writes nothing at all.
		If m_strTranskbn = "0" Then
			' No delete runs and no transaction opens. The grid rows are added as a new set under
			' this save's timestamp.
			If String.Equals(m_strTblCreateDate, "") Then

				'インサート
				'最終入力データのデータをすべてインサート

				MaxRows = NEAG52_vaSp.Sheets(0).RowCount
				' row is 1-based, as in the other loops.
				For row = 1 To MaxRows

					' Same 56-column list as the other two inserts.
					strExecutionQuery = "insert into N9006_SGSARVIDOTBL (" &
						"N9006_HOKENSYANO" & "," &
						"N9006_CREDATE" & "," &
						"N9006_RECSEQ" & "," &
						"N9006_IDOYMD" & "," &
						"N9006_IDOKBNCD" & "," &
						"N9006_IDOKBNNM" & "," &
						"N9006_IDOJIYUU" & "," &
						"N9006_KISAIHKNNO" & "," &
						"N9006_SVCESRCD" & "," &
						"N9006_SVCESRNM" & "," &
						"N9006_SVCEKOCD" & "," &
						"N9006_TEKIYOUSTRYM" & "," &
						"N9006_TEKIYOUENDYM" & "," &
						"N9006_SVCENM" & "," &
						"N9006_TANNISU" & "," &
						"N9006_SANTEITANICD" & "," &
						"N9006_SANTEITANINM" & "," &
						"N9006_SEIGENSU" & "," &
						"N9006_SANTEIKKNCD" & "," &
						"N9006_SANTEIKKNNM" & "," &
						"N9006_GENDOTSKBNCD" & "," &
						"N9006_GENDOTSKBNNM" & "," &
						"N9006_KYUUFURITU" & "," &
						"N9006_FUTANNGAKU" & "," &
						"N9006_JIGYOTSSJSKBNCD" & "," &
						"N9006_JIGYOTSSJSKBNNM" & "," &
						"N9006_YOSIEN1JSKBNCD" & "," &
						"N9006_YOSIEN1JSKBNNM" & "," &
						"N9006_YOSIEN2JSKBNCD" & "," &
						"N9006_YOSIEN2JSKBNNM" & "," &
						"N9006_TRANSKBN" & "," &
						"N9006_TRANSDATE" & "," &
						"N9006_SINSAYM" & "," &
						"N9006_MEDIAKBN" & "," &
						"N9006_SYSUSERID" & "," &
						"N9006_SYSREGDATE" & "," &
						"N9006_SYSUPDDATE" & "," &
						"N9006_DUMMY" & "," &
						"N9006_UNDOKNKTSEICD" & "," &
						"N9006_UNDOKNKTSEINM" & "," &
						"N9006_EIYOMNGTSEICD" & "," &
						"N9006_EIYOMNGTSEINM" & "," &
						"N9006_KOKUKNKTSEICD" & "," &
						"N9006_KOKUKNKTSEINM" & "," &
						"N9006_JIGYOHYOKKSNCD" & "," &
						"N9006_JIGYOHYOKKSNNM" & "," &
						"N9006_YOKAIG1JSKBNCD" & "," &
						"N9006_YOKAIG1JSKBNNM" & "," &
						"N9006_YOKAIG2JSKBNCD" & "," &
						"N9006_YOKAIG2JSKBNNM" & "," &
						"N9006_YOKAIG3JSKBNCD" & "," &
						"N9006_YOKAIG3JSKBNNM" & "," &
						"N9006_YOKAIG4JSKBNCD" & "," &
						"N9006_YOKAIG4JSKBNNM" & "," &
						"N9006_YOKAIG5JSKBNCD" & "," &
						"N9006_YOKAIG5JSKBNNM" &
						") values("

					strExecutionQuery = strExecutionQuery & "'" & m_strHonkenId & "',"

					strExecutionQuery = strExecutionQuery & "#" & dtmSysCurrTime & "#,"

					' RECSEQ restarts at 1 for this new set, following the grid order.
					strExecutionQuery = strExecutionQuery & "'" & NEAG00.FormatDate(CStr(row), "0000") & "',"   '識別コード

					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_FormatYMD(NEAG52_GetMatrixValue(row, 1))) & "',"    '異動年月日

					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 2), 1)) & "',"         '異動区分コード
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 2), 2)) & "',"      '異動区分名称

					strExecutionQuery = strExecutionQuery & "'01',"  '異動事由コード

					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_GetMatrixValue(row, 3)) & "',"     '既住保険者


					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 4), 1)) & "',"         'サービス種類コード
					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 4), 2)) & "',"      'サービス種類名称

					strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_GetMatrixValue(row, 5)) & "',"     'サービスコード

					If NEAG52_GetMatrixValue(row, 6) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"   '適用開始年月
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_FormatYMD(NEAG52_GetMatrixValue(row, 6))) & "',"   '適用開始年月
					End If

					If NEAG52_GetMatrixValue(row, 7) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"   '適用終了年月
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_FormatYMD(NEAG52_GetMatrixValue(row, 7))) & "',"    '適用終了年月
					End If

					If NEAG52_GetMatrixValue(row, 8) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"           'サービス名称
					Else
						strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEAG52_GetMatrixValue(row, 8)) & "',"  'サービス名称
					End If

					If NEAG52_GetMatrixValue(row, 9) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"                                           '単位数
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 9), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"               '単位数
						Else
							' Numeric items follow the same CInt rule here. With no transaction
							' open, a failure in row 4 leaves rows 1 to 3 already stored.
							strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 9)) & "'," '単位数
						End If
					End If

					If NEAG52_GetMatrixValue(row, 10) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"          '算定単位数
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 10), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 10) & "',"                      '算定単位数
							strExecutionQuery = strExecutionQuery & "null,"                                                          '算定単位数
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 10), 1)) & "'," '算定単位数コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 10), 2)) & "'," '算定単位数名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 11) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"  '限度単位数
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 11), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"               '限度単位数
						Else
							strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 11)) & "'," '限度単位数
						End If
					End If

					If NEAG52_GetMatrixValue(row, 12) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null," '算定基準コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 12), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 12) & "',"  '算定基準コード
							strExecutionQuery = strExecutionQuery & "null,"                                      '算定基準名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 12), 1)) & "'," '算定基準コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 12), 2)) & "'," '算定基準名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 13) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null," '限度額適用認定証コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 13), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 13) & "'," '限度額適用認定証コード
							strExecutionQuery = strExecutionQuery & "null,"                                     '限度額適用認定証名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 13), 1)) & "'," '限度額適用認定証コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 13), 2)) & "'," '限度額適用認定証名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 14) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"  '限度額適用区分
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 14), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"        '限度額適用区分
						Else
							strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 14)) & "'," '限度額適用区分
						End If
					End If

					If NEAG52_GetMatrixValue(row, 15) = "" Then
						strExecutionQuery = strExecutionQuery & "null,"  '負担割合
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 15), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEA_Comn.g_strInit & "',"        '負担割合
						Else
							strExecutionQuery = strExecutionQuery & "'" & CInt(NEAG52_GetMatrixValue(row, 15)) & "'," '負担割合
						End If
					End If

					If NEAG52_GetMatrixValue(row, 16) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null," '事業高額支給事由コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 16), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 16) & "',"  '事業高額支給事由コード
							strExecutionQuery = strExecutionQuery & "null,"                                      '事業高額支給事由名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 16), 1)) & "'," '事業高額支給事由コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 16), 2)) & "'," '事業高額支給事由名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 17) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null," '医療保険者支給事由コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 17), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 17) & "',"  '医療保険者支給事由コード
							strExecutionQuery = strExecutionQuery & "null,"                                      '医療保険者支給事由名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 17), 1)) & "'," '医療保険者支給事由コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 17), 2)) & "'," '医療保険者支給事由名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 18) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"  '療養費支給事由区分コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 18), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 18) & "',"      '療養費支給事由区分コード
							strExecutionQuery = strExecutionQuery & "null,"                                          '療養費支給事由区分名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 18), 1)) & "'," '療養費支給事由区分コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 18), 2)) & "'," '療養費支給事由区分名称
						End If
					End If
					' Same fixed bookkeeping values as the "1" path, so rows inserted here also
					' carry TRANSKBN '0' and SYSUSERID 'NEA01'.
					strExecutionQuery = strExecutionQuery & "'" & "0" & "',"         '取引区分
					strExecutionQuery = strExecutionQuery & "null,"                             '取引日時
					strExecutionQuery = strExecutionQuery & "null,"    '審査年月
					strExecutionQuery = strExecutionQuery & "'" & "1" & "',"   'メディア区分
					strExecutionQuery = strExecutionQuery & "'" & "NEA01" & "'," 'システムユーザーID
					strExecutionQuery = strExecutionQuery & "#" & dtmSysCurrTime & "#," 'システム登録日時
					strExecutionQuery = strExecutionQuery & "#" & dtmSysCurrTime & "#,"                     'システム更新日時
					strExecutionQuery = strExecutionQuery & "null,"                           'ダミー

					If NEAG52_GetMatrixValue(row, 24) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 24), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 24) & "',"         '運用通報等制限等コード
							strExecutionQuery = strExecutionQuery & "null,"                                             '運用通報等制限等名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 24), 1)) & "'," '運用通報等制限等コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 24), 2)) & "'," '運用通報等制限等名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 25) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 25), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 25) & "',"         '栄養管理等制限等コード
							strExecutionQuery = strExecutionQuery & "null,"                                             '栄養管理等制限等名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 25), 1)) & "'," '栄養管理等制限等コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 25), 2)) & "'," '栄養管理等制限等名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 26) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 26), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 26) & "',"         '国庫等負担対象額算定にかかる保険給付等制限等コード
							strExecutionQuery = strExecutionQuery & "null,"                                             '国庫等負担対象額算定にかかる保険給付等制限等名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 26), 1)) & "'," '国庫等負担対象額算定にかかる保険給付等制限等コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 26), 2)) & "'," '国庫等負担対象額算定にかかる保険給付等制限等名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 27) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 27), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 27) & "',"         '事業状況報告通報区分コード
							strExecutionQuery = strExecutionQuery & "null,"                                             '事業状況報告通報区分名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 27), 1)) & "'," '事業状況報告通報区分コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 27), 2)) & "'," '事業状況報告通報区分名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 19) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"  '摘要１コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 19), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 19) & "',"      '摘要１コード
							strExecutionQuery = strExecutionQuery & "null,"                                          '摘要１名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 19), 1)) & "'," '摘要１コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 19), 2)) & "'," '摘要１名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 20) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"  '摘要２コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 20), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 20) & "',"      '摘要２コード
							strExecutionQuery = strExecutionQuery & "null,"                                          '摘要２名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 20), 1)) & "'," '摘要２コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 20), 2)) & "'," '摘要２名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 21) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"  '摘要３コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 21), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 21) & "',"      '摘要３コード
							strExecutionQuery = strExecutionQuery & "null,"                                          '摘要３名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 21), 1)) & "'," '摘要３コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 21), 2)) & "'," '摘要３名称
						End If
					End If

					If NEAG52_GetMatrixValue(row, 22) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null,"  '摘要４コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 22), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 22) & "',"      '摘要４コード
							strExecutionQuery = strExecutionQuery & "null,"                                          '摘要４名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 22), 1)) & "'," '摘要４コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 22), 2)) & "'," '摘要４名称
						End If
					End If

					' Item 23 closes the statement, bringing the value count to 56.
					If NEAG52_GetMatrixValue(row, 23) = "" Then
						strExecutionQuery = strExecutionQuery & "null,null)"  '摘要５コード
					Else
						If String.Equals(NEAG52_GetMatrixValue(row, 23), NEA_Comn.g_strInit) Then
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_GetMatrixValue(row, 23) & "',"      '摘要５コード
							strExecutionQuery = strExecutionQuery & "null)"                                          '摘要５名称
						Else
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 23), 1)) & "'," '摘要５コード
							strExecutionQuery = strExecutionQuery & "'" & NEAG52_SqlText(NEA_Comn.NEA_GetValue(NEAG52_GetMatrixValue(row, 23), 2)) & "')" '摘要５名称
						End If
					End If

					' NEA_RequestQuery is called instead of Execute, so a failed statement comes
					' back as False rather than raising. If row 3 of 5 fails, rows 1 and 2 remain
					' in the table. The message shows nRet and errmsg as the call left them.
					If NEA_Comn.NEA_RequestQuery(strExecutionQuery, nRet, errmsg) = False Then
						MsgBox("SQL文の実行エラーが発生しました。" & vbCrLf & vbCrLf _
							   & " Code=" & nRet & vbCrLf _
							   & " Reason=" & errmsg _
							   , MsgBoxStyle.Exclamation, Text)
						' The form stays open after this message, and the grid keeps the user's
						' input.
						Me.Cursor = Cursors.Default
						Exit Sub
					End If

				Next row

			End If


		End If

		' Set on every path that reaches here, including an m_strTranskbn other than "0" or "1"
		' where nothing was written.
		NEA_Comn.g_strChange = "NEAG52"
		Me.Cursor = Cursors.Default
		' The form closes before NEAG00 is made visible, so the two forms are never shown together
		' on success.
		Me.Close()
		NEAG00.Visible = True
		Exit Sub

' Every runtime error in the method lands here, including CInt failures and ADO errors. The form
' stays open. Inside the replace of a dated set or of the entered rows ("1") the transaction is
' rolled back; statements the insert-only path already executed are not undone here.
ErrorHandle:
		' The message combines the method name with Err.Number and Err.Description, replacing any
		' earlier errmsg text.
		errmsg = "NEAG52(NEAG52_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
				 & " Code=" & Err.Number & vbCrLf _
				 & " Reason=" & Err.Description
		' blnTrans is true only while a transaction is open, so RollbackTrans is called only then.
		' It is cleared first so the flag no longer reports an open transaction.
		If blnTrans Then
			blnTrans = False
			NEA_Comn.g_objADOCn.RollbackTrans()
		End If
		' The cursor is reset before the dialog, so the message is not shown under the wait
		' cursor.
		Me.Cursor = Cursors.Default
		MsgBox(errmsg, MsgBoxStyle.Critical, Text)

	End Sub

	'SQL文字列リテラル用に単一引用符を重ねる
	Private Function NEAG52_SqlText(ByVal strValue As String) As String
		' Nothing is returned as it is. Concatenated between quotes by the callers, it produces
		' ''.
		If strValue Is Nothing Then
			Return strValue
		End If
		' Doubling each single quote keeps it inside the SQL literal, so "O'Brien" becomes
		' "O''Brien" and is written as 'O''Brien'.
		Return strValue.Replace("'", "''")
	End Function

End Class
