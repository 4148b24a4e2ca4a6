' Handles two events of the form: when the spread control raises Advance, the first sheet's active
' cell returns to the top-left cell and focus moves to the add-line button; the end button
' disposes this form and shows NEAG00 again, reporting any error in a message box.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

Partial Friend Class NEAG53
	Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
#End Region 
	
	'=========================================================================================
	Private Sub NEAG53_vaSp_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles NEAG53_vaSp.Advance
		
		'既定表示Sheetのアクティブセルを先頭のセルにセットする
        With CType(NEAG53_vaSp.Sheets(0), FarPoint.Win.Spread.SheetView)
            .ActiveRowIndex = 0
            .ActiveColumnIndex = 0
            .SetActiveCell(0, 0)
		End With
		
        ' Scrolls the view so that cell appears at its top-left corner.
        NEAG53_vaSp.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)

		'フォーカスを最初のコントロールに移す
		NEAG53_cmdAddLine.Focus()
		
	End Sub
	
	'=========================================================================================
	'END(終了)
	Private Sub NEAG53_cmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG53_cmdEnd.Click
		
		Dim w_Msg As String
		w_Msg = String.Empty
		
		On Error GoTo ErrorHand
		
		' An error here or when showing NEAG00 jumps to ErrorHand.
		Me.Dispose()
		
		NEAG00.Visible = True
		
		Exit Sub
		
ErrorHand: 
		w_Msg = "NEAG53(NEAG53_cmdEnd_Click関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(w_Msg, MsgBoxStyle.Critical, Me.Text)
		
	End Sub
	
End Class
