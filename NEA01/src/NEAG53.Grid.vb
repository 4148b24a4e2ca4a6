' Lays out and edits a one-row, 28-column FarPoint Spread sheet on this form. NEAG53_InitControl
' fixes column widths, captions and empty cells, and the reset button calls it after repainting
' the row white. LeaveCell turns compact era dates typed in columns 0, 1, 6 and 7 into a long form
' when the cell is left, and shrinks them back when such a cell is entered. KeyPress fills coded
' columns with whole entries from code lists, using the shared strCode buffer and iCount counter;
' LeaveCell empties strCode when a coded cell is left. Each handler reports any runtime error in a
' message box and returns.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Friend Class NEAG53
	Inherits System.Windows.Forms.Form

	
	''' <summary>
	''' Reads a cell of the first sheet by 1-based row and column, so (1, 1) reads index (0, 0), and
	''' returns its text trimmed. On an error, such as an index outside the sheet, it shows a
	''' message and returns with the result never assigned, so the caller gets Nothing.
	''' </summary>
	Private Function NEAG53_GetMatrixValue(ByVal intRow As Short, ByVal intCol As Short) As String
		Dim strMsg As String = String.Empty
		
		On Error GoTo ErrorHandler
		
		NEAG53_GetMatrixValue = Trim(NEAG53_vaSp.Sheets(0).Cells(intRow - 1, intCol - 1).Text)
		
		Exit Function
		
ErrorHandler: 
		' The message names the function and carries Err.Number and Err.Description. Every handler
		' in this form reports errors this way and then returns, so no error passes to the caller.
		strMsg = "NEAG53(NEAG53_GetMatrixValue関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
		MsgBox(strMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, Me.Text)
		
		Exit Function
	End Function
	
	
	''' <summary>
	''' Resets the grid in two steps: row 0 is painted white in every current column, then
	''' NEAG53_InitControl rebuilds the layout and clears all cell text.
	''' </summary>
	Private Sub NEAG53_cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG53_cmdReset.Click
		Dim strMsg As String = String.Empty
		Dim i As Integer
		
		On Error GoTo ErrorHandler
		
		' The loop uses the column count as it stands before InitControl runs and sets it back to
		' 28.
		For i = 0 To NEAG53_vaSp.Sheets(0).ColumnCount - 1
			' &HFFFFFF read as an OLE color is white, so any earlier background on the row is
			' replaced.
			NEAG53_vaSp.Sheets(0).Cells(0, i).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)
		Next 
		NEAG53_InitControl()
		
		Exit Sub
ErrorHandler: 
		strMsg = "NEAG53(NEAG53_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
		MsgBox(strMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, Me.Text)
		Exit Sub
	End Sub
	
	''' <summary>
	''' Sets 28 columns and one data row, with each column's width and caption, and empties each
	''' cell. LeaveCell and KeyPress depend on these indices: 0 and 1 hold dates, 6 and 7 hold
	''' year-month values, and 2, 4, 10, 12, 13 and 16 to 23 take codes chosen by keystroke.
	''' </summary>
	Private Sub NEAG53_InitControl()
        With NEAG53_vaSp.Sheets(0)
            .ColumnCount = 28
            ' After this call only row 0 remains, whatever the row count was before.
            .RowCount = 1

            .Columns(0).Width = 150
            .ColumnHeader.Cells(0, 0).Value = "異動年月日"
            .Cells(0, 0).Text = ""
            .Columns(1).Width = 150
            .ColumnHeader.Cells(0, 1).Value = "訂正年月日"
            .Cells(0, 1).Text = ""

            .Columns(2).Width = 85
            .ColumnHeader.Cells(0, 2).Value = "訂正区分"
            .Cells(0, 2).Text = ""
            .Columns(3).Width = 85
            ' A caption joined with vbCrLf is shown on two header lines.
            .ColumnHeader.Cells(0, 3).Value = "証記載" & vbCrLf & "保険者番号"
            .Cells(0, 3).Text = ""
            .Columns(4).Width = 150
            .ColumnHeader.Cells(0, 4).Value = "サービス種類"
            .Cells(0, 4).Text = ""
            .Columns(5).Width = 100
            .ColumnHeader.Cells(0, 5).Value = "サービス" & vbCrLf & "項目コード"
            .Cells(0, 5).Text = ""
            .Columns(6).Width = 120
            .ColumnHeader.Cells(0, 6).Value = "適用開始年月"
            .Cells(0, 6).Text = ""
            .Columns(7).Width = 120
            .ColumnHeader.Cells(0, 7).Value = "適用終了年月"
            .Cells(0, 7).Text = ""
            .Columns(8).Width = 460
            .ColumnHeader.Cells(0, 8).Value = "サービス名称"
            .Cells(0, 8).Text = ""
            .Columns(9).Width = 60
            .ColumnHeader.Cells(0, 9).Value = "単位数"
            .Cells(0, 9).Text = ""
            .Columns(10).Width = 145
            .ColumnHeader.Cells(0, 10).Value = "算定単位"
            .Cells(0, 10).Text = ""
            .Columns(11).Width = 85
            .ColumnHeader.Cells(0, 11).Value = "制限日数" & vbCrLf & "・回数"
            .Cells(0, 11).Text = ""
            .Columns(12).Width = 145
            .ColumnHeader.Cells(0, 12).Value = "算定回数" & vbCrLf & "制限期間"
            .Cells(0, 12).Text = ""
            .Columns(13).Width = 230
            .ColumnHeader.Cells(0, 13).Value = "支給限度額対象区分"
            .Cells(0, 13).Text = ""
            .Columns(14).Width = 60
            .ColumnHeader.Cells(0, 14).Value = "給付率"
            .Cells(0, 14).Text = ""
            .Columns(15).Width = 60
            .ColumnHeader.Cells(0, 15).Value = "利用者" & vbCrLf & "負担額"
            .Cells(0, 15).Text = ""
            .Columns(16).Width = 120
            .ColumnHeader.Cells(0, 16).Value = "事業対象者" & vbCrLf & "実施区分"
            .Cells(0, 16).Text = ""
            .Columns(17).Width = 120
            .ColumnHeader.Cells(0, 17).Value = "要支援１受給者" & vbCrLf & "実施区分"
            .Cells(0, 17).Text = ""
            .Columns(18).Width = 120
            .ColumnHeader.Cells(0, 18).Value = "要支援２受給者" & vbCrLf & "実施区分"
            .Cells(0, 18).Text = ""
            .Columns(19).Width = 120
            .ColumnHeader.Cells(0, 19).Value = "要介護１受給者" & vbCrLf & "実施区分"
            .Cells(0, 19).Text = ""
            .Columns(20).Width = 120
            .ColumnHeader.Cells(0, 20).Value = "要介護２受給者" & vbCrLf & "実施区分"
            .Cells(0, 20).Text = ""
            .Columns(21).Width = 120
            .ColumnHeader.Cells(0, 21).Value = "要介護３受給者" & vbCrLf & "実施区分"
            .Cells(0, 21).Text = ""
            .Columns(22).Width = 120
            .ColumnHeader.Cells(0, 22).Value = "要介護４受給者" & vbCrLf & "実施区分"
            .Cells(0, 22).Text = ""
            .Columns(23).Width = 120
            .ColumnHeader.Cells(0, 23).Value = "要介護５受給者" & vbCrLf & "実施区分"
            .Cells(0, 23).Text = ""
            .Columns(24).Width = 120
            .ColumnHeader.Cells(0, 24).Value = "運動器機能" & vbCrLf & "向上体制"
            .Cells(0, 24).Text = ""
            .Columns(25).Width = 150
            .ColumnHeader.Cells(0, 25).Value = "栄養マネジメント" & vbCrLf & "（改善）体制"
            .Cells(0, 25).Text = ""
            .Columns(26).Width = 120
            .ColumnHeader.Cells(0, 26).Value = "口腔機能" & vbCrLf & "向上体制"
            .Cells(0, 26).Text = ""
            .Columns(27).Width = 120
            .ColumnHeader.Cells(0, 27).Value = "事業所評価" & vbCrLf & "加算"
            .Cells(0, 27).Text = ""
        End With
	End Sub
	
	''' <summary>
	''' Runs when focus moves between cells. First the cell being left is handled: a compact date in
	''' column 0, 1, 6 or 7 is expanded to its era form. Then the cell being entered is handled: an
	''' expanded value in those columns is shrunk back to the compact form for editing. Last, the
	''' shared key buffer is emptied when the cell left is a coded column.
	''' </summary>
	Private Sub NEAG53_vaSp_LeaveCell(ByVal sender As Object, ByVal eventArgs As FarPoint.Win.Spread.LeaveCellEventArgs) Handles NEAG53_vaSp.LeaveCell
		Dim strDisptmp As String = String.Empty
		Dim strMsg As String = String.Empty
		Dim strOld As String = String.Empty
		Dim Col As Integer = 0
		Dim NewCol As Integer = 0
		Dim Row As Integer = 0
		Dim NewRow As Integer = 0
		
		On Error GoTo ErrorHandler
		
		Col = eventArgs.Column
		NewCol = eventArgs.NewColumn
		Row = eventArgs.Row
		NewRow = eventArgs.NewRow
		
		Select Case Col
			Case 0, 1
				With NEAG53_vaSp.Sheets(0)
					' Only seven characters count as a compact date: one era letter, then two
					' digits each for year, month and day. Text of any other length stays as
					' typed.
					If Len(.Cells(Row, Col).Text) = 7 Then
						strDisptmp = .Cells(Row, Col).Text
						
						' The era list is split again from the "/"-separated NEA_Comn.g_strNengou
						' at every conversion, so a change to that string applies at the next cell
						' move.
						NEA_Comn.g_arrNengou = Split(NEA_Comn.g_strNengou, "/")
						For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
							' An era entry is chosen when its first character equals the first
							' character typed.
							If Microsoft.VisualBasic.Left(strDisptmp, 1) = Microsoft.VisualBasic.Left(NEA_Comn.g_arrNengou(i), 1) Then
								' For example, "R060401" with an era entry starting with "R"
								' becomes that entry & "06年04月01日".
								strOld = NEA_Comn.g_arrNengou(i) & Mid(strDisptmp, 2, 2) & "年" & Mid(strDisptmp, 4, 2) & "月" & Microsoft.VisualBasic.Right(strDisptmp, 2) & "日"
								' The check is given the built text minus its first two
								' characters. On success the loop stops. On failure it tries the
								' next entry with the same first letter, and if none passes the
								' cell keeps the compact text.
								If NEA_Comn.IsDate_Check(Microsoft.VisualBasic.Right(strOld, Len(strOld) - 2)) Then
									.Cells(Row, Col).Text = strOld
									Exit For
								End If
							End If
						Next 
					End If
				End With
			Case 6, 7
				' 日付チェック
				' 適用開始年月チェック
				' 表示の年号情報を取得
				With NEAG53_vaSp.Sheets(0)
					' Same as for columns 0 and 1, but for five characters (era letter, two-digit
					' year, two-digit month), giving entry & yy & "年" & mm & "月".
					If Len(.Cells(Row, Col).Text) = 5 Then
						strDisptmp = .Cells(Row, Col).Text
						
						NEA_Comn.g_arrNengou = Split(NEA_Comn.g_strNengou, "/")
						For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
							If Microsoft.VisualBasic.Left(strDisptmp, 1) = Microsoft.VisualBasic.Left(NEA_Comn.g_arrNengou(i), 1) Then
								strOld = NEA_Comn.g_arrNengou(i) & Mid(strDisptmp, 2, 2) & "年" & Mid(strDisptmp, 4, 2) & "月"
								If NEA_Comn.IsDate_Check(Microsoft.VisualBasic.Right(strOld, Len(strOld) - 2)) Then
									.Cells(Row, Col).Text = strOld
									Exit For
								End If
							End If
						Next 
					End If
				End With
		End Select
		
		Select Case NewCol
			Case 0, 1
				With NEAG53_vaSp.Sheets(0)
					' The current text is saved so it can be written back unchanged when it cannot
					' be made compact.
					If .Cells(NewRow, NewCol).Text <> "" Then
						strOld = NEAG53_vaSp.Sheets(0).Cells(NewRow, NewCol).Text
						
						' Mid from position 3 takes the rest of the text, because the length asked
						' for exceeds what remains. NEAG00.FormatDate shapes it as yyyy/MM/dd
						' before IsDate tests it.
						If IsDate(NEAG00.FormatDate(Mid(.Cells(NewRow, NewCol).Text, 3, Len(.Cells(NewRow, NewCol).Text) - 1), "yyyy/MM/dd")) Then
							' The compact form is the first character plus the two-character
							' pieces at positions 5, 8 and 11. With a four-character era entry, as
							' in entry & "06年04月01日", these pieces are 06, 04 and 01, which gives
							' back seven characters.
							strDisptmp = Microsoft.VisualBasic.Left(.Cells(NewRow, NewCol).Text, 1) & Mid(.Cells(NewRow, NewCol).Text, 5, 2) & Mid(.Cells(NewRow, NewCol).Text, 8, 2) & Mid(.Cells(NewRow, NewCol).Text, 11, 2)
							' A result of any other length means the text was not in the long
							' layout, so the saved text is put back.
							If Len(strDisptmp) = 7 Then
								.Cells(NewRow, NewCol).Text = strDisptmp
							Else
								.Cells(NewRow, NewCol).Text = strOld
							End If
						Else
							.Cells(NewRow, NewCol).Text = strOld
						End If
					End If
				End With
			Case 6, 7
				' 日付チェック
				' 適用開始年月チェック
				With NEAG53_vaSp.Sheets(0)
					If .Cells(NewRow, NewCol).Text <> "" Then
						strOld = .Cells(NewRow, NewCol).Text
						
						' The same idea for year-month values, tested against a yyyy/MM format.
						If IsDate(NEAG00.FormatDate(Mid(.Cells(NewRow, NewCol).Text, 3, Len(.Cells(NewRow, NewCol).Text) - 1), "yyyy/MM")) Then
							' Positions 5 and 8 hold year and month in the long layout. A
							' five-character result is written, and otherwise the saved text is
							' kept.
							strDisptmp = Microsoft.VisualBasic.Left(.Cells(NewRow, NewCol).Text, 1) & Mid(.Cells(NewRow, NewCol).Text, 5, 2) & Mid(.Cells(NewRow, NewCol).Text, 8, 2)
							If Len(strDisptmp) = 5 Then
								.Cells(NewRow, NewCol).Text = strDisptmp
							Else
								.Cells(NewRow, NewCol).Text = strOld
							End If
						Else
							.Cells(NewRow, NewCol).Text = strOld
						End If
					End If
				End With
		End Select
		
		' True when the cell left is 2, 4, 10, 12, 13 or 16 to 23. The key buffer is emptied so
		' the next coded cell does not match on keys typed elsewhere.
		If Not (eventArgs.Column <> 2 AndAlso eventArgs.Column <> 4 AndAlso eventArgs.Column <> 10 AndAlso eventArgs.Column <> 12 AndAlso eventArgs.Column <> 13 AndAlso eventArgs.Column <> 16 AndAlso eventArgs.Column <> 17) OrElse (eventArgs.Column >= 18 AndAlso eventArgs.Column <= 23) Then
			strCode = ""
		End If
		
		Exit Sub
ErrorHandler: 
		strMsg = "NEAG53(NEAG53_vaSp_LeaveCell関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
		MsgBox(strMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, Me.Text)
		Exit Sub
	End Sub
	
	''' <summary>
	''' Turns keystrokes in coded columns into a full entry from that column's code list, for the
	''' active row. Each key is added to the shared strCode buffer and compared with the leading
	''' characters of each list entry, and a matching entry replaces the cell text. Columns 2, 13
	''' and 16 to 23 match on one character; columns 4, 10 and 12 match on two.
	''' </summary>
	Private Sub NEAG53_vaSp_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG53_vaSp.KeyPress
		Dim bCheck As Boolean
		Dim strMsg As String = String.Empty
		
		On Error GoTo ErrorHandler
		
		bCheck = False
		' iCount counts every key press in any column and is never reset here. Columns 4, 10 and
		' 12 depend on whether it is even or odd.
		iCount = iCount + 1
		With NEAG53_vaSp.Sheets(0)
			If .ActiveColumnIndex = 2 Then
				' The buffer keeps at most one earlier key before the new one, and matching uses
				' its last character, the key just typed. For example, keys 3, 5, 7 give "3", "35",
				' "57", which match on 3, 5, then 7.
				If Len(strCode) > 1 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				' The loop does not stop at a match, so when several entries share a first
				' character the last one in list order wins.
				For i As Integer = LBound(arrTeiseikbn) To UBound(arrTeiseikbn)
					If Microsoft.VisualBasic.Right(strCode, 1) = Microsoft.VisualBasic.Left(arrTeiseikbn(i), 1) Then
						.Cells(.ActiveRowIndex, 2).Text = arrTeiseikbn(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					' With no match the cell's own text is written back, so the shown value does
					' not change.
					.Cells(.ActiveRowIndex, 2).Text = .Cells(.ActiveRowIndex, 2).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			If .ActiveColumnIndex = 4 Then
				If Trim(.ActiveCell.Text) <> "" Then
					' While the cell already has text, an even-numbered press ends the handler
					' before the buffer changes, so only odd-numbered presses are matched. For
					' example, with presses counted 5, 6 and 7, only the keys of 5 and 7 are used.
					If iCount Mod 2 = 0 Then
						Exit Sub
					End If
				End If
				' The buffer can reach three characters and is cut to its last character on the
				' next key, while matching reads its first two. From an empty buffer, keys 1, 2,
				' 3, 4 give "1", "12", "123", "34": the second and third presses match on "12" and
				' the fourth on "34".
				If Len(strCode) > 2 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrSvcesr) To UBound(arrSvcesr)
					' A one-key buffer such as "1" is compared with the first two characters of
					' each entry, so it matches only an entry that is that one character.
					If Microsoft.VisualBasic.Left(strCode, 2) = Microsoft.VisualBasic.Left(arrSvcesr(i), 2) Then
						.Cells(.ActiveRowIndex, 4).Text = arrSvcesr(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 4).Text = .Cells(.ActiveRowIndex, 4).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			If .ActiveColumnIndex = 10 Then
				' Same parity rule and two-character matching as column 4, using arrSougojgstty.
				If Trim(NEAG53_vaSp.Sheets(0).ActiveCell.Text) <> "" Then
					If iCount Mod 2 = 0 Then
						Exit Sub
					End If
				End If
				If Len(strCode) > 2 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrSougojgstty) To UBound(arrSougojgstty)
					If Microsoft.VisualBasic.Left(strCode, 2) = Microsoft.VisualBasic.Left(arrSougojgstty(i), 2) Then
						.Cells(.ActiveRowIndex, 10).Text = arrSougojgstty(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 10).Text = .Cells(.ActiveRowIndex, 10).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			If .ActiveColumnIndex = 12 Then
				' Same as column 4, using arrSanteikys.
				If Trim(NEAG53_vaSp.Sheets(0).ActiveCell.Text) <> "" Then
					If iCount Mod 2 = 0 Then
						Exit Sub
					End If
				End If
				If Len(strCode) > 2 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrSanteikys) To UBound(arrSanteikys)
					If Microsoft.VisualBasic.Left(strCode, 2) = Microsoft.VisualBasic.Left(arrSanteikys(i), 2) Then
						.Cells(.ActiveRowIndex, 12).Text = arrSanteikys(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 12).Text = .Cells(.ActiveRowIndex, 12).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			If .ActiveColumnIndex = 13 Then
				' Same one-character rule as column 2, using arrSikyugd, with no parity check.
				If Len(strCode) > 1 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrSikyugd) To UBound(arrSikyugd)
					If Microsoft.VisualBasic.Right(strCode, 1) = Microsoft.VisualBasic.Left(arrSikyugd(i), 1) Then
						.Cells(.ActiveRowIndex, 13).Text = arrSikyugd(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 13).Text = .Cells(.ActiveRowIndex, 13).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			' Columns 16 to 23 each repeat the column 2 rule against the one list arrJissiKBN and
			' write only to their own column.
			If .ActiveColumnIndex = 16 Then
				If Len(strCode) > 1 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrJissiKBN) To UBound(arrJissiKBN)
					If Microsoft.VisualBasic.Right(strCode, 1) = Microsoft.VisualBasic.Left(arrJissiKBN(i), 1) Then
						.Cells(.ActiveRowIndex, 16).Text = arrJissiKBN(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 16).Text = .Cells(.ActiveRowIndex, 16).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			If .ActiveColumnIndex = 17 Then
				If Len(strCode) > 1 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrJissiKBN) To UBound(arrJissiKBN)
					If Microsoft.VisualBasic.Right(strCode, 1) = Microsoft.VisualBasic.Left(arrJissiKBN(i), 1) Then
						.Cells(.ActiveRowIndex, 17).Text = arrJissiKBN(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 17).Text = .Cells(.ActiveRowIndex, 17).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			If .ActiveColumnIndex = 18 Then
				If Len(strCode) > 1 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrJissiKBN) To UBound(arrJissiKBN)
					If Microsoft.VisualBasic.Right(strCode, 1) = Microsoft.VisualBasic.Left(arrJissiKBN(i), 1) Then
						.Cells(.ActiveRowIndex, 18).Text = arrJissiKBN(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 18).Text = .Cells(.ActiveRowIndex, 18).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			If .ActiveColumnIndex = 19 Then
				If Len(strCode) > 1 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrJissiKBN) To UBound(arrJissiKBN)
					If Microsoft.VisualBasic.Right(strCode, 1) = Microsoft.VisualBasic.Left(arrJissiKBN(i), 1) Then
						.Cells(.ActiveRowIndex, 19).Text = arrJissiKBN(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 19).Text = .Cells(.ActiveRowIndex, 19).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			If .ActiveColumnIndex = 20 Then
				If Len(strCode) > 1 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrJissiKBN) To UBound(arrJissiKBN)
					If Microsoft.VisualBasic.Right(strCode, 1) = Microsoft.VisualBasic.Left(arrJissiKBN(i), 1) Then
						.Cells(.ActiveRowIndex, 20).Text = arrJissiKBN(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 20).Text = .Cells(.ActiveRowIndex, 20).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			If .ActiveColumnIndex = 21 Then
				If Len(strCode) > 1 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrJissiKBN) To UBound(arrJissiKBN)
					If Microsoft.VisualBasic.Right(strCode, 1) = Microsoft.VisualBasic.Left(arrJissiKBN(i), 1) Then
						.Cells(.ActiveRowIndex, 21).Text = arrJissiKBN(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 21).Text = .Cells(.ActiveRowIndex, 21).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			If .ActiveColumnIndex = 22 Then
				If Len(strCode) > 1 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrJissiKBN) To UBound(arrJissiKBN)
					If Microsoft.VisualBasic.Right(strCode, 1) = Microsoft.VisualBasic.Left(arrJissiKBN(i), 1) Then
						.Cells(.ActiveRowIndex, 22).Text = arrJissiKBN(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 22).Text = .Cells(.ActiveRowIndex, 22).Text
				End If
			End If
		End With
		
		With NEAG53_vaSp.Sheets(0)
			' This is the last coded column. A key typed in any other column passes every block
			' and leaves the buffer as it was.
			If .ActiveColumnIndex = 23 Then
				If Len(strCode) > 1 Then
					strCode = Microsoft.VisualBasic.Right(strCode, 1)
				End If
				strCode = strCode & eventArgs.KeyChar
				For i As Integer = LBound(arrJissiKBN) To UBound(arrJissiKBN)
					If Microsoft.VisualBasic.Right(strCode, 1) = Microsoft.VisualBasic.Left(arrJissiKBN(i), 1) Then
						.Cells(.ActiveRowIndex, 23).Text = arrJissiKBN(i)
						bCheck = True
					End If
				Next 
				
				If Not bCheck Then
					.Cells(.ActiveRowIndex, 23).Text = .Cells(.ActiveRowIndex, 23).Text
				End If
			End If
		End With
		
		Exit Sub
ErrorHandler: 
		' Any error while matching keys is reported here, and the key press ends with no further
		' change.
		strMsg = "NEAG53(NEAG53_vaSp_KeyPress関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
		MsgBox(strMsg, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, Me.Text)
		Exit Sub
	End Sub
End Class
