Option Strict Off
Option Explicit On

Imports System.Text
Partial Friend Class NEAG04
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Validates every input on the main area and on Tab11 to Tab14, in screen order, and stops at
	''' the first failure. On failure it returns False, strCkPot names the control or controls to
	''' focus, space-separated for the four parts of a date, and strErrMsg holds the message for the
	''' user. On success strErrMsg is set to Nothing and strCkPot is not touched.
	''' </summary>
	Private Function NEAG04_InputSSCheck_Proc(ByRef strCkPot As String, ByRef strErrMsg As String) As Boolean
		
		' Any runtime error in the checks, such as a control name that Controls_Renamed cannot
		' resolve or an overflowing conversion, jumps to the handler at the end instead of
		' escaping to the caller.
		On Error GoTo NEAG04_InputSSCheck_Proc_Err
		
		'被保険者番号
		If NEAG04_txtHiHKNNo.Text = "" Then
			' strCkPot holds the control name as text. For controls on tab pages it is written as
			' "TabNN.Controls('name')", so the caller must understand both forms.
			strCkPot = "NEAG04_txtHiHKNNo"
			' Empty text is tested before anything else, so a blank insured number gets the "not
			' set" message and never reaches the character or length checks. This field has no
			' optional path: blank and "*" are both refused.
			strErrMsg = "被保険者番号が設定されていません。設定してください。"
			Return False
		ElseIf NEAG04_txtHiHKNNo.Text = "*" Then 
			' "*" is the marker this screen uses to clear a field. The insured number refuses it
			' outright, while many optional fields further down skip all their checks when they
			' hold "*".
			strCkPot = "NEAG04_txtHiHKNNo"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		Else
			' A leading "H" is allowed, and every character after it must be numeric. Any other
			' number must be all numeric. Both forms must still be exactly 10 single-byte
			' characters, for example "H123456789" or "0123456789".
			If Microsoft.VisualBasic.Left(NEAG04_txtHiHKNNo.Text, 1) <> "H" Then
				' Example: "012345678A" passes the first nine characters and fails at i = 10 with
				' the invalid-value message, before the byte and length tests run.
				For i As Integer = 1 To Len(NEAG04_txtHiHKNNo.Text)
					' Mid is 1-based, so each pass tests exactly one character on its own. Because
					' characters are tested one at a time, a value such as "1.5" or "-12" fails
					' here even though the whole string would count as numeric.
					If Not IsNumeric(Mid(NEAG04_txtHiHKNNo.Text, i, 1)) Then
						strCkPot = "NEAG04_txtHiHKNNo"
						strErrMsg = "被保険者番号の入力値が不正です。もう一度入力してください。"
						Return False
					End If
				Next 
			Else
				' The loop starts at 2 to skip the "H". An "H" anywhere other than the first
				' position fails the per-character test.
				For i As Integer = 2 To Len(NEAG04_txtHiHKNNo.Text)
					' Example: "H12345678X" fails at i = 10. "H" on its own has no characters
					' after the prefix, so this loop does not run, and the entry is caught later
					' by the length test.
					If Not IsNumeric(Mid(NEAG04_txtHiHKNNo.Text, i, 1)) Then
						strCkPot = "NEAG04_txtHiHKNNo"
						strErrMsg = "被保険者番号の入力値が不正です。もう一度入力してください。"
						Return False
					End If
				Next 
			End If 
			' The field passes only if every character takes one byte in the system default code
			' page. Under a code page where full-width characters take two bytes, "１２" has Len 2
			' but a byte count of 4, so it is rejected. This check runs before the length test, so
			' a full-width entry gets the full-width message, not the digit-count message.
			If Len(NEAG04_txtHiHKNNo.Text) <> System.Text.Encoding.Default.GetByteCount(NEAG04_txtHiHKNNo.Text) Then
				' The byte test sits outside the two digit loops, so it applies to both the "H"
				' form and the all-digit form.
				strCkPot = "NEAG04_txtHiHKNNo"
				strErrMsg = "被保険者番号に全角文字が入力されています。もう一度入力してください。"
				Return False
			ElseIf Len(NEAG04_txtHiHKNNo.Text) <> 10 Then 
				' Examples: "H12345678" has 9 characters and "01234567890" has 11, so both end
				' here. A bare "H" also ends here, because its empty digit loop let it through.
				strCkPot = "NEAG04_txtHiHKNNo"
				strErrMsg = "被保険者番号の桁数に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'異動年月日
		If NEAG04_cboIDoYMDGG.Text = "*" And NEAG04_cboIDoYMDYY.Text = "" And NEAG04_cboIDoYMDMM.Text = "" And NEAG04_cboIDoYMDDD.Text = "" Then
			' The clear marker is refused only when the other three parts are all empty. "*" with
			' a year, month or day filled goes on to the branches below, and a partly filled "*"
			' date lands in the format branch.
			strCkPot = "NEAG04_cboIDoYMDGG NEAG04_cboIDoYMDYY NEAG04_cboIDoYMDMM NEAG04_cboIDoYMDDD"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		ElseIf NEAG04_cboIDoYMDGG.Text = "" And NEAG04_cboIDoYMDYY.Text = "" And NEAG04_cboIDoYMDMM.Text = "" And NEAG04_cboIDoYMDDD.Text = "" Then 
			' All four parts blank means the change date was never entered. This date is
			' mandatory, so this case gets the "not set" message rather than the format message.
			strCkPot = "NEAG04_cboIDoYMDGG NEAG04_cboIDoYMDYY NEAG04_cboIDoYMDMM NEAG04_cboIDoYMDDD"
			strErrMsg = "異動年月日が設定されていません。設定してください。"
			Return False
		ElseIf NEAG04_cboIDoYMDGG.Text = "" Or NEAG04_cboIDoYMDYY.Text = "" Or NEAG04_cboIDoYMDMM.Text = "" Or NEAG04_cboIDoYMDDD.Text = "" Then 
			' Any single blank part is enough here. For example, an era and year with an empty
			' month and day are refused as not being a date, and the era lookup below is never
			' reached.
			strCkPot = "NEAG04_cboIDoYMDGG NEAG04_cboIDoYMDYY NEAG04_cboIDoYMDMM NEAG04_cboIDoYMDDD"
			strErrMsg = "異動年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		End If 
		
		' By this point the era is non-empty. An era of "*" with day, month and year filled skips
		' the era-list lookup and goes straight to the date conversion below.
		If NEAG04_cboIDoYMDGG.Text <> "" And NEAG04_cboIDoYMDGG.Text <> "*" Then 
			' bSVWareki is declared inside this block, so each date field further down starts its
			' own lookup with a fresh False flag.
			Dim bSVWareki As Boolean = False
			' A linear search over every era entry. The text must equal one entry exactly, and
			' Exit For stops at the first match, so duplicate entries make no difference.
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If NEAG04_cboIDoYMDGG.Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			' An era that is not in the list ends the check here, before the date string is built.
			' NEA_Comn.NEA_GetValue is therefore only reached with a listed era or with "*".
			If bSVWareki = False Then 
				strCkPot = "NEAG04_cboIDoYMDGG NEAG04_cboIDoYMDYY NEAG04_cboIDoYMDMM NEAG04_cboIDoYMDDD"
				strErrMsg = "異動年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		' The era is passed through NEA_Comn.NEA_GetValue with argument 2. It is then joined with
		' year, month and day using "/", formatted by NEAG00.FormatDate as "yyyy/MM/dd", and must
		' satisfy IsDate. This catches impossible days such as the 31st of a 30-day month.
		Dim CkBool As Boolean = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(NEAG04_cboIDoYMDGG.Text, 2) & "/" & NEAG04_cboIDoYMDYY.Text & "/" & NEAG04_cboIDoYMDMM.Text & "/" & NEAG04_cboIDoYMDDD.Text, "yyyy/MM/dd"))
		' This failure uses the same message and the same four-control focus string as the
		' blank-part and era failures, so the user cannot tell from the message which of the three
		' tests failed.
		If Not CkBool Then
			strCkPot = "NEAG04_cboIDoYMDGG NEAG04_cboIDoYMDYY NEAG04_cboIDoYMDMM NEAG04_cboIDoYMDDD"
			strErrMsg = "異動年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		End If 
		
		'証記載保険者番号
		If NEAG04_txtKiSaiHKNNo.Text = "" Then
			' The card insurer number follows the insured number's pattern of blank, "*" and
			' format tests, but without the "H" prefix option.
			strCkPot = "NEAG04_txtKiSaiHKNNo"
			strErrMsg = "証記載保険者番号が設定されていません。設定してください。"
			Return False
		ElseIf NEAG04_txtKiSaiHKNNo.Text = "*" Then 
			' As with the insured number, "*" is refused with the initialisation message because
			' this field cannot be cleared.
			strCkPot = "NEAG04_txtKiSaiHKNNo"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		Else
			' The insurer number on the card must be exactly 6 single-byte numeric characters, for
			' example "123456". Non-numeric text fails before the byte and length tests.
			For i As Integer = 1 To Len(NEAG04_txtKiSaiHKNNo.Text)
				' Example: "12a456" has the right length but fails at i = 3 with the non-digit
				' message, because the digit loop runs before the byte and length tests.
				If Not IsNumeric(Mid(NEAG04_txtKiSaiHKNNo.Text, i, 1)) Then
					strCkPot = "NEAG04_txtKiSaiHKNNo"
					strErrMsg = "証記載保険者番号に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
			
			' This is the same byte-count rule as the insured number. It runs before the length
			' test, so a full-width entry gets the full-width message.
			If Len(NEAG04_txtKiSaiHKNNo.Text) <> System.Text.Encoding.Default.GetByteCount(NEAG04_txtKiSaiHKNNo.Text) Then
				' Any text that reaches this test is made only of characters IsNumeric accepts one
				' at a time, so this test catches digits that take more than one byte each.
				strCkPot = "NEAG04_txtKiSaiHKNNo"
				strErrMsg = "証記載保険者番号に全角文字が入力されています。もう一度入力してください。"
				Return False
			ElseIf Len(NEAG04_txtKiSaiHKNNo.Text) <> 6 Then 
				' Examples: "12345" and "1234567" are single-byte digits and fail only here, on
				' the digit count.
				strCkPot = "NEAG04_txtKiSaiHKNNo"
				strErrMsg = "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'異動事由
		If Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text = "*" Then
			' The focus string for tab controls is written in the "TabNN.Controls('name')" form,
			' and the control is read through Tab11.Controls_Renamed by its name at each use.
			strCkPot = "Tab11.Controls('NEAG04_cboIDoJiYu')"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text <> "" Then 
			' CkBool is reset on each pass, and the loop stops at the first exact match. If the
			' list has no entries, the loop body never runs and CkBool keeps the True left by the
			' last date check.
			For i As Integer = 0 To UBound(arrIDoJiYu)
				CkBool = False
				' The comparison is an exact string match against the whole list entry. A code
				' typed on its own, without the rest of the entry, does not match.
				If Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text = arrIDoJiYu(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			' The change reason is optional: an empty value skips both this list test and the ":"
			' test.
			If CkBool = False Then
				strCkPot = "Tab11.Controls('NEAG04_cboIDoJiYu')"
				strErrMsg = "異動事由に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab11.Controls_Renamed("NEAG04_cboIDoJiYu").Text, ":") = 0 Then 
				strCkPot = "Tab11.Controls('NEAG04_cboIDoJiYu')"
				strErrMsg = "異動事由に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'訂正区分
		If NEAG04_optSyuuSei.Checked = False And NEAG04_optSaKuJyo.Checked = False Then
			' The correction type is valid when either option is checked. When neither is, focus
			' goes to the first option.
			strCkPot = "NEAG04_optSyuuSei"
			strErrMsg = "訂正区分が設定されていません。設定してください。"
			Return False
		End If 
		
		'訂正年月日
		If NEAG04_cboTeiSeiYMDGG.Text = "*" And NEAG04_cboTeiSeiYMDYY.Text = "" And NEAG04_cboTeiSeiYMDMM.Text = "" And NEAG04_cboTeiSeiYMDDD.Text = "" Then
			' The correction date repeats the change date's rules in the same order: lone "*"
			' refused, all blank refused as not set, any blank part refused as a format error,
			' then the era lookup and the full date check.
			strCkPot = "NEAG04_cboTeiSeiYMDGG NEAG04_cboTeiSeiYMDYY NEAG04_cboTeiSeiYMDMM NEAG04_cboTeiSeiYMDDD"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		ElseIf NEAG04_cboTeiSeiYMDGG.Text = "" And NEAG04_cboTeiSeiYMDYY.Text = "" And NEAG04_cboTeiSeiYMDMM.Text = "" And NEAG04_cboTeiSeiYMDDD.Text = "" Then 
			' The correction date is mandatory, just like the change date, so four empty parts get
			' the "not set" message here.
			strCkPot = "NEAG04_cboTeiSeiYMDGG NEAG04_cboTeiSeiYMDYY NEAG04_cboTeiSeiYMDMM NEAG04_cboTeiSeiYMDDD"
			strErrMsg = "訂正年月日が設定されていません。設定してください。"
			Return False
		ElseIf NEAG04_cboTeiSeiYMDGG.Text = "" Or NEAG04_cboTeiSeiYMDYY.Text = "" Or NEAG04_cboTeiSeiYMDMM.Text = "" Or NEAG04_cboTeiSeiYMDDD.Text = "" Then 
			' Example: an era, year and month with the day left blank end here, before the era
			' lookup.
			strCkPot = "NEAG04_cboTeiSeiYMDGG NEAG04_cboTeiSeiYMDYY NEAG04_cboTeiSeiYMDMM NEAG04_cboTeiSeiYMDDD"
			strErrMsg = "訂正年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		End If 
		
		' The guard is the same as for the change date. By this point the era cannot be empty, so
		' in practice only "*" skips the lookup.
		If NEAG04_cboTeiSeiYMDGG.Text <> "" And NEAG04_cboTeiSeiYMDGG.Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If NEAG04_cboTeiSeiYMDGG.Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			' An unknown era fails before NEA_Comn.NEA_GetValue is called, in the same way as for
			' the change date.
			If bSVWareki = False Then 
				strCkPot = "NEAG04_cboTeiSeiYMDGG NEAG04_cboTeiSeiYMDYY NEAG04_cboTeiSeiYMDMM NEAG04_cboTeiSeiYMDDD"
				strErrMsg = "訂正年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		' CkBool is reused here. Its earlier value no longer matters, because every failure path
		' above has already returned.
		CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(NEAG04_cboTeiSeiYMDGG.Text, 2) & "/" & NEAG04_cboTeiSeiYMDYY.Text & "/" & NEAG04_cboTeiSeiYMDMM.Text & "/" & NEAG04_cboTeiSeiYMDDD.Text, "yyyy/MM/dd"))
		If Not CkBool Then
			' The four names in this focus string are space-separated, like every date failure, so
			' the caller receives all four parts of the date at once.
			strCkPot = "NEAG04_cboTeiSeiYMDGG NEAG04_cboTeiSeiYMDYY NEAG04_cboTeiSeiYMDMM NEAG04_cboTeiSeiYMDDD"
			strErrMsg = "訂正年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		End If 
		
		'被保険者氏名ｶﾅ
		If Tab11.Controls_Renamed("NEAG04_txtHiHKNKaNa").Text <> "" Then
			' Only the byte test is applied to the kana name. There is no length or
			' character-class test, and an empty name skips this test entirely.
			If Len(Tab11.Controls_Renamed("NEAG04_txtHiHKNKaNa").Text) <> System.Text.Encoding.Default.GetByteCount(Tab11.Controls_Renamed("NEAG04_txtHiHKNKaNa").Text) Then
				' Even one character that needs more than one byte in the default encoding fails
				' the name. The rest of the text is not examined.
				strCkPot = "Tab11.Controls('NEAG04_txtHiHKNKaNa')"
				strErrMsg = "被保険者氏名ｶﾅに全角文字が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'生年月日
		If Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text = "*" And Tab11.Controls_Renamed("NEAG04_cboBirthdayYY").Text = "" And Tab11.Controls_Renamed("NEAG04_cboBirthdayMM").Text = "" And Tab11.Controls_Renamed("NEAG04_cboBirthdayDD").Text = "" Then
			' For birth date, as for the other Tab11 dates with this pre-check, a lone "*" is
			' refused before NEAG04_CheckEYMD sees it.
			strCkPot = "Tab11.Controls('NEAG04_cboBirthdayGG') Tab11.Controls('NEAG04_cboBirthdayYY') Tab11.Controls('NEAG04_cboBirthdayMM') Tab11.Controls('NEAG04_cboBirthdayDD')"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		End If 
		' NEAG04_CheckEYMD sees the four parts first. The era-list lookup only runs when it
		' returns True. The full IsDate check below only runs when all four parts have text, so a
		' partly filled date is judged by NEAG04_CheckEYMD alone.
		CkBool = NEAG04_CheckEYMD(Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text, Tab11.Controls_Renamed("NEAG04_cboBirthdayYY").Text, Tab11.Controls_Renamed("NEAG04_cboBirthdayMM").Text, Tab11.Controls_Renamed("NEAG04_cboBirthdayDD").Text)
		If Not CkBool Then
			' A False result from NEAG04_CheckEYMD ends the birth date check here, so the era
			' lookup and the full date check below never run for that input.
			strCkPot = "Tab11.Controls('NEAG04_cboBirthdayGG') Tab11.Controls('NEAG04_cboBirthdayYY') Tab11.Controls('NEAG04_cboBirthdayMM') Tab11.Controls('NEAG04_cboBirthdayDD')"
			strErrMsg = "生年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text <> "*" Then 
			' This era lookup only runs when NEAG04_CheckEYMD accepted the four parts and the era
			' holds real text.
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				' This failure has the same message and focus string as the other two birth date
				' failures.
				strCkPot = "Tab11.Controls('NEAG04_cboBirthdayGG') Tab11.Controls('NEAG04_cboBirthdayYY') Tab11.Controls('NEAG04_cboBirthdayMM') Tab11.Controls('NEAG04_cboBirthdayDD')"
				strErrMsg = "生年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		' Unlike the change and correction dates, birth date may be left entirely empty, because
		' this check is skipped when any part is blank.
		If Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboBirthdayYY").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboBirthdayMM").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboBirthdayDD").Text <> "" Then
			' The month part here is read from ObjTxt of the month control, while the
			' NEAG04_CheckEYMD call above is given its Text.
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboBirthdayGG").Text, 2) & "/" & Tab11.Controls_Renamed("NEAG04_cboBirthdayYY").Text & "/" & Tab11.Controls_Renamed("NEAG04_cboBirthdayMM").ObjTxt & "/" & Tab11.Controls_Renamed("NEAG04_cboBirthdayDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				' This is the third and last birth date test. It only runs when all four parts are
				' filled, so a date that got this far and is fully entered must also form a real
				' calendar date.
				strCkPot = "Tab11.Controls('NEAG04_cboBirthdayGG') Tab11.Controls('NEAG04_cboBirthdayYY') Tab11.Controls('NEAG04_cboBirthdayMM') Tab11.Controls('NEAG04_cboBirthdayDD')"
				strErrMsg = "生年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'性別
		If Tab11.Controls_Renamed("NEAG04_cboSex").Text = "*" Then
			' Sex refuses "*" like the other Tab11 choice fields that cannot be cleared, but an
			' empty value skips all its checks.
			strCkPot = "Tab11.Controls('NEAG04_cboSex')"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboSex").Text <> "" Then 
			' CkBool is reused as the match flag here. It enters this loop holding whatever the
			' last date check left, and the reset inside the loop overwrites that on the first
			' pass.
			For i As Integer = 0 To UBound(arrSex)
				CkBool = False
				If Tab11.Controls_Renamed("NEAG04_cboSex").Text = arrSex(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			If CkBool = False Then
				' Only text equal to an entry of arrSex passes. For example, text the user typed
				' with an extra space will not match.
				strCkPot = "Tab11.Controls('NEAG04_cboSex')"
				strErrMsg = "性別に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab11.Controls_Renamed("NEAG04_cboSex").Text, ":") = 0 Then 
				' A listed value that lacks ":" is still refused, with the same message as a value
				' missing from the list.
				strCkPot = "Tab11.Controls('NEAG04_cboSex')"
				strErrMsg = "性別に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'資格取得年月日
		If Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text = "*" And Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDYY").Text = "" And Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDMM").Text = "" And Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDDD").Text = "" Then
			' The qualification acquisition date starts with the same lone "*" refusal as birth
			' date.
			strCkPot = "Tab11.Controls('NEAG04_cboSKAKGetYMDGG') Tab11.Controls('NEAG04_cboSKAKGetYMDYY') Tab11.Controls('NEAG04_cboSKAKGetYMDMM') Tab11.Controls('NEAG04_cboSKAKGetYMDDD')"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		End If 
		' NEAG04_CheckEYMD receives the Text of all four parts. Its verdict decides whether the
		' era lookup below runs at all.
		CkBool = NEAG04_CheckEYMD(Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text, Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDYY").Text, Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDMM").Text, Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDDD").Text)
		If Not CkBool Then
			strCkPot = "Tab11.Controls('NEAG04_cboSKAKGetYMDGG') Tab11.Controls('NEAG04_cboSKAKGetYMDYY') Tab11.Controls('NEAG04_cboSKAKGetYMDMM') Tab11.Controls('NEAG04_cboSKAKGetYMDDD')"
			strErrMsg = "資格取得年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text <> "*" Then 
			' The era lookup and the error text follow the birth date pattern, but with the
			' qualification acquisition wording.
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab11.Controls('NEAG04_cboSKAKGetYMDGG') Tab11.Controls('NEAG04_cboSKAKGetYMDYY') Tab11.Controls('NEAG04_cboSKAKGetYMDMM') Tab11.Controls('NEAG04_cboSKAKGetYMDDD')"
				strErrMsg = "資格取得年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		' Example: an era and year filled with the month and day blank skip this block, so that
		' partly filled date rests only on NEAG04_CheckEYMD.
		If Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDYY").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDMM").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text, 2) & "/" & Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDYY").Text & "/" & Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDMM").ObjTxt & "/" & Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab11.Controls('NEAG04_cboSKAKGetYMDGG') Tab11.Controls('NEAG04_cboSKAKGetYMDYY') Tab11.Controls('NEAG04_cboSKAKGetYMDMM') Tab11.Controls('NEAG04_cboSKAKGetYMDDD')"
				strErrMsg = "資格取得年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'資格喪失年月日
		CkBool = NEAG04_CheckEYMD(Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text, Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDYY").Text, Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDMM").Text, Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDDD").Text)
		' The loss date has no lone "*" pre-check, unlike the acquisition date. A "*" with three
		' blank parts is judged only by NEAG04_CheckEYMD, then skips both the era lookup and the
		' full check.
		If Not CkBool Then
			strCkPot = "Tab11.Controls('NEAG04_cboSKAKLosYMDGG') Tab11.Controls('NEAG04_cboSKAKLosYMDYY') Tab11.Controls('NEAG04_cboSKAKLosYMDMM') Tab11.Controls('NEAG04_cboSKAKLosYMDDD')"
			strErrMsg = "資格喪失年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text <> "*" Then 
			' The era lookup here is unchanged. It only runs when NEAG04_CheckEYMD returned True
			' and the era is neither empty nor "*".
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab11.Controls('NEAG04_cboSKAKLosYMDGG') Tab11.Controls('NEAG04_cboSKAKLosYMDYY') Tab11.Controls('NEAG04_cboSKAKLosYMDMM') Tab11.Controls('NEAG04_cboSKAKLosYMDDD')"
				strErrMsg = "資格喪失年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		' Only a fully filled loss date enters this block. Inside it, the era decides between the
		' full date check and the Else branch.
		If Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDYY").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDMM").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDDD").Text <> "" Then
			' A real era gets the full date check. An era of "*" with all other parts filled goes
			' to the Else branch instead.
			If Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text <> "*" Then 
				' This is the usual full-date test, reached only with a listed era because an
				' unlisted one already failed above.
				CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text, 2) & "/" & Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDYY").Text & "/" & Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDMM").ObjTxt & "/" & Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDDD").Text, "yyyy/MM/dd"))
				If Not CkBool Then
					strCkPot = "Tab11.Controls('NEAG04_cboSKAKLosYMDGG') Tab11.Controls('NEAG04_cboSKAKLosYMDYY') Tab11.Controls('NEAG04_cboSKAKLosYMDMM') Tab11.Controls('NEAG04_cboSKAKLosYMDDD')"
					strErrMsg = "資格喪失年月日が日付形式ではありません。もう一度入力してください。"
					Return False
				End If 
			Else
				' Inside this block the year, month and day are all known to be non-empty, so this
				' condition is met whenever the Else branch runs. An era of "*" with a filled date
				' is therefore refused.
				If Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDYY").Text <> "" Or Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDMM").Text <> "" Or Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDDD").Text <> "" Then
					strCkPot = "Tab11.Controls('NEAG04_cboSKAKLosYMDGG') Tab11.Controls('NEAG04_cboSKAKLosYMDYY') Tab11.Controls('NEAG04_cboSKAKLosYMDMM') Tab11.Controls('NEAG04_cboSKAKLosYMDDD')"
					strErrMsg = "資格喪失年月日が日付形式ではありません。もう一度入力してください。"
					Return False
				End If 
			End If 
		End If 
		
		'要介護認定みなし区分
		If Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text = "*" Then
			' The deemed-certification type refuses "*" with the initialisation message. Empty
			' passes untested.
			strCkPot = "Tab11.Controls('NEAG04_cboMYoKaiGKBN')"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text <> "" Then 
			' This is the same exact-match scan against arrMYoKaiGKBN. CkBool ends True only if
			' the loop left through Exit For.
			For i As Integer = 0 To UBound(arrMYoKaiGKBN)
				CkBool = False
				If Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text = arrMYoKaiGKBN(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			' A failed list match and a missing ":" share one message, so the user sees the same
			' error for both.
			If CkBool = False Then
				strCkPot = "Tab11.Controls('NEAG04_cboMYoKaiGKBN')"
				strErrMsg = "要介護認定みなし区分に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text, ":") = 0 Then 
				strCkPot = "Tab11.Controls('NEAG04_cboMYoKaiGKBN')"
				strErrMsg = "要介護認定みなし区分に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'要介護認定要介護状態区分
		If Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text = "*" Then
			' The care level is read again further down. Its first two characters decide whether
			' some Tab12 fields may be cleared with "*", so the value checked here feeds that
			' later rule.
			strCkPot = "Tab11.Controls('NEAG04_cboYoKaiGKBN')"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text <> "" Then 
			' The list used here is arrYoKaiGKBN. The rest of the logic follows the other Tab11
			' choice fields.
			For i As Integer = 0 To UBound(arrYoKaiGKBN)
				CkBool = False
				If Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text = arrYoKaiGKBN(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			If CkBool = False Then
				' An unlisted care level stops the whole check here, so the Tab12 rules that
				' depend on its first two characters are never reached with that value.
				strCkPot = "Tab11.Controls('NEAG04_cboYoKaiGKBN')"
				strErrMsg = "要介護認定要介護状態区分に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text, ":") = 0 Then 
				strCkPot = "Tab11.Controls('NEAG04_cboYoKaiGKBN')"
				strErrMsg = "要介護認定要介護状態区分に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'要介護認定開始年月日
		If Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text = "*" And Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDYY").Text = "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDMM").Text = "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDDD").Text = "" Then
			' The certification start date has the lone "*" refusal before its date checks, like
			' the acquisition date.
			strCkPot = "Tab11.Controls('NEAG04_cboNyuKoStrYMDGG') Tab11.Controls('NEAG04_cboNyuKoStrYMDYY') Tab11.Controls('NEAG04_cboNyuKoStrYMDMM') Tab11.Controls('NEAG04_cboNyuKoStrYMDDD')"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		End If 
		' From here on each date gets the same three steps: NEAG04_CheckEYMD on the four Text
		' values, the era lookup, then the full date check when all parts are filled.
		CkBool = NEAG04_CheckEYMD(Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text, Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDYY").Text, Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDMM").Text, Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDDD").Text)
		If Not CkBool Then
			strCkPot = "Tab11.Controls('NEAG04_cboNyuKoStrYMDGG') Tab11.Controls('NEAG04_cboNyuKoStrYMDYY') Tab11.Controls('NEAG04_cboNyuKoStrYMDMM') Tab11.Controls('NEAG04_cboNyuKoStrYMDDD')"
			strErrMsg = "要介護認定開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab11.Controls('NEAG04_cboNyuKoStrYMDGG') Tab11.Controls('NEAG04_cboNyuKoStrYMDYY') Tab11.Controls('NEAG04_cboNyuKoStrYMDMM') Tab11.Controls('NEAG04_cboNyuKoStrYMDDD')"
				strErrMsg = "要介護認定開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		' This test is skipped unless all four parts are non-empty. The certification start date
		' can therefore be left blank, provided NEAG04_CheckEYMD accepts four empty parts.
		If Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDYY").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDMM").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text, 2) & "/" & Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDYY").Text & "/" & Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDMM").ObjTxt & "/" & Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab11.Controls('NEAG04_cboNyuKoStrYMDGG') Tab11.Controls('NEAG04_cboNyuKoStrYMDYY') Tab11.Controls('NEAG04_cboNyuKoStrYMDMM') Tab11.Controls('NEAG04_cboNyuKoStrYMDDD')"
				strErrMsg = "要介護認定開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'要介護認定終了年月日
		If Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text = "*" And Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDYY").Text = "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDMM").Text = "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDDD").Text = "" Then
			' The certification end date has the same "*" pre-check as its start date. The two
			' dates are validated separately, and this function never compares them.
			strCkPot = "Tab11.Controls('NEAG04_cboNyuKoEndYMDGG') Tab11.Controls('NEAG04_cboNyuKoEndYMDYY') Tab11.Controls('NEAG04_cboNyuKoEndYMDMM') Tab11.Controls('NEAG04_cboNyuKoEndYMDDD')"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		End If 
		' If NEAG04_CheckEYMD rejects the end date, none of the later Tab11 fields are examined in
		' this call.
		CkBool = NEAG04_CheckEYMD(Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text, Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDYY").Text, Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDMM").Text, Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDDD").Text)
		If Not CkBool Then
			strCkPot = "Tab11.Controls('NEAG04_cboNyuKoEndYMDGG') Tab11.Controls('NEAG04_cboNyuKoEndYMDYY') Tab11.Controls('NEAG04_cboNyuKoEndYMDMM') Tab11.Controls('NEAG04_cboNyuKoEndYMDDD')"
			strErrMsg = "要介護認定終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab11.Controls('NEAG04_cboNyuKoEndYMDGG') Tab11.Controls('NEAG04_cboNyuKoEndYMDYY') Tab11.Controls('NEAG04_cboNyuKoEndYMDMM') Tab11.Controls('NEAG04_cboNyuKoEndYMDDD')"
				strErrMsg = "要介護認定終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		' The month part comes from ObjTxt here as well, while the other three parts come from
		' Text.
		If Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDYY").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDMM").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text, 2) & "/" & Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDYY").Text & "/" & Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDMM").ObjTxt & "/" & Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab11.Controls('NEAG04_cboNyuKoEndYMDGG') Tab11.Controls('NEAG04_cboNyuKoEndYMDYY') Tab11.Controls('NEAG04_cboNyuKoEndYMDMM') Tab11.Controls('NEAG04_cboNyuKoEndYMDDD')"
				strErrMsg = "要介護認定終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'公費負担上限額減額
		If Tab11.Controls_Renamed("NEAG04_cboKoHiFTJGNum").Text = "*" Then
			' The public-expense limit reduction refuses "*" like the other mandatory-when-set
			' choices on this tab.
			strCkPot = "Tab11.Controls('NEAG04_cboKoHiFTJGNum')"
			strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboKoHiFTJGNum").Text <> "" Then 
			' Only the list match is tested for this field. There is no ":" test afterwards,
			' unlike most choice fields on this tab.
			For i As Integer = 0 To UBound(arrKoHiFTJGNum)
				CkBool = False
				If Tab11.Controls_Renamed("NEAG04_cboKoHiFTJGNum").Text = arrKoHiFTJGNum(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			' Any text that exactly equals an entry of arrKoHiFTJGNum passes, whether or not it
			' contains ":".
			If CkBool = False Then
				strCkPot = "Tab11.Controls('NEAG04_cboKoHiFTJGNum')"
				strErrMsg = "公費負担上限額減額に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'居宅サービス計画・計画作成区分
		If Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text <> "*" Then
			' The plan creation type treats "*" as a clear request: it skips both tests without
			' any message, unlike the fields above that refuse "*".
			For i As Integer = 0 To UBound(arrSaKuSeiKBN)
				CkBool = False
				If Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text = arrSaKuSeiKBN(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			' When the text is empty or "*", the outer guard means neither this failure nor the
			' ":" failure can happen.
			If CkBool = False Then
				strCkPot = "Tab11.Controls('NEAG04_cboSaKuSeiKBN')"
				strErrMsg = "居宅サービス計画・計画作成区分に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text, ":") = 0 Then 
				' A listed entry that lacks ":" is refused here with the same message as an
				' unlisted entry.
				strCkPot = "Tab11.Controls('NEAG04_cboSaKuSeiKBN')"
				strErrMsg = "居宅サービス計画・計画作成区分に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'居宅サービス計画適用開始年月日
		CkBool = NEAG04_CheckEYMD(Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text, Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDYY").Text, Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDMM").Text, Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDDD").Text)
		' The plan start date has no lone "*" pre-check. Whether "*" with blank parts passes
		' depends only on NEAG04_CheckEYMD.
		If Not CkBool Then
			strCkPot = "Tab11.Controls('NEAG04_cboKTKPLNStrYMDGG') Tab11.Controls('NEAG04_cboKTKPLNStrYMDYY') Tab11.Controls('NEAG04_cboKTKPLNStrYMDMM') Tab11.Controls('NEAG04_cboKTKPLNStrYMDDD')"
			strErrMsg = "居宅サービス計画適用開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab11.Controls('NEAG04_cboKTKPLNStrYMDGG') Tab11.Controls('NEAG04_cboKTKPLNStrYMDYY') Tab11.Controls('NEAG04_cboKTKPLNStrYMDMM') Tab11.Controls('NEAG04_cboKTKPLNStrYMDDD')"
				strErrMsg = "居宅サービス計画適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		' Example: a fully filled plan start date with a listed era reaches this block. If the era
		' is "*", the era lookup was skipped, but this full check still runs.
		If Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDYY").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDMM").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text, 2) & "/" & Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDYY").Text & "/" & Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDMM").ObjTxt & "/" & Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab11.Controls('NEAG04_cboKTKPLNStrYMDGG') Tab11.Controls('NEAG04_cboKTKPLNStrYMDYY') Tab11.Controls('NEAG04_cboKTKPLNStrYMDMM') Tab11.Controls('NEAG04_cboKTKPLNStrYMDDD')"
				strErrMsg = "居宅サービス計画適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'居宅サービス計画適用終了年月日
		CkBool = NEAG04_CheckEYMD(Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text, Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDYY").Text, Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDMM").Text, Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDDD").Text)
		' The plan end date is validated on its own. Nothing here compares it with the plan start
		' date, so an end earlier than its start is not caught by this function.
		If Not CkBool Then
			strCkPot = "Tab11.Controls('NEAG04_cboKTKPLNEndYMDGG') Tab11.Controls('NEAG04_cboKTKPLNEndYMDYY') Tab11.Controls('NEAG04_cboKTKPLNEndYMDMM') Tab11.Controls('NEAG04_cboKTKPLNEndYMDDD')"
			strErrMsg = "居宅サービス計画適用終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab11.Controls('NEAG04_cboKTKPLNEndYMDGG') Tab11.Controls('NEAG04_cboKTKPLNEndYMDYY') Tab11.Controls('NEAG04_cboKTKPLNEndYMDMM') Tab11.Controls('NEAG04_cboKTKPLNEndYMDDD')"
				strErrMsg = "居宅サービス計画適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		' This is the same full-date test as the start date, with the month taken from ObjTxt.
		If Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDYY").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDMM").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text, 2) & "/" & Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDYY").Text & "/" & Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDMM").ObjTxt & "/" & Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab11.Controls('NEAG04_cboKTKPLNEndYMDGG') Tab11.Controls('NEAG04_cboKTKPLNEndYMDYY') Tab11.Controls('NEAG04_cboKTKPLNEndYMDMM') Tab11.Controls('NEAG04_cboKTKPLNEndYMDDD')"
				strErrMsg = "居宅サービス計画適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'申請年月日
		CkBool = NEAG04_CheckEYMD(Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text, Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDYY").Text, Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDMM").Text, Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDDD").Text)
		' The application date is the last date on Tab11. It follows the three-step pattern
		' without a "*" pre-check.
		If Not CkBool Then
			strCkPot = "Tab11.Controls('NEAG04_cboSNSeiYMDGG') Tab11.Controls('NEAG04_cboSNSeiYMDYY') Tab11.Controls('NEAG04_cboSNSeiYMDMM') Tab11.Controls('NEAG04_cboSNSeiYMDDD')"
			strErrMsg = "申請年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab11.Controls('NEAG04_cboSNSeiYMDGG') Tab11.Controls('NEAG04_cboSNSeiYMDYY') Tab11.Controls('NEAG04_cboSNSeiYMDMM') Tab11.Controls('NEAG04_cboSNSeiYMDDD')"
				strErrMsg = "申請年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		' A partly filled application date that NEAG04_CheckEYMD accepted never reaches IsDate,
		' because this guard needs all four parts.
		If Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDYY").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDMM").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text, 2) & "/" & Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDYY").Text & "/" & Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDMM").ObjTxt & "/" & Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab11.Controls('NEAG04_cboSNSeiYMDGG') Tab11.Controls('NEAG04_cboSNSeiYMDYY') Tab11.Controls('NEAG04_cboSNSeiYMDMM') Tab11.Controls('NEAG04_cboSNSeiYMDDD')"
				strErrMsg = "申請年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'申請種別
		If Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text <> "*" Then
			' The application type skips "*" and empty text, and it has no ":" test, so membership
			' in arrSNSeiSBT is its only rule.
			For i As Integer = 0 To UBound(arrSNSeiSBT)
				CkBool = False
				If Tab11.Controls_Renamed("NEAG04_cboSNSeiSBT").Text = arrSNSeiSBT(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			' Refusal happens only when no list entry matches exactly.
			If CkBool = False Then
				strCkPot = "Tab11.Controls('NEAG04_cboSNSeiSBT')"
				strErrMsg = "申請種別に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'変更申請中区分
		If Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text <> "" And Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text <> "*" Then
			' The change-application flag skips "*" and empty text. Otherwise it needs both a list
			' match and a ":".
			For i As Integer = 0 To UBound(arrHNSNSeiKBN)
				CkBool = False
				If Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text = arrHNSNSeiKBN(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			' An unlisted value fails here. A listed value without ":" fails in the next branch
			' with the same message.
			If CkBool = False Then
				strCkPot = "Tab11.Controls('NEAG04_cboHNSNSeiKBN')"
				strErrMsg = "変更申請中区分に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text, ":") = 0 Then 
				strCkPot = "Tab11.Controls('NEAG04_cboHNSNSeiKBN')"
				strErrMsg = "変更申請中区分に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'訪問通所サービス支給限度基準額
		If Microsoft.VisualBasic.Left(Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text, 2) <> "01" Then
			' "*" in the visit-service limit is refused unless the first two characters of the
			' care level are "01". An empty care level gives "" from Left, so "*" is refused in
			' that case too.
			If Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text = "*" Then
				strCkPot = "Tab12.Controls('NEAG04_txtHMNGNDGK')"
				strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		' The numeric test and the range test are separate blocks that share the same guard. The
		' per-character test must run first so that CType never sees letters. Empty and "*" skip
		' both tests.
		If Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text <> "" And Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text <> "*" Then 
			' The guard on this loop lets "*" through, so when the care level starts with "01",
			' "*" is accepted without any numeric test.
			For i As Integer = 1 To Len(Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text)
				If Not IsNumeric(Mid(Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text, i, 1)) Then
					strCkPot = "Tab12.Controls('NEAG04_txtHMNGNDGK')"
					strErrMsg = "訪問通所サービス支給限度基準額に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text <> "" And Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text <> "*" Then 
			' This conversion is only reached after the loop above has confirmed every character
			' is numeric. A digit string too long for Integer raises an error here. The handler at
			' the end turns that error into a False return whose message is the error number and
			' description, with strCkPot left as the caller passed it.
			If CType(Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text, Integer) > 999999 Then
				' Examples: "999999" passes, "1000000" gives 1000000, which is over the limit, and
				' "0999999" passes because CType turns it into 999999 before the comparison.
				strCkPot = "Tab12.Controls('NEAG04_txtHMNGNDGK')"
				strErrMsg = "訪問通所サービス支給限度基準額に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'訪問通所サービス管理開始年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD").Text)
		' The visit-service start date is checked first. The care-level-dependent "*" refusal for
		' this date comes after all three date steps.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboHMNGNDStrYMDGG') Tab12.Controls('NEAG04_cboHMNGNDStrYMDYY') Tab12.Controls('NEAG04_cboHMNGNDStrYMDMM') Tab12.Controls('NEAG04_cboHMNGNDStrYMDDD')"
			strErrMsg = "訪問通所サービス管理開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboHMNGNDStrYMDGG') Tab12.Controls('NEAG04_cboHMNGNDStrYMDYY') Tab12.Controls('NEAG04_cboHMNGNDStrYMDMM') Tab12.Controls('NEAG04_cboHMNGNDStrYMDDD')"
				strErrMsg = "訪問通所サービス管理開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		' This full date check uses the ObjTxt of the Tab12 month control, like the Tab11 dates.
		If Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboHMNGNDStrYMDGG') Tab12.Controls('NEAG04_cboHMNGNDStrYMDYY') Tab12.Controls('NEAG04_cboHMNGNDStrYMDMM') Tab12.Controls('NEAG04_cboHMNGNDStrYMDDD')"
				strErrMsg = "訪問通所サービス管理開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		' This "*" test runs after the date checks for the same field. So a "*" date first goes
		' through NEAG04_CheckEYMD, and is only then refused when the care level does not begin
		' with "01".
		If Microsoft.VisualBasic.Left(Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text, 2) <> "01" Then
			' Example: with a care level starting "02", a start date of "*" and three blanks
			' passes NEAG04_CheckEYMD (if it accepts that) and is then refused here. With a care
			' level starting "01", it passes.
			If Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text = "*" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY").Text = "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM").Text = "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD").Text = "" Then
				strCkPot = "Tab12.Controls('NEAG04_cboHMNGNDStrYMDGG') Tab12.Controls('NEAG04_cboHMNGNDStrYMDYY') Tab12.Controls('NEAG04_cboHMNGNDStrYMDMM') Tab12.Controls('NEAG04_cboHMNGNDStrYMDDD')"
				strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'訪問通所サービス管理終了年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD").Text)
		' The visit-service end date repeats the start date's checks. Nothing here compares the
		' two dates.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboHMNGNDEndYMDGG') Tab12.Controls('NEAG04_cboHMNGNDEndYMDYY') Tab12.Controls('NEAG04_cboHMNGNDEndYMDMM') Tab12.Controls('NEAG04_cboHMNGNDEndYMDDD')"
			strErrMsg = "訪問通所サービス管理終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboHMNGNDEndYMDGG') Tab12.Controls('NEAG04_cboHMNGNDEndYMDYY') Tab12.Controls('NEAG04_cboHMNGNDEndYMDMM') Tab12.Controls('NEAG04_cboHMNGNDEndYMDDD')"
				strErrMsg = "訪問通所サービス管理終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboHMNGNDEndYMDGG') Tab12.Controls('NEAG04_cboHMNGNDEndYMDYY') Tab12.Controls('NEAG04_cboHMNGNDEndYMDMM') Tab12.Controls('NEAG04_cboHMNGNDEndYMDDD')"
				strErrMsg = "訪問通所サービス管理終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		' This rule has the same care-level condition as the start date above and runs in the same
		' order relative to the date checks.
		If Microsoft.VisualBasic.Left(Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text, 2) <> "01" Then
			' Both visit-service dates share the care-level condition, so with a level starting
			' "01" either date may be cleared with "*".
			If Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text = "*" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY").Text = "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM").Text = "" And Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD").Text = "" Then
				strCkPot = "Tab12.Controls('NEAG04_cboHMNGNDEndYMDGG') Tab12.Controls('NEAG04_cboHMNGNDEndYMDYY') Tab12.Controls('NEAG04_cboHMNGNDEndYMDMM') Tab12.Controls('NEAG04_cboHMNGNDEndYMDDD')"
				strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'短期入所サービス支給限度基準額
		If Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text <> "" And Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text <> "*" Then 
			' The short-stay limit has no care-level rule: "*" simply skips both its numeric test
			' and its range test.
			For i As Integer = 1 To Len(Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text)
				If Not IsNumeric(Mid(Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text, i, 1)) Then
					strCkPot = "Tab12.Controls('NEAG04_txtTNKGNDGK')"
					strErrMsg = "短期入所サービス支給限度基準額に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text <> "" And Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text <> "*" Then 
			' This amount allows at most three digits, 0 to 999.
			If CType(Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text, Integer) > 999 Then
				' Examples: "999" passes, "1000" is refused here, and "0999" passes as 999. A
				' digit string too long for Integer raises an error, which the handler turns into
				' an error-number message instead of this one.
				strCkPot = "Tab12.Controls('NEAG04_txtTNKGNDGK')"
				strErrMsg = "短期入所サービス支給限度基準額に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'短期入所サービス管理開始年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDDD").Text)
		' The short-stay start date follows the plain three-step pattern with no "*" pre-check and
		' no care-level rule.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboTNKGNDStrYMDGG') Tab12.Controls('NEAG04_cboTNKGNDStrYMDYY') Tab12.Controls('NEAG04_cboTNKGNDStrYMDMM') Tab12.Controls('NEAG04_cboTNKGNDStrYMDDD')"
			strErrMsg = "短期入所サービス管理開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboTNKGNDStrYMDGG') Tab12.Controls('NEAG04_cboTNKGNDStrYMDYY') Tab12.Controls('NEAG04_cboTNKGNDStrYMDMM') Tab12.Controls('NEAG04_cboTNKGNDStrYMDDD')"
				strErrMsg = "短期入所サービス管理開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboTNKGNDStrYMDGG') Tab12.Controls('NEAG04_cboTNKGNDStrYMDYY') Tab12.Controls('NEAG04_cboTNKGNDStrYMDMM') Tab12.Controls('NEAG04_cboTNKGNDStrYMDDD')"
				strErrMsg = "短期入所サービス管理開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'短期入所サービス管理終了年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDDD").Text)
		' The short-stay end date is validated in the same way as its start, and the two are never
		' compared.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboTNKGNDEndYMDGG') Tab12.Controls('NEAG04_cboTNKGNDEndYMDYY') Tab12.Controls('NEAG04_cboTNKGNDEndYMDMM') Tab12.Controls('NEAG04_cboTNKGNDEndYMDDD')"
			strErrMsg = "短期入所サービス管理終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboTNKGNDEndYMDGG') Tab12.Controls('NEAG04_cboTNKGNDEndYMDYY') Tab12.Controls('NEAG04_cboTNKGNDEndYMDMM') Tab12.Controls('NEAG04_cboTNKGNDEndYMDDD')"
				strErrMsg = "短期入所サービス管理終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboTNKGNDEndYMDGG') Tab12.Controls('NEAG04_cboTNKGNDEndYMDYY') Tab12.Controls('NEAG04_cboTNKGNDEndYMDMM') Tab12.Controls('NEAG04_cboTNKGNDEndYMDDD')"
				strErrMsg = "短期入所サービス管理終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'標準負担区分
		If Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text <> "*" Then
			' The standard-burden type skips "*" and empty text. Otherwise it needs a list match
			' and a ":".
			For i As Integer = 0 To UBound(arrHYJNKBN)
				CkBool = False
				If Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text = arrHYJNKBN(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			' This is the same pair of failures with the same message as the other optional choice
			' fields.
			If CkBool = False Then
				strCkPot = "Tab12.Controls('NEAG04_cboHYJNKBN')"
				strErrMsg = "標準負担区分に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text, ":") = 0 Then 
				strCkPot = "Tab12.Controls('NEAG04_cboHYJNKBN')"
				strErrMsg = "標準負担区分に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'標準・特定標準負担額減免・負担額
		If Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text <> "" And Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text <> "*" Then 
			' The per-character digit test protects the CType conversion below, which would raise
			' an error on letters.
			For i As Integer = 1 To Len(Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text)
				If Not IsNumeric(Mid(Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text, i, 1)) Then
					strCkPot = "Tab12.Controls('NEAG04_txtHYJNFTNGK')"
					strErrMsg = "標準・特定標準負担額減免・負担額に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text <> "" And Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text <> "*" Then 
			' This amount allows at most five digits, 0 to 99999.
			If CType(Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text, Integer) > 99999 Then
				' Examples: "99999" passes, and "100000" gives 100000, which is over the limit and
				' is refused.
				strCkPot = "Tab12.Controls('NEAG04_txtHYJNFTNGK')"
				strErrMsg = "標準・特定標準負担額減免・負担額に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'標準・特定標準負担額減免適用開始年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDDD").Text)
		' The reduction start date follows the plain three-step date pattern on Tab12.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboHYJNStrYMDGG') Tab12.Controls('NEAG04_cboHYJNStrYMDYY') Tab12.Controls('NEAG04_cboHYJNStrYMDMM') Tab12.Controls('NEAG04_cboHYJNStrYMDDD')"
			strErrMsg = "標準・特定標準負担額減免適用開始年月日が日付形式ではありません。もう一度入力してくださいい。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboHYJNStrYMDGG') Tab12.Controls('NEAG04_cboHYJNStrYMDYY') Tab12.Controls('NEAG04_cboHYJNStrYMDMM') Tab12.Controls('NEAG04_cboHYJNStrYMDDD')"
				strErrMsg = "標準・特定標準負担額減免適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboHYJNStrYMDGG') Tab12.Controls('NEAG04_cboHYJNStrYMDYY') Tab12.Controls('NEAG04_cboHYJNStrYMDMM') Tab12.Controls('NEAG04_cboHYJNStrYMDDD')"
				strErrMsg = "標準・特定標準負担額減免適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'標準・特定標準負担額減免適用終了年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDDD").Text)
		' The reduction end date follows the same pattern, and it is not compared with the start
		' date.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboHYJNEndYMDGG') Tab12.Controls('NEAG04_cboHYJNEndYMDYY') Tab12.Controls('NEAG04_cboHYJNEndYMDMM') Tab12.Controls('NEAG04_cboHYJNEndYMDDD')"
			strErrMsg = "標準・特定標準負担額減免適用終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboHYJNEndYMDGG') Tab12.Controls('NEAG04_cboHYJNEndYMDYY') Tab12.Controls('NEAG04_cboHYJNEndYMDMM') Tab12.Controls('NEAG04_cboHYJNEndYMDDD')"
				strErrMsg = "標準・特定標準負担額減免適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboHYJNEndYMDGG') Tab12.Controls('NEAG04_cboHYJNEndYMDYY') Tab12.Controls('NEAG04_cboHYJNEndYMDMM') Tab12.Controls('NEAG04_cboHYJNEndYMDDD')"
				strErrMsg = "標準・特定標準負担額減免適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'減免申請中区分
		If Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text <> "*" Then
			' The reduction-application flag has the optional-choice rules: "*" and empty skip,
			' otherwise a list match and ":" are both required.
			For i As Integer = 0 To UBound(arrGenSNSeiKBN)
				CkBool = False
				If Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text = arrGenSNSeiKBN(i) Then
					CkBool = True
					Exit For
				End If
			Next 
			If CkBool = False Then
				strCkPot = "Tab12.Controls('NEAG04_cboGenSNSeiKBN')"
				strErrMsg = "減免申請中区分に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text, ":") = 0 Then 
				strCkPot = "Tab12.Controls('NEAG04_cboGenSNSeiKBN')"
				strErrMsg = "減免申請中区分に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'負担区分
		If Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text <> "*" Then
			' The burden type is checked against arrRiYoKBN with the same two tests.
			For i As Integer = 0 To UBound(arrRiYoKBN)
				CkBool = False
				If Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text = arrRiYoKBN(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			If CkBool = False Then
				strCkPot = "Tab12.Controls('NEAG04_cboRiYoKBN')"
				strErrMsg = "負担区分に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text, ":") = 0 Then 
				strCkPot = "Tab12.Controls('NEAG04_cboRiYoKBN')"
				strErrMsg = "負担区分に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'利用者負担減免・旧措置入所者給付率
		If Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text <> "" And Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text <> "*" Then 
			' The benefit rate accepts digits only. A decimal point fails this per-character test,
			' so "90.5" is refused here rather than by the range test.
			For i As Integer = 1 To Len(Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text)
				If Not IsNumeric(Mid(Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text, i, 1)) Then
					strCkPot = "Tab12.Controls('NEAG04_txtRiYoKYFRIT')"
					strErrMsg = "利用者負担減免・旧措置入所者給付率に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text <> "" And Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text <> "*" Then 
			' The rate must be 0 to 100. Negative input cannot arrive because "-" fails the
			' per-character test.
			If CType(Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text, Integer) > 100 Then
				' Examples: "100" passes, "101" is refused, and "0100" passes because it converts
				' to 100.
				strCkPot = "Tab12.Controls('NEAG04_txtRiYoKYFRIT')"
				strErrMsg = "利用者負担減免・旧措置入所者給付率に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'利用者負担減免・旧措置入所者適用開始年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDDD").Text)
		' The user-burden start date is another optional Tab12 date, judged by NEAG04_CheckEYMD
		' before the era lookup and full check.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboRiYoStrYMDGG') Tab12.Controls('NEAG04_cboRiYoStrYMDYY') Tab12.Controls('NEAG04_cboRiYoStrYMDMM') Tab12.Controls('NEAG04_cboRiYoStrYMDDD')"
			strErrMsg = "利用者負担減免・旧措置入所者適用開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboRiYoStrYMDGG') Tab12.Controls('NEAG04_cboRiYoStrYMDYY') Tab12.Controls('NEAG04_cboRiYoStrYMDMM') Tab12.Controls('NEAG04_cboRiYoStrYMDDD')"
				strErrMsg = "利用者負担減免・旧措置入所者適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboRiYoStrYMDGG') Tab12.Controls('NEAG04_cboRiYoStrYMDYY') Tab12.Controls('NEAG04_cboRiYoStrYMDMM') Tab12.Controls('NEAG04_cboRiYoStrYMDDD')"
				strErrMsg = "利用者負担減免・旧措置入所者適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'利用者負担減免・旧措置入所者適用終了年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDDD").Text)
		' The user-burden end date mirrors its start date, and this function sets no order between
		' them.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboRiYoEndYMDGG') Tab12.Controls('NEAG04_cboRiYoEndYMDYY') Tab12.Controls('NEAG04_cboRiYoEndYMDMM') Tab12.Controls('NEAG04_cboRiYoEndYMDDD')"
			strErrMsg = "利用者負担減免・旧措置入所者適用終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboRiYoEndYMDGG') Tab12.Controls('NEAG04_cboRiYoEndYMDYY') Tab12.Controls('NEAG04_cboRiYoEndYMDMM') Tab12.Controls('NEAG04_cboRiYoEndYMDDD')"
				strErrMsg = "利用者負担減免・旧措置入所者適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboRiYoEndYMDGG') Tab12.Controls('NEAG04_cboRiYoEndYMDYY') Tab12.Controls('NEAG04_cboRiYoEndYMDMM') Tab12.Controls('NEAG04_cboRiYoEndYMDDD')"
				strErrMsg = "利用者負担減免・旧措置入所者適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'償還払化開始年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDDD").Text)
		' The reimbursement start date follows the same three steps. Its failures all use the
		' reimbursement-start wording.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboSKNStrYMDGG') Tab12.Controls('NEAG04_cboSKNStrYMDYY') Tab12.Controls('NEAG04_cboSKNStrYMDMM') Tab12.Controls('NEAG04_cboSKNStrYMDDD')"
			strErrMsg = "償還払化開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboSKNStrYMDGG') Tab12.Controls('NEAG04_cboSKNStrYMDYY') Tab12.Controls('NEAG04_cboSKNStrYMDMM') Tab12.Controls('NEAG04_cboSKNStrYMDDD')"
				strErrMsg = "償還払化開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboSKNStrYMDGG') Tab12.Controls('NEAG04_cboSKNStrYMDYY') Tab12.Controls('NEAG04_cboSKNStrYMDMM') Tab12.Controls('NEAG04_cboSKNStrYMDDD')"
				strErrMsg = "償還払化開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'償還払化終了年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDDD").Text)
		' The reimbursement end date repeats the pattern on its own four controls.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboSKNEndYMDGG') Tab12.Controls('NEAG04_cboSKNEndYMDYY') Tab12.Controls('NEAG04_cboSKNEndYMDMM') Tab12.Controls('NEAG04_cboSKNEndYMDDD')"
			strErrMsg = "償還払化終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboSKNEndYMDGG') Tab12.Controls('NEAG04_cboSKNEndYMDYY') Tab12.Controls('NEAG04_cboSKNEndYMDMM') Tab12.Controls('NEAG04_cboSKNEndYMDDD')"
				strErrMsg = "償還払化終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboSKNEndYMDGG') Tab12.Controls('NEAG04_cboSKNEndYMDYY') Tab12.Controls('NEAG04_cboSKNEndYMDMM') Tab12.Controls('NEAG04_cboSKNEndYMDDD')"
				strErrMsg = "償還払化終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'給付率引下げ開始年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDDD").Text)
		' The benefit-cut start date follows the same three-step checks.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboKYFDWNStrYMDGG') Tab12.Controls('NEAG04_cboKYFDWNStrYMDYY') Tab12.Controls('NEAG04_cboKYFDWNStrYMDMM') Tab12.Controls('NEAG04_cboKYFDWNStrYMDDD')"
			strErrMsg = "給付率引下げ開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboKYFDWNStrYMDGG') Tab12.Controls('NEAG04_cboKYFDWNStrYMDYY') Tab12.Controls('NEAG04_cboKYFDWNStrYMDMM') Tab12.Controls('NEAG04_cboKYFDWNStrYMDDD')"
				strErrMsg = "給付率引下げ開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboKYFDWNStrYMDGG') Tab12.Controls('NEAG04_cboKYFDWNStrYMDYY') Tab12.Controls('NEAG04_cboKYFDWNStrYMDMM') Tab12.Controls('NEAG04_cboKYFDWNStrYMDDD')"
				strErrMsg = "給付率引下げ開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'給付率引下げ終了年月日
		CkBool = NEAG04_CheckEYMD(Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text, Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDYY").Text, Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDMM").Text, Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDDD").Text)
		' The benefit-cut end date is the last date on Tab12 and follows the same checks.
		If Not CkBool Then
			strCkPot = "Tab12.Controls('NEAG04_cboKYFDWNEndYMDGG') Tab12.Controls('NEAG04_cboKYFDWNEndYMDYY') Tab12.Controls('NEAG04_cboKYFDWNEndYMDMM') Tab12.Controls('NEAG04_cboKYFDWNEndYMDDD')"
			strErrMsg = "給付率引下げ終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab12.Controls('NEAG04_cboKYFDWNEndYMDGG') Tab12.Controls('NEAG04_cboKYFDWNEndYMDYY') Tab12.Controls('NEAG04_cboKYFDWNEndYMDMM') Tab12.Controls('NEAG04_cboKYFDWNEndYMDDD')"
				strErrMsg = "給付率引下げ終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDYY").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDMM").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text, 2) & "/" & Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDYY").Text & "/" & Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDMM").ObjTxt & "/" & Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab12.Controls('NEAG04_cboKYFDWNEndYMDGG') Tab12.Controls('NEAG04_cboKYFDWNEndYMDYY') Tab12.Controls('NEAG04_cboKYFDWNEndYMDMM') Tab12.Controls('NEAG04_cboKYFDWNEndYMDDD')"
				strErrMsg = "給付率引下げ終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'老人保健受給者・市町村番号
		If Tab12.Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").Text <> "" And Tab12.Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").Text <> "*" Then 
			' The municipality number is only tested when it holds text other than "*". The digit
			' loop runs first, so a wrong-length entry containing a letter gets the digit message.
			For i As Integer = 1 To Len(Tab12.Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").Text)
				If Not IsNumeric(Mid(Tab12.Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").Text, i, 1)) Then
					strCkPot = "Tab12.Controls('NEAG04_txtRJNSiCyoSNNo')"
					strErrMsg = "老人保健受給者・市町村番号に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
			' The municipality number must be exactly 8 numeric characters. Unlike the insured
			' number, there is no full-width byte check here.
			If Len(Tab12.Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").Text) <> 8 Then
				' Examples: "1234567" and "123456789" are refused here, while "12345678" passes.
				strCkPot = "Tab12.Controls('NEAG04_txtRJNSiCyoSNNo')"
				strErrMsg = "老人保健受給者・市町村番号の桁数に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'老人保健受給者・受給者番号
		If Tab12.Controls_Renamed("NEAG04_txtRJNJuKyuNo").Text <> "" And Tab12.Controls_Renamed("NEAG04_txtRJNJuKyuNo").Text <> "*" Then 
			' The recipient number uses the same order: digits first, then exact length.
			For i As Integer = 1 To Len(Tab12.Controls_Renamed("NEAG04_txtRJNJuKyuNo").Text)
				If Not IsNumeric(Mid(Tab12.Controls_Renamed("NEAG04_txtRJNJuKyuNo").Text, i, 1)) Then
					strCkPot = "Tab12.Controls('NEAG04_txtRJNJuKyuNo')"
					strErrMsg = "老人保健受給者・受給者番号に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
			' The recipient number must be exactly 7 numeric characters.
			If Len(Tab12.Controls_Renamed("NEAG04_txtRJNJuKyuNo").Text) <> 7 Then
				' Examples: "123456" fails here and "1234567" passes.
				strCkPot = "Tab12.Controls('NEAG04_txtRJNJuKyuNo')"
				strErrMsg = "老人保健受給者・受給者番号の桁数に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'認定申請中区分
		If Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text <> "*" Then
			' The first Tab13 field. Its choice-field rules match the optional ones on Tab12: "*"
			' and empty skip, otherwise a list match and ":" are required.
			For i As Integer = 0 To UBound(arrTokSinchuKbn)
				CkBool = False
				If Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text = arrTokSinchuKbn(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			If CkBool = False Then
				strCkPot = "Tab13.Controls('NEAG04_cboTokSinchuKbn')"
				strErrMsg = "認定申請中区分に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text, ":") = 0 Then 
				strCkPot = "Tab13.Controls('NEAG04_cboTokSinchuKbn')"
				strErrMsg = "認定申請中区分に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'サービス区分
		If Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text <> "*" Then
			' The service type is checked against arrTokKaisaKbn with the same list and ":" tests.
			For i As Integer = 0 To UBound(arrTokKaisaKbn)
				CkBool = False
				If Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text = arrTokKaisaKbn(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			If CkBool = False Then
				strCkPot = "Tab13.Controls('NEAG04_cboTokKaisaKbn')"
				strErrMsg = "サービス区分に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text, ":") = 0 Then 
				strCkPot = "Tab13.Controls('NEAG04_cboTokKaisaKbn')"
				strErrMsg = "サービス区分に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'特例減額措置対象
		If Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text <> "*" Then
			' The reduction-target flag is checked against arrTokGenTai with the same two tests.
			For i As Integer = 0 To UBound(arrTokGenTai)
				CkBool = False
				If Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text = arrTokGenTai(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			If CkBool = False Then
				strCkPot = "Tab13.Controls('NEAG04_cboTokGenTai')"
				strErrMsg = "特例減額措置対象に誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text, ":") = 0 Then 
				strCkPot = "Tab13.Controls('NEAG04_cboTokGenTai')"
				strErrMsg = "特例減額措置対象に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'食費負担限度額 施設
		If Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text <> "*" Then 
			' Each limit amount on this tab is tested in two passes that share one guard: first
			' every character must be numeric, then the converted value must stay within range.
			For i As Integer = 1 To Len(Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text)
				If Not IsNumeric(Mid(Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text, i, 1)) Then
					strCkPot = "Tab13.Controls('NEAG04_txtTokSyokugenGak')"
					strErrMsg = "食費負担限度額 施設に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text <> "*" Then 
			' Each limit amount on this tab allows 0 to 9999, four digits at most.
			If CType(Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text, Integer) > 9999 Then
				' Examples: "9999" passes, "10000" is refused, and "00500" passes as 500.
				strCkPot = "Tab13.Controls('NEAG04_txtTokSyokugenGak')"
				strErrMsg = "食費負担限度額 施設に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'居住費(ユニット型個室)負担限度額
		If Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text <> "*" Then 
			For i As Integer = 1 To Len(Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text)
				' Same digit test for the unit private room amount. The first non-numeric
				' character ends the check.
				If Not IsNumeric(Mid(Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text, i, 1)) Then
					strCkPot = "Tab13.Controls('NEAG04_txtTokUniKoGenGak')"
					strErrMsg = "居住費(ユニット型個室)負担限度額に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text <> "*" Then 
			If CType(Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text, Integer) > 9999 Then
				' Over 9999 is refused, for example "12000".
				strCkPot = "Tab13.Controls('NEAG04_txtTokUniKoGenGak')"
				strErrMsg = "居住費(ユニット型個室)負担限度額に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'居住費(ユニット型個室的多床室)負担限度額
		If Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text <> "*" Then 
			For i As Integer = 1 To Len(Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text)
				' The same two-pass pattern applies to the unit semi-private amount.
				If Not IsNumeric(Mid(Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text, i, 1)) Then
					strCkPot = "Tab13.Controls('NEAG04_txtTokUniJunGenGak')"
					strErrMsg = "居住費(ユニット型個室的多床室)負担限度額に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text <> "*" Then 
			If CType(Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text, Integer) > 9999 Then
				' Same upper limit of 9999.
				strCkPot = "Tab13.Controls('NEAG04_txtTokUniJunGenGak')"
				strErrMsg = "居住費(ユニット型個室的多床室)負担限度額に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'居住費(従来型個室[特養])負担限度額
		If Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text <> "*" Then 
			For i As Integer = 1 To Len(Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text)
				' The digit test for the conventional room amount (nursing home).
				If Not IsNumeric(Mid(Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text, i, 1)) Then
					strCkPot = "Tab13.Controls('NEAG04_txtTokJurTokGenGak')"
					strErrMsg = "居住費(従来型個室[特養])負担限度額に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text <> "*" Then 
			If CType(Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text, Integer) > 9999 Then
				' Same 9999 limit.
				strCkPot = "Tab13.Controls('NEAG04_txtTokJurTokGenGak')"
				strErrMsg = "居住費(従来型個室[特養])負担限度額に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'居住費(従来型個室[老健・医療院])負担限度額
		If Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text <> "*" Then 
			For i As Integer = 1 To Len(Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text)
				' The digit test for the conventional room amount (health facility).
				If Not IsNumeric(Mid(Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text, i, 1)) Then
					strCkPot = "Tab13.Controls('NEAG04_txtTokJurRouGenGak')"
					strErrMsg = "居住費(従来型個室[老健・医療院])負担限度額に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text <> "*" Then 
			If CType(Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text, Integer) > 9999 Then
				' Same 9999 limit.
				strCkPot = "Tab13.Controls('NEAG04_txtTokJurRouGenGak')"
				strErrMsg = "居住費(従来型個室[老健・医療院])負担限度額に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'居住費(多床室)負担限度額
		If Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text <> "*" Then 
			For i As Integer = 1 To Len(Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text)
				' The digit test for the shared room amount.
				If Not IsNumeric(Mid(Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text, i, 1)) Then
					strCkPot = "Tab13.Controls('NEAG04_txtTokTatoGenGak')"
					strErrMsg = "居住費(多床室)負担限度額に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text <> "*" Then 
			If CType(Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text, Integer) > 9999 Then
				' Same 9999 limit.
				strCkPot = "Tab13.Controls('NEAG04_txtTokTatoGenGak')"
				strErrMsg = "居住費(多床室)負担限度額に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'食費負担限度額 短期
		If Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text <> "*" Then 
			For i As Integer = 1 To Len(Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text)
				' The short-stay meal amount uses the same digit test as the facility meal amount.
				If Not IsNumeric(Mid(Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text, i, 1)) Then
					strCkPot = "Tab13.Controls('NEAG04_txtTokSyokugenGakTan')"
					strErrMsg = "食費負担限度額 短期に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text <> "*" Then 
			If CType(Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text, Integer) > 9999 Then
				' Same 9999 limit.
				strCkPot = "Tab13.Controls('NEAG04_txtTokSyokugenGakTan')"
				strErrMsg = "食費負担限度額 短期に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'居住費(未使用１)負担限度額
		If Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text <> "*" Then 
			For i As Integer = 1 To Len(Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text)
				' The first spare room amount is still tested like the others when filled.
				If Not IsNumeric(Mid(Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text, i, 1)) Then
					strCkPot = "Tab13.Controls('NEAG04_txtTokSin2GenGak')"
					strErrMsg = "居住費(未使用１)負担限度額に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text <> "*" Then 
			If CType(Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text, Integer) > 9999 Then
				' Same 9999 limit.
				strCkPot = "Tab13.Controls('NEAG04_txtTokSin2GenGak')"
				strErrMsg = "居住費(未使用１)負担限度額に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'居住費(未使用２)負担限度額
		If Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text <> "*" Then 
			For i As Integer = 1 To Len(Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text)
				' The second spare room amount uses the same digit test.
				If Not IsNumeric(Mid(Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text, i, 1)) Then
					strCkPot = "Tab13.Controls('NEAG04_txtTokSin3GenGak')"
					strErrMsg = "居住費(未使用２)負担限度額に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		If Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text <> "*" Then 
			If CType(Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text, Integer) > 9999 Then
				' Same 9999 limit. This is the last amount field on Tab13.
				strCkPot = "Tab13.Controls('NEAG04_txtTokSin3GenGak')"
				strErrMsg = "居住費(未使用２)負担限度額に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'負担限度額適用開始年月日
		CkBool = NEAG04_CheckEYMD(Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text, Tab13.Controls_Renamed("NEAG04_cboTokStrYMDYY").Text, Tab13.Controls_Renamed("NEAG04_cboTokStrYMDMM").Text, Tab13.Controls_Renamed("NEAG04_cboTokStrYMDDD").Text)
		' The limit-amount start date follows the usual three date steps on Tab13.
		If Not CkBool Then
			strCkPot = "Tab13.Controls('NEAG04_cboTokStrYMDGG') Tab13.Controls('NEAG04_cboTokStrYMDYY') Tab13.Controls('NEAG04_cboTokStrYMDMM') Tab13.Controls('NEAG04_cboTokStrYMDDD')"
			strErrMsg = "負担限度額適用開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab13.Controls('NEAG04_cboTokStrYMDGG') Tab13.Controls('NEAG04_cboTokStrYMDYY') Tab13.Controls('NEAG04_cboTokStrYMDMM') Tab13.Controls('NEAG04_cboTokStrYMDDD')"
				strErrMsg = "負担限度額適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboTokStrYMDYY").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboTokStrYMDMM").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboTokStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text, 2) & "/" & Tab13.Controls_Renamed("NEAG04_cboTokStrYMDYY").Text & "/" & Tab13.Controls_Renamed("NEAG04_cboTokStrYMDMM").ObjTxt & "/" & Tab13.Controls_Renamed("NEAG04_cboTokStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab13.Controls('NEAG04_cboTokStrYMDGG') Tab13.Controls('NEAG04_cboTokStrYMDYY') Tab13.Controls('NEAG04_cboTokStrYMDMM') Tab13.Controls('NEAG04_cboTokStrYMDDD')"
				strErrMsg = "負担限度額適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'負担限度額適用終了年月日
		CkBool = NEAG04_CheckEYMD(Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text, Tab13.Controls_Renamed("NEAG04_cboTokEndYMDYY").Text, Tab13.Controls_Renamed("NEAG04_cboTokEndYMDMM").Text, Tab13.Controls_Renamed("NEAG04_cboTokEndYMDDD").Text)
		' The limit-amount end date follows the same steps, and it is not compared with the start
		' date.
		If Not CkBool Then
			strCkPot = "Tab13.Controls('NEAG04_cboTokEndYMDGG') Tab13.Controls('NEAG04_cboTokEndYMDYY') Tab13.Controls('NEAG04_cboTokEndYMDMM') Tab13.Controls('NEAG04_cboTokEndYMDDD')"
			strErrMsg = "負担限度額適用終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab13.Controls('NEAG04_cboTokEndYMDGG') Tab13.Controls('NEAG04_cboTokEndYMDYY') Tab13.Controls('NEAG04_cboTokEndYMDMM') Tab13.Controls('NEAG04_cboTokEndYMDDD')"
				strErrMsg = "負担限度額適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboTokEndYMDYY").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboTokEndYMDMM").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboTokEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text, 2) & "/" & Tab13.Controls_Renamed("NEAG04_cboTokEndYMDYY").Text & "/" & Tab13.Controls_Renamed("NEAG04_cboTokEndYMDMM").ObjTxt & "/" & Tab13.Controls_Renamed("NEAG04_cboTokEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab13.Controls('NEAG04_cboTokEndYMDGG') Tab13.Controls('NEAG04_cboTokEndYMDYY') Tab13.Controls('NEAG04_cboTokEndYMDMM') Tab13.Controls('NEAG04_cboTokEndYMDDD')"
				strErrMsg = "負担限度額適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'軽減率
		If Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text <> "" And Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text <> "*" Then 
			' WK_Num holds the rate with its decimal point removed. It is declared inside this
			' block, so it only exists while the rate is being checked.
			Dim WK_Num As String
			' The rate is accepted as a single character or with exactly one digit after a point.
			' If the text is longer than one character, the character before the last must be "."
			' and is dropped to form WK_Num. For example "12.5" becomes "125" and is then checked
			' digit by digit. "125" is rejected because its second-to-last character is "2". "5."
			' is rejected for the same reason.
			If Len(Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text) > 1 Then 
				' Substring is zero-based, so the start index Len - 2 selects the character just
				' before the last one. The outer length test guarantees this index is at least 0.
				If Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text.Substring(Len(Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text) - 2, 1) <> "." Then 
					' WK_Num is assigned here, but the branch returns straight away.
					WK_Num = Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text
					' Example: "12.55" has "5" as its second-to-last character, so it is refused
					' here. Two decimal places are never accepted.
					strCkPot = "Tab13.Controls('NEAG04_txtFukuKeigenRt')"
					strErrMsg = "軽減率に範囲以外の値が入力されています。もう一度入力してください。"
					Return False
				Else
					' WK_Num joins everything before the point with the last character. Any
					' further "." left in the front part stays in WK_Num and fails the digit loop
					' below. For example "1..5" becomes "1.5" and is rejected.
					WK_Num = Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text.Substring(0, Len(Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text) - 2) & Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text.Substring(Len(Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text) - 1)
				End If 
			Else
				' A one-character rate is checked as it stands, so "5" passes and "." is caught by
				' the leading-point test below.
				WK_Num = Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text
			End If 
			
			' A leading "." is rejected even when the rest is valid. So ".5" fails, and "0.5" is
			' the accepted form. No upper limit is checked for this rate: any digits with at most
			' one decimal place pass, for example "999.9".
			If Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text.Substring(0, 1) <> "." Then 
				' Example: "12.5" gives WK_Num "125", which passes all three passes. "1a.5" gives
				' "1a5" and fails at i = 2.
				For i As Integer = 1 To Len(WK_Num)
					If Not IsNumeric(Mid(WK_Num, i, 1)) Then
						strCkPot = "Tab13.Controls('NEAG04_txtFukuKeigenRt')"
						strErrMsg = "軽減率に範囲以外の値が入力されています。もう一度入力してください。"
						Return False
					End If 
				Next 
			Else
				' Every failure in the rate block uses the range message, even when the cause is a
				' non-digit character or a misplaced point.
				strCkPot = "Tab13.Controls('NEAG04_txtFukuKeigenRt')"
				strErrMsg = "軽減率に範囲以外の値が入力されています。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'軽減率適用開始年月日
		CkBool = NEAG04_CheckEYMD(Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text, Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDYY").Text, Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDMM").Text, Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDDD").Text)
		' The rate start date follows the usual three-step checks.
		If Not CkBool Then
			strCkPot = "Tab13.Controls('NEAG04_cboFukuStrYMDGG') Tab13.Controls('NEAG04_cboFukuStrYMDYY') Tab13.Controls('NEAG04_cboFukuStrYMDMM') Tab13.Controls('NEAG04_cboFukuStrYMDDD')"
			strErrMsg = "軽減率適用開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab13.Controls('NEAG04_cboFukuStrYMDGG') Tab13.Controls('NEAG04_cboFukuStrYMDYY') Tab13.Controls('NEAG04_cboFukuStrYMDMM') Tab13.Controls('NEAG04_cboFukuStrYMDDD')"
				strErrMsg = "軽減率適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDYY").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDMM").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text, 2) & "/" & Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDYY").Text & "/" & Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDMM").ObjTxt & "/" & Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab13.Controls('NEAG04_cboFukuStrYMDGG') Tab13.Controls('NEAG04_cboFukuStrYMDYY') Tab13.Controls('NEAG04_cboFukuStrYMDMM') Tab13.Controls('NEAG04_cboFukuStrYMDDD')"
				strErrMsg = "軽減率適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'軽減率適用終了年月日
		CkBool = NEAG04_CheckEYMD(Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text, Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDYY").Text, Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDMM").Text, Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDDD").Text)
		' The rate end date follows the same checks and is validated independently of its start.
		If Not CkBool Then
			strCkPot = "Tab13.Controls('NEAG04_cboFukuEndYMDGG') Tab13.Controls('NEAG04_cboFukuEndYMDYY') Tab13.Controls('NEAG04_cboFukuEndYMDMM') Tab13.Controls('NEAG04_cboFukuEndYMDDD')"
			strErrMsg = "軽減率適用終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab13.Controls('NEAG04_cboFukuEndYMDGG') Tab13.Controls('NEAG04_cboFukuEndYMDYY') Tab13.Controls('NEAG04_cboFukuEndYMDMM') Tab13.Controls('NEAG04_cboFukuEndYMDDD')"
				strErrMsg = "軽減率適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDYY").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDMM").Text <> "" And Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text, 2) & "/" & Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDYY").Text & "/" & Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDMM").ObjTxt & "/" & Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab13.Controls('NEAG04_cboFukuEndYMDGG') Tab13.Controls('NEAG04_cboFukuEndYMDYY') Tab13.Controls('NEAG04_cboFukuEndYMDMM') Tab13.Controls('NEAG04_cboFukuEndYMDDD')"
				strErrMsg = "軽減率適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'小規模居宅サービス利用
		If Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text <> "" And Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text <> "*" Then
			' The list match is the only test. A value without ":" that appears in the list
			' passes.
			For i As Integer = 0 To UBound(arrSyokiboSvKbn)
				' CkBool is reset on each pass, so after the loop it reflects only whether Exit
				' For was taken on a match.
				CkBool = False
				If Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text = arrSyokiboSvKbn(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			' Membership in arrSyokiboSvKbn is the only rule for this Tab12 field, and it is
			' checked after all of Tab13.
			If CkBool = False Then
				strCkPot = "Tab12.Controls('NEAG04_cboSyokiboKyotakuServiceRiyo')"
				strErrMsg = "小規模居宅サービス利用に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'後期高齢者資格保険者番号
		If Tab14.Controls_Renamed("NEAG04_txtKOKIHKNNo").Text <> "" And Tab14.Controls_Renamed("NEAG04_txtKOKIHKNNo").Text <> "*" Then 
			' Only the length is checked for this number. Any 8 characters pass, including
			' letters.
			If Len(Tab14.Controls_Renamed("NEAG04_txtKOKIHKNNo").Text) <> 8 Then
				' Examples: "1234567A" is 8 characters and passes, while "1234567" is refused.
				strCkPot = "Tab14.Controls('NEAG04_txtKOKIHKNNo')"
				strErrMsg = "後期高齢者医療資格保険者番号の桁数に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'後期高齢者資格被保険者番号
		If Tab14.Controls_Renamed("NEAG04_txtKOKIHIHKNNo").Text <> "" And Tab14.Controls_Renamed("NEAG04_txtKOKIHIHKNNo").Text <> "*" Then 
			' Only the length is checked, 8 characters of any kind.
			If Len(Tab14.Controls_Renamed("NEAG04_txtKOKIHIHKNNo").Text) <> 8 Then
				' Examples: a 9-character entry is refused, and any 8 characters pass.
				strCkPot = "Tab14.Controls('NEAG04_txtKOKIHIHKNNo')"
				strErrMsg = "後期高齢者医療資格被保険者番号の桁数に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'国民健康保険資格保険者番号
		If Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text <> "" And Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text <> "*" Then 
			' The length test runs before the digit test here, so a wrong-length entry with
			' letters gets the length message.
			If Len(Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text) <> 8 Then
				' Examples: "1234567" is refused here before its characters are looked at, and
				' "1234567A" passes this test and fails the digit loop below.
				strCkPot = "Tab14.Controls('NEAG04_txtKNPHKNNo')"
				strErrMsg = "国民健康保険資格保険者番号の桁数に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		If Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text <> "" And Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text <> "*" Then 
			' This digit loop has the same guard as the length test above, so it only ever sees
			' 8-character entries.
			For i As Integer = 1 To Len(Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text)
				If Not IsNumeric(Mid(Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text, i, 1)) Then
					strCkPot = "Tab14.Controls('NEAG04_txtKNPHKNNo')"
					strErrMsg = "国民健康保険資格保険者番号に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		'国民健康保険資格被保険者証番号
		If Tab14.Controls_Renamed("NEAG04_txtKNPHIHKNNo").Text <> "" And Tab14.Controls_Renamed("NEAG04_txtKNPHIHKNNo").Text <> "*" Then 
			' Only the length is checked, exactly 20 characters of any kind.
			If Len(Tab14.Controls_Renamed("NEAG04_txtKNPHIHKNNo").Text) <> 20 Then
				' Len counts characters, not bytes, so 20 characters pass even if some of them
				' take more than one byte.
				strCkPot = "Tab14.Controls('NEAG04_txtKNPHIHKNNo')"
				strErrMsg = "国民健康保険資格被保険者証番号の桁数に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'国民健康保険資格宛名番号
		If Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text <> "" And Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text <> "*" Then 
			' The length is tested first, then the characters. The entry must be exactly 10
			' numeric characters.
			If Len(Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text) <> 10 Then
				' Example: "123456789" is refused here for length, and "123456789A" passes this
				' test but fails the digit loop below at i = 10.
				strCkPot = "Tab14.Controls('NEAG04_txtKNPKJNNo')"
				strErrMsg = "国民健康保険資格宛名番号の桁数に誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		If Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text <> "" And Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text <> "*" Then 
			' Only 10-character entries reach this loop, and every character must be numeric.
			For i As Integer = 1 To Len(Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text)
				If Not IsNumeric(Mid(Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text, i, 1)) Then
					strCkPot = "Tab14.Controls('NEAG04_txtKNPKJNNo')"
					strErrMsg = "国民健康保険資格宛名番号に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			Next 
		End If 
		
		'二次予防事業区分
		If Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text <> "*" Then
			' The secondary-prevention type skips "*" and empty text. Otherwise it needs a list
			' match and a ":".
			For i As Integer = 0 To UBound(arrNIJIKBN)
				CkBool = False
				If Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text = arrNIJIKBN(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			If CkBool = False Then
				strCkPot = "Tab14.Controls('NEAG04_cboYobouKBN')"
				strErrMsg = "二次予防事業区分コードに誤りがあります。もう一度入力してください。"
				Return False
			ElseIf InStr(Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text, ":") = 0 Then 
				strCkPot = "Tab14.Controls('NEAG04_cboYobouKBN')"
				strErrMsg = "二次予防事業区分コードに誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'二次予防事業有効期間開始年月日
		CkBool = NEAG04_CheckEYMD(Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text, Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDYY").Text, Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDMM").Text, Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDDD").Text)
		' The prevention period start date follows the usual three date steps on Tab14.
		If Not CkBool Then
			strCkPot = "Tab14.Controls('NEAG04_cboYobouStrYMDGG') Tab14.Controls('NEAG04_cboYobouStrYMDYY') Tab14.Controls('NEAG04_cboYobouStrYMDMM') Tab14.Controls('NEAG04_cboYobouStrYMDDD')"
			strErrMsg = "二次予防事業有効期間開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab14.Controls('NEAG04_cboYobouStrYMDGG') Tab14.Controls('NEAG04_cboYobouStrYMDYY') Tab14.Controls('NEAG04_cboYobouStrYMDMM') Tab14.Controls('NEAG04_cboYobouStrYMDDD')"
				strErrMsg = "二次予防事業有効期間開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDYY").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDMM").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text, 2) & "/" & Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDYY").Text & "/" & Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDMM").ObjTxt & "/" & Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab14.Controls('NEAG04_cboYobouStrYMDGG') Tab14.Controls('NEAG04_cboYobouStrYMDYY') Tab14.Controls('NEAG04_cboYobouStrYMDMM') Tab14.Controls('NEAG04_cboYobouStrYMDDD')"
				strErrMsg = "二次予防事業有効期間開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'二次予防事業有効期間終了年月日
		CkBool = NEAG04_CheckEYMD(Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text, Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDYY").Text, Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDMM").Text, Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDDD").Text)
		' The prevention period end date follows the same steps and is not compared with the start
		' date.
		If Not CkBool Then
			strCkPot = "Tab14.Controls('NEAG04_cboYobouEndYMDGG') Tab14.Controls('NEAG04_cboYobouEndYMDYY') Tab14.Controls('NEAG04_cboYobouEndYMDMM') Tab14.Controls('NEAG04_cboYobouEndYMDDD')"
			strErrMsg = "二次予防事業有効期間終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab14.Controls('NEAG04_cboYobouEndYMDGG') Tab14.Controls('NEAG04_cboYobouEndYMDYY') Tab14.Controls('NEAG04_cboYobouEndYMDMM') Tab14.Controls('NEAG04_cboYobouEndYMDDD')"
				strErrMsg = "二次予防事業有効期間終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDYY").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDMM").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text, 2) & "/" & Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDYY").Text & "/" & Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDMM").ObjTxt & "/" & Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab14.Controls('NEAG04_cboYobouEndYMDGG') Tab14.Controls('NEAG04_cboYobouEndYMDYY') Tab14.Controls('NEAG04_cboYobouEndYMDMM') Tab14.Controls('NEAG04_cboYobouEndYMDDD')"
				strErrMsg = "二次予防事業有効期間終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'住所地特例対象者区分コード
		If Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text <> "*" Then
			' The special-address type has only the list test. A listed value without ":" passes.
			For i As Integer = 0 To UBound(arrTokureiKBN)
				CkBool = False
				If Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text = arrTokureiKBN(i) Then
					CkBool = True
					Exit For
				End If 
			Next 
			' The message calls this a code error, and it is given only when no entry of
			' arrTokureiKBN matches exactly.
			If CkBool = False Then
				strCkPot = "Tab14.Controls('NEAG04_cboTokureiKBN')"
				strErrMsg = "住所地特例対象者区分コードに誤りがあります。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'施設所在保険者番号
		Dim WkHKNNo As String = Tab14.Controls_Renamed("NEAG04_txtSisetuHKNNo").Text
		
		' The text is copied once into WkHKNNo. Every test below reads that copy instead of
		' looking the control up again.
		If Not String.IsNullOrEmpty(WkHKNNo) Then 
			' "*" skips every test, so a cleared facility insurer number is accepted.
			If WkHKNNo <> "*" Then 
				' A leading "-" is rejected with the digit message before the loop runs.
				If Microsoft.VisualBasic.Left(WkHKNNo, 1) = "-" Then
					strCkPot = "Tab14.Controls('NEAG04_txtSisetuHKNNo')"
					strErrMsg = "施設所在保険者番号に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
				
				' Chars is zero-based, so the loop runs 0 to Len - 1, unlike the Mid loops
				' elsewhere, which run from 1.
				For i As Integer = 0 To Len(WkHKNNo) - 1
					' Chars(i) returns a Char, and IsNumeric tests that single character. For
					' example, "12A456" fails at i = 2.
					If Not IsNumeric(WkHKNNo.Chars(i)) Then
						strCkPot = "Tab14.Controls('NEAG04_txtSisetuHKNNo')"
						strErrMsg = "施設所在保険者番号に数字以外の値が入力されています。もう一度入力してください。"
						Return False
					End If 
				Next 
				
				' After the digit test, the entry must also be single-byte and exactly 6
				' characters, for example "123456", matching the rule for the number on the card.
				If Len(WkHKNNo) <> System.Text.Encoding.Default.GetByteCount(WkHKNNo) Then
					' The byte test runs after the digit loop, so an entry that failed on a letter
					' never reaches it.
					strCkPot = "Tab14.Controls('NEAG04_txtSisetuHKNNo')"
					strErrMsg = "施設所在保険者番号に全角文字が入力されています。もう一度入力してください。"
					Return False
				ElseIf Len(WkHKNNo) <> 6 Then 
					' Examples: "12345" and "1234567" are refused here, and "123456" passes.
					strCkPot = "Tab14.Controls('NEAG04_txtSisetuHKNNo')"
					strErrMsg = "施設所在保険者番号の桁数に誤りがあります。もう一度入力してください。"
					Return False
				End If 
			End If 
		End If 
		
		'住所地特例対象者適用期間開始年月日
		CkBool = NEAG04_CheckEYMD(Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text, Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDYY").Text, Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDMM").Text, Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDDD").Text)
		' The special-address start date follows the usual three date steps.
		If Not CkBool Then
			strCkPot = "Tab14.Controls('NEAG04_cboTokureiStrYMDGG') Tab14.Controls('NEAG04_cboTokureiStrYMDYY') Tab14.Controls('NEAG04_cboTokureiStrYMDMM') Tab14.Controls('NEAG04_cboTokureiStrYMDDD')"
			strErrMsg = "住所地特例適用開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab14.Controls('NEAG04_cboTokureiStrYMDGG') Tab14.Controls('NEAG04_cboTokureiStrYMDYY') Tab14.Controls('NEAG04_cboTokureiStrYMDMM') Tab14.Controls('NEAG04_cboTokureiStrYMDDD')"
				strErrMsg = "住所地特例適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDYY").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDMM").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text, 2) & "/" & Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDYY").Text & "/" & Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDMM").ObjTxt & "/" & Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab14.Controls('NEAG04_cboTokureiStrYMDGG') Tab14.Controls('NEAG04_cboTokureiStrYMDYY') Tab14.Controls('NEAG04_cboTokureiStrYMDMM') Tab14.Controls('NEAG04_cboTokureiStrYMDDD')"
				strErrMsg = "住所地特例適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'住所地特例対象者適用期間終了年月日
		CkBool = NEAG04_CheckEYMD(Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text, Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDYY").Text, Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDMM").Text, Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDDD").Text)
		' The special-address end date follows the same steps, and it is not compared with the
		' start date.
		If Not CkBool Then
			strCkPot = "Tab14.Controls('NEAG04_cboTokureiEndYMDGG') Tab14.Controls('NEAG04_cboTokureiEndYMDYY') Tab14.Controls('NEAG04_cboTokureiEndYMDMM') Tab14.Controls('NEAG04_cboTokureiEndYMDDD')"
			strErrMsg = "住所地特例適用終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab14.Controls('NEAG04_cboTokureiEndYMDGG') Tab14.Controls('NEAG04_cboTokureiEndYMDYY') Tab14.Controls('NEAG04_cboTokureiEndYMDMM') Tab14.Controls('NEAG04_cboTokureiEndYMDDD')"
				strErrMsg = "住所地特例適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDYY").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDMM").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text, 2) & "/" & Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDYY").Text & "/" & Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDMM").ObjTxt & "/" & Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab14.Controls('NEAG04_cboTokureiEndYMDGG') Tab14.Controls('NEAG04_cboTokureiEndYMDYY') Tab14.Controls('NEAG04_cboTokureiEndYMDMM') Tab14.Controls('NEAG04_cboTokureiEndYMDDD')"
				strErrMsg = "住所地特例適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'二割負担適用開始年月日
		CkBool = NEAG04_CheckEYMD(Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text, Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDYY").Text, Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDMM").Text, Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDDD").Text)
		' The 20-percent burden start date follows the usual three-step pattern.
		If Not CkBool Then
			strCkPot = "Tab14.Controls('NEAG04_cboNiwariStrYMDGG') Tab14.Controls('NEAG04_cboNiwariStrYMDYY') Tab14.Controls('NEAG04_cboNiwariStrYMDMM') Tab14.Controls('NEAG04_cboNiwariStrYMDDD')"
			strErrMsg = "二割負担適用開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab14.Controls('NEAG04_cboNiwariStrYMDGG') Tab14.Controls('NEAG04_cboNiwariStrYMDYY') Tab14.Controls('NEAG04_cboNiwariStrYMDMM') Tab14.Controls('NEAG04_cboNiwariStrYMDDD')"
				strErrMsg = "二割負担適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDYY").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDMM").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text, 2) & "/" & Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDYY").Text & "/" & Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDMM").ObjTxt & "/" & Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab14.Controls('NEAG04_cboNiwariStrYMDGG') Tab14.Controls('NEAG04_cboNiwariStrYMDYY') Tab14.Controls('NEAG04_cboNiwariStrYMDMM') Tab14.Controls('NEAG04_cboNiwariStrYMDDD')"
				strErrMsg = "二割負担適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'二割負担適用終了年月日
		CkBool = NEAG04_CheckEYMD(Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text, Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDYY").Text, Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDMM").Text, Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDDD").Text)
		' The 20-percent burden end date follows the same pattern on its own.
		If Not CkBool Then
			strCkPot = "Tab14.Controls('NEAG04_cboNiwariEndYMDGG') Tab14.Controls('NEAG04_cboNiwariEndYMDYY') Tab14.Controls('NEAG04_cboNiwariEndYMDMM') Tab14.Controls('NEAG04_cboNiwariEndYMDDD')"
			strErrMsg = "二割負担適用終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab14.Controls('NEAG04_cboNiwariEndYMDGG') Tab14.Controls('NEAG04_cboNiwariEndYMDYY') Tab14.Controls('NEAG04_cboNiwariEndYMDMM') Tab14.Controls('NEAG04_cboNiwariEndYMDDD')"
				strErrMsg = "二割負担適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDYY").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDMM").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text, 2) & "/" & Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDYY").Text & "/" & Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDMM").ObjTxt & "/" & Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab14.Controls('NEAG04_cboNiwariEndYMDGG') Tab14.Controls('NEAG04_cboNiwariEndYMDYY') Tab14.Controls('NEAG04_cboNiwariEndYMDMM') Tab14.Controls('NEAG04_cboNiwariEndYMDDD')"
				strErrMsg = "二割負担適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'三割負担適用開始年月日
		CkBool = NEAG04_CheckEYMD(Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text, Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDYY").Text, Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDMM").Text, Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDDD").Text)
		' The 30-percent burden start date follows the usual three-step pattern.
		If Not CkBool Then
			strCkPot = "Tab14.Controls('NEAG04_cboSanwariStrYMDGG') Tab14.Controls('NEAG04_cboSanwariStrYMDYY') Tab14.Controls('NEAG04_cboSanwariStrYMDMM') Tab14.Controls('NEAG04_cboSanwariStrYMDDD')"
			strErrMsg = "三割負担適用開始年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab14.Controls('NEAG04_cboSanwariStrYMDGG') Tab14.Controls('NEAG04_cboSanwariStrYMDYY') Tab14.Controls('NEAG04_cboSanwariStrYMDMM') Tab14.Controls('NEAG04_cboSanwariStrYMDDD')"
				strErrMsg = "三割負担適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDYY").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDMM").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text, 2) & "/" & Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDYY").Text & "/" & Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDMM").ObjTxt & "/" & Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab14.Controls('NEAG04_cboSanwariStrYMDGG') Tab14.Controls('NEAG04_cboSanwariStrYMDYY') Tab14.Controls('NEAG04_cboSanwariStrYMDMM') Tab14.Controls('NEAG04_cboSanwariStrYMDDD')"
				strErrMsg = "三割負担適用開始年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'三割負担適用終了年月日
		CkBool = NEAG04_CheckEYMD(Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text, Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDYY").Text, Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDMM").Text, Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDDD").Text)
		' The 30-percent burden end date is the last date this function checks.
		If Not CkBool Then
			strCkPot = "Tab14.Controls('NEAG04_cboSanwariEndYMDGG') Tab14.Controls('NEAG04_cboSanwariEndYMDYY') Tab14.Controls('NEAG04_cboSanwariEndYMDMM') Tab14.Controls('NEAG04_cboSanwariEndYMDDD')"
			strErrMsg = "三割負担適用終了年月日が日付形式ではありません。もう一度入力してください。"
			Return False
		ElseIf Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text <> "*" Then 
			Dim bSVWareki As Boolean = False
			For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
				If Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text = NEA_Comn.g_arrNengou(i) Then
					bSVWareki = True
					Exit For
				End If
			Next 
			If bSVWareki = False Then 
				strCkPot = "Tab14.Controls('NEAG04_cboSanwariEndYMDGG') Tab14.Controls('NEAG04_cboSanwariEndYMDYY') Tab14.Controls('NEAG04_cboSanwariEndYMDMM') Tab14.Controls('NEAG04_cboSanwariEndYMDDD')"
				strErrMsg = "三割負担適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		If Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDYY").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDMM").Text <> "" And Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDDD").Text <> "" Then
			CkBool = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text, 2) & "/" & Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDYY").Text & "/" & Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDMM").ObjTxt & "/" & Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDDD").Text, "yyyy/MM/dd"))
			If Not CkBool Then
				strCkPot = "Tab14.Controls('NEAG04_cboSanwariEndYMDGG') Tab14.Controls('NEAG04_cboSanwariEndYMDYY') Tab14.Controls('NEAG04_cboSanwariEndYMDMM') Tab14.Controls('NEAG04_cboSanwariEndYMDDD')"
				strErrMsg = "三割負担適用終了年月日が日付形式ではありません。もう一度入力してください。"
				Return False
			End If 
		End If 
		
		'住所地郵便番号
		Dim WkHitCord As String
		' The trimmed halves are kept in locals so that every test below sees the same trimmed
		' text.
		Dim PostCode3bit As String
		Dim PostCode4bit As String
		
		' Both halves are trimmed before any test, so surrounding spaces are ignored and a half
		' holding only spaces counts as empty.
		PostCode3bit = Tab14.Controls_Renamed("NEAG04_txtPostCode3Bit").Text.Trim
		' Trim removes spaces on both sides. For example, " 0001 " becomes "0001" before it is
		' joined and measured.
		PostCode4bit = Tab14.Controls_Renamed("NEAG04_txtPostCode4Bit").Text.Trim
		
		' The two halves are tested as one 7-character code. For example "100" and "0001" give
		' "1000001". Every character of the joined text must be a digit.
		WkHitCord = PostCode3bit & PostCode4bit
		
		' Accepted combinations are: both halves empty; "*" in the first half with the second half
		' empty, which clears the code; or 7 single-byte numeric characters in total. The first
		' half alone, for example "100" with an empty second half, fails the length test.
		If Not String.IsNullOrEmpty(PostCode3bit) Then 
			' When the first half is "*", the digit and length tests are skipped, and only the
			' second half's emptiness matters.
			If PostCode3bit <> "*" Then 
				' Char.IsDigit also accepts full-width and other Unicode decimal digits, so such
				' digits pass here and are left for the byte test in the next branch.
				If Not Array.TrueForAll(WkHitCord.ToCharArray(), AddressOf Char.IsDigit) Then
					strCkPot = "Tab14.Controls('NEAG04_txtPostCode3Bit') Tab14.Controls('NEAG04_txtPostCode4Bit')"
					strErrMsg = "住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				ElseIf Len(WkHitCord) <> System.Text.Encoding.Default.GetByteCount(WkHitCord) OrElse Len(WkHitCord) <> 7 Then 
					' OrElse stops after the byte test when it fails. Only the joined length is
					' measured, so the same seven digits pass however they are split between the
					' halves, for example "1000001" in the first half with the second empty.
					strCkPot = "Tab14.Controls('NEAG04_txtPostCode3Bit') Tab14.Controls('NEAG04_txtPostCode4Bit')"
					strErrMsg = "住所地郵便番号の桁数に誤りがあります。もう一度入力してください。"
					Return False
				End If 
			Else
				' When clearing with "*", the second half must be empty. Any text there, even "*",
				' is rejected.
				If Not String.IsNullOrEmpty(PostCode4bit) Then 
					' Example: "*" with "0001" is refused with the non-digit message, even though
					' the second half holds digits.
					strCkPot = "Tab14.Controls('NEAG04_txtPostCode3Bit') Tab14.Controls('NEAG04_txtPostCode4Bit')"
					strErrMsg = "住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。"
					Return False
				End If 
			End If 
		Else
			' Text in the second half without a first half is always rejected. The message depends
			' on whether that text is "*".
			If Not String.IsNullOrEmpty(PostCode4bit) Then 
				' The focus string names both postcode controls for each postcode failure, so the
				' caller gets both halves.
				strCkPot = "Tab14.Controls('NEAG04_txtPostCode3Bit') Tab14.Controls('NEAG04_txtPostCode4Bit')"
				' Example: an empty first half with "0001" gets the digit-count message, and an
				' empty first half with "*" gets the non-digit message.
				If PostCode4bit <> "*" Then 
					strErrMsg = "住所地郵便番号の桁数に誤りがあります。もう一度入力してください。"
				Else
					strErrMsg = "住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。"
				End If 
				Return False
			End If 
		End If 
		
		' strErrMsg is cleared on success so that a caller reusing the same variable does not show
		' a stale message.
		strErrMsg = Nothing
		' Only this line returns True. Every failed test returns before it, and a runtime error
		' goes to the handler instead, so reaching it means every test here passed or was skipped.
		Return True
		
' Reached only through On Error. The message is the error number followed directly by its
' description, with no separator, and the return is False like any other failed check.
NEAG04_InputSSCheck_Proc_Err: 
		' strCkPot keeps whatever value it had, so on this path the caller cannot rely on it to
		' name a control.
		strErrMsg = Err.Number & Err.Description
		Return False
		
	End Function
End Class
