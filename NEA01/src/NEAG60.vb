' Lets the user pick one of three input screens and opens it for new entry, but only if no data
' exists for it yet. On Execute, the selected option becomes a record type "1", "2" or "3". A
' count query on N9014_GENIDOTBL then checks the current insured number for that type with
' N9014_TRANSKBN '0'. If any row matches, a warning is shown and the form is disposed. Otherwise
' the chosen screen gets its parameters, this form and NEAG00 are hidden, and the screen runs as a
' modal dialog.
Option Strict Off
Option Explicit On
Public Class NEAG60

	'----------------------------------------------------------------
	' メニュー表示
	'----------------------------------------------------------------
	Private Sub mnuOptNormalMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Restores the minimize and maximize boxes and hides the title-bar help button.
		Me.MinimizeBox = True
		Me.MaximizeBox = True
		Me.HelpButton = False
	End Sub
	
	'----------------------------------------------------------------
	' ヘルプウィンドウの表示
	'----------------------------------------------------------------
	Private Sub mnuOptHelpMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' WinForms shows the help button only when both the minimize and maximize boxes are off,
		' so both are cleared here.
		Me.MinimizeBox = False
		Me.MaximizeBox = False
		Me.HelpButton = True
	End Sub
	
	'最新情報抽出レコードセットの保留
	Private m_retNEAG60info As New ADODB.Recordset
	
	'----------------------------------------------------------------
	' 実行ボタン押下時処理
	'----------------------------------------------------------------
	Private Sub cmdExec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExec.Click
		
		Dim sSql As String
		
		Dim sGamenID As String
		
		sGamenID = String.Empty
		
		On Error GoTo cmdExec_Click_Error
		
		'選択されている画面の選択
		If optGamenID_NEAG61.Checked = True Then
			sGamenID = "1"
		Else
			If optGamenID_NEAG62.Checked = True Then
				sGamenID = "2"
			Else
				' Any state other than the first two options checked falls through to type "3".
				sGamenID = "3"
			End If
		End If
		
		'抽出結果確認ADOの解放
		If m_retNEAG60info.State = ADODB.ObjectStateEnum.adStateOpen Then
			m_retNEAG60info.Close()
		End If
		
		'原案作成委託料情報テーブル最新情報データ抽出
		sSql = "SELECT COUNT(*) "
		' Mid takes up to 10 characters starting at the second, so an 11-character number loses
		' its first character. Single quotes are doubled to keep the SQL literal intact.
		sSql = sSql & "FROM N9014_GENIDOTBL WHERE N9014_HOKENSYANO='" & Replace(Mid(NEA_Comn.g_strHihknNo, 2, 10), "'", "''")
		sSql = sSql & "' AND N9014_RECKBN='" & sGamenID
		sSql = sSql & "' AND N9014_TRANSKBN='0'"
		
		m_retNEAG60info = New ADODB.Recordset
		m_retNEAG60info = NEA_Comn.NEA_GetMdbRcd(sSql)
		
		' COUNT(*) returns one row with one field, which is read before the recordset is closed.
		Dim iCount As Integer = CInt(m_retNEAG60info.Fields(0).Value)
		
		'抽出結果確認ADOの解放
		If m_retNEAG60info.State = ADODB.ObjectStateEnum.adStateOpen Then
			m_retNEAG60info.Close()
		End If
		
		If iCount > 0 Then
			MsgBox("選択された情報は既に入力データが存在するため" & vbNewLine & "新規に作成できません。" & vbNewLine & vbNewLine & "入力データを修正してください。", MsgBoxStyle.Exclamation, Me.Text)
			Me.Dispose()
			Exit Sub
		End If
		
		Select Case sGamenID
			Case "1" 'NEAG61へ遷移
				Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
				
				NEAG61.NEAG61_SetParam("", "0")
				
				Me.Cursor = System.Windows.Forms.Cursors.Default
				
				'NEAG60を閉じる
				Me.Hide()
				NEAG00.Visible = False
				NEAG61.ShowDialog()
				NEAG61.Dispose()
			Case "2" 'NEAG62へ遷移
				Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
				
				' NEAG62 serves both type "2" and type "3", and the first argument tells it which
				' one.
				NEAG62.NEAG62_SetParam("2", "", "0")
				
				Me.Cursor = System.Windows.Forms.Cursors.Default
				
				'NEAG60を閉じる
				Me.Hide()
				NEAG00.Visible = False
				NEAG62.ShowDialog()
				NEAG62.Dispose()
			Case "3" 'NEAG63へ遷移
				Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
				
				NEAG62.NEAG62_SetParam("3", "", "0")
				
				Me.Cursor = System.Windows.Forms.Cursors.Default
				
				'NEAG60を閉じる
				Me.Hide()
				NEAG00.Visible = False
				NEAG62.ShowDialog()
				NEAG62.Dispose()
		End Select
		
		Exit Sub
		
cmdExec_Click_Error: 
		
		'抽出結果確認ADOの解放
		If m_retNEAG60info.State = ADODB.ObjectStateEnum.adStateOpen Then
			m_retNEAG60info.Close()
		End If
		
		' End terminates the whole application after the message, not just this form.
		MsgBox("NEAG60(cmdExec_Click)でエラーが発生しました。" & vbNewLine & vbNewLine & " Code=" & Err.Number & vbNewLine & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
		End
		
	End Sub
	
	Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
		
		Me.Close()
		
	End Sub
	
	'----------------------------------------------------------------
	' フォームロード
	'----------------------------------------------------------------
	Private Sub NEAG60_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		'フォームを画面中央に
		Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
		' Centers the form on the primary screen. For example, a 1080-pixel-high screen and a
		' 400-pixel form give Top = 340.
		Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
		
	End Sub
End Class
