' Keyboard and text handlers shared by the combo boxes and two text boxes on this user control. On
' key-up, a combo box selects its whole text once the text reaches a length threshold, so the next
' keystroke overwrites it. Enter moves focus to the next control in tab order. On one combo box,
' Enter instead switches the parent form's tab strip and focuses a text box on the second page.
' Text changes are forwarded to NEA_Comn.Proc_Change, and leaving a text box drops its selection.
' Option Strict Off lets the Object senders be assigned to typed controls without a cast.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class Tab31
	Inherits System.Windows.Forms.UserControl
	
	
    ''' <summary>
    ''' Once the box holds at least one character, its entire text is selected so that the next key
    ''' replaces it. An empty box is left untouched.
    ''' </summary>
    Private Sub Combox1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG57_cboBirthdayGG.KeyUp, NEAG57_cboSKAKGetYMDGG.KeyUp, NEAG57_cboKTKPLNStrYMDGG.KeyUp, NEAG57_cboNyuKoEndYMDGG.KeyUp, NEAG57_cboKTKPLNEndYMDGG.KeyUp, NEAG57_cboMYoKaiGKBN.KeyUp, NEAG57_cboNyuKoStrYMDGG.KeyUp, NEAG57_cboSaKuSeiKBN.KeyUp, NEAG57_cboSKAKLosYMDGG.KeyUp, NEAG57_cboSNSeiSBT.KeyUp, NEAG57_cboSNSeiYMDGG.KeyUp, NEAG57_cboSex.KeyUp, NEAG57_cboKoHiFTJGNum.KeyUp, NEAG57_cboHNSNSeiKBN.KeyUp
        Dim Combox1 As System.Windows.Forms.ComboBox = eventSender
        With Combox1
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub
    ''' <summary>
    ''' The threshold here is two characters. After typing "1" the text stays unselected, so a
    ''' second character can be appended. At "12" the whole text is selected, and the following key
    ''' starts over.
    ''' </summary>
    Private Sub Combox2_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG57_cboBirthdayYY.KeyUp, NEAG57_cboBirthdayMM.KeyUp, NEAG57_cboBirthdayDD.KeyUp, NEAG57_cboSKAKLosYMDYY.KeyUp, NEAG57_cboSKAKLosYMDMM.KeyUp, NEAG57_cboSKAKLosYMDDD.KeyUp, NEAG57_cboSKAKGetYMDDD.KeyUp, NEAG57_cboSKAKGetYMDMM.KeyUp, NEAG57_cboSKAKGetYMDYY.KeyUp, NEAG57_cboNyuKoStrYMDDD.KeyUp, NEAG57_cboNyuKoStrYMDMM.KeyUp, NEAG57_cboNyuKoStrYMDYY.KeyUp, NEAG57_cboNyuKoEndYMDYY.KeyUp, NEAG57_cboNyuKoEndYMDMM.KeyUp, NEAG57_cboNyuKoEndYMDDD.KeyUp, NEAG57_cboYoKaiGKBN.KeyUp, NEAG57_cboKTKPLNEndYMDYY.KeyUp, NEAG57_cboKTKPLNEndYMDMM.KeyUp, NEAG57_cboKTKPLNEndYMDDD.KeyUp, NEAG57_cboKTKPLNStrYMDYY.KeyUp, NEAG57_cboKTKPLNStrYMDMM.KeyUp, NEAG57_cboKTKPLNStrYMDDD.KeyUp, NEAG57_cboSNSeiYMDYY.KeyUp, NEAG57_cboSNSeiYMDMM.KeyUp, NEAG57_cboSNSeiYMDDD.KeyUp, NEAG57_cboIDoJiYu.KeyUp
        Dim Combox2 As System.Windows.Forms.ComboBox = eventSender
        With Combox2
            If Len(.Text) > 1 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub
    Private Sub Tab31_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG57_cboIDoJiYu.KeyPress, NEAG57_cboYoKaiGKBN.KeyPress, NEAG57_cboBirthdayGG.KeyPress, NEAG57_cboBirthdayYY.KeyPress, NEAG57_cboBirthdayMM.KeyPress, NEAG57_cboBirthdayDD.KeyPress, NEAG57_cboSKAKLosYMDGG.KeyPress, NEAG57_cboSKAKLosYMDYY.KeyPress, NEAG57_cboSKAKLosYMDMM.KeyPress, NEAG57_cboSKAKLosYMDDD.KeyPress, NEAG57_cboSKAKGetYMDGG.KeyPress, NEAG57_cboSKAKGetYMDDD.KeyPress, NEAG57_cboSKAKGetYMDMM.KeyPress, NEAG57_cboSKAKGetYMDYY.KeyPress, NEAG57_cboMYoKaiGKBN.KeyPress, NEAG57_cboNyuKoStrYMDGG.KeyPress, NEAG57_cboNyuKoStrYMDDD.KeyPress, NEAG57_cboNyuKoStrYMDMM.KeyPress, NEAG57_cboNyuKoStrYMDYY.KeyPress, NEAG57_cboNyuKoEndYMDGG.KeyPress, NEAG57_cboNyuKoEndYMDYY.KeyPress, NEAG57_cboNyuKoEndYMDMM.KeyPress, NEAG57_cboNyuKoEndYMDDD.KeyPress, NEAG57_cboKTKPLNEndYMDGG.KeyPress, NEAG57_cboKTKPLNEndYMDYY.KeyPress, NEAG57_cboKTKPLNEndYMDMM.KeyPress, NEAG57_cboKTKPLNEndYMDDD.KeyPress, NEAG57_cboKTKPLNStrYMDGG.KeyPress, NEAG57_cboKTKPLNStrYMDYY.KeyPress, NEAG57_cboKTKPLNStrYMDMM.KeyPress, NEAG57_cboKTKPLNStrYMDDD.KeyPress, NEAG57_cboSaKuSeiKBN.KeyPress, NEAG57_cboSNSeiSBT.KeyPress, NEAG57_cboSNSeiYMDGG.KeyPress, NEAG57_cboSNSeiYMDYY.KeyPress, NEAG57_cboSNSeiYMDMM.KeyPress, NEAG57_cboSNSeiYMDDD.KeyPress, NEAG57_cboSex.KeyPress, NEAG57_cboKoHiFTJGNum.KeyPress, NEAG57_cboHNSNSeiKBN.KeyPress, NEAG57_txtHiHKNKaNa.KeyPress, NEAG57_txtSienJGYSyoNo.KeyPress
        ' The typed character is converted to its code. Only 13, a carriage return from Enter, is
        ' acted on, and every other key passes through unchanged.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            ' This compares the control's name as a string, so renaming that combo box silently
            ' sends it to the default branch.
            If Me.ActiveControl.Name = "NEAG57_cboSNSeiSBT" Then
                ' This needs the hosting form to be an NEAG57, or the cast throws. The tab
                ' switches to index 1, the second page, before Focus is called, so the target text
                ' box is on the visible page.
                CType(Me.ParentForm, NEA01.NEAG57).TabStrip1.SelectedIndex = 1
                CType(Me.ParentForm, NEA01.NEAG57).Tab32.NEAG57_txtHMNGNDGK.Focus()
            Else
                ' The arguments mean: move forward, only to tab stops, include nested controls,
                ' and wrap from the last control back to the first.
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        End If
    End Sub
    Private Sub Tab31_TextChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG57_cboIDoJiYu.TextChanged, NEAG57_cboBirthdayGG.TextChanged, NEAG57_cboSKAKGetYMDGG.TextChanged, NEAG57_cboSKAKLosYMDGG.TextChanged, NEAG57_cboMYoKaiGKBN.TextChanged, NEAG57_cboNyuKoEndYMDGG.TextChanged, NEAG57_cboNyuKoStrYMDGG.TextChanged, NEAG57_cboYoKaiGKBN.TextChanged, NEAG57_cboSaKuSeiKBN.TextChanged, NEAG57_cboKTKPLNEndYMDGG.TextChanged, NEAG57_cboKTKPLNStrYMDGG.TextChanged, NEAG57_cboSNSeiSBT.TextChanged, NEAG57_cboSNSeiYMDGG.TextChanged, NEAG57_cboSex.TextChanged, NEAG57_cboKoHiFTJGNum.TextChanged, NEAG57_cboHNSNSeiKBN.TextChanged
        Dim Combox1 As System.Windows.Forms.ComboBox = eventSender
        ' For these two boxes, Proc_Change runs only once the text exceeds one character. For
        ' every other box it runs on each change, including when the text becomes empty.
        If Combox1 Is NEAG57_cboIDoJiYu OrElse Combox1 Is NEAG57_cboYoKaiGKBN Then
            If Len(Combox1.Text) > 1 Then Call NEA_Comn.Proc_Change(Combox1)
        Else
            Call NEA_Comn.Proc_Change(Combox1)
        End If
    End Sub
    Private Sub Tab31_TextBox_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles NEAG57_txtHiHKNKaNa.Leave, NEAG57_txtSienJGYSyoNo.Leave
        Dim TextBox1 As System.Windows.Forms.TextBox = sender
        With TextBox1
            ' The selection length is cleared before the start is moved, so the box is left with
            ' the caret after the last character and nothing highlighted.
            .SelectionLength = 0
            .SelectionStart = Len(.Text)
        End With
    End Sub

End Class
