' Sets ForeColor back to black for controls named in dtRef, either only the rows flagged as
' changed or all rows. It also forwards LostFocus from two number text boxes and four date combo
' boxes to shared handlers, but only when g_intTeiseiInfKbn is 3. Controls are located by name
' anywhere in the form's control tree.
Option Strict Off
Option Explicit On

Partial Friend Class NEAG04
    Inherits System.Windows.Forms.Form

#Region "定数宣言"
    '==========================
    '定数宣言
    '==========================

#End Region

#Region "クラス変数"
#End Region

    Public Delegate Sub InvokeDelegate()

#Region "関数"
    ''' <summary>
    ''' ForeColor設定関数
    ''' </summary>
    ''' <param name="blnFlag">True:修正モード指定</param>
    Private Sub NEAG04_SetForeColor(blnFlag As Boolean)
        Try
            If blnFlag = True Then
                Dim rows() As DataRow
                Dim intcnt As Integer
                '変更フラグがあるコントロールのForeColor設定
                rows = dtRef.Select("変更フラグ='1'")
                For intcnt = 0 To rows.Length - 1
                    ' Find also searches nested containers. Indexing (0) assumes a match, so an
                    ' unknown name raises an exception that goes to the Catch, and the remaining
                    ' controls keep their color.
                    Controls.Find(rows(intcnt).Item("コントロール名"), True)(0).ForeColor = Color.Black
                Next
            Else
                For r As Integer = 0 To dtRef.Rows.Count - 1
                    Controls.Find(dtRef.Rows(r).Item("コントロール名"), True)(0).ForeColor = Color.Black
                Next
            End If
        Catch ex As Exception
            Dim strMsg As String
            ' Err.Number and Err.Description describe the caught exception; after the message is
            ' shown, the error goes back to the caller.
            strMsg = String.Format("{0}({1}関数)でエラーが発生しました。{2}{2}" & _
                                    " Code={3}{2}" & _
                                    " Reason={4}", _
                                    GAMEN_ID, _
                                    "NEAG04_SetForeColor", _
                                    vbNewLine, _
                                    Err.Number, _
                                    Err.Description)
            MessageBox.Show(strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Throw ex
        End Try
    End Sub
#End Region

#Region "イベント"
    ''' <summary>
    ''' 高額介護合算被保険者番号　LostFocusイベント
    ''' </summary>
    ''' <param name="sender">入力対象コントロール</param>
    ''' <remarks>訂正の処理区分だった場合</remarks>
    Private Sub NEAG04_SharedEventHandler_LostFocus(sender As Object, e As EventArgs) Handles NEAG04_txtHiHKNNo.LostFocus, NEAG04_txtKiSaiHKNNo.LostFocus
        'イベント制御
        If g_intTeiseiInfKbn <> 3 Then
            Exit Sub
        End If
        NEAG04_SharedEventHandler(sender)
    End Sub

    ''' <summary>
    ''' 資格喪失年月日　LostFocusイベント
    ''' </summary>
    ''' <param name="sender">入力対象コントロール</param>
    Private Sub NEAG04_SharedEventHandlerYMD_LostFocus(sender As Object, e As EventArgs) Handles NEAG04_cboIDoYMDYY.LostFocus, NEAG04_cboIDoYMDMM.LostFocus, NEAG04_cboIDoYMDDD.LostFocus, NEAG04_cboIDoYMDGG.LostFocus
        'イベント制御
        If g_intTeiseiInfKbn <> 3 Then
            Exit Sub
        End If
        ' Each date-part combo box passes itself as sender, so one routine serves all four.
        NEAG04_SharedEventHandlerYMD(sender)
    End Sub
#End Region

End Class
