Partial Friend Class Tab13
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Enter walks focus along a fixed chain: this box, NEAG04_txtTokJurRouGenGak,
    ''' NEAG04_txtTokTatoGenGak, the four Tok start-date combos, the four Tok end-date combos,
    ''' NEAG04_txtFukuKeigenRt, the eight Fuku date combos and then the parent's NEAG04_cmdExec.
    ''' Each handler knows only its own next stop, so adding a field to the chain means changing the
    ''' handler before it.
    ''' </summary>
    Private Sub NEAG04_txtTokJurTokGenGak_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtTokJurTokGenGak.KeyPress
        ' Asc gives the code of the typed character, narrowed to Short. Enter arrives as 13.
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            Call NEAG04_txtTokJurRouGenGak.Focus()
            ' Clearing the selection means nothing stays highlighted, so the next key typed is
            ' added to the existing amount rather than replacing it.
            NEAG04_txtTokJurRouGenGak.SelectionLength = 0
        End If
        ' Writing KeyAscii back keeps any change made to it above. As the code stands, the key
        ' passes through as typed.
        eventArgs.KeyChar = Chr(KeyAscii)
        ' Only a key value of 0 is swallowed. Enter is still passed on to this control after focus
        ' has moved.
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Second link of the chain. Enter goes on to NEAG04_txtTokTatoGenGak and clears its selection,
    ''' the same steps as the handler above.
    ''' </summary>
    Private Sub NEAG04_txtTokJurRouGenGak_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtTokJurRouGenGak.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            Call NEAG04_txtTokTatoGenGak.Focus()
            NEAG04_txtTokTatoGenGak.SelectionLength = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter leaves the amounts for the Tok start date's era combo. No selection is cleared here;
    ''' the combo's KeyUp handler selects its whole text once it holds two or more characters.
    ''' </summary>
    Private Sub NEAG04_txtTokTatoGenGak_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtTokTatoGenGak.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboTokStrYMDGG.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This runs after the key is released, so the length test sees the text after the key has
    ''' taken effect. Every date combo has a KeyUp handler of this same shape.
    ''' </summary>
    Private Sub NEAG04_cboTOKStrYMDGG_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokStrYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData \ &H10000 drops the key code and keeps the modifier flags. Shift gives 1, Ctrl
        ' gives 2, Alt gives 4 and Ctrl+Shift gives 3.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' With two or more characters, the whole text is selected after each key, so the next key
        ' typed replaces the entry instead of adding to it. An empty or one-character entry is
        ' left unselected.
        If Len(NEAG04_cboTokStrYMDGG.Text) > 1 Then
            ' Start 0 and length Len(Text) cover the whole entry. For "12" that is both
            ' characters. A following key 3 then replaces it with "3", which is too short to
            ' reselect, so a 4 typed after that gives "34".
            NEAG04_cboTokStrYMDGG.SelectionStart = 0
            NEAG04_cboTokStrYMDGG.SelectionLength = Len(NEAG04_cboTokStrYMDGG.Text)
        End If
    End Sub

    Private Sub NEAG04_cboTOKStrYMDGG_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokStrYMDGG.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        ' Only the era combos store the key in g_intKeyCd; the year, month and day combos do not.
        ' Enter is never stored.
        If KeyAscii = 13s Then
            ' Enter moves from the era part of the Tok start date to its year part. The year,
            ' month and day handlers below continue in that order.
            NEAG04_cboTokStrYMDYY.Focus()
        Else
            'KeyAsciiを画面共通項目のキーコードに移し変える
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This runs on every change of the text, whether it is typed, picked from the list or set in
    ''' code.
    ''' </summary>
    Private Sub NEAG04_cboTOKStrYMDGG_TextChanged(eventSender As Object, eventArgs As System.EventArgs) Handles NEAG04_cboTokStrYMDGG.TextChanged
        'ステータスバーの表示を変えるユーザー定義関数
        Call Proc_Change(NEAG04_cboTokStrYMDGG)
    End Sub

    Private Sub NEAG04_cboTOKStrYMDYY_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokStrYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTokStrYMDYY.Text) > 1 Then
            NEAG04_cboTokStrYMDYY.SelectionStart = 0
            NEAG04_cboTokStrYMDYY.SelectionLength = Len(NEAG04_cboTokStrYMDYY.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from year to month. Any other key passes through as typed.
    ''' </summary>
    Private Sub NEAG04_cboTOKStrYMDYY_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokStrYMDYY.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboTokStrYMDMM.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboTOKStrYMDMM_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokStrYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTokStrYMDMM.Text) > 1 Then
            NEAG04_cboTokStrYMDMM.SelectionStart = 0
            NEAG04_cboTokStrYMDMM.SelectionLength = Len(NEAG04_cboTokStrYMDMM.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the start month to the start day.
    ''' </summary>
    Private Sub NEAG04_cboTOKStrYMDMM_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokStrYMDMM.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboTokStrYMDDD.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboTOKStrYMDDD_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokStrYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTokStrYMDDD.Text) > 1 Then
            NEAG04_cboTokStrYMDDD.SelectionStart = 0
            NEAG04_cboTokStrYMDDD.SelectionLength = Len(NEAG04_cboTokStrYMDDD.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter crosses from the start date's day combo to the end date's era combo, so both Tok dates
    ''' are filled in one pass.
    ''' </summary>
    Private Sub NEAG04_cboTOKStrYMDDD_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokStrYMDDD.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboTokEndYMDGG.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboTokEndYMDGG_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokEndYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTokEndYMDGG.Text) > 1 Then
            NEAG04_cboTokEndYMDGG.SelectionStart = 0
            NEAG04_cboTokEndYMDGG.SelectionLength = Len(NEAG04_cboTokEndYMDGG.Text)
        End If
    End Sub

    ''' <summary>
    ''' The Tok end era records keys in the same g_intKeyCd as the start era. The variable holds the
    ''' last non-Enter key typed into whichever era combo last had one.
    ''' </summary>
    Private Sub NEAG04_cboTokEndYMDGG_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokEndYMDGG.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboTokEndYMDYY.Focus()
        Else
            'KeyAsciiを画面共通項目のキーコードに移し変える
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This makes the same call as for the start era but passes the end era combo, so Proc_Change
    ''' works on that control.
    ''' </summary>
    Private Sub NEAG04_cboTokEndYMDGG_TextChanged(eventSender As Object, eventArgs As System.EventArgs) Handles NEAG04_cboTokEndYMDGG.TextChanged
        'ステータスバーの表示を変えるユーザー定義関数
        Call Proc_Change(NEAG04_cboTokEndYMDGG)
    End Sub

    Private Sub NEAG04_cboTokEndYMDYY_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokEndYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTokEndYMDYY.Text) > 1 Then
            NEAG04_cboTokEndYMDYY.SelectionStart = 0
            NEAG04_cboTokEndYMDYY.SelectionLength = Len(NEAG04_cboTokEndYMDYY.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the Tok end year to the end month.
    ''' </summary>
    Private Sub NEAG04_cboTOKEndYMDYY_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokEndYMDYY.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboTokEndYMDMM.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboTokEndYMDMM_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokEndYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTokEndYMDMM.Text) > 1 Then
            NEAG04_cboTokEndYMDMM.SelectionStart = 0
            NEAG04_cboTokEndYMDMM.SelectionLength = Len(NEAG04_cboTokEndYMDMM.Text)
        End If
    End Sub

    Private Sub NEAG04_cboTOKEndYMDMM_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokEndYMDMM.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboTokEndYMDDD.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboTokEndYMDDD_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokEndYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTokEndYMDDD.Text) > 1 Then
            NEAG04_cboTokEndYMDDD.SelectionStart = 0
            NEAG04_cboTokEndYMDDD.SelectionLength = Len(NEAG04_cboTokEndYMDDD.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter leaves the Tok end date for NEAG04_txtFukuKeigenRt and clears its selection, as the
    ''' amount handlers do.
    ''' </summary>
    Private Sub NEAG04_cboTOKEndYMDDD_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokEndYMDDD.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            Call NEAG04_txtFukuKeigenRt.Focus()
            NEAG04_txtFukuKeigenRt.SelectionLength = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to the Fuku start era combo. Leaving the box this way also raises its
    ''' LostFocus, where the rate is padded.
    ''' </summary>
    Private Sub NEAG04_txtFukuKeigenRt_keypress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtFukuKeigenRt.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        ' Unlike the other handlers, this one neither writes the key back nor sets Handled, so
        ' every key, Enter included, reaches the text box unchanged.
        If KeyAscii = 13s Then
            NEAG04_cboFukuStrYMDGG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Pads a short whole-number rate and then tells the parent form. For example, "5" becomes
    ''' "5.0", "12" becomes "12.0" and "100" becomes "100.0". An empty entry, "*", "1a" and anything
    ''' of four or more characters, such as "12.5" or "1000", are left as typed.
    ''' </summary>
    Private Sub NEAG04_txtFukuKeigenRt_LostFocus(sender As Object, e As System.EventArgs) Handles NEAG04_txtFukuKeigenRt.LostFocus
        Dim IntCnt As Integer
        Dim vntText As String
        ' The text is copied once into vntText, and the character loop reads that copy. The length
        ' tests below read the box directly; both see the same text, since nothing changes it in
        ' between.
        vntText = NEAG04_txtFukuKeigenRt.Text
        ' Only entries of one to three characters are checked. "*" passes through unchanged rather
        ' than being treated as bad input.
        If Len(NEAG04_txtFukuKeigenRt.Text) < 4 And Len(NEAG04_txtFukuKeigenRt.Text) <> 0 And vntText <> "*" Then
            ' Mid is 1-based, so the loop runs from 1 to Len. For "1a", the second pass finds "a"
            ' and leaves early.
            For IntCnt = 1 To Len(vntText)
                ' Each character is tested on its own, so the text is padded only when every one
                ' of them is numeric.
                If IsNumeric(Mid(vntText, IntCnt, 1)) = False Then
                    ' The parent form is told even when the text is not padded, so in correction
                    ' mode it hears about every exit from this field.
                    If g_intTeiseiInfKbn = 3 Then
                        Call NEAG04.NEAG04_SharedEventHandler(sender)
                    End If
                    ' Leaving here skips both the padding and the notify at the end, so the parent
                    ' is told only once.
                    Exit Sub
                End If
            Next
            ' Appending ".0" only adds a decimal place, so "7" and "7.0" carry the same value.
            NEAG04_txtFukuKeigenRt.Text = NEAG04_txtFukuKeigenRt.Text & ".0"
        End If
        ' This runs after the padding, so the parent form sees the text with ".0" already added.
        If g_intTeiseiInfKbn = 3 Then
            Call NEAG04.NEAG04_SharedEventHandler(sender)
        End If
    End Sub

    Private Sub NEAG04_cboFUKUStrYMDGG_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboFukuStrYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboFukuStrYMDGG.Text) > 1 Then
            NEAG04_cboFukuStrYMDGG.SelectionStart = 0
            NEAG04_cboFukuStrYMDGG.SelectionLength = Len(NEAG04_cboFukuStrYMDGG.Text)
        End If
    End Sub

    ''' <summary>
    ''' The Fuku start era is the third era combo writing to g_intKeyCd, and each one overwrites the
    ''' same variable.
    ''' </summary>
    Private Sub NEAG04_cboFUKUStrYMDGG_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboFukuStrYMDGG.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboFukuStrYMDYY.Focus()
        Else
            'KeyAsciiを画面共通項目のキーコードに移し変える
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboFUKUStrYMDGG_TextChanged(eventSender As Object, eventArgs As System.EventArgs) Handles NEAG04_cboFukuStrYMDGG.TextChanged
        'ステータスバーの表示を変えるユーザー定義関数
        Call Proc_Change(NEAG04_cboFukuStrYMDGG)
    End Sub

    Private Sub NEAG04_cboFUKUStrYMDYY_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboFukuStrYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboFukuStrYMDYY.Text) > 1 Then
            NEAG04_cboFukuStrYMDYY.SelectionStart = 0
            NEAG04_cboFukuStrYMDYY.SelectionLength = Len(NEAG04_cboFukuStrYMDYY.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the Fuku start year to the start month.
    ''' </summary>
    Private Sub NEAG04_cboFUKUStrYMDYY_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboFukuStrYMDYY.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboFukuStrYMDMM.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboFUKUStrYMDMM_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboFukuStrYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboFukuStrYMDMM.Text) > 1 Then
            NEAG04_cboFukuStrYMDMM.SelectionStart = 0
            NEAG04_cboFukuStrYMDMM.SelectionLength = Len(NEAG04_cboFukuStrYMDMM.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the Fuku start month to the start day.
    ''' </summary>
    Private Sub NEAG04_cboFUKUStrYMDMM_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboFukuStrYMDMM.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboFukuStrYMDDD.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboFUKUStrYMDDD_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboFukuStrYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboFukuStrYMDDD.Text) > 1 Then
            NEAG04_cboFukuStrYMDDD.SelectionStart = 0
            NEAG04_cboFukuStrYMDDD.SelectionLength = Len(NEAG04_cboFukuStrYMDDD.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter crosses from the Fuku start date to its end date's era combo, as the Tok dates do.
    ''' </summary>
    Private Sub NEAG04_cboFUKUStrYMDDD_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboFukuStrYMDDD.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

        If KeyAscii = 13s Then
            NEAG04_cboFukuEndYMDGG.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboFUKUEndYMDGG_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboFukuEndYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboFukuEndYMDGG.Text) > 1 Then
            NEAG04_cboFukuEndYMDGG.SelectionStart = 0
            NEAG04_cboFukuEndYMDGG.SelectionLength = Len(NEAG04_cboFukuEndYMDGG.Text)
        End If
    End Sub

    ''' <summary>
    ''' This is the fourth and last era combo that stores non-Enter keys in g_intKeyCd.
    ''' </summary>
    Private Sub NEAG04_cboFUKUEndYMDGG_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboFukuEndYMDGG.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboFukuEndYMDYY.Focus()
        Else
            'KeyAsciiを画面共通項目のキーコードに移し変える
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Proc_Change receives the Fuku end era combo, so it works on that control.
    ''' </summary>
    Private Sub NEAG04_cboFUKUEndYMDGG_TextChanged(eventSender As Object, eventArgs As System.EventArgs) Handles NEAG04_cboFukuEndYMDGG.TextChanged
        'ステータスバーの表示を変えるユーザー定義関数
        Call Proc_Change(NEAG04_cboFukuEndYMDGG)
    End Sub

    Private Sub NEAG04_cboFUKUEndYMDYY_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboFukuEndYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboFukuEndYMDYY.Text) > 1 Then
            NEAG04_cboFukuEndYMDYY.SelectionStart = 0
            NEAG04_cboFukuEndYMDYY.SelectionLength = Len(NEAG04_cboFukuEndYMDYY.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the Fuku end year to the end month.
    ''' </summary>
    Private Sub NEAG04_cboFUKUEndYMDYY_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboFukuEndYMDYY.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13s Then
            NEAG04_cboFukuEndYMDMM.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboFUKUEndYMDMM_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboFukuEndYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboFukuEndYMDMM.Text) > 1 Then
            NEAG04_cboFukuEndYMDMM.SelectionStart = 0
            NEAG04_cboFukuEndYMDMM.SelectionLength = Len(NEAG04_cboFukuEndYMDMM.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the Fuku end month to the end day.
    ''' </summary>
    Private Sub NEAG04_cboFUKUEndYMDMM_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboFukuEndYMDMM.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

        If KeyAscii = 13s Then
            NEAG04_cboFukuEndYMDDD.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboFUKUEndYMDDD_KeyUp(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboFukuEndYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboFukuEndYMDDD.Text) > 1 Then
            NEAG04_cboFukuEndYMDDD.SelectionStart = 0
            NEAG04_cboFukuEndYMDDD.SelectionLength = Len(NEAG04_cboFukuEndYMDDD.Text)
        End If
    End Sub

    ''' <summary>
    ''' Last handler of the Enter chain; no field of this control comes after it.
    ''' </summary>
    Private Sub NEAG04_cboFUKUEndYMDDD_KeyPress(eventSender As Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboFukuEndYMDDD.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

        If KeyAscii = 13s Then
            ' The last date field hands focus to the parent form's NEAG04_cmdExec, which takes
            ' focus out of this panel.
            NEAG04.NEAG04_cmdExec.Focus()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0s Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Gives each stored property its starting value. UserControl_ReadProperties falls back to the
    ''' same values, so the two methods have to be changed together.
    ''' </summary>
    Private Sub UserControl_InitProperties()
        m_BackColor = 0
        m_ForeColor = 0
        m_Enabled = False
        ' Ambient has to be assigned before this runs, because its Font becomes the default.
        m_Font = Ambient.Font
        m_BackStyle = 0
        m_BorderStyle = 0
    End Sub

    ''' <summary>
    ''' PropBag is typed Object, so each ReadProperty call is bound late at run time, and its result
    ''' is converted to the field's type on assignment. Font falls back to Ambient.Font, as in
    ''' UserControl_InitProperties.
    ''' </summary>
    Private Sub UserControl_ReadProperties(ByRef PropBag As Object)
        ' The second argument is the default given to ReadProperty. For Enabled, 0S becomes False
        ' when it is stored in the Boolean field.
        m_BackColor = PropBag.ReadProperty("BackColor", 0S)
        m_ForeColor = PropBag.ReadProperty("ForeColor", 0S)
        m_Enabled = PropBag.ReadProperty("Enabled", 0S)
        m_Font = PropBag.ReadProperty("Font", Ambient.Font)
        m_BackStyle = PropBag.ReadProperty("BackStyle", 0S)
        m_BorderStyle = PropBag.ReadProperty("BorderStyle", 0S)
    End Sub

    ''' <summary>
    ''' This handles Enter for three amount boxes that have no handler of their own in the chain
    ''' above. Here the order comes from the form's tab order, not from code. The key is not marked
    ''' handled, so Enter still reaches the box.
    ''' </summary>
    Private Sub Tab13_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtTokSyokugenGakTan.KeyPress, NEAG04_txtTokSin2GenGak.KeyPress, NEAG04_txtTokSin3GenGak.KeyPress
        ' Keys.Enter has the value 13, the same code the other handlers compare KeyAscii against.
        If Asc(eventArgs.KeyChar) = System.Windows.Forms.Keys.Enter Then
            ' This moves forward from the sender through tab-stop controls, nested ones included,
            ' and wraps to the first control after the last.
            Me.SelectNextControl(eventSender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The Tok combos and amount boxes share this LostFocus handler. Several of them also have
    ''' KeyPress handlers above, and the two run independently. NEAG04_txtFukuKeigenRt is not
    ''' listed, because its own LostFocus handler notifies the parent after padding.
    ''' </summary>
    Private Sub SharedEventHandler_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        NEAG04_cboTokSinchuKbn.LostFocus, NEAG04_cboTokKaisaKbn.LostFocus, NEAG04_cboTokGenTai.LostFocus, _
        NEAG04_txtTokSyokugenGak.LostFocus, NEAG04_txtTokSyokugenGakTan.LostFocus, _
        NEAG04_txtTokUniKoGenGak.LostFocus, NEAG04_txtTokUniJunGenGak.LostFocus, NEAG04_txtTokJurTokGenGak.LostFocus, _
        NEAG04_txtTokJurRouGenGak.LostFocus, NEAG04_txtTokTatoGenGak.LostFocus, _
        NEAG04_txtTokSin2GenGak.LostFocus, NEAG04_txtTokSin3GenGak.LostFocus
        ' The parent's handler is reached only when g_intTeiseiInfKbn is 3; in any other state,
        ' losing focus does nothing here. The sender is passed on unchanged.
        If g_intTeiseiInfKbn = 3 Then
            NEAG04.NEAG04_SharedEventHandler(sender)
        End If
    End Sub

    ''' <summary>
    ''' All sixteen date combos (era, year, month and day of four dates) go to
    ''' NEAG04_SharedEventHandlerYMD instead of the amount handler. Moving along the Enter chain
    ''' between date parts therefore notifies the parent once for each part left.
    ''' </summary>
    Private Sub SharedEventHandlerYMD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        NEAG04_cboTokStrYMDGG.LostFocus, NEAG04_cboTokStrYMDYY.LostFocus, NEAG04_cboTokStrYMDMM.LostFocus, NEAG04_cboTokStrYMDDD.LostFocus, _
        NEAG04_cboTokEndYMDGG.LostFocus, NEAG04_cboTokEndYMDYY.LostFocus, NEAG04_cboTokEndYMDMM.LostFocus, NEAG04_cboTokEndYMDDD.LostFocus, _
        NEAG04_cboFukuStrYMDGG.LostFocus, NEAG04_cboFukuStrYMDYY.LostFocus, NEAG04_cboFukuStrYMDMM.LostFocus, NEAG04_cboFukuStrYMDDD.LostFocus, _
        NEAG04_cboFukuEndYMDGG.LostFocus, NEAG04_cboFukuEndYMDYY.LostFocus, NEAG04_cboFukuEndYMDMM.LostFocus, NEAG04_cboFukuEndYMDDD.LostFocus
        ' The same g_intTeiseiInfKbn = 3 test as for the amounts decides whether the parent hears
        ' of the change.
        If g_intTeiseiInfKbn = 3 Then
            NEAG04.NEAG04_SharedEventHandlerYMD(sender)
        End If
    End Sub

End Class
