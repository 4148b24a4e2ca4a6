' Keyboard and focus wiring for a set of date-part and code fields on a user control used by the
' NEAG04 form, plus event-argument classes and delegate types. Pressing Enter in a field moves
' focus along a fixed chain: the era, year, month and day parts of each date in turn, then the
' next code or date field, ending by switching NEAG04's TabStrip1 to its second page. Year, month
' and day fields select all their text on key release once it holds two or more characters. Era
' and code fields store the typed key in g_intKeyCd and pass each text change to Proc_Change.
' LostFocus on the listed fields is forwarded to the NEAG04 default instance only while
' g_intTeiseiInfKbn equals 3.
Option Strict Off
Option Explicit On

Partial Friend Class Tab11
	Inherits System.Windows.Forms.UserControl

#Region "odeventfunc"	

    '認定申請書情報（続紙）
    Private Sub NEAG04_cboNyuKoEndYMDGG_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNyuKoEndYMDGG.KeyPress
        ' The key is handled as a Short character code so the same test-and-write-back pattern
        ' works in every KeyPress handler here; Asc on the KeyChar gives that code.
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        ' CShort("13") converts the string to the number 13, the carriage-return code that Enter
        ' produces, so this branch runs only for Enter.
        If KeyAscii = CShort("13") Then
            NEAG04_cboNyuKoEndYMDYY.Focus()
        Else
            ' Every key other than Enter is stored in the shared g_intKeyCd. Only the era handlers
            ' and the code-combo handlers, which also call Proc_Change on text change, do this;
            ' the year, month and day handlers leave g_intKeyCd untouched.
            g_intKeyCd = KeyAscii
        End If
        ' KeyAscii is written back to the event so that any change made to the code before this
        ' point would reach the control; as the branches above stand, it carries the original
        ' character through unchanged.
        EventArgs.KeyChar = Chr(KeyAscii)
        ' A code of zero marks the keystroke as handled, so the control does not insert it; any
        ' other code, Enter included, is passed on to the control.
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Every change to the era text, whether typed or set by code, goes through Proc_Change with
    ''' the control itself as the argument.
    ''' </summary>
    Private Sub NEAG04_cboNyuKoEndYMDGG_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboNyuKoEndYMDGG.TextChanged
        Call Proc_Change(NEAG04_cboNyuKoEndYMDGG)
    End Sub
    ''' <summary>
    ''' Enter in the year part moves on to the month part. The empty Else means that other keys are
    ''' neither recorded nor changed, unlike in the era handler above.
    ''' </summary>
    Private Sub NEAG04_cboNyuKoEndYMDYY_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNyuKoEndYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboNyuKoEndYMDMM.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' After each key release, the year part selects all of its text once it holds two or more
    ''' characters. For example, typing "0" leaves one character and no selection, so the next "5"
    ''' appends to give "05". The release of "5" then selects "05", so the next digit typed replaces
    ''' both characters instead of making three.
    ''' </summary>
    Private Sub NEAG04_cboNyuKoEndYMDYY_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNyuKoEndYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division of KeyData by &H10000 moves the modifier bits down: Shift (&H10000)
        ' gives 1, Control (&H20000) gives 2 and Alt (&H40000) gives 4. Combinations add, so
        ' Shift+Control gives 3.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' With zero or one character the selection is left as it is, so a second digit can still
        ' be appended.
        If Len(NEAG04_cboNyuKoEndYMDYY.Text) > 1 Then
            NEAG04_cboNyuKoEndYMDYY.SelectionStart = 0
            NEAG04_cboNyuKoEndYMDYY.SelectionLength = Len(NEAG04_cboNyuKoEndYMDYY.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the month part moves on to the day part of the same end date.
    ''' </summary>
    Private Sub NEAG04_cboNyuKoEndYMDMM_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNyuKoEndYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboNyuKoEndYMDDD.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboNyuKoEndYMDMM_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNyuKoEndYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboNyuKoEndYMDMM.Text) > 1 Then
            NEAG04_cboNyuKoEndYMDMM.SelectionStart = 0
            NEAG04_cboNyuKoEndYMDMM.SelectionLength = Len(NEAG04_cboNyuKoEndYMDMM.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the day part of this date ends the date and moves focus to the next field,
    ''' NEAG04_cboSaKuSeiKBN.
    ''' </summary>
    Private Sub NEAG04_cboNyuKoEndYMDDD_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNyuKoEndYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboSaKuSeiKBN.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboNyuKoEndYMDDD_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNyuKoEndYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboNyuKoEndYMDDD.Text) > 1 Then
            NEAG04_cboNyuKoEndYMDDD.SelectionStart = 0
            NEAG04_cboNyuKoEndYMDDD.SelectionLength = Len(NEAG04_cboNyuKoEndYMDDD.Text)
        End If
    End Sub
    ''' <summary>
    ''' This code combo follows the first date in the Enter chain and leads to the text box below.
    ''' Like the era fields, it records non-Enter keys in g_intKeyCd.
    ''' </summary>
    Private Sub NEAG04_cboSaKuSeiKBN_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSaKuSeiKBN.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_txtSienJGYSyoNo.Focus()
            ' After the focus moves, the text box's selection length is set to zero, so its
            ' existing text is not left selected and is not overwritten by the next key.
            NEAG04_txtSienJGYSyoNo.SelectionLength = 0
        Else
            g_intKeyCd = KeyAscii
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Text changes in this code combo go through Proc_Change, in the same way as the era parts.
    ''' </summary>
    Private Sub NEAG04_cboSaKuSeiKBN_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboSaKuSeiKBN.TextChanged
        Call Proc_Change(NEAG04_cboSaKuSeiKBN)
    End Sub
    ''' <summary>
    ''' The text box has no TextChanged or KeyUp handler in this file; Enter simply moves focus to
    ''' the era part of the next date.
    ''' </summary>
    Private Sub NEAG04_txtSienJGYSyoNo_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtSienJGYSyoNo.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboKTKPLNStrYMDGG.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The era part of the start date. Enter moves to the year part, and other keys are recorded in
    ''' g_intKeyCd.
    ''' </summary>
    Private Sub NEAG04_cboKTKPLNStrYMDGG_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKTKPLNStrYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboKTKPLNStrYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboKTKPLNStrYMDGG_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboKTKPLNStrYMDGG.TextChanged
        Call Proc_Change(NEAG04_cboKTKPLNStrYMDGG)
    End Sub
    Private Sub NEAG04_cboKTKPLNStrYMDYY_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKTKPLNStrYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboKTKPLNStrYMDMM.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same select-all rule as the other year parts: the text is selected only when it is longer
    ''' than one character.
    ''' </summary>
    Private Sub NEAG04_cboKTKPLNStrYMDYY_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKTKPLNStrYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboKTKPLNStrYMDYY.Text) > 1 Then
            NEAG04_cboKTKPLNStrYMDYY.SelectionStart = 0
            NEAG04_cboKTKPLNStrYMDYY.SelectionLength = Len(NEAG04_cboKTKPLNStrYMDYY.Text)
        End If
    End Sub
    Private Sub NEAG04_cboKTKPLNStrYMDMM_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKTKPLNStrYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboKTKPLNStrYMDDD.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboKTKPLNStrYMDMM_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKTKPLNStrYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboKTKPLNStrYMDMM.Text) > 1 Then
            NEAG04_cboKTKPLNStrYMDMM.SelectionStart = 0
            NEAG04_cboKTKPLNStrYMDMM.SelectionLength = Len(NEAG04_cboKTKPLNStrYMDMM.Text)
        End If
    End Sub
    ''' <summary>
    ''' The day part of the start date hands focus straight to the era part of the end date, so
    ''' these two dates are entered back to back.
    ''' </summary>
    Private Sub NEAG04_cboKTKPLNStrYMDDD_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKTKPLNStrYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboKTKPLNEndYMDGG.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboKTKPLNStrYMDDD_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKTKPLNStrYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboKTKPLNStrYMDDD.Text) > 1 Then
            NEAG04_cboKTKPLNStrYMDDD.SelectionStart = 0
            NEAG04_cboKTKPLNStrYMDDD.SelectionLength = Len(NEAG04_cboKTKPLNStrYMDDD.Text)
        End If
    End Sub
    Private Sub NEAG04_cboKTKPLNEndYMDGG_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKTKPLNEndYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboKTKPLNEndYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboKTKPLNEndYMDGG_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboKTKPLNEndYMDGG.TextChanged
        Call Proc_Change(NEAG04_cboKTKPLNEndYMDGG)
    End Sub
    Private Sub NEAG04_cboKTKPLNEndYMDYY_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKTKPLNEndYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboKTKPLNEndYMDMM.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboKTKPLNEndYMDYY_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKTKPLNEndYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboKTKPLNEndYMDYY.Text) > 1 Then
            NEAG04_cboKTKPLNEndYMDYY.SelectionStart = 0
            NEAG04_cboKTKPLNEndYMDYY.SelectionLength = Len(NEAG04_cboKTKPLNEndYMDYY.Text)
        End If
    End Sub
    Private Sub NEAG04_cboKTKPLNEndYMDMM_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKTKPLNEndYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboKTKPLNEndYMDDD.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboKTKPLNEndYMDMM_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKTKPLNEndYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboKTKPLNEndYMDMM.Text) > 1 Then
            NEAG04_cboKTKPLNEndYMDMM.SelectionStart = 0
            NEAG04_cboKTKPLNEndYMDMM.SelectionLength = Len(NEAG04_cboKTKPLNEndYMDMM.Text)
        End If
    End Sub
    ''' <summary>
    ''' The day part of the end date leads to the NEAG04_cboHNSNSeiKBN code combo, not to another
    ''' date.
    ''' </summary>
    Private Sub NEAG04_cboKTKPLNEndYMDDD_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKTKPLNEndYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboHNSNSeiKBN.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboKTKPLNEndYMDDD_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKTKPLNEndYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboKTKPLNEndYMDDD.Text) > 1 Then
            NEAG04_cboKTKPLNEndYMDDD.SelectionStart = 0
            NEAG04_cboKTKPLNEndYMDDD.SelectionLength = Len(NEAG04_cboKTKPLNEndYMDDD.Text)
        End If
    End Sub
    ''' <summary>
    ''' This code combo continues the chain into the next date's era part and records non-Enter keys
    ''' like the other combos.
    ''' </summary>
    Private Sub NEAG04_cboHNSNSeiKBN_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHNSNSeiKBN.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboSNSeiYMDGG.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboHNSNSeiKBN_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboHNSNSeiKBN.TextChanged
        Call Proc_Change(NEAG04_cboHNSNSeiKBN)
    End Sub
    ''' <summary>
    ''' The era part of the last date in the chain. Its Enter target is the year part, and its text
    ''' changes also go through Proc_Change.
    ''' </summary>
    Private Sub NEAG04_cboSNSeiYMDGG_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSNSeiYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboSNSeiYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboSNSeiYMDGG_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboSNSeiYMDGG.TextChanged
        Call Proc_Change(NEAG04_cboSNSeiYMDGG)
    End Sub
    Private Sub NEAG04_cboSNSeiYMDYY_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSNSeiYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboSNSeiYMDMM.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboSNSeiYMDYY_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSNSeiYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboSNSeiYMDYY.Text) > 1 Then
            NEAG04_cboSNSeiYMDYY.SelectionStart = 0
            NEAG04_cboSNSeiYMDYY.SelectionLength = Len(NEAG04_cboSNSeiYMDYY.Text)
        End If
    End Sub
    Private Sub NEAG04_cboSNSeiYMDMM_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSNSeiYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboSNSeiYMDDD.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboSNSeiYMDMM_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSNSeiYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboSNSeiYMDMM.Text) > 1 Then
            NEAG04_cboSNSeiYMDMM.SelectionStart = 0
            NEAG04_cboSNSeiYMDMM.SelectionLength = Len(NEAG04_cboSNSeiYMDMM.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter in this day part leaves the dates and moves to NEAG04_cboKoHiFTJGNum.
    ''' </summary>
    Private Sub NEAG04_cboSNSeiYMDDD_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSNSeiYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboKoHiFTJGNum.Focus()
        Else
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboSNSeiYMDDD_KeyUp(EventSender As Object, EventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSNSeiYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboSNSeiYMDDD.Text) > 1 Then
            NEAG04_cboSNSeiYMDDD.SelectionStart = 0
            NEAG04_cboSNSeiYMDDD.SelectionLength = Len(NEAG04_cboSNSeiYMDDD.Text)
        End If
    End Sub
    ''' <summary>
    ''' This combo records keys and forwards text changes like the era fields, and Enter moves to
    ''' the final field in the chain.
    ''' </summary>
    Private Sub NEAG04_cboKoHiFTJGNum_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKoHiFTJGNum.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            NEAG04_cboSNSeiSBT.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboKoHiFTJGNum_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboKoHiFTJGNum.TextChanged
        Call Proc_Change(NEAG04_cboKoHiFTJGNum)
    End Sub
    ''' <summary>
    ''' The last field in the Enter chain. Instead of focusing another field on this control, Enter
    ''' switches the owning form to another tab.
    ''' </summary>
    Private Sub NEAG04_cboSNSeiSBT_KeyPress(EventSender As Object, EventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSNSeiSBT.KeyPress
        Dim KeyAscii As Short = Asc(EventArgs.KeyChar)
        If KeyAscii = CShort("13") Then
            ' This requires the application's active form to be an NEAG04. If another form is
            ' active, CType throws an invalid-cast exception, and with no active form the member
            ' access fails on Nothing. SelectedIndex 1 is the second tab, because the index is
            ' zero-based.
            CType(System.Windows.Forms.Form.ActiveForm, NEAG04).TabStrip1.SelectedIndex = 1
            ' The focus call comes after the page change, so the tab strip receives focus while it
            ' is already showing the new page.
            CType(System.Windows.Forms.Form.ActiveForm, NEAG04).TabStrip1.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If
        EventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            EventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboSNSeiSBT_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboSNSeiSBT.TextChanged
        Call Proc_Change(NEAG04_cboSNSeiSBT)
    End Sub
#End Region

#Region "オリジナルイベント"
    ''' <summary>
    ''' One handler serves all the listed non-date fields, some of which are not wired for Enter in
    ''' this file. It does nothing unless g_intTeiseiInfKbn equals 3, and then passes only the
    ''' sender on. The call goes through the My.Forms.NEAG04 default instance, while the Enter
    ''' handler above reaches the form through Form.ActiveForm; both refer to the same form only
    ''' when the default instance is the active one.
    ''' </summary>
    Private Sub SharedEventHandler_LostFocus(sender As System.Object, e As System.EventArgs) Handles _
        NEAG04_cboSNSeiSBT.LostFocus, _
        NEAG04_cboKoHiFTJGNum.LostFocus, _
        NEAG04_cboHNSNSeiKBN.LostFocus, _
        NEAG04_txtSienJGYSyoNo.LostFocus, _
        NEAG04_cboSaKuSeiKBN.LostFocus, _
        NEAG04_cboMYoKaiGKBN.LostFocus, _
        NEAG04_cboYoKaiGKBN.LostFocus, _
        NEAG04_txtHiHKNKaNa.LostFocus, _
        NEAG04_cboSex.LostFocus, _
        NEAG04_cboIDoJiYu.LostFocus
        ' The flag is tested each time focus leaves a field, so changing g_intTeiseiInfKbn takes
        ' effect on the next LostFocus without any rewiring.
        If g_intTeiseiInfKbn = 3 Then
            Call My.Forms.NEAG04.NEAG04_SharedEventHandler(sender)
        End If
    End Sub
    ''' <summary>
    ''' The same gate applies to every era, year, month and day part listed, including date fields
    ''' whose key handlers are not in this file. Passing the sender lets
    ''' NEAG04_SharedEventHandlerYMD tell which part lost focus.
    ''' </summary>
    Private Sub SharedEventHandlerYMD_LostFocus(sender As System.Object, e As System.EventArgs) Handles _
        NEAG04_cboBirthdayYY.LostFocus, _
        NEAG04_cboBirthdayMM.LostFocus, _
        NEAG04_cboBirthdayDD.LostFocus, _
        NEAG04_cboBirthdayGG.LostFocus, _
        NEAG04_cboSNSeiYMDYY.LostFocus, _
        NEAG04_cboSNSeiYMDMM.LostFocus, _
        NEAG04_cboSNSeiYMDDD.LostFocus, _
        NEAG04_cboSNSeiYMDGG.LostFocus, _
        NEAG04_cboKTKPLNEndYMDYY.LostFocus, _
        NEAG04_cboKTKPLNEndYMDMM.LostFocus, _
        NEAG04_cboKTKPLNEndYMDDD.LostFocus, _
        NEAG04_cboKTKPLNStrYMDYY.LostFocus, _
        NEAG04_cboKTKPLNStrYMDMM.LostFocus, _
        NEAG04_cboKTKPLNStrYMDDD.LostFocus, _
        NEAG04_cboKTKPLNStrYMDGG.LostFocus, _
        NEAG04_cboKTKPLNEndYMDGG.LostFocus, _
        NEAG04_cboNyuKoStrYMDGG.LostFocus, _
        NEAG04_cboNyuKoStrYMDDD.LostFocus, _
        NEAG04_cboNyuKoStrYMDMM.LostFocus, _
        NEAG04_cboNyuKoStrYMDYY.LostFocus, _
        NEAG04_cboNyuKoEndYMDYY.LostFocus, _
        NEAG04_cboNyuKoEndYMDMM.LostFocus, _
        NEAG04_cboNyuKoEndYMDDD.LostFocus, _
        NEAG04_cboNyuKoEndYMDGG.LostFocus, _
        NEAG04_cboSKAKLosYMDYY.LostFocus, _
        NEAG04_cboSKAKLosYMDMM.LostFocus, _
        NEAG04_cboSKAKLosYMDDD.LostFocus, _
        NEAG04_cboSKAKGetYMDDD.LostFocus, _
        NEAG04_cboSKAKGetYMDMM.LostFocus, _
        NEAG04_cboSKAKGetYMDYY.LostFocus, _
        NEAG04_cboSKAKGetYMDGG.LostFocus, _
        NEAG04_cboSKAKLosYMDGG.LostFocus
        ' The same value of 3 gates both the date and non-date handlers, so they are either both
        ' forwarded or both skipped.
        If g_intTeiseiInfKbn = 3 Then
            Call My.Forms.NEAG04.NEAG04_SharedEventHandlerYMD(sender)
        End If
    End Sub
#End Region 

    ''' <summary>
    ''' The ProgId attribute gives the class a COM programmatic identifier, so COM clients can refer
    ''' to it by that name.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("MouseUpEventArgs_NET.MouseUpEventArgs")>
    Public NotInheritable Class MouseUpEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' Button and Shift are kept as Short codes, and X and Y as Single coordinates. All four
        ''' are public fields set once by the constructor, with no checks on their values.
        ''' </summary>
        Public Button As Short
        Public Shift As Short
        Public X As Single
        Public Y As Single
        ''' <summary>
        ''' The parameters are ByRef, but the constructor only reads them, so the caller's variables
        ''' keep their values; each value is copied into the matching field.
        ''' </summary>
        Public Sub New(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
            MyBase.New()
            Me.Button = Button
            Me.Shift = Shift
            Me.X = X
            Me.Y = Y
        End Sub
    End Class

    ''' <summary>
    ''' This class has the same four fields and the same copying constructor as the mouse-up class,
    ''' and is used for mouse movement.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("MouseMoveEventArgs_NET.MouseMoveEventArgs")>
    Public NotInheritable Class MouseMoveEventArgs
        Inherits System.EventArgs
        Public Button As Short
        Public Shift As Short
        Public X As Single
        Public Y As Single
        Public Sub New(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
            MyBase.New()
            Me.Button = Button
            Me.Shift = Shift
            Me.X = X
            Me.Y = Y
        End Sub
    End Class

    ''' <summary>
    ''' This class has the same layout as the other two mouse classes, and is used for mouse-button
    ''' presses.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("MouseDownEventArgs_NET.MouseDownEventArgs")>
    Public NotInheritable Class MouseDownEventArgs
        Inherits System.EventArgs
        Public Button As Short
        Public Shift As Short
        Public X As Single
        Public Y As Single
        Public Sub New(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
            MyBase.New()
            Me.Button = Button
            Me.Shift = Shift
            Me.X = X
            Me.Y = Y
        End Sub
    End Class

    ''' <summary>
    ''' Holds a key code and a modifier value as Shorts. A modifier value such as the one computed
    ''' in the KeyUp handlers above, for example 1 for Shift, fits in the Shift field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("KeyUpEventArgs_NET.KeyUpEventArgs")>
    Public NotInheritable Class KeyUpEventArgs
        Inherits System.EventArgs
        Public KeyCode As Short
        Public Shift As Short
        Public Sub New(ByRef KeyCode As Short, ByRef Shift As Short)
            MyBase.New()
            Me.KeyCode = KeyCode
            Me.Shift = Shift
        End Sub
    End Class

    ''' <summary>
    ''' Carries a single character code, matching the KeyAscii value the KeyPress handlers above
    ''' work with.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("KeyPressEventArgs_NET.KeyPressEventArgs")>
    Public NotInheritable Class KeyPressEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' Public and writable, so a handler that receives this object can change KeyAscii for
        ''' whoever raised the event to read back afterwards.
        ''' </summary>
        Public KeyAscii As Short
        Public Sub New(ByRef KeyAscii As Short)
            MyBase.New()
            Me.KeyAscii = KeyAscii
        End Sub
    End Class

    ''' <summary>
    ''' Has the same two fields as the key-up class, and is used for key presses on their way down.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("KeyDownEventArgs_NET.KeyDownEventArgs")>
    Public NotInheritable Class KeyDownEventArgs
        Inherits System.EventArgs
        Public KeyCode As Short
        Public Shift As Short
        Public Sub New(ByRef KeyCode As Short, ByRef Shift As Short)
            MyBase.New()
            Me.KeyCode = KeyCode
            Me.Shift = Shift
        End Sub
    End Class

    ''' <summary>
    ''' The change-notification delegates take no parameters, so handlers learn only that a change
    ''' happened, not the sender or the new value.
    ''' </summary>
    Public Delegate Sub BackColorChangeEventHandler()
    Public Delegate Sub BackStyleChangeEventHandler()
    Public Delegate Sub BorderStyleChangeEventHandler()
    ''' <summary>
    ''' Click and double-click use the plain System.EventArgs, because they carry no extra data.
    ''' </summary>
    Public Delegate Sub ClickEventHandler(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub DblClickEventHandler(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub EnabledChangeEventHandler()
    Public Delegate Sub FontChangeEventHandler()
    Public Delegate Sub ForeColorChangeEventHandler()
    ''' <summary>
    ''' The key and mouse delegates take the nested Tab11 argument classes defined above, not the
    ''' Windows Forms types of the same names.
    ''' </summary>
    Public Delegate Sub KeyDownEventHandler(ByVal Sender As Object, ByVal e As Tab11.KeyDownEventArgs)
    Public Delegate Sub KeyPressEventHandler(ByVal Sender As Object, ByVal e As Tab11.KeyPressEventArgs)
    Public Delegate Sub KeyUpEventHandler(ByVal Sender As Object, ByVal e As Tab11.KeyUpEventArgs)
    Public Delegate Sub MouseDownEventHandler(ByVal Sender As Object, ByVal e As Tab11.MouseDownEventArgs)
    Public Delegate Sub MouseMoveEventHandler(ByVal Sender As Object, ByVal e As Tab11.MouseMoveEventArgs)
    Public Delegate Sub MouseUpEventHandler(ByVal Sender As Object, ByVal e As Tab11.MouseUpEventArgs)

End Class
