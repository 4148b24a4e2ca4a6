Option Strict Off
Option Explicit On
''' <summary>
''' Fills the name and version labels when the form loads, built from NEA_MSG_ID and the
''' application's product information, and closes the form when OK is clicked.
''' </summary>
Public Class NEAGHP

	'フォームロード処理
	Private Sub NEAGHP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		'プログラム名・バージョンの表示
		NEAGHP_lblName.Text = NEA_MSG_ID & "（" & My.Application.Info.ProductName & "）"
		' The version is the application's assembly version in its full dotted form.
		NEAGHP_lblVersion.Text = "バージョン " & My.Application.Info.Version.ToString()

	End Sub

	'ＯＫボタンクリックイベント
	Private Sub NEAGHP_cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAGHP_cmdOK.Click

		Me.Close()

	End Sub
End Class
