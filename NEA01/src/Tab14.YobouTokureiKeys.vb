' Handles typing and focus changes for this tab's boxes: a ten-character number field, two
' category combos (Yobou and Tokurei), and era, year, month and day combos for several start and
' end dates. Each KeyPress handler turns Enter into a move to the next box in a fixed chain, and
' most of them copy any other key code into the shared g_intKeyCd. KeyUp handlers reselect the
' whole text so that the next keystroke replaces it. LostFocus handlers pass the control to NEAG04
' routines only while g_intTeiseiInfKbn is 3, and the number field is zero-padded before that
' hand-off. Three property-bag routines keep six m_ fields in step using matching defaults.
Partial Friend Class Tab14
    Inherits System.Windows.Forms.UserControl

    Private Sub NEAG04_txtKNPKJNNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtKNPKJNNo.KeyPress
        ' The typed character is turned into a Short code so it can be compared with Asc(vbCr),
        ' the carriage return (code 13) that Enter produces, and then written back below.
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(eventArgs.KeyChar)

        ' Enter jumps to cboYobouKBN, the first combo in the chain. Every other key passes through
        ' unchanged, and unlike the combo handlers this handler does not copy it into g_intKeyCd.
        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboYobouKBN.Focus()
            Case Else

        End Select

        ' The key is written back from KeyAscii, and Handled is set only for code 0. This handler
        ' never changes KeyAscii, so that happens only when the incoming character was itself code
        ' 0, and Enter is not suppressed after focus has moved.
        eventArgs.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' When focus leaves the number field, a short entry is zero-filled to ten characters first,
    ''' and only then does the correction-mode hand-off run.
    ''' </summary>
    Private Sub NEAG04_txtKNPKJNNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NEAG04_txtKNPKJNNo.LostFocus
        Dim Txt As String

        Txt = NEAG04_txtKNPKJNNo.Text

        ' Padding applies only when the text is not empty, not exactly ten characters and not the
        ' literal "*". For example, "12345" becomes "0000012345", while "" and "*" stay as they
        ' are. An eleven-character entry is also left untouched, because PadLeft never shortens a
        ' string.
        If (Microsoft.VisualBasic.Strings.Len(NEAG04_txtKNPKJNNo.Text) <> 10) _
            And (Microsoft.VisualBasic.Strings.Len(NEAG04_txtKNPKJNNo.Text) <> 0) _
            And (Txt <> "*") _
            Then

            NEAG04_txtKNPKJNNo.Text = Txt.PadLeft(10, CChar("0")) '0を左パディング
        End If

        '訂正の場合、訂正前の値を保持
        If g_intTeiseiInfKbn = 3 Then
            ' Because padding has already run, the control passed as sender already holds its
            ' final ten-character text when NEAG04_SharedEventHandler receives it.
            NEAG04.NEAG04_SharedEventHandler(sender)
        End If
    End Sub
    ''' <summary>
    ''' Sets the starting values of the six m_ fields: zero colours and styles, disabled, and the
    ''' ambient font. When adding a property, give it a starting value here and matching defaults in
    ''' ReadProperties and WriteProperties.
    ''' </summary>
    Private Sub UserControl_InitProperties()
        m_BackColor = 0
        m_ForeColor = 0
        m_Enabled = False
        m_Font = Ambient.Font
        m_BackStyle = 0
        m_BorderStyle = 0
    End Sub
    ''' <summary>
    ''' Restores each m_ field from PropBag by name. The second argument is the fallback used when
    ''' the bag holds no entry under that name, so a bag without one of these keys still loads.
    ''' </summary>
    Private Sub UserControl_ReadProperties(ByRef PropBag As Object)
        m_BackColor = PropBag.ReadProperty("BackColor", CShort(0))
        m_ForeColor = PropBag.ReadProperty("ForeColor", CShort(0))
        m_Enabled = PropBag.ReadProperty("Enabled", CShort(0))
        m_Font = PropBag.ReadProperty("Font", Ambient.Font)
        m_BackStyle = PropBag.ReadProperty("BackStyle", CShort(0))
        m_BorderStyle = PropBag.ReadProperty("BorderStyle", CShort(0))
    End Sub
    ''' <summary>
    ''' Saves each m_ field under the same names that ReadProperties reads, and passes the same
    ''' default as the third argument. If a name or a default is changed in only one of the two
    ''' routines, that value no longer survives a save and reload.
    ''' </summary>
    Private Sub UserControl_WriteProperties(ByRef PropBag As Object)
        PropBag.WriteProperty("BackColor", m_BackColor, CShort(0))
        PropBag.WriteProperty("ForeColor", m_ForeColor, CShort(0))
        PropBag.WriteProperty("Enabled", m_Enabled, CShort(0))
        PropBag.WriteProperty("Font", m_Font, Ambient.Font)
        PropBag.WriteProperty("BackStyle", m_BackStyle, CShort(0))
        PropBag.WriteProperty("BorderStyle", m_BorderStyle, CShort(0))
    End Sub
    ''' <summary>
    ''' Two text boxes and the two category combos share this handler. It does no formatting; it
    ''' only passes the control that lost focus to NEAG04 while in correction mode.
    ''' </summary>
    Private Sub SharedEventHandler_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NEAG04_txtKOKIHIHKNNo.LostFocus, NEAG04_txtKOKIHKNNo.LostFocus, NEAG04_cboYobouKBN.LostFocus, NEAG04_cboTokureiKBN.LostFocus
        '訂正の場合、訂正前の値を保持
        If g_intTeiseiInfKbn = 3 Then
            NEAG04.NEAG04_SharedEventHandler(sender)
        End If
    End Sub
    ''' <summary>
    ''' Enter moves on to the era combo of the Yobou start date. Any other key code is stored in the
    ''' shared g_intKeyCd, overwriting whatever key any handler in this file stored last.
    ''' </summary>
    Private Sub NEAG04_cboYobouKBN_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboYobouKBN.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboYobouStrYMDGG.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' After any key is released, the whole text is selected if it has at least one character, so
    ''' the next keystroke replaces it rather than appending to it. Because Enter moves focus during
    ''' KeyPress, the release usually lands on the next box, so a box reached by Enter also gets its
    ''' text preselected.
    ''' </summary>
    Private Sub NEAG04_cboYobouKBN_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboYobouKBN.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouKBN.Text) > 0 Then
            NEAG04_cboYobouKBN.SelectionStart = 0
            NEAG04_cboYobouKBN.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouKBN.Text)
        End If
    End Sub

    ''' <summary>
    ''' Every change to the combo's text is passed to NEA_Comn.Proc_Change together with the combo
    ''' itself.
    ''' </summary>
    Private Sub NEAG04_cboYobouKBN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEAG04_cboYobouKBN.TextChanged
        Call NEA_Comn.Proc_Change(NEAG04_cboYobouKBN)
    End Sub
    ''' <summary>
    ''' Enter moves from the era part of the Yobou start date to its year part.
    ''' </summary>
    Private Sub NEAG04_cboYobouStrYMDGG_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboYobouStrYMDGG.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboYobouStrYMDYY.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The threshold here is more than 0 characters, the same as for the category combo, so even a
    ''' one-character era is selected whole.
    ''' </summary>
    Private Sub NEAG04_cboYobouStrYMDGG_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboYobouStrYMDGG.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouStrYMDGG.Text) > 0 Then
            NEAG04_cboYobouStrYMDGG.SelectionStart = 0
            NEAG04_cboYobouStrYMDGG.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouStrYMDGG.Text)
        End If
    End Sub

    ''' <summary>
    ''' As with cboYobouKBN, each text change of this era combo is passed to NEA_Comn.Proc_Change.
    ''' </summary>
    Private Sub NEAG04_cboYobouStrYMDGG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEAG04_cboYobouStrYMDGG.TextChanged
        Call NEA_Comn.Proc_Change(NEAG04_cboYobouStrYMDGG)
    End Sub
    ''' <summary>
    ''' Enter moves from the year part to the month part of the Yobou start date.
    ''' </summary>
    Private Sub NEAG04_cboYobouStrYMDYY_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboYobouStrYMDYY.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboYobouStrYMDMM.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboYobouStrYMDYY_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboYobouStrYMDYY.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        ' Year, month and day parts are selected only above one character. Typing "0" leaves it
        ' unselected with the caret after it, so "5" is appended to give "05", and that release
        ' then selects both digits for the next entry to replace.
        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouStrYMDYY.Text) > 1 Then
            NEAG04_cboYobouStrYMDYY.SelectionStart = 0
            NEAG04_cboYobouStrYMDYY.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouStrYMDYY.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the month part to the day part of the Yobou start date.
    ''' </summary>
    Private Sub NEAG04_cboYobouStrYMDMM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboYobouStrYMDMM.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboYobouStrYMDDD.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboYobouStrYMDMM_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboYobouStrYMDMM.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        ' This uses the same more-than-one-character rule as the year part, so a two-digit month
        ' is complete before it is selected.
        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouStrYMDMM.Text) > 1 Then
            NEAG04_cboYobouStrYMDMM.SelectionStart = 0
            NEAG04_cboYobouStrYMDMM.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouStrYMDMM.Text)
        End If
    End Sub
    ''' <summary>
    ''' The day part of the start date passes Enter on to the era part of the Yobou end date,
    ''' linking the two date chains.
    ''' </summary>
    Private Sub NEAG04_cboYobouStrYMDDD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboYobouStrYMDDD.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboYobouEndYMDGG.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboYobouStrYMDDD_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboYobouStrYMDDD.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        ' This follows the same more-than-one-character rule as the other day, month and year
        ' parts.
        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouStrYMDDD.Text) > 1 Then
            NEAG04_cboYobouStrYMDDD.SelectionStart = 0
            NEAG04_cboYobouStrYMDDD.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouStrYMDDD.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the era part of the Yobou end date to its year part.
    ''' </summary>
    Private Sub NEAG04_cboYobouEndYMDGG_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboYobouEndYMDGG.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboYobouEndYMDYY.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboYobouEndYMDGG_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboYobouEndYMDGG.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        ' Unlike the era combo of the start date, this era combo needs more than one character
        ' before its text is selected.
        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouEndYMDGG.Text) > 1 Then
            NEAG04_cboYobouEndYMDGG.SelectionStart = 0
            NEAG04_cboYobouEndYMDGG.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouEndYMDGG.Text)
        End If
    End Sub

    ''' <summary>
    ''' Only the era part of the end date forwards its text changes to NEA_Comn.Proc_Change; its
    ''' year, month and day parts have no TextChanged handler here.
    ''' </summary>
    Private Sub NEAG04_cboYobouEndYMDGG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEAG04_cboYobouEndYMDGG.TextChanged
        Call NEA_Comn.Proc_Change(NEAG04_cboYobouEndYMDGG)
    End Sub
    ''' <summary>
    ''' Enter moves from the year part to the month part of the Yobou end date.
    ''' </summary>
    Private Sub NEAG04_cboYobouEndYMDYY_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboYobouEndYMDYY.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboYobouEndYMDMM.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboYobouEndYMDYY_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboYobouEndYMDYY.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        ' This uses the same more-than-one-character selection rule as the other date parts.
        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouEndYMDYY.Text) > 1 Then
            NEAG04_cboYobouEndYMDYY.SelectionStart = 0
            NEAG04_cboYobouEndYMDYY.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouEndYMDYY.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the month part to the day part of the Yobou end date.
    ''' </summary>
    Private Sub NEAG04_cboYobouEndYMDMM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboYobouEndYMDMM.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboYobouEndYMDDD.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboYobouEndYMDMM_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboYobouEndYMDMM.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouEndYMDMM.Text) > 1 Then
            NEAG04_cboYobouEndYMDMM.SelectionStart = 0
            NEAG04_cboYobouEndYMDMM.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouEndYMDMM.Text)
        End If
    End Sub
    ''' <summary>
    ''' The last Yobou date part sends Enter on to cboTokureiKBN, leaving the Yobou group.
    ''' </summary>
    Private Sub NEAG04_cboYobouEndYMDDD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboYobouEndYMDDD.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboTokureiKBN.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboYobouEndYMDDD_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboYobouEndYMDDD.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        ' This uses the same more-than-one-character selection rule as the other date parts.
        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouEndYMDDD.Text) > 1 Then
            NEAG04_cboYobouEndYMDDD.SelectionStart = 0
            NEAG04_cboYobouEndYMDDD.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboYobouEndYMDDD.Text)
        End If
    End Sub

    '年月日対応LostFocusイベント
    Private Sub SharedEventHandlerYMD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        NEAG04_cboYobouEndYMDYY.LostFocus, NEAG04_cboYobouEndYMDMM.LostFocus, NEAG04_cboYobouEndYMDDD.LostFocus, _
        NEAG04_cboYobouStrYMDYY.LostFocus, NEAG04_cboYobouStrYMDMM.LostFocus, NEAG04_cboYobouStrYMDDD.LostFocus, _
        NEAG04_cboYobouStrYMDGG.LostFocus, NEAG04_cboYobouEndYMDGG.LostFocus, _
        NEAG04_cboTokureiEndYMDYY.LostFocus, NEAG04_cboTokureiEndYMDMM.LostFocus, NEAG04_cboTokureiEndYMDDD.LostFocus, _
        NEAG04_cboTokureiStrYMDYY.LostFocus, NEAG04_cboTokureiStrYMDMM.LostFocus, NEAG04_cboTokureiStrYMDDD.LostFocus, _
        NEAG04_cboTokureiStrYMDGG.LostFocus, NEAG04_cboTokureiEndYMDGG.LostFocus, _
        NEAG04_cboNiwariStrYMDYY.LostFocus, NEAG04_cboNiwariStrYMDMM.LostFocus, NEAG04_cboNiwariStrYMDDD.LostFocus, _
        NEAG04_cboNiwariStrYMDGG.LostFocus, _
        NEAG04_cboNiwariEndYMDYY.LostFocus, NEAG04_cboNiwariEndYMDMM.LostFocus, NEAG04_cboNiwariEndYMDDD.LostFocus, _
        NEAG04_cboNiwariEndYMDGG.LostFocus, _
        NEAG04_cboSanwariEndYMDYY.LostFocus, NEAG04_cboSanwariEndYMDMM.LostFocus, NEAG04_cboSanwariEndYMDDD.LostFocus, _
        NEAG04_cboSanwariEndYMDGG.LostFocus, _
        NEAG04_cboSanwariStrYMDYY.LostFocus, NEAG04_cboSanwariStrYMDMM.LostFocus, NEAG04_cboSanwariStrYMDDD.LostFocus, _
        NEAG04_cboSanwariStrYMDGG.LostFocus
        '訂正の場合、訂正前の値を保持
        If g_intTeiseiInfKbn = 3 Then
            ' This runs only in correction mode (3). The control that lost focus is passed as
            ' sender, so one NEAG04 routine serves all 32 date-part boxes listed above, era parts
            ' included, across the Yobou, Tokurei, Niwari and Sanwari dates. Date parts go to the
            ' YMD variant, while plain fields go to NEAG04_SharedEventHandler.
            NEAG04.NEAG04_SharedEventHandlerYMD(sender)
        End If
    End Sub


    ''' <summary>
    ''' Enter does not lead from here into the Tokurei start date; it moves to txtSisetuHKNNo
    ''' instead. Other keys are stored in g_intKeyCd as in the Yobou handlers.
    ''' </summary>
    Private Sub NEAG04_cboTokureiKBN_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokureiKBN.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_txtSisetuHKNNo.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the era part of the Tokurei start date to its year part.
    ''' </summary>
    Private Sub NEAG04_cboTokureiStrYMDGG_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokureiStrYMDGG.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboTokureiStrYMDYY.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the year part to the month part of the Tokurei start date.
    ''' </summary>
    Private Sub NEAG04_cboTokureiStrYMDYY_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokureiStrYMDYY.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboTokureiStrYMDMM.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the month part to the day part of the Tokurei start date.
    ''' </summary>
    Private Sub NEAG04_cboTokureiStrYMDMM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokureiStrYMDMM.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboTokureiStrYMDDD.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The day part of the Tokurei start date passes Enter on to the era part of the Tokurei end
    ''' date.
    ''' </summary>
    Private Sub NEAG04_cboTokureiStrYMDDD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokureiStrYMDDD.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboTokureiEndYMDGG.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the era part of the Tokurei end date to its year part.
    ''' </summary>
    Private Sub NEAG04_cboTokureiEndYMDGG_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokureiEndYMDGG.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboTokureiEndYMDYY.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the year part to the month part of the Tokurei end date.
    ''' </summary>
    Private Sub NEAG04_cboTokureiEndYMDYY_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokureiEndYMDYY.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboTokureiEndYMDMM.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the month part to the day part of the Tokurei end date.
    ''' </summary>
    Private Sub NEAG04_cboTokureiEndYMDMM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokureiEndYMDMM.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboTokureiEndYMDDD.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The last Tokurei date part sends Enter on to the era combo of the Niwari start date,
    ''' continuing the chain beyond the Tokurei group.
    ''' </summary>
    Private Sub NEAG04_cboTokureiEndYMDDD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokureiEndYMDDD.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Strings.Asc(e.KeyChar)

        Select Case KeyAscii
            Case Asc(vbCr)
                NEAG04_cboNiwariStrYMDGG.Focus()
            Case Else
                g_intKeyCd = KeyAscii

        End Select

        e.KeyChar = Microsoft.VisualBasic.Strings.Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' As with cboYobouKBN, any text in the category combo is selected whole when a key is
    ''' released.
    ''' </summary>
    Private Sub NEAG04_cboTokureiKBN_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokureiKBN.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiKBN.Text) > 0 Then
            NEAG04_cboTokureiKBN.SelectionStart = 0
            NEAG04_cboTokureiKBN.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiKBN.Text)
        End If
    End Sub

    ''' <summary>
    ''' The era part of the Tokurei start date also uses the more-than-0 threshold, matching its
    ''' Yobou counterpart.
    ''' </summary>
    Private Sub NEAG04_cboTokureiStrYMDGG_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokureiStrYMDGG.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiStrYMDGG.Text) > 0 Then
            NEAG04_cboTokureiStrYMDGG.SelectionStart = 0
            NEAG04_cboTokureiStrYMDGG.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiStrYMDGG.Text)
        End If
    End Sub

    ''' <summary>
    ''' The year part is selected only above one character, so the second digit can be typed after
    ''' the first.
    ''' </summary>
    Private Sub NEAG04_cboTokureiStrYMDYY_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokureiStrYMDYY.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiStrYMDYY.Text) > 1 Then
            NEAG04_cboTokureiStrYMDYY.SelectionStart = 0
            NEAG04_cboTokureiStrYMDYY.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiStrYMDYY.Text)
        End If
    End Sub
    ''' <summary>
    ''' The month part follows the same more-than-one-character rule as the year part.
    ''' </summary>
    Private Sub NEAG04_cboTokureiStrYMDMM_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokureiStrYMDMM.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiStrYMDMM.Text) > 1 Then
            NEAG04_cboTokureiStrYMDMM.SelectionStart = 0
            NEAG04_cboTokureiStrYMDMM.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiStrYMDMM.Text)
        End If
    End Sub
    ''' <summary>
    ''' The day part follows the same more-than-one-character rule as the year part.
    ''' </summary>
    Private Sub NEAG04_cboTokureiStrYMDDD_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokureiStrYMDDD.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiStrYMDDD.Text) > 1 Then
            NEAG04_cboTokureiStrYMDDD.SelectionStart = 0
            NEAG04_cboTokureiStrYMDDD.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiStrYMDDD.Text)
        End If
    End Sub
    ''' <summary>
    ''' As in the Yobou group, the era part of the end date needs more than one character, while the
    ''' era part of the start date needs more than zero.
    ''' </summary>
    Private Sub NEAG04_cboTokureiEndYMDGG_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokureiEndYMDGG.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiEndYMDGG.Text) > 1 Then
            NEAG04_cboTokureiEndYMDGG.SelectionStart = 0
            NEAG04_cboTokureiEndYMDGG.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiEndYMDGG.Text)
        End If
    End Sub

    ''' <summary>
    ''' The year part of the Tokurei end date uses the more-than-one-character rule, like the other
    ''' year parts.
    ''' </summary>
    Private Sub NEAG04_cboTokureiEndYMDYY_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokureiEndYMDYY.KeyUp
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        If Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiEndYMDYY.Text) > 1 Then
            NEAG04_cboTokureiEndYMDYY.SelectionStart = 0
            NEAG04_cboTokureiEndYMDYY.SelectionLength = Microsoft.VisualBasic.Strings.Len(NEAG04_cboTokureiEndYMDYY.Text)
        End If
    End Sub

End Class
