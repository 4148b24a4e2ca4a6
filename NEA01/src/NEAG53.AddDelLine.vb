' Code-behind for a form built around a single FarPoint spread sheet (sheet 0). On closing, the
' form disposes itself and shows NEAG00 again. An add button appends one row, up to 9,999 rows,
' and gives selected columns of the new row combo cell types. A delete button removes the active
' row after the user confirms, but it never removes the last remaining row. A public setter stores
' a creation date and a transfer value in form fields. Each handler traps runtime errors with On
' Error GoTo and reports them in a critical message box instead of propagating them.
Option Strict Off
Option Explicit On

Partial Friend Class NEAG53
    Inherits System.Windows.Forms.Form


    '*******************************************************************************
    '*　処理概要　：　フォームクローズイベント
    '*******************************************************************************
    Private Sub NEAG53_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        Dim strNEAMsg As String = String.Empty            'エラーメッセージ制御

        On Error GoTo NEAG53_FormClosed_Err

        ' Dispose runs before NEAG00 is made visible, so an error raised here jumps to the handler
        ' and leaves NEAG00 hidden.
        Call Me.Dispose()

        ' コントロールに対するイベント処理がなくなる

        ' 他のフォームの表示指定
        NEAG00.Visible = True

        Exit Sub

' Reached only through the On Error jump. The message joins the routine name, Err.Number and
' Err.Description, and then the sub simply ends, so the caller never sees the error.
NEAG53_FormClosed_Err:        'エラー発生時ステートメント
        strNEAMsg = "NEAG53(NEAG53_FormClosed関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
                & " Code=" & Err.Number & vbCrLf _
                & " Reason=" & Err.Description
        MsgBox(strNEAMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

    '*******************************************************************************
    '*　処理概要　：　行追加イベント
    '*******************************************************************************
    Private Sub NEAG53_cmdAddLine_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG53_cmdAddLine.Click
        Dim strNEAMsg As String = String.Empty            'エラーメッセージ制御

        On Error GoTo NEAG53_cmdAddLine_Click_ERR

        'SPREAD行数が9999未満の場合、決定ボタンにより行を追加可とし、
        '追加する行の中にコンボボックスセットを追加しておく
        If NEAG53_vaSp.Sheets(0).RowCount < 9999 Then
            ' The guard above allows at most 9,999 rows. At 9,998 rows one more row is added,
            ' giving 9,999. At 9,999 rows the limit message is shown instead.
            With NEAG53_vaSp.Sheets(0)
                ' After the increment the new row's index is RowCount - 1. For example, with 5
                ' rows the count becomes 6 and the cells below address row index 5.
                .RowCount = .RowCount + 1                       '行数を追加する
                ' Only the listed column indexes get a combo cell type. Columns such as 0, 1, 3,
                ' 5–9, 11, 14 and 15 keep their default cell type in the new row.
                .Cells(.RowCount - 1, 2).CellType = cmbTeiseikbnType   '2  提供形態
                .Cells(.RowCount - 1, 4).CellType = cmbSvcesrType   '4  サービス種類
                .Cells(.RowCount - 1, 10).CellType = cmbSougojgsttyType  '10 総合事業種類
                .Cells(.RowCount - 1, 12).CellType = cmbSanteikysType  '12 算定期間
                .Cells(.RowCount - 1, 13).CellType = cmbSikyugdType    '13 支給限度額管理対象サービス
                .Cells(.RowCount - 1, 16).CellType = cmbJigyotysType    '16 事業対象
                .Cells(.RowCount - 1, 17).CellType = cmbYosienYitiType    '17 要支援１
                .Cells(.RowCount - 1, 18).CellType = cmbYosienNiType    '18 要支援２
                .Cells(.RowCount - 1, 19).CellType = cmbYokaigoYitiType    '19 要介護１
                .Cells(.RowCount - 1, 20).CellType = cmbYokaigoNiType    '20 要介護２
                .Cells(.RowCount - 1, 21).CellType = cmbYokaigoSanType    '21 要介護３
                .Cells(.RowCount - 1, 22).CellType = cmbYokaigoShiType    '22 要介護４
                .Cells(.RowCount - 1, 23).CellType = cmbYokaigoGoType    '23 要介護５
                .Cells(.RowCount - 1, 24).CellType = cmbUndoknktSeiType    '24 運動機能向上加算
                .Cells(.RowCount - 1, 25).CellType = cmbEiyomngtSeiType    '25 栄養管理体制加算
                .Cells(.RowCount - 1, 26).CellType = cmbKokuknktSeiType    '26 口腔機能向上加算
                .Cells(.RowCount - 1, 27).CellType = cmbJigyohyokkSnType    '27 事業所評価加算


            End With

        Else
            'SPREAD行数上限を超えていた場合、エラーメッセージ

            MsgBox("レコード数が最大限の" + "9999件" + "を超えています。", MsgBoxStyle.Critical, Me.Text)

        End If

        Exit Sub

NEAG53_cmdAddLine_Click_ERR:        'エラー発生時ステートメント
        strNEAMsg = "NEAG53(NEAG53_cmdAddLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
        & " Code=" & Err.Number & vbCrLf _
        & " Reason=" & Err.Description
        MsgBox(strNEAMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

    '*******************************************************************************
    '*　処理概要　：　行削除イベント
    '*******************************************************************************
    Private Sub NEAG53_cmdDelLine_Click(eventSender As Object, eventArgs As EventArgs) Handles NEAG53_cmdDelLine.Click

        Dim strNEAMsg As String = String.Empty            'エラーメッセージ制御

        On Error GoTo NEAG53_cmdDelLine_Click_ERR

        Dim VaSpreadSheet1 As FarPoint.Win.Spread.SheetView

        VaSpreadSheet1 = NEAG53_vaSp.Sheets(0)

        ' With exactly one row nothing happens and no message is shown, so the sheet always keeps
        ' at least one row.
        If VaSpreadSheet1.RowCount > 1 Then    '行数が1件より大きい場合

            If MsgBox("選択された行を削除してもよろしいですか?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = vbYes Then
                ' Only the single row at ActiveRowIndex is removed, even if the user has selected
                ' several rows.
                Call VaSpreadSheet1.Rows(VaSpreadSheet1.ActiveRowIndex).Remove()

            End If
        End If

        Exit Sub

NEAG53_cmdDelLine_Click_ERR:        'エラー発生時ステートメント
        strNEAMsg = "NEAG53(NEAG53_cmdDelLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
        & " Code=" & Err.Number & vbCrLf _
        & " Reason=" & Err.Description
        MsgBox(strNEAMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

    '*******************************************************************************
    '*　処理概要　：　集約前情報予定表ヘッダテーブル作成時の現在日時セット
    '*******************************************************************************
    Public Sub NEAG53_SetCreateDate(strCreateDate As String, strTranskbn As String)

        Dim strNEAMsg As String = String.Empty            'エラーメッセージ制御

        On Error GoTo NEAG53_SetCreateDate_Err

        '集約前情報予定表ヘッダテーブル作成時の現在日時を保持
        m_strTblCreateDate = strCreateDate
        ' Both arguments are stored as given, with no checks, and each call overwrites the values
        ' from the previous call.
        m_strTranskbn = strTranskbn

        Exit Sub

' Assigning two strings is unlikely to fail, but the same reporting pattern as the other handlers
' is kept here.
NEAG53_SetCreateDate_Err:        'エラー発生時ステートメント
        strNEAMsg = "NEAG53(NEAG53_SetCreateDate関数)でエラーが発生しました。" & vbCrLf & vbCrLf _
        & " Code=" & Err.Number & vbCrLf _
        & " Reason=" & Err.Description
        MsgBox(strNEAMsg, MsgBoxStyle.Critical, Me.Text)

    End Sub

End Class
