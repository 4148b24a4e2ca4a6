' Handles the execute button of a form whose entry is saved as rows of N9001_KYUFUTBL. The click
' clears earlier error highlights, then checks the creation type, the target year-month, the
' header fields and each sheet row in turn, stopping at the first failure. After that it inserts
' one detail row per sheet row and one totals row, all keyed by the same new creation timestamp.
' If a set was opened for editing, its unsent rows are deleted only after the new rows are in. A
' failed statement deletes the rows carrying the new timestamp, while success closes the form and
' shows NEAG00 again.
Partial Class NEAG01
    Inherits System.Windows.Forms.Form

#Region "実行処理"
	''' <summary>
	''' [実行]ボタン・クリック処理
	''' </summary>
	''' <remarks></remarks>
    Private Sub NEAG01_cmdExec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG01_cmdExec.Click

        ' Validates the form, writes one row per sheet row plus a totals row, all sharing one
        ' creation timestamp, then replaces the set being edited. Any validation or SQL failure
        ' restores the cursor and exits with the form still open.
        Dim blnRet As Boolean
        ' Column index for the highlight reset; only columns 0, 2, 3 and 4 are ever reset or
        ' checked.
        Dim intCol As Integer
        Dim strSYORIYM As String
        Dim strSAKUSEIKBN As String
        Dim strSAKUSEIYMD As String
        Dim strKISAIHKNNO As String
        Dim strHIHKNNO As String
        Dim strHIHKNNAME As String
        Dim strBIRTHDAY As String
        Dim strSEX As String
        Dim strYOKAIGOKBN As String
        Dim strYOKAIGOKBNNM As String
        Dim strGENDOSTRYMD As String
        Dim strGENDOENDYMD As String
        ' Holds the amount as an Integer despite its prefix; only the totals row writes it, and
        ' the detail rows store null in that column.
        Dim strSIKYUGAKU As Integer
        Dim strSPHIHKNNO As String
        Dim strSVCESRCD As String
        Dim strSITEISVCSYOKEI As String
        Dim strKJNSVCSYOKEI As String
        Dim strSENMONINNO As String
        Dim strITAKUJIGYOSYONO As String
        Dim strITAKUSENMONINNO As String
        ' One timestamp, truncated to whole seconds, used as the creation, registration and update
        ' date of every row this click writes, so a single delete on it removes the whole new set.
        Dim strSYSREGDATE As Date
        ' Receives the error code from the header check rather than a date; "0" means no error.
        Dim strTblDate As String
        Dim wrecUpdate As New ADODB.Recordset
        Dim strSQL As String
        Dim strCheck As String
        strTblDate = ""
        ' Receives the per-row error code from the sheet check; a nonzero value is the 1-based
        ' column of the failing cell.
        Dim tmpstrCheck As String
        tmpstrCheck = ""

        'エラーが発生したらエラー処理へ
        On Error GoTo Err_Renamed
        'マウスポインタを待機状態にする
        Me.Cursor = Cursors.WaitCursor

        'テキストボックス背景色を全て戻す
        NEAG01_txtHokenNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        ' Every header control is reset to white so that only the field failing this run stays
        ' highlighted.
        NEAG01_txtHihokenNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboSex.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboSituation.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_txtMoney.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboStartGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboStartYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboStartMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboStartDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboStartFGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboStartFYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboStartFMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboEndGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboEndYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboEndMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboSYOGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboSYOYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_cboSYOMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_txtSenmoninNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_txtItakuJigyosyoNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
        NEAG01_txtItakuSenmoninNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)

        '明細の背景色を戻す
        For i = 0 To (NEAG01_vaSp.Sheets(0).RowCount - 1)
            ' Column 1 is skipped here, matching the row check below, which never reads column 1.
            For intCol = 0 To 4
                With NEAG01_vaSp.Sheets(0)
                    If intCol <> 1 Then
                        .Cells(i, intCol).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
                    End If
                End With
            Next intCol
        Next i

        '
        '   次の条件ならばエラーメッセージを表示して処理を終了する
        '
        '   (1) 作成区分が設定されていない
        '
		If _NEAG01_optMode_0.Checked = False And _NEAG01_optMode_1.Checked = False And _NEAG01_optMode_2.Checked = False Then
            MsgBox("作成区分が設定されていません。設定してください。", MsgBoxStyle.Exclamation, Me.Text)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        Else
            If _NEAG01_optMode_0.Checked = True Then
                strSAKUSEIKBN = "1"
            Else
                If _NEAG01_optMode_1.Checked = True Then
                    strSAKUSEIKBN = "2"
                Else
                    strSAKUSEIKBN = "3"
                End If
            End If
        End If
        '
        '   次の条件ならばエラーメッセージを表示して処理を終了する
        '
        '   (2) 対象年月に入力された値が正しくない
        '
        If NEAP01_InputYMDCheck_Proc(NEAG01_cboSYOGG.Text, NEAG01_cboSYOYY.Text, NEAG01_cboSYOMM.Text, "01", strErrMsg) = False Then
            MsgBox("入力された項目にエラーがあります。" + vbCrLf + vbCrLf + strErrMsg, MsgBoxStyle.Exclamation, Me.Text)
            Call NEAG01_cboSYOGG.Focus()
            NEAG01_cboSYOGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)   '  年号
            NEAG01_cboSYOYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)   '  年
            NEAG01_cboSYOMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)   '  月

            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        '対象年月が、平成18年4月より前の場合、エラー処理
        strSYORIYM = NEA_Comn.NEA_GetValue(NEAG01_cboSYOGG.Text, 2) & "/" & NEAG01_cboSYOYY.Text & "/" & NEAG01_cboSYOMM.Text & "/01"
		' The date is normalised to yyyyMMdd and cut to six characters, so for example "20060401"
		' becomes "200604".
		strSYORIYM = NEA01.NEAG00.FormatDate(strSYORIYM, "yyyyMMdd")
		strSYORIYM = Microsoft.VisualBasic.Left(strSYORIYM, 6)
        ' Both sides are six-digit yyyyMM strings, so string order matches date order: "200603" is
        ' rejected and "200604" passes.
        If strSYORIYM < "200604" Then
            MsgBox("対象年月の入力に誤りがあります。平成18年4月以降の年月を入力してください。" & vbCrLf & "" & vbCrLf & "" & strErrMsg, MsgBoxStyle.Exclamation, Me.Text)
            NEAG01_cboSYOGG.Focus()

            NEAG01_cboSYOGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)   '  年号
            NEAG01_cboSYOYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)   '  年
            NEAG01_cboSYOMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)   '  月

            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        '
        '   次の条件ならばエラーメッセージを表示して処理を終了する
        '
        '   (3) 入力された資格喪失年月日が正しくない
        '
        '   (4) 入力された保険者番号が正しくない
        '   (5) 入力された被保険者台帳整理番号が正しくない
        '   (6) 入力された給付計画区分が正しくない
        '   (7) 入力された要介護区分が正しくない
        '   (8) 入力された得られる特定入所者介護サービス費用の額が正しくない
        '   (9) 入力された事業所番号が正しくない
        '  (10) 入力された専門員番号が正しくない
        '  (11) 入力された委託専門員番号が正しくない
        '
		blnRet = NEAG01_InputTextCheck_Proc(strTblDate, strErrMsg)
		' Codes 1 to 12 each pick the controls to highlight and focus, and an unknown nonzero code
		' still shows the message and stops. Code 8 covers a fault spanning both dates, so both
		' the start and end year-month groups are marked.
		If strTblDate <> "0" Then
			MsgBox(strErrMsg & vbCrLf & vbCrLf & "入力された項目にエラーがあります。", vbExclamation, Me.Text)
			Select Case strTblDate
				Case "1"
					NEAG01_txtHokenNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_txtHokenNo.Focus()
				Case "2"
					NEAG01_txtHihokenNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_txtHihokenNo.Focus()
				Case "3"
					NEAG01_cboStartGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboStartYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboStartMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboStartDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_cboStartGG.Focus()
				Case "4"
					NEAG01_cboSex.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_cboSex.Focus()
				Case "5"
					NEAG01_cboSituation.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_cboSituation.Focus()
				Case "6"
					NEAG01_cboStartFGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboStartFYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboStartFMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_cboStartFGG.Focus()
				Case "7"
					NEAG01_cboEndGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboEndYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboEndMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_cboEndGG.Focus()
				Case "8"
					NEAG01_cboStartFGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboStartFYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboStartFMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboEndGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboEndYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					NEAG01_cboEndMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_cboStartFGG.Focus()
				Case "9"
					NEAG01_txtMoney.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_txtMoney.Focus()
				Case "10"
					NEAG01_txtSenmoninNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_txtSenmoninNo.Focus()
				Case "11"
					NEAG01_txtItakuJigyosyoNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_txtItakuJigyosyoNo.Focus()
				Case "12"
					NEAG01_txtItakuSenmoninNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					Call NEAG01_txtItakuSenmoninNo.Focus()
				Case Else

			End Select

			Me.Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub

		End If

		'
		'   次の条件ならばエラーメッセージを表示して処理を終了する
		'
		'    (12) 何ら内容を入力しなかった行がある場合
		'                             またはさらにデータを入力された行がある場合
		'    (13) 入力された資格取得年月日が正しくない場合
		'    (14) 入力された有効開始年月 が正しくない
		'    (15) 入力された有効終了年月が正しくない（空白はOK）
		'    (16) 入力されたピーク時要介護度が正しくない
		'    (17) 入力された給付率（割）が正しくない
		'
		For i = 1 To NEAG01_vaSp.Sheets(0).RowCount
			' Sheet rows are 0-based while i runs from 1, hence i - 1; columns 0, 2, 3 and 4 are
			' sent to the row check.
			strSPHIHKNNO = NEAG01_vaSp.Sheets(0).Cells(i - 1, 0).Text
			strSVCESRCD = NEAG01_vaSp.Sheets(0).Cells(i - 1, 2).Text
			strSITEISVCSYOKEI = NEAG01_vaSp.Sheets(0).Cells(i - 1, 3).Text
			strKJNSVCSYOKEI = NEAG01_vaSp.Sheets(0).Cells(i - 1, 4).Text

			blnRet = NEAG01_InputSpCheck_Proc(strSPHIHKNNO, strSVCESRCD, strSITEISVCSYOKEI, strKJNSVCSYOKEI, tmpstrCheck, strErrMsg)
			If tmpstrCheck <> "0" Then
				MsgBox(strErrMsg & vbCrLf & vbCrLf & "入力された項目にエラーがあります。", vbExclamation, Me.Text)
				With NEAG01_vaSp.Sheets(0)
					' The code is a 1-based column, so code "3" marks cell column 2 of the failing
					' row. Only the first failing row is reported.
					.Cells(i - 1, CInt(tmpstrCheck) - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
					.Cells(i - 1, CInt(tmpstrCheck) - 1).CanFocus = True
				End With
				Me.Cursor = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
		Next i

        '   入力内容を変数にセットする
        strKISAIHKNNO = Replace(NEAG01_txtHokenNo.Text, "'", "''")
        ' Each text value has its single quotes doubled so it stays inside the quoted SQL literal
        ' it is concatenated into.
        strHIHKNNO = Replace(NEAG01_txtHihokenNo.Text, "'", "''")
        strHIHKNNAME = Replace(NEAG01_lblNameText.Text, "'", "''")
        ' Only the first character of the sex combo text is stored.
        strSEX = Replace(Microsoft.VisualBasic.Left(NEAG01_cboSex.Text, 1), "'", "''")
        ' The care-level combo text is split by NEA_GetValue: part 1 goes to the code column and
        ' part 2 to the name column.
        strYOKAIGOKBN = Replace(NEA_Comn.NEA_GetValue(NEAG01_cboSituation.Text, 1), "'", "''")
        strYOKAIGOKBNNM = Replace(NEA_Comn.NEA_GetValue(NEAG01_cboSituation.Text, 2), "'", "''")
        strBIRTHDAY = NEA01.NEAG00.FormatDate(NEA_Comn.NEA_GetValue(NEAG01_cboStartGG.Text, 2) & "/" & NEAG01_cboStartYY.Text & "/" & NEAG01_cboStartMM.Text & "/" & NEAG01_cboStartDD.Text, "yyyyMMdd")
        strGENDOSTRYMD = Microsoft.VisualBasic.Left(NEA01.NEAG00.FormatDate(NEA_Comn.NEA_GetValue(NEAG01_cboStartFGG.Text, 2) & "/" & NEAG01_cboStartFYY.Text & "/" & NEAG01_cboStartFMM.Text & "/01", "yyyyMMdd"), 6)
        ' The end year-month is treated as blank only when all three parts are empty, and then it
        ' is stored as an empty string. Otherwise, like the start, it is cut to yyyyMM.
        If String.IsNullOrEmpty(NEAG01_cboEndGG.Text) AndAlso String.IsNullOrEmpty(NEAG01_cboEndYY.Text) AndAlso String.IsNullOrEmpty(NEAG01_cboEndMM.Text) Then
            strGENDOENDYMD = ""
        Else
            strGENDOENDYMD = Microsoft.VisualBasic.Left(NEA01.NEAG00.FormatDate(NEA_Comn.NEA_GetValue(NEAG01_cboEndGG.Text, 2) & "/" & NEAG01_cboEndYY.Text & "/" & NEAG01_cboEndMM.Text & "/01", "yyyyMMdd"), 6)
        End If
        ' CInt raises a runtime error on text it cannot convert or that is outside the Integer
        ' range, which sends control to Err_Renamed.
        strSIKYUGAKU = CInt(NEAG01_txtMoney.Text)
        strSYSREGDATE = CDate(NEA01.NEAG00.FormatDate(CStr(Now), "yyyy/MM/dd HH:mm:ss"))
        ' The set being edited is deleted only after the new rows are written, so when it was saved
        ' within this same second the new rows take the next second as their key.
        If m_strTblCreateDate <> "" AndAlso m_strTranskbn <> "1" AndAlso CDate(m_strTblCreateDate) = strSYSREGDATE Then strSYSREGDATE = DateAdd(DateInterval.Second, 1, strSYSREGDATE)
        ' The creation day is today's date, while the key timestamp above also carries the time.
        strSAKUSEIYMD = NEA01.NEAG00.FormatDate(CStr(Today), "yyyyMMdd")
        strSENMONINNO = Replace(NEAG01_txtSenmoninNo.Text, "'", "''")
        strITAKUJIGYOSYONO = Replace(NEAG01_txtItakuJigyosyoNo.Text, "'", "''")
        strITAKUSENMONINNO = Replace(NEAG01_txtItakuSenmoninNo.Text, "'", "''")

		' Inserts one detail row per sheet row. The sequence comes from the row number formatted
		' with "0000", and the totals row below uses the fixed '0099'.
		For i = 1 To NEAG01_vaSp.Sheets(0).RowCount
			strSQL = "insert into N9001_KYUFUTBL (N9001_HOKENSYANO,N9001_CREDATE,N9001_RECSEQ,N9001_SYORIYM,N9001_KISAIHKNNO,N9001_JGYSYONO,N9001_SAKUSEIKBN,N9001_SAKUSEIYMD,N9001_SBTKBNCD,N9001_HIHKNNO,N9001_HIHKNNAME,N9001_BIRTHDAY,N9001_SEX,N9001_YOKAIGOKBN,N9001_YOKAIGOKBNNM,N9001_GENDOSTRYMD,N9001_GENDOENDYMD,N9001_SIKYUGAKU,N9001_KEIKAKUKBN,N9001_SVCJGYSYONO,N9001_SVCJGYSYONAME,N9001_JGYKBN,N9001_JGYKBNNM,N9001_SVCESRCD,N9001_SVCESRCDNM,N9001_TANISU,N9001_KEIKAKUNISSU,N9001_SITEISVCSYOKEI,N9001_KJNSVCSYOKEI,N9001_GOKEITANISU,N9001_SENMONINNO,N9001_ITAKUJIGYOSYONO,N9001_ITAKUSENMONINNO,N9001_TRANSKBN,N9001_TRANSDATE,N9001_SINSAYM,N9001_MEDIAKBN,N9001_SYSUSERID,N9001_SYSREGDATE,N9001_SYSUPDDATE,N9001_DUMMY) values("
			strSQL = strSQL & "'" & m_strHonkenId & "',"
			' Date values are written between # marks as date literals. The same timestamp is also
			' written to the registration and update columns near the end.
			strSQL = strSQL & "#" & strSYSREGDATE & "#,"
			strSQL = strSQL & "'" & NEAG00.FormatDate(CStr(i), "0000") & "',"
			strSQL = strSQL & "'" & strSYORIYM & "',"
			strSQL = strSQL & "'" & strKISAIHKNNO & "',"
			strSQL = strSQL & "'0',"
			strSQL = strSQL & "'" & strSAKUSEIKBN & "',"
			strSQL = strSQL & "'" & strSAKUSEIYMD & "',"
			strSQL = strSQL & "'3',"
			strSQL = strSQL & "'" & strHIHKNNO & "',"
			strSQL = strSQL & "'" & strHIHKNNAME & "',"
			strSQL = strSQL & "'" & strBIRTHDAY & "',"
			strSQL = strSQL & "'" & strSEX & "',"
			strSQL = strSQL & "'" & strYOKAIGOKBN & "',"
			strSQL = strSQL & "'" & strYOKAIGOKBNNM & "',"
			strSQL = strSQL & "'" & strGENDOSTRYMD & "',"
			strSQL = strSQL & "'" & strGENDOENDYMD & "',"
			' Detail rows leave the amount null; only the totals row fills it.
			strSQL = strSQL & "null,"
			strSQL = strSQL & "'2',"
			' Matrix columns 1 and 2 fill the service office number and name. Columns 3 and 4 are
			' each split into a code and a name, and column 5 fills the unit column.
			strSQL = strSQL & "'" & Replace(NEAG01_GetMatrixValue(i, 1), "'", "''") & "',"
			strSQL = strSQL & "'" & Replace(NEAG01_GetMatrixValue(i, 2), "'", "''") & "',"
			strSQL = strSQL & "'" & Replace(NEA_GetValue(NEAG01_GetMatrixValue(i, 3), 1), "'", "''") & "',"
			strSQL = strSQL & "'" & Replace(NEA_GetValue(NEAG01_GetMatrixValue(i, 3), 2), "'", "''") & "',"
			strSQL = strSQL & "'" & Replace(NEA_GetValue(NEAG01_GetMatrixValue(i, 4), 1), "'", "''") & "',"
			strSQL = strSQL & "'" & Replace(NEA_GetValue(NEAG01_GetMatrixValue(i, 4), 2), "'", "''") & "',"
			strSQL = strSQL & "'" & Replace(NEAG01_GetMatrixValue(i, 5), "'", "''") & "',"
			' These seven nulls cover the plan days, both subtotals, the grand total and the three
			' staff numbers, which only the totals row carries.
			strSQL = strSQL & "null,"
			strSQL = strSQL & "null,"
			strSQL = strSQL & "null,"
			strSQL = strSQL & "null,"
			strSQL = strSQL & "null,"
			strSQL = strSQL & "null,"
			strSQL = strSQL & "null,"
			' Transfer type '0' marks the row as not yet sent, which is the value the later delete
			' of the old set matches on.
			strSQL = strSQL & "'0',"
			strSQL = strSQL & "null,"
			strSQL = strSQL & "null,"
			strSQL = strSQL & "null,"
			strSQL = strSQL & "'NEA01',"
			strSQL = strSQL & "#" & strSYSREGDATE & "#,"
			strSQL = strSQL & "#" & strSYSREGDATE & "#,"
			strSQL = strSQL & "null)"
			' On a failed insert, every row already written with this timestamp is deleted so that
			' no partial set remains, and the form stays open.
			If NEA_RequestQuery(strSQL, lngErrCode, strErrMsg) = False Then
				MsgBox("SQL文の実行エラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Exclamation, Me.Text)
				strCheck = "delete from N9001_KYUFUTBL where "
				strCheck = strCheck & "N9001_HOKENSYANO='" & m_strHonkenId & "'"
				strCheck = strCheck & " and N9001_CREDATE= #" & strSYSREGDATE & "#"
				NEA_RequestQuery(strCheck, lngErrCode, strErrMsg)
				Me.Cursor = System.Windows.Forms.Cursors.Default
				Exit Sub
			End If
		Next i

		'必須項目ダミー
		Dim wYY_Seikaku As Integer
		Dim wYY_Kyotaku As Integer
		Dim wYY_Mokuhyou As Integer

		wYY_Seikaku = 0
		wYY_Kyotaku = 0
		wYY_Mokuhyou = 0

		For i = 1 To NEAG01_vaSp.Sheets(0).RowCount
			' Rows whose column 3 begins with "1" are added to one counter and all others to the
			' other, while wYY_Mokuhyou takes every row.
			If Microsoft.VisualBasic.Left(NEAG01_GetMatrixValue(i, 3), 1) = "1" Then
				wYY_Seikaku = wYY_Seikaku + NEAG01_GetMatrixValue(i, 5)
			Else
				wYY_Kyotaku = wYY_Kyotaku + NEAG01_GetMatrixValue(i, 5)
			End If

			wYY_Mokuhyou = wYY_Mokuhyou + NEAG01_GetMatrixValue(i, 5)
		Next i

		' The totals row carries the header-only values the detail rows leave null: amount, grand
		' total and the three staff numbers. Its service columns stay null.
		strSQL = "insert into N9001_KYUFUTBL (N9001_HOKENSYANO,N9001_CREDATE,N9001_RECSEQ,N9001_SYORIYM,N9001_KISAIHKNNO,N9001_JGYSYONO,N9001_SAKUSEIKBN,N9001_SAKUSEIYMD,N9001_SBTKBNCD,N9001_HIHKNNO,N9001_HIHKNNAME,N9001_BIRTHDAY,N9001_SEX,N9001_YOKAIGOKBN,N9001_YOKAIGOKBNNM,N9001_GENDOSTRYMD,N9001_GENDOENDYMD,N9001_SIKYUGAKU,N9001_KEIKAKUKBN,N9001_SVCJGYSYONO,N9001_SVCJGYSYONAME,N9001_JGYKBN,N9001_JGYKBNNM,N9001_SVCESRCD,N9001_SVCESRCDNM,N9001_TANISU,N9001_KEIKAKUNISSU,N9001_SITEISVCSYOKEI,N9001_KJNSVCSYOKEI,N9001_GOKEITANISU,N9001_SENMONINNO,N9001_ITAKUJIGYOSYONO,N9001_ITAKUSENMONINNO,N9001_TRANSKBN,N9001_TRANSDATE,N9001_SINSAYM,N9001_MEDIAKBN,N9001_SYSUSERID,N9001_SYSREGDATE,N9001_SYSUPDDATE,N9001_DUMMY) values("
		strSQL = strSQL & "'" & m_strHonkenId & "',"
		strSQL = strSQL & "#" & strSYSREGDATE & "#,"
		strSQL = strSQL & "'0099',"
		strSQL = strSQL & "'" & strSYORIYM & "',"
		strSQL = strSQL & "'" & strKISAIHKNNO & "',"
		strSQL = strSQL & "'0',"
		strSQL = strSQL & "'" & strSAKUSEIKBN & "',"
		strSQL = strSQL & "'" & strSAKUSEIYMD & "',"
		strSQL = strSQL & "'3',"
		strSQL = strSQL & "'" & strHIHKNNO & "',"
		strSQL = strSQL & "'" & strHIHKNNAME & "',"
		strSQL = strSQL & "'" & strBIRTHDAY & "',"
		strSQL = strSQL & "'" & strSEX & "',"
		strSQL = strSQL & "'" & strYOKAIGOKBN & "',"
		strSQL = strSQL & "'" & strYOKAIGOKBNNM & "',"
		strSQL = strSQL & "'" & strGENDOSTRYMD & "',"
		strSQL = strSQL & "'" & strGENDOENDYMD & "',"
		' The amount is an Integer, so it is concatenated unquoted as a number.
		strSQL = strSQL & "" & strSIKYUGAKU & ","
		strSQL = strSQL & "'2',"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "null,"
		' The grand total of column 5 goes into the total-units column, also unquoted.
		strSQL = strSQL & "" & wYY_Mokuhyou & ","
		strSQL = strSQL & "'" & strSENMONINNO & "',"
		strSQL = strSQL & "'" & strITAKUJIGYOSYONO & "',"
		strSQL = strSQL & "'" & strITAKUSENMONINNO & "',"
		strSQL = strSQL & "'0',"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "null,"
		strSQL = strSQL & "'NEA01',"
		strSQL = strSQL & "#" & strSYSREGDATE & "#,"
		strSQL = strSQL & "#" & strSYSREGDATE & "#,"
		strSQL = strSQL & "null)"

		'レコード書込
		If NEA_RequestQuery(strSQL, lngErrCode, strErrMsg) = False Then
			strCheck = "delete from N9001_KYUFUTBL where "
			strCheck = strCheck & "N9001_HOKENSYANO='" & m_strHonkenId & "'"
			strCheck = strCheck & " and N9001_CREDATE= #" & strSYSREGDATE & "#"
			NEA_RequestQuery(strCheck, lngErrCode, strErrMsg)
			MsgBox("SQL文の実行エラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Exclamation, Me.Text)
			Me.Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If

		' When an existing set was opened and its transfer type is not "1", its unsent rows
		' (TRANSKBN '0') with the selected creation date are removed after the new rows are written.
		' The new rows carry the new timestamp rather than the old date.
		If m_strTblCreateDate <> "" And m_strTranskbn <> "1" Then
			'更新日がある場合かつ廃止以外は、年月が同じで更新日が選択日付のデータを更新
			strCheck = "delete from N9001_KYUFUTBL where "
			strCheck = strCheck & "N9001_HOKENSYANO='" & m_strHonkenId & "'"
			strCheck = strCheck & " and N9001_TRANSKBN= '0'"
			strCheck = strCheck & " and N9001_CREDATE= #" & m_strTblCreateDate & "#"
			' If the old set cannot be deleted, the new rows are removed instead, leaving the
			' table as it was before the click.
			If NEA_RequestQuery(strCheck, lngErrCode, strErrMsg) = False Then
				MsgBox("SQL文の実行エラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & lngErrCode & vbCrLf & " Reason=" & strErrMsg, MsgBoxStyle.Exclamation, Me.Text)
				strCheck = "delete from N9001_KYUFUTBL where "
				strCheck = strCheck & "N9001_HOKENSYANO='" & m_strHonkenId & "'"
				strCheck = strCheck & " and N9001_CREDATE= #" & strSYSREGDATE & "#"
				NEA_RequestQuery(strCheck, lngErrCode, strErrMsg)
				Me.Cursor = System.Windows.Forms.Cursors.Default
				Exit Sub

			End If
		End If

        ' Appends this form's name to the shared change string; this is reached only after all
        ' inserts and any delete have succeeded.
        NEA_Comn.g_strChange = g_strChange & "NEAG01"

		Me.Cursor = System.Windows.Forms.Cursors.Default
		' The form closes and the calling form NEAG00 is made visible again.
		Me.Close()
		NEA01.NEAG00.Visible = True
		Exit Sub

' Any runtime error raised after On Error GoTo lands here. Its number and description are shown,
' the cursor is restored and the form stays open, but rows already inserted in this click are not
' deleted here.
Err_Renamed:
		strErrMsg = "NEAG01(NEAG01_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
		MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
#End Region

End Class
