' Wires keyboard and focus behaviour for this tab's date-part combo boxes and text boxes. When
' text is entered in a combo box, its whole text is selected so the next keystroke replaces it.
' Enter moves focus to the next control. Text changes in the era and service-use combos go to
' Proc_Change.
Imports FarPoint.Win.Spread.CellType
Public Class Tab22

    Private Sub Combox1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG56_cboHMNGNDStrYMDDD.KeyUp, NEAG56_cboHMNGNDStrYMDMM.KeyUp, NEAG56_cboHMNGNDStrYMDYY.KeyUp, NEAG56_cboHMNGNDEndYMDDD.KeyUp, NEAG56_cboHMNGNDEndYMDMM.KeyUp, NEAG56_cboHMNGNDEndYMDYY.KeyUp
        Dim Cmb As ComboBox = CType(eventSender, ComboBox) 'キャストし直し

        'コンボボックスのテキスト変更
        If Len(Cmb.Text) > 1 Then
            Cmb.SelectionStart = 0
            Cmb.SelectionLength = Cmb.Text.Length
        End If

    End Sub
    Private Sub Combox2_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG56_cboHMNGNDStrYMDGG.KeyUp, NEAG56_cboHMNGNDEndYMDGG.KeyUp, NEAG56_cboSyokiboKyotakuServiceRiyo.KeyUp
        Dim Cmb As ComboBox = CType(eventSender, ComboBox) 'キャストし直し

        'コンボボックスのテキスト変更
        If Len(Cmb.Text) > 0 Then
            Cmb.SelectionStart = 0
            Cmb.SelectionLength = Cmb.Text.Length
        End If

    End Sub
    Private Sub Tab22_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG56_cboHMNGNDStrYMDGG.KeyPress, NEAG56_cboHMNGNDStrYMDDD.KeyPress, NEAG56_cboHMNGNDStrYMDMM.KeyPress, NEAG56_cboHMNGNDStrYMDYY.KeyPress, NEAG56_cboHMNGNDEndYMDGG.KeyPress, NEAG56_cboHMNGNDEndYMDDD.KeyPress, NEAG56_cboHMNGNDEndYMDMM.KeyPress, NEAG56_cboHMNGNDEndYMDYY.KeyPress, NEAG56_txtHMNGNDGK.KeyPress, NEAG56_cboSyokiboKyotakuServiceRiyo.KeyPress, NEAG56_txtPostCode4Bit.KeyPress, NEAG56_txtKouikiHIHKNNo.KeyPress, NEAG56_txtPostCode3Bit.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter is detected but Handled is never set, so the key press still reaches the control.
        If KeyAscii = 13 Then
            ' The four-digit postcode box moves focus through the parent form, letting Enter leave
            ' this tab; other controls cycle among this container's tab stops, wrapping around.
            If Me.ActiveControl.Name = "NEAG56_txtPostCode4Bit" Then
                Me.ParentForm.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Else
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub Tab22_TextChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG56_cboHMNGNDStrYMDGG.TextChanged, NEAG56_cboHMNGNDEndYMDGG.TextChanged, NEAG56_cboSyokiboKyotakuServiceRiyo.TextChanged
        Dim Frm As ComboBox = CType(eventSender, ComboBox) 'キャストし直し
        ' Proc_Change receives the combo box whose text changed.
        Call Proc_Change(Frm)
    End Sub

    Private Sub Tab22_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEAG56_txtHMNGNDGK.Leave, NEAG56_txtKouikiHIHKNNo.Leave

        With CType(sender, TextBox)
            ' Clearing the selection and placing the caret at the end keeps the text from staying
            ' highlighted after focus leaves.
            .SelectionLength = 0
            .SelectionStart = .Text.Length
        End With
    End Sub
End Class
