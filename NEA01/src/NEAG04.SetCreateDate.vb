' Stores a creation date and a transfer kind from the caller in form fields, and reports any error
' in a critical message box.
Option Strict Off
Option Explicit On
Partial Friend Class NEAG04
	Inherits System.Windows.Forms.Form
	
	Public WithEvents NAGG04_stbStatusBar As System.Windows.Forms.StatusStrip
	Public WithEvents NEAG04_cmdSearch As System.Windows.Forms.Button
	
	Public Sub NEAG04_SetCreateDate(ByVal strCreateDate As String, ByVal strTranskbn As String) '確定 2017/01/31 Bと繋ぐバックデータ用
		
		On Error GoTo ErrorHandler 
		
		m_strTblCreateDate = strCreateDate '確定 2017/01/31 Bと繋ぐバックデータ用
		m_strTranskbn = strTranskbn '確定 2017/01/31 Bと繋ぐバックデータ用
		
		Exit Sub
		
ErrorHandler: 
		' Shows the error number and description with the form title as caption, then returns, so
		' the caller gets no exception.
		MsgBox("NEAG04(NEAG04_SetCreateDate関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
	End Sub
End Class
