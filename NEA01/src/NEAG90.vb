' Lets the user view and save a six-digit insurer number for one record, keyed by part of
' g_strHihknNo. On load the form centres itself and fills the text box from NEAP01_KiSaiHKNNO_Get,
' passing m_isDataExistFlg to it. The Exec handler later reads that flag to choose between
' inserting a new N9013_KANKSTTBL row and updating the existing one. After validation, the SQL
' text is sent through NEA_RequestQuery, and the form closes only when that call returns True.
Option Strict Off
Option Explicit On
Public Class NEAG90
	'データ存在フラグ
	Dim m_isDataExistFlg As Boolean = False

	'フォームロード処理
	Private Sub NEAG90_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim wkErrMsg as String = String.Empty

		Try
			'画面の中央表示
			Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
			Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

			'保険者番号を取得し設定
			NEAG90_txtKiSaiHKNNo.Text = NEAP01_KiSaiHKNNO_Get(m_isDataExistFlg)

		Catch ex As Exception
			' Err is filled from the caught exception, so its number and description are shown
			' rather than the exception object itself.
			wkErrMsg = "NEAG90(Form_Load)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
			System.Windows.Forms.MessageBox.Show(wkErrMsg, Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
		End Try

	End Sub

    '実行ボタンクリックイベント
    Private Sub NEAG90_cmdExec_Click(sender As Object, e As EventArgs) Handles NEAG90_cmdExec.Click
        Dim wkKiSaiHKNNo As String = String.Empty
        Dim wkErrMsg As String = String.Empty
        Dim wkSQLMsg As String = String.Empty
        Dim wkSQLCd As Integer = 0
        Dim wkSQLText As String = String.Empty

        Try


            '初期設定
            NEAG90_txtKiSaiHKNNo.BackColor = System.Drawing.ColorTranslator.FromOle(16777215)

            ' 入力チェック
            wkKiSaiHKNNo = NEAG90_txtKiSaiHKNNo.Text

            wkErrMsg = ""
            ' An empty box skips both checks, so an empty insurer number goes on to be written to
            ' the table.
            If Not String.IsNullOrEmpty(NEAG90_txtKiSaiHKNNo.Text) Then
                ' The pattern matches when any character is not a digit. For example, "12A456" is
                ' rejected here, while "12345" passes this check and then fails the length check
                ' below.
                If wkKiSaiHKNNo Like "*[!0-9]*" Then '数字のみであること
                    System.Windows.Forms.MessageBox.Show(
                        "入力された項目にエラーがあります。" & vbCrLf & vbCrLf &
                        "証記載保険者番号に数字以外の値が入力されています。" &
                        "もう一度入力してください。",
                        Me.Text,
                        System.Windows.Forms.MessageBoxButtons.OK,
                        System.Windows.Forms.MessageBoxIcon.Exclamation
                    )

                    NEAG90_txtKiSaiHKNNo.Focus()
                    NEAG90_txtKiSaiHKNNo.BackColor = System.Drawing.ColorTranslator.FromOle(12632319)
                    Exit Sub
                ElseIf Not Len(wkKiSaiHKNNo) = 6 Then '6桁であること
                    System.Windows.Forms.MessageBox.Show(
                        "入力された項目にエラーがあります。" & vbCrLf & vbCrLf &
                        "証記載保険者番号の桁数に誤りがあります。" &
                        "もう一度入力してください。",
                        Me.Text,
                        System.Windows.Forms.MessageBoxButtons.OK,
                        System.Windows.Forms.MessageBoxIcon.Exclamation
                    )

                    NEAG90_txtKiSaiHKNNo.Focus()
                    NEAG90_txtKiSaiHKNNo.BackColor = System.Drawing.ColorTranslator.FromOle(12632319)
                    Exit Sub
                End If
            End If

            '新規か？
            If m_isDataExistFlg = False Then
                wkSQLText = "INSERT INTO  N9013_KANKSTTBL VALUES( "
                ' Mid takes 10 characters starting at the second. For example, "A1234567890" gives
                ' "1234567890". The UPDATE's WHERE clause uses the same slice, so both statements
                ' target the same key.
                wkSQLText += "'" & Mid(g_strHihknNo, 2, 10) & "'"
                wkSQLText += ", '" & wkKiSaiHKNNo & "'"
                wkSQLText += ", 'NEA01'"
                ' Both timestamp columns get Now, each read separately, converted to text in the
                ' current culture's date format and wrapped in # delimiters.
                wkSQLText += ", #" & Now & "#"
                wkSQLText += ", #" & Now & "#"
                wkSQLText += ",NULL)"
            Else
                wkSQLText = "UPDATE N9013_KANKSTTBL  "
                wkSQLText += "SET N9013_KISAIHKNNO='" & wkKiSaiHKNNo & "'"
                wkSQLText += ", N9013_SYSUPDDATE=#" & Now & "#"
                wkSQLText += " WHERE N9013_FUKUSJMSNO='" & Mid(g_strHihknNo, 2, 10) & "'"
            End If

            '実行する。
            If Not NEA_RequestQuery(wkSQLText, wkSQLCd, wkSQLMsg) Then
                System.Windows.Forms.MessageBox.Show(
                    "SQL文の実行エラーが発生しました。" & vbCrLf & vbCrLf &
                    " Code=" & wkSQLCd & vbCrLf &
                    " Reason=" & wkSQLMsg,
                    Me.Text,
                    System.Windows.Forms.MessageBoxButtons.OK,
                    System.Windows.Forms.MessageBoxIcon.Error
                )
                Exit Sub
            End If
            Me.Close()

        Catch ex As Exception
            wkErrMsg = "NEAG90(NEAG90_cmdExec_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
            System.Windows.Forms.MessageBox.Show(wkErrMsg, Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    'キープレス
    Private Sub NEAG90_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG90_txtKiSaiHKNNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter (character code 13) moves focus forward, wrapping around the form's controls, so
        ' the key acts like Tab.
        If KeyAscii = 13 Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    '閉じるボタンクリック
    Private Sub NEAG90_cmdEnd_Click(sender As Object, e As EventArgs) Handles NEAG90_cmdEnd.Click
        Me.Close()
    End Sub
End Class
