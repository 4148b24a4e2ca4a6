' Checks whether correction input already exists for the selected record kind and, if none does,
' opens the matching entry form. On Execute, the checked option becomes kind "1", "2" or "3". Rows
' in N9015_GENTEITBL for the current insured number, that kind and TRANSKBN "0" are counted. Any
' count above zero ends with a warning. Otherwise this form and NEAG00 are hidden, NEAG65 or
' NEAG66 is primed through its SetParam method and shown modally. The shared recordset is closed
' before reuse and in the error handler.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Public Class NEAG64
	Inherits System.Windows.Forms.Form
	
	Dim m_retNEAG64info As New ADODB.Recordset '情報取得結果を受ける
	
	''' <summary>
	''' Switches the title bar to minimize/maximize buttons and hides the help button.
	''' </summary>
	Private Sub mnuOptNormalMenuItem_Click(sender As Object, e As EventArgs)
		MinimizeBox = True
		MaximizeBox = True
		HelpButton = False
	End Sub
	Private Sub mnuOptHelpMenuItem_Click(sender As Object, e As EventArgs)
		MinimizeBox = False
		MaximizeBox = False
		HelpButton = True
	End Sub
	
	Private Sub cmdExec_Click(sender As Object, e As EventArgs) Handles cmdExec.Click
		
		Dim strSelectSql As String
		Dim strGamenID As String = String.Empty
		
		On Error GoTo NEAG64_cmdExec_Click
		
		'処理する画面を判定
		If optGamenID_NEAG65.Checked Then
			strGamenID = "1"
		Else
			If optGamenID_NEAG66.Checked Then
				strGamenID = "2"
			Else
				' Any state other than the first two options checked falls through to kind "3".
				strGamenID = "3"
			End If
		End If
		
		'Recordsetがオープンされていたらクローズする
		If m_retNEAG64info.State = ADODB.ObjectStateEnum.adStateOpen Then
			m_retNEAG64info.Close()
		End If
		
		strSelectSql = "SELECT COUNT(*) "
		' Mid(…, 2, 10) drops the first character of g_strHihknNo and keeps up to ten more. Single
		' quotes are doubled so the value stays inside the SQL literal.
		strSelectSql = strSelectSql & "FROM N9015_GENTEITBL " & "WHERE N9015_HOKENSYANO='" & Replace(Mid(g_strHihknNo, 2, 10), "'", "''")
		strSelectSql = strSelectSql & "' AND N9015_RECKBN='" & strGamenID
		strSelectSql = strSelectSql & "' AND N9015_TRANSKBN='" & "0" & "'"
		
		'SQL発行
		m_retNEAG64info = New ADODB.Recordset
		m_retNEAG64info = NEA_GetMdbRcd(strSelectSql)
		
		' COUNT(*) always returns one row with one column, so field 0 holds the count.
		Dim intCount As Integer = CInt(m_retNEAG64info.Fields(0).Value)
		m_retNEAG64info.Close()
		
		'入力データが存在する場合
		If intCount > 0 Then
			MsgBox("選択された情報は既に入力データが存在するため" & vbCrLf & "新規に作成できません。" & vbCrLf & vbCrLf & "入力データを修正してください。", MsgBoxStyle.Exclamation, Me.Text)
			' Closes this form without opening any entry form.
			Call Dispose()
			Exit Sub
		End If
		
		Select Case strGamenID
			Case "1"
				'原案作成委託料訂正連絡票（基本情報）
				'処理中ポインターに変更
				Cursor = System.Windows.Forms.Cursors.WaitCursor
				
				NEAG65.NEAG65_SetParam("", "0")
				
				'デフォルトのポインターに戻す
				Cursor = System.Windows.Forms.Cursors.Default
				
				Call Hide()
				NEAG00.Visible = False
				
				NEAG65.ShowDialog()
				
				NEAG65.Dispose()
				
			Case "2"
				'原案作成委託料訂正連絡票（保険者単位・証記載保険者単位）情報
				'処理中ポインターに変更
				Cursor = System.Windows.Forms.Cursors.WaitCursor
				
				' NEAG66 serves both kind 2 and kind 3, so the kind is passed as the first
				' argument.
				NEAG66.NEAG66_SetParam("2", "", "0")
				
				'デフォルトのポインターに戻す
				Cursor = System.Windows.Forms.Cursors.Default
				
				Call Hide()
				NEAG00.Visible = False
				
				NEAG66.ShowDialog()
				
				NEAG66.Dispose()
				
			Case "3"
				'原案作成委託料訂正連絡票（事業所単位）情報
				'処理中ポインターに変更
				Cursor = System.Windows.Forms.Cursors.WaitCursor
				NEAG66.NEAG66_SetParam("3", "", "0")
				'デフォルトのポインターに戻す
				Cursor = System.Windows.Forms.Cursors.Default
				
				Call Hide()
				NEAG00.Visible = False
				
				NEAG66.ShowDialog()
				
				NEAG66.Dispose()
				
		End Select
		
		Exit Sub
		
' After reporting the error, End terminates the whole application rather than returning to the
' form.
NEAG64_cmdExec_Click: 
		
		If m_retNEAG64info.State = ADODB.ObjectStateEnum.adStateOpen Then
			m_retNEAG64info.Close()
		End If
		
		MsgBox("NEAG64(cmdExec_Click)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
		
		End
		
	End Sub
	
	Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
		
		Me.Close()
		
	End Sub
	
	Private Sub NEAG64_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Centers the form on the primary screen. For example, a 1920-pixel-wide screen and a
		' 400-pixel-wide form give Left = 760.
		Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
		Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
	End Sub
	
End Class
