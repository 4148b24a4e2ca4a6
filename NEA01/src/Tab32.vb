' Handles keyboard and focus behaviour for the combo boxes and text boxes on this user control. On
' key up, combo boxes select their whole text so the next keystroke replaces it. Enter moves focus
' to the next control, and text changes in three combo boxes go to Proc_Change. Leaving the amount
' text box clears its selection and puts the caret at the end.
Option Strict Off
Option Explicit On
Partial Public Class Tab32
	Inherits System.Windows.Forms.UserControl
	
	
    ''' <summary>
    ''' Date-part combo boxes select all only once they hold two or more characters, so a first
    ''' single digit stays unselected.
    ''' </summary>
    Private Sub Combox1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG57_cboHMNGNDStrYMDDD.KeyUp, NEAG57_cboHMNGNDStrYMDMM.KeyUp, NEAG57_cboHMNGNDStrYMDYY.KeyUp, NEAG57_cboHMNGNDEndYMDDD.KeyUp, NEAG57_cboHMNGNDEndYMDMM.KeyUp, NEAG57_cboHMNGNDEndYMDYY.KeyUp
        With CType(eventSender, System.Windows.Forms.ComboBox)
            If Len(.Text) > 1 Then
                .SelectionStart = 0
                .SelectionLength = .Text.Length
            End If
        End With
    End Sub

    ''' <summary>
    ''' These combo boxes select all as soon as they hold any text.
    ''' </summary>
    Private Sub Combox2_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG57_cboSyokiboKyotakuServiceRiyo.KeyUp, NEAG57_cboHMNGNDEndYMDGG.KeyUp, NEAG57_cboHMNGNDStrYMDGG.KeyUp
        With CType(eventSender, System.Windows.Forms.ComboBox)
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = .Text.Length
            End If
        End With
    End Sub

    Private Sub Tab32_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG57_cboSyokiboKyotakuServiceRiyo.KeyPress, NEAG57_cboHMNGNDStrYMDDD.KeyPress, NEAG57_cboHMNGNDStrYMDMM.KeyPress, NEAG57_cboHMNGNDStrYMDYY.KeyPress, NEAG57_cboHMNGNDEndYMDDD.KeyPress, NEAG57_cboHMNGNDEndYMDMM.KeyPress, NEAG57_cboHMNGNDEndYMDYY.KeyPress, NEAG57_cboHMNGNDEndYMDGG.KeyPress, NEAG57_cboHMNGNDStrYMDGG.KeyPress, NEAG57_txtHMNGNDGK.KeyPress, NEAG57_txtPostCode4Bit.KeyPress, NEAG57_txtPostCode3Bit.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' 13 is the carriage return, so only Enter moves focus.
        If KeyAscii = 13 Then

            ' From the last postal-code box, focus moves through the parent form so it can leave
            ' this control. Me.SelectNextControl with wrap set would cycle back to this control's
            ' first child.
            If Me.ActiveControl.Name = "NEAG57_txtPostCode4Bit" Then
                Me.ParentForm.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Else
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

            End If

        End If

    End Sub

    Private Sub Tab32_TextChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG57_cboHMNGNDEndYMDGG.TextChanged, NEAG57_cboHMNGNDStrYMDGG.TextChanged, NEAG57_cboSyokiboKyotakuServiceRiyo.TextChanged
        ' This assignment compiles without a cast only because Option Strict is Off.
        Dim cbo As System.Windows.Forms.ComboBox = eventSender
        Call Proc_Change(cbo)

    End Sub

    Private Sub Tab32_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEAG57_txtHMNGNDGK.Leave

        Dim txt As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)

        '選択されている文字列の長さ0にする
        txt.SelectionLength = 0

        '一度テキストの最後にカーソルを移動させる
        txt.SelectionStart = txt.Text.Length

    End Sub
End Class
