' Handles the form's reset, end and closed events, with each handler wrapping its work in its own
' error trap. Reset selects NEAG57_optSyuuSei and then makes two passes over the form with
' NEAG57_AllCtrlSet, first restoring background colours and then clearing values. End closes the
' form and sets NEAG00.Visible. Closing the form raises FormClosed, which sets NEAG00.Visible
' again, so NEAG00 is shown however the form is closed.
Partial Public Class NEAG57
    Inherits System.Windows.Forms.Form

#Region "NEAG57_FormClosed"

    '******************************************************************************
    '機能：フォームクローズイベント
    '
    '備考：
    '******************************************************************************
    Private Sub NEAG57_FormClosed() Handles Me.FormClosed
        ' Built with NameOf so the handler name in the error text follows any rename.
        Const THIS_PRG_NAME As String = "NEAG57(" & NameOf(NEAG57_FormClosed) & "関数)"

        Dim strErrReason As String = String.Empty

        Try
            'デモ用メニューを表示
            NEAG00.Visible = True
        Catch ex As Exception
            ' Err.Number and Err.Description reflect the caught exception, so the message uses
            ' them rather than ex.
            strErrReason = THIS_PRG_NAME & "でエラーが発生しました。" & vbCrLf & vbCrLf & _
                           " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
            MessageBox.Show(strErrReason, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

#End Region

#Region "NEAG57_cmdReset_Click"

    '******************************************************************************
    '機能：フォームの入力値のクリア
    '
    '引数：なし
    '戻値：なし
    '
    '備考：
    '******************************************************************************
    Private Sub NEAG57_cmdReset_Click() Handles NEAG57_cmdReset.Click
        Const THIS_PRG_NAME As String = "NEAG57(" & NameOf(NEAG57_cmdReset_Click) & "関数)"

        Dim intRtn As Integer = 0                   'サブ関数の戻り値
        Dim strErrReason As String = String.Empty   'エラー内容

        ' Colours are reset before values are cleared. A False from either pass ends the handler
        ' here without showing a message.
        Try

            NEAG57_optSyuuSei.Checked = True

            'コントロールの背景色を通常色に戻す
            If Not NEAG57_AllCtrlSet(Me, ProcessType.BackColorReset) Then Exit Sub

            'コントロールの値をクリアする
            If Not NEAG57_AllCtrlSet(Me, ProcessType.TextClear) Then Exit Sub

        Catch ex As Exception
            strErrReason = THIS_PRG_NAME & "でエラーが発生しました。" & vbCrLf & vbCrLf & _
                           " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
            MessageBox.Show(strErrReason, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
#End Region

#Region "NEAG57_cmdEnd_Click"

    '******************************************************************************
    '機能：フォームを閉じる
    '
    '引数：なし
    '戻値：なし
    '
    '備考：
    '******************************************************************************
    Private Sub NEAG57_cmdEnd_Click() Handles NEAG57_cmdEnd.Click
        Const THIS_PRG_NAME As String = "NEAG57(" & NameOf(NEAG57_cmdEnd_Click) & "関数)"

        Dim strErrReason As String = String.Empty   'エラー内容

        ' Me.Close raises FormClosed before the next line runs, so NEAG00 is made visible there
        ' first and again here.
        Try

            '汎用検索画面を閉じる
            Me.Close()

            'デモ用メニューを表示
            NEAG00.Visible = True

        Catch ex As Exception
            strErrReason = THIS_PRG_NAME & "でエラーが発生しました。" & vbCrLf & vbCrLf & _
                           " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
            MessageBox.Show(strErrReason, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

#End Region

End Class
