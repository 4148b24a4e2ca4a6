' Handles two form events. The spread control's Advance event returns the first sheet's selection
' to its top-left cell and moves focus to the add-line button. The end button closes this form and
' shows NEAG00 again.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Partial Friend Class NEAG52
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
#End Region 

    Private Sub NEAG52_vaSp_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles NEAG52_vaSp.Advance

        Dim ssSpreadRef As FarPoint.Win.Spread.SheetView

        ssSpreadRef = NEAG52_vaSp.Sheets(0)

        ssSpreadRef.ActiveRowIndex = 0
        ssSpreadRef.ActiveColumnIndex = 0
        ssSpreadRef.SetActiveCell(0, 0)

        ' Scrolls so cell (0,0) is visible at the top-left, after the active cell has been moved
        ' there.
        NEAG52_vaSp.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)

        ssSpreadRef = Nothing

        NEAG52_cmdAddLine.Focus()

    End Sub

    Private Sub NEAG52_cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG52_cmdEnd.Click

        On Error GoTo ErrorHandler

        Me.Dispose()
        NEAG00.Visible = True

        Exit Sub
ErrorHandler:

        ' Any error in closing or reshowing lands here and shows its number and description.
        MsgBox("NEAG52(NEAG52_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)

    End Sub

End Class
