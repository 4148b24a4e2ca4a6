' Resets and closes the NEAG56 form. The reset button runs two passes of NEAG56_AllCtrlSet over
' every control on the form: the first restores background colours and the second clears text.
' Ending the form shows NEAG00 again, both through the End button and through the FormClosed
' handler. Every handler reports failures in an error box that names the routine, with the Err
' code and reason.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Win.Spread.SheetSkins

Partial Public Class NEAG56
    Inherits System.Windows.Forms.Form

#Region "フォームクロースイベント"
    '''<summary>
    '''フォームクロースイベント
    '''</summary>
    Private Sub NEAG56_FormClosed() Handles Me.FormClosed

        Dim strErrMsg As String

        strErrMsg = String.Empty

        Try
            ' This runs on every close, including the one started by the End button, so NEAG00
            ' always comes back.
            NEAG00.Visible = True

        Catch ex As Exception
            ' Err is filled from the caught exception, so Number and Description describe it.
            strErrMsg = "NEAG56(NEAG56_FormClosed関数)でエラーが発生しました。" & vbCrLf _
                        & vbCrLf & " Code=" & Err.Number & vbCrLf _
                        & " Reason=" & Err.Description
            MessageBox.Show(strErrMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "リセットボタン押下"
    '''<summary>
    '''リセットボタン押下
    '''</summary>
    Private Sub NEAG56_cmdReset_Click() Handles NEAG56_cmdReset.Click

        Dim strErrMsg As String
        strErrMsg = String.Empty

        Try
            '******************************************************************************
            'アクティブコントロールの色テキストのクリア
            '******************************************************************************

            ' 背景色を通常の色に戻す
            If Not NEAG56_AllCtrlSet(Me, ProcessType.BackColorReset) Then
                ' A False result stops the reset here, and text is left uncleared.
                Exit Sub
            End If

            'テキストをクリア
            If Not NEAG56_AllCtrlSet(Me, ProcessType.TextClear) Then
                Exit Sub
            End If
        Catch ex As Exception
            strErrMsg = "NEAG56(NEAG56_cmdReset_Click関数)でエラーが発生しました。" & vbCrLf _
                        & vbCrLf & " Code=" & Err.Number & vbCrLf _
                        & " Reason=" & Err.Description
            MessageBox.Show(strErrMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region "終了ボタン押下"
    '''<summary>
    '''終了ボタン押下
    ''' </summary>
    Private Sub NEAG56_cmdEnd_Click() Handles NEAG56_cmdEnd.Click

        Dim strErrMsg As String
        strErrMsg = String.Empty

        Try
            ' Close raises FormClosed above, which also makes NEAG00 visible.
            Me.Close()
            NEAG00.Visible = True

        Catch ex As Exception
            strErrMsg = "NEAG56(NEAG56_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf _
                        & vbCrLf & " Code=" & Err.Number & vbCrLf _
                        & " Reason=" & Err.Description
            MessageBox.Show(strErrMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

End Class
