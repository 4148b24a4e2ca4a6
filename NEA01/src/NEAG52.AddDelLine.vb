' Adds and removes rows on the first sheet of the FarPoint Spread grid, stores two strings
' supplied by callers, and handles the form's closing. Adding grows the sheet by one row, up to
' 9999 rows, and gives fixed columns of the new row the cell types held in the form's cmb fields.
' Deleting removes the active row after a Yes/No prompt, but never the last remaining row. Closing
' disposes the form and shows NEAG00 again. Each routine catches runtime errors itself and shows
' the code and reason in a message box.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Friend Class NEAG52
	Inherits System.Windows.Forms.Form

    Private Sub NEAG52_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error GoTo FormClosed_Err

        ' The form is disposed first and NEAG00 is shown afterwards, so control returns to NEAG00
        ' once this form is gone.
        Me.Dispose()

        NEAG00.Visible = True
        Exit Sub

FormClosed_Err:
        MsgBox("NEAG52(NEAG52_FormClosed)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)
    End Sub
	
    Private Sub NEAG52_cmdAddLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG52_cmdAddLine.Click
        On Error GoTo cmdAddLine_Err

        ' Caps the sheet at 9999 rows: at 9998 rows one more is added, and at 9999 rows only the
        ' warning appears.
        If NEAG52_vaSp.Sheets(0).RowCount < 9999 Then
            With NEAG52_vaSp.Sheets(0)
                .RowCount = .RowCount + 1

                ' RowCount - 1 is the index of the row just added, so with 5 rows the types go to
                ' row index 4. Columns not listed here keep the sheet's default cell type.
                .Cells(.RowCount - 1, 1).CellType = cmbIdokbnType
                .Cells(.RowCount - 1, 3).CellType = cmbSvcesrType
                .Cells(.RowCount - 1, 9).CellType = cmbSougojgsttyType
                .Cells(.RowCount - 1, 11).CellType = cmbSanteikysType
                .Cells(.RowCount - 1, 12).CellType = cmbSikyugdType
                .Cells(.RowCount - 1, 15).CellType = cmbJigyotysType
                .Cells(.RowCount - 1, 16).CellType = cmbYosienYitiType
                .Cells(.RowCount - 1, 17).CellType = cmbYosienNiType
                .Cells(.RowCount - 1, 18).CellType = cmbYokaigoYitiType
                .Cells(.RowCount - 1, 19).CellType = cmbYokaigoNiType
                .Cells(.RowCount - 1, 20).CellType = cmbYokaigoSanType
                .Cells(.RowCount - 1, 21).CellType = cmbYokaigoSiType
                .Cells(.RowCount - 1, 22).CellType = cmbYokaigoGoType
                .Cells(.RowCount - 1, 23).CellType = cmbUndoknktSeiType
                .Cells(.RowCount - 1, 24).CellType = cmbEiyomngtSeiType
                .Cells(.RowCount - 1, 25).CellType = cmbKokuknktSeiType
                .Cells(.RowCount - 1, 26).CellType = cmbJigyohyokkSnType
            End With
        Else
            MsgBox("レコード数が最大限の9999件を超えています。", MsgBoxStyle.Critical, Me.Text)
        End If

        Exit Sub

cmdAddLine_Err:
        MsgBox("NEAG52(NEAG52_cmdAddLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)

    End Sub

    Private Sub NEAG52_cmdDelLine_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG52_cmdDelLine.Click
        On Error GoTo DelLine_Err

        With NEAG52_vaSp.Sheets(0)
            ' At least one row always stays: with a single row, the click does nothing and shows
            ' no prompt.
            If .RowCount > 1 Then
                If MsgBox("選択された行を削除してもよろしいですか?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                    ' Only the row holding the active cell is removed, even when several rows are
                    ' selected.
                    .Rows(.ActiveRowIndex).Remove()
                End If
            End If
        End With
        Exit Sub

DelLine_Err:
        MsgBox("NEAG52(NEAG52_cmdDelLine_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)

    End Sub

    Public Sub NEAG52_SetCreateDate(ByVal strCreateDate As String, ByVal strTranskbn As String)
        On Error GoTo SetCreateDate_Err

        ' Both values are kept in form fields for use elsewhere in the class and are stored as
        ' given, without any checks.
        m_strTblCreateDate = strCreateDate
        m_strTranskbn = strTranskbn
        Exit Sub

SetCreateDate_Err:
        MsgBox("NEAG52(NEAG52_SetCreateDate関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)

    End Sub

	
    Private Sub NEAG52_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
End Class
