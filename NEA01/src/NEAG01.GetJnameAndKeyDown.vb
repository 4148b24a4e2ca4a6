' Looks up an office's name in the ledger database by its number, and handles Enter-key and key-up
' behaviour for the form's input controls. The lookup opens the shared HCAD connection, runs a
' parameterized query ordered newest first and reads only the first row. On the no-row, found and
' error paths it passes the recordset to one close helper, which also closes and clears the
' connection, so each lookup opens and discards its own connection. The KeyDown handlers move
' focus from control to control in a fixed order when Enter is pressed. The KeyUp handlers on the
' year, month and day combos select all the text once it has two or more characters.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class NEAG01
    Inherits System.Windows.Forms.Form

	'**********************************************************************
	'処 理 名：事業所名の取得
	'関 数 名：NEAG01_GetJname
	'引    数：strJNo     : 事業所番号
	'返 り 値：取得した事業所名（失敗時 ""）
	'機能説明：
	'備    考：
	'**********************************************************************
	Private Function NEAG01_GetJname(ByVal strJNo As String) As String

		' Only the first row is used. ORDER BY 異動年月日 DESC makes that the row with the latest
		' change date, so for an office with rows dated 2 and 5 the name on the 5 row is returned
		' whatever order the rows were stored in. An office number with no rows yields "".
		Dim rs As Recordset
		Dim cmd As ADODB.Command
		Dim JName As String
		Dim intRet As Integer
		Dim strMsg As String = ""

		' Any runtime error from here on jumps to the handler, which shows it and then returns
		' whatever JName holds at that moment.
		On Error GoTo NEAG01_GetJname_Err

		rs = New ADODB.Recordset

		' JName starts empty, so a failure before a name is read makes the error path return "".
		JName = ""

		'ＤＢのオープン
		If NEA_MdbConnection_HCAD("HCADaichou", intRet, strMsg) = False Then
			' A failed open shows the code and message from the open, then returns "".
			MsgBox("事業所名情報取得でエラーが発生しました。" & vbCrLf & " Code=" & intRet & vbCrLf & " Reason=" & strMsg, MsgBoxStyle.Critical, Me.Text)
			NEAG01_GetJname = ""
			Exit Function
		End If

		'レコードセットが開いていればクローズする
		If rs.State = ObjectStateEnum.adStateOpen Then
			rs.Close()
		End If

		'最新の事業所名を取得するためのSQL作成
		strSQL = "SELECT 事業所名 FROM D5211_事業所台帳_サービス"
		' The office number is bound to the "?" placeholder rather than concatenated, so
		' characters in strJNo do not become part of the SQL text.
		strSQL = strSQL & " where 事業所番号=?"
		strSQL = strSQL & " ORDER BY 異動年月日 DESC"

		'SQL文の実行
		cmd = New ADODB.Command
		' The command runs on the connection held in g_objADOCn_HCAD, which must already be open
		' from the NEA_MdbConnection_HCAD call above.
		cmd.ActiveConnection = g_objADOCn_HCAD
		cmd.CommandText = strSQL
		' Nothing is passed as "", and the parameter size never drops below 1 because Len of "" or
		' Nothing is 0. A ten-character number gives size 10, and an empty one gives size 1.
		cmd.Parameters.Append(cmd.CreateParameter("事業所番号", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(strJNo)), If(strJNo, "")))
		rs = cmd.Execute()

		'該当者がいない場合
		If rs.RecordCount = 0 Then
            ' Closing here as well as on the found path matters because the helper also clears the
            ' shared connection field, so no open connection is carried into the next lookup.
            NEAG01_CloseJnameDb(rs)
            NEAG01_GetJname = ""
            Exit Function
        End If

        '該当者がいた場合
        If IsDBNull(rs.Fields("事業所名").Value) Then
            ' A NULL name column gives "" rather than handing DBNull to Trim.
            JName = ""
        Else
            ' Trim drops leading and trailing spaces, so a stored "  ABC  " comes back as "ABC".
            ' Option Strict Off allows the late-bound field value to be passed to Trim.
            JName = Trim(rs.Fields("事業所名").Value)
        End If

        '接続のクローズ
        NEAG01_CloseJnameDb(rs)

        ' The no-row return and the error path also close the recordset and the connection.
        NEAG01_GetJname = JName
        Exit Function

        '例外処理---------------------------------------------------------
NEAG01_GetJname_Err:
        ' The message includes Err.Number and Err.Description, so the user sees which ADO or
        ' runtime error stopped the lookup.
        strMsg = "事業所名情報取得でエラーが発生しました。" & vbCrLf
        strMsg = strMsg & "処理を終了します。" & vbCrLf & vbCrLf
        strMsg = strMsg & " Code=" & Err.Number & vbCrLf
        strMsg = strMsg & " Reason=" & Err.Description
        MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
        ' Cleanup runs before the return, so a failed query does not leave the recordset or the
        ' connection open.
        NEAG01_CloseJnameDb(rs)
        NEAG01_GetJname = JName

    End Function

    ''' <summary>
    ''' Each object is closed only when it exists and is open, so this is harmless for a recordset
    ''' that never opened or a connection that is already gone. Setting g_objADOCn_HCAD to Nothing
    ''' afterwards means any later user of that field must open a connection again.
    ''' </summary>
    Private Sub NEAG01_CloseJnameDb(ByVal rs As Recordset)
        If Not rs Is Nothing AndAlso rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
        If Not NEA_Comn.g_objADOCn_HCAD Is Nothing AndAlso NEA_Comn.g_objADOCn_HCAD.State = ObjectStateEnum.adStateOpen Then NEA_Comn.g_objADOCn_HCAD.Close()
        NEA_Comn.g_objADOCn_HCAD = Nothing
    End Sub

    ''' <summary>
    ''' Enter moves focus one step along a fixed path: cboSYOGG, cboSYOYY, cboSYOMM, txtHokenNo,
    ''' txtHihokenNo, cboSex, the Start GG/YY/MM/DD combos, cboSituation, txtMoney, the StartF
    ''' GG/YY/MM combos, the End GG/YY/MM combos and finally NEAG01_vaSp. Adding a control to this
    ''' order means editing the handler of the control before it.
    ''' </summary>
    Private Sub NEAG01_cboSYOGG_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboSYOGG.KeyDown
        ' Option Strict Off lets the Keys value narrow to Short without a cast.
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier keys sit in KeyData's high bits (Keys.Shift &H10000, Control &H20000, Alt
        ' &H40000). Dividing by &H10000 gives 1 for Shift, 2 for Ctrl and 4 for Alt, added
        ' together when combined, so Ctrl+Enter gives 2.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboSYOYY.Focus()
    End Sub

    Private Sub NEAG01_cboSYOYY_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboSYOYY.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboSYOMM.Focus()
    End Sub

    Private Sub NEAG01_cboSYOYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboSYOYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Once the combo holds two or more characters, every key release selects all of it, so the
        ' next keystroke replaces the value. For example, typing 1 then 2 leaves "12" selected,
        ' and typing 3 then gives "3" instead of "123". A single character stays unselected so a
        ' second digit can follow it.
        If Len(NEAG01_cboSYOYY.Text) > 1 Then
            NEAG01_cboSYOYY.SelectionStart = 0
            NEAG01_cboSYOYY.SelectionLength = Len(NEAG01_cboSYOYY.Text)
        End If

    End Sub

    Private Sub NEAG01_cboSYOMM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboSYOMM.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then
            NEAG01_txtHokenNo.Focus()
            ' Clearing the selection after Focus keeps the existing insurer number, so a typed key
            ' is inserted at the caret instead of replacing a selected value.
            NEAG01_txtHokenNo.SelectionLength = 0
        End If
    End Sub

    Private Sub NEAG01_cboSYOMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboSYOMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG01_cboSYOMM.Text) > 1 Then
            NEAG01_cboSYOMM.SelectionStart = 0
            NEAG01_cboSYOMM.SelectionLength = Len(NEAG01_cboSYOMM.Text)
        End If
    End Sub

    Private Sub NEAG01_txtHokenNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_txtHokenNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then
            NEAG01_txtHihokenNo.Focus()
            ' Same as for txtHokenNo: the selection is cleared so typing does not overwrite the
            ' whole existing number.
            NEAG01_txtHihokenNo.SelectionLength = 0
        End If
    End Sub

    Private Sub NEAG01_txtHihokenNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_txtHihokenNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboSex.Focus()
    End Sub

    Private Sub NEAG01_cboSex_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboSex.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' cboSex leads into the start-date group, which begins with its era combo.
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboStartGG.Focus()
    End Sub

    Private Sub NEAG01_cboStartGG_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartGG.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboStartYY.Focus()
    End Sub

    Private Sub NEAG01_cboStartYY_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartYY.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboStartMM.Focus()
    End Sub

    ''' <summary>
    ''' The GG combos have no KeyUp handler here, so only the year, month and day combos select all
    ''' their text on key release.
    ''' </summary>
    Private Sub NEAG01_cboStartYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG01_cboStartYY.Text) > 1 Then
            NEAG01_cboStartYY.SelectionStart = 0
            NEAG01_cboStartYY.SelectionLength = Len(NEAG01_cboStartYY.Text)
        End If

    End Sub

    Private Sub NEAG01_cboStartMM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartMM.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboStartDD.Focus()
    End Sub

    Private Sub NEAG01_cboStartMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG01_cboStartMM.Text) > 1 Then
            NEAG01_cboStartMM.SelectionStart = 0
            NEAG01_cboStartMM.SelectionLength = Len(NEAG01_cboStartMM.Text)
        End If
    End Sub

    Private Sub NEAG01_cboStartDD_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartDD.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboSituation.Focus()
    End Sub

    Private Sub NEAG01_cboStartDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG01_cboStartDD.Text) > 1 Then
            NEAG01_cboStartDD.SelectionStart = 0
            NEAG01_cboStartDD.SelectionLength = Len(NEAG01_cboStartDD.Text)
        End If
    End Sub

    Private Sub NEAG01_cboSituation_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboSituation.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then
            NEAG01_txtMoney.Focus()
            ' The selection is cleared so a keystroke in txtMoney adds to the amount already shown
            ' rather than replacing it.
            NEAG01_txtMoney.SelectionLength = 0
        End If
    End Sub

    Private Sub NEAG01_txtMoney_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_txtMoney.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' From txtMoney, Enter moves into the StartF date group.
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboStartFGG.Focus()
    End Sub

    Private Sub NEAG01_cboStartFGG_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartFGG.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboStartFYY.Focus()
    End Sub

    Private Sub NEAG01_cboStartFYY_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartFYY.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboStartFMM.Focus()
    End Sub

    Private Sub NEAG01_cboStartFYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartFYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG01_cboStartFYY.Text) > 1 Then
            NEAG01_cboStartFYY.SelectionStart = 0
            NEAG01_cboStartFYY.SelectionLength = Len(NEAG01_cboStartFYY.Text)
        End If

    End Sub

    Private Sub NEAG01_cboStartFMM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartFMM.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' The StartF group ends at its month combo, so Enter jumps straight to the End era combo.
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboEndGG.Focus()
    End Sub

    Private Sub NEAG01_cboStartFMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboStartFMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG01_cboStartFMM.Text) > 1 Then
            NEAG01_cboStartFMM.SelectionStart = 0
            NEAG01_cboStartFMM.SelectionLength = Len(NEAG01_cboStartFMM.Text)
        End If
    End Sub

    Private Sub NEAG01_cboEndGG_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboEndGG.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboEndYY.Focus()
    End Sub

    Private Sub NEAG01_cboEndYY_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboEndYY.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_cboEndMM.Focus()
    End Sub

    Private Sub NEAG01_cboEndYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboEndYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG01_cboEndYY.Text) > 1 Then
            NEAG01_cboEndYY.SelectionStart = 0
            NEAG01_cboEndYY.SelectionLength = Len(NEAG01_cboEndYY.Text)
        End If
    End Sub

    Private Sub NEAG01_cboEndMM_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboEndMM.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' The End month combo is the last combo in the path; Enter here sends focus to
        ' NEAG01_vaSp.
        If KeyCode = System.Windows.Forms.Keys.Return Then NEAG01_vaSp.Focus()
    End Sub

    Private Sub NEAG01_cboEndMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG01_cboEndMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Follows the same two-character rule as the other year and month combos, so a full month
        ' such as "12" is replaced by the next digit typed.
        If Len(NEAG01_cboEndMM.Text) > 1 Then
            NEAG01_cboEndMM.SelectionStart = 0
            NEAG01_cboEndMM.SelectionLength = Len(NEAG01_cboEndMM.Text)
        End If
    End Sub

End Class
