' Handles the keyboard for a chain of date and category combo boxes on this tab, and for one text
' box. Pressing Enter in a field moves focus to the next field in a fixed order, so the user can
' fill the GG, YY, MM and DD parts of several start and end dates, then two category combos and a
' text box, using only Enter. KeyUp handlers on the YY, MM and DD combos select the whole text
' once it holds two or more characters, so the next keystroke overwrites it. The GG combos and the
' two category combos copy non-Enter keystrokes into the g_intKeyCd field and pass themselves to
' Proc_Change on every text change.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class Tab12
    Inherits System.Windows.Forms.UserControl

	'   コンボボックス系のKeyUp           *
	'*  機能　　：　表示位置を行頭に戻す                            *
	Private Sub NEAG04_cboHYJNStrYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHYJNStrYMDYY.KeyUp
		' Every KeyUp handler here derives KeyCode and Shift the same way, but the selection step
		' below reads only the combo's current text, not these values.
		Dim KeyCode As Short = eventArgs.KeyCode
		' Integer division by &H10000 shifts the modifier bits of KeyData down to small numbers.
		' Shift+A is &H10041, and &H10041 \ &H10000 = 1; Ctrl gives 2, Alt gives 4, and pressing
		' several adds them, so Shift+Ctrl gives 3. Option Strict Off lets the result narrow to
		' Short without a cast.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		'表示位置を先頭に
		If Len(NEAG04_cboHYJNStrYMDYY.Text) > 1 Then
			' KeyUp fires after the keystroke has already changed the text, so any text of two or
			' more characters ends up fully selected, and the next typed character replaces it
			' instead of appending. For example, text "12" gives SelectionStart 0 and
			' SelectionLength 2. Empty or one-character text is left alone, so a second digit
			' typed after the first is appended to it.
			NEAG04_cboHYJNStrYMDYY.SelectionStart = 0
			NEAG04_cboHYJNStrYMDYY.SelectionLength = Len(NEAG04_cboHYJNStrYMDYY.Text)
		End If
	End Sub
	''' <summary>
	''' Enter in the MM part of the HYJN start date moves focus on to its DD part; any other
	''' character reaches the combo unchanged.
	''' </summary>
	Private Sub NEAG04_cboHYJNStrYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHYJNStrYMDMM.KeyPress
		' Asc turns the typed character into its code, kept in KeyAscii in the older KeyPress
		' style; 13 is the carriage return that the Enter key produces.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			NEAG04_cboHYJNStrYMDDD.Focus()
		Else
			
		End If
		' Every KeyPress handler here ends with these steps. The possibly altered code is written
		' back into KeyChar, and a code of 0 marks the event handled so that the combo never
		' receives the key. Any branch that sets KeyAscii to 0 therefore swallows the keystroke.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	''' <summary>
	''' Same select-all-on-release step as the YY combo, applied to the MM part of the HYJN start
	''' date.
	''' </summary>
	Private Sub NEAG04_cboHYJNStrYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHYJNStrYMDMM.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		'表示位置を先頭に
		If Len(NEAG04_cboHYJNStrYMDMM.Text) > 1 Then
			NEAG04_cboHYJNStrYMDMM.SelectionStart = 0
			NEAG04_cboHYJNStrYMDMM.SelectionLength = Len(NEAG04_cboHYJNStrYMDMM.Text)
		End If
	End Sub
	''' <summary>
	''' Enter in the last part of the HYJN start date crosses to the GG part of the HYJN end date,
	''' which keeps start and end of the range in one Enter sequence.
	''' </summary>
	Private Sub NEAG04_cboHYJNStrYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHYJNStrYMDDD.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			NEAG04_cboHYJNEndYMDGG.Focus()
		Else
			
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	''' <summary>
	''' Selects the whole DD text after release once it has two or more characters, so retyping a
	''' day replaces it.
	''' </summary>
	Private Sub NEAG04_cboHYJNStrYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHYJNStrYMDDD.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		'表示位置を先頭に
		If Len(NEAG04_cboHYJNStrYMDDD.Text) > 1 Then
			NEAG04_cboHYJNStrYMDDD.SelectionStart = 0
			NEAG04_cboHYJNStrYMDDD.SelectionLength = Len(NEAG04_cboHYJNStrYMDDD.Text)
		End If
	End Sub
	''' <summary>
	''' The GG combos differ from the YY, MM and DD ones in two ways: they record non-Enter keys and
	''' they have a TextChanged handler. This one sits at the head of the HYJN end date, and Enter
	''' moves on to its YY part.
	''' </summary>
	Private Sub NEAG04_cboHYJNEndYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHYJNEndYMDGG.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			NEAG04_cboHYJNEndYMDYY.Focus()
		Else
			' Stores the code of every key except Enter. The same field is also written by the
			' other GG combos and by both category combos, so it holds the most recent such key
			' from whichever of them last had one. Enter leaves the field untouched.
			g_intKeyCd = KeyAscii
			
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	'*  機能　　：　編集中フラグのＯＮ処理                          *
	Private Sub NEAG04_cboHYJNEndYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboHYJNEndYMDGG.TextChanged
		' The extra parentheses turn the argument into an expression, so even a ByRef parameter in
		' Proc_Change cannot replace this control reference. TextChanged also fires when code sets
		' the text or an item is picked, not only on typing.
		Call Proc_Change((NEAG04_cboHYJNEndYMDGG))
	End Sub
	''' <summary>
	''' Enter in the HYJN end YY part moves on to its MM part.
	''' </summary>
	Private Sub NEAG04_cboHYJNEndYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHYJNEndYMDYY.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
			NEAG04_cboHYJNEndYMDMM.Focus()
        Else

        End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
    End Sub
	''' <summary>
	''' Release handler for the HYJN end YY part; it uses the same two-or-more-character rule as the
	''' other date parts.
	''' </summary>
	Private Sub NEAG04_cboHYJNEndYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHYJNEndYMDYY.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		'表示位置を先頭に
		If Len(NEAG04_cboHYJNEndYMDYY.Text) > 1 Then
			NEAG04_cboHYJNEndYMDYY.SelectionStart = 0
			NEAG04_cboHYJNEndYMDYY.SelectionLength = Len(NEAG04_cboHYJNEndYMDYY.Text)
		End If
	End Sub
    ''' <summary>
    ''' Enter in the HYJN end MM part moves on to its DD part.
    ''' </summary>
    Private Sub NEAG04_cboHYJNEndYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHYJNEndYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboHYJNEndYMDDD.Focus()
        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	''' <summary>
	''' Selects all of the HYJN end MM text on key release when its length exceeds 1.
	''' </summary>
	Private Sub NEAG04_cboHYJNEndYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHYJNEndYMDMM.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		'表示位置を先頭に
		If Len(NEAG04_cboHYJNEndYMDMM.Text) > 1 Then
			NEAG04_cboHYJNEndYMDMM.SelectionStart = 0
			NEAG04_cboHYJNEndYMDMM.SelectionLength = Len(NEAG04_cboHYJNEndYMDMM.Text)
		End If
	End Sub
    ''' <summary>
    ''' Enter in the last part of the HYJN end date leaves the date fields and moves to the
    ''' GenSNSeiKBN category combo.
    ''' </summary>
    Private Sub NEAG04_cboHYJNEndYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHYJNEndYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboGenSNSeiKBN.Focus()

        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	''' <summary>
	''' Whole-text selection for the HYJN end DD part; a single digit stays unselected so that a
	''' second digit can follow it.
	''' </summary>
	Private Sub NEAG04_cboHYJNEndYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHYJNEndYMDDD.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		'表示位置を先頭に
		If Len(NEAG04_cboHYJNEndYMDDD.Text) > 1 Then
			NEAG04_cboHYJNEndYMDDD.SelectionStart = 0
			NEAG04_cboHYJNEndYMDDD.SelectionLength = Len(NEAG04_cboHYJNEndYMDDD.Text)
		End If
	End Sub
    ''' <summary>
    ''' This category combo behaves like a GG combo. It records non-Enter keys in g_intKeyCd and
    ''' reports text changes, and Enter moves on to the RiYoKBN combo.
    ''' </summary>
    Private Sub NEAG04_cboGenSNSeiKBN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboGenSNSeiKBN.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboRiYoKBN.Focus()
        Else
            g_intKeyCd = KeyAscii

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '*  機能　　：　編集中フラグのＯＮ処理                          *
    Private Sub NEAG04_cboGenSNSeiKBN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboGenSNSeiKBN.TextChanged
        ' Passes the combo itself, wrapped as an expression, so any text change in GenSNSeiKBN
        ' reaches Proc_Change.
        Call Proc_Change((NEAG04_cboGenSNSeiKBN))
    End Sub
    ''' <summary>
    ''' The second category combo, which ends the combo-only stretch of the chain: Enter moves focus
    ''' to the NEAG04_txtRiYoKYFRIT text box.
    ''' </summary>
    Private Sub NEAG04_cboRiYoKBN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboRiYoKBN.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_txtRiYoKYFRIT.Focus()
            ' Focus alone does not change the text box's selection, so setting the length to 0
            ' clears any highlight still there from earlier. Without it, the first typed character
            ' could overwrite existing text.
            NEAG04_txtRiYoKYFRIT.SelectionLength = 0
        Else
            ' Records the key like the GG combos do, overwriting whatever code an earlier combo
            ' left in g_intKeyCd.
            g_intKeyCd = KeyAscii

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '*  機能　　：　編集中フラグのＯＮ処理                          *
    Private Sub NEAG04_cboRiYoKBN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboRiYoKBN.TextChanged
        ' RiYoKBN text changes go to Proc_Change in the same way as the other category combo's.
        Call Proc_Change((NEAG04_cboRiYoKBN))
    End Sub
    ''' <summary>
    ''' The only text box in the chain; Enter moves to the GG part of the RiYo start date, and every
    ''' other character is typed into the box unchanged.
    ''' </summary>
    Private Sub NEAG04_txtRiYoKYFRIT_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtRiYoKYFRIT.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboRiYoStrYMDGG.Focus()
        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Head of the RiYo start date: Enter moves on to its YY part, and other keys are recorded in
    ''' g_intKeyCd before reaching the combo.
    ''' </summary>
    Private Sub NEAG04_cboRiYoStrYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboRiYoStrYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then

            NEAG04_cboRiYoStrYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '*  機能　　：　編集中フラグのＯＮ処理                          *
    Private Sub NEAG04_cboRiYoStrYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboRiYoStrYMDGG.TextChanged
        ' Text changes in the RiYo start GG combo are passed to Proc_Change.
        Call Proc_Change((NEAG04_cboRiYoStrYMDGG))
    End Sub
    ''' <summary>
    ''' Enter in the RiYo start YY part moves on to its MM part.
    ''' </summary>
    Private Sub NEAG04_cboRiYoStrYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboRiYoStrYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then

            NEAG04_cboRiYoStrYMDMM.Focus()
        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Key-release select-all for the RiYo start YY part, so a full year can be retyped without
    ''' deleting it first.
    ''' </summary>
    Private Sub NEAG04_cboRiYoStrYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboRiYoStrYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboRiYoStrYMDYY.Text) > 1 Then
            NEAG04_cboRiYoStrYMDYY.SelectionStart = 0
            NEAG04_cboRiYoStrYMDYY.SelectionLength = Len(NEAG04_cboRiYoStrYMDYY.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the RiYo start MM part moves on to its DD part.
    ''' </summary>
    Private Sub NEAG04_cboRiYoStrYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboRiYoStrYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboRiYoStrYMDDD.Focus()

        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Selects the RiYo start MM text on release when it has at least two characters.
    ''' </summary>
    Private Sub NEAG04_cboRiYoStrYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboRiYoStrYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboRiYoStrYMDMM.Text) > 1 Then
            NEAG04_cboRiYoStrYMDMM.SelectionStart = 0
            NEAG04_cboRiYoStrYMDMM.SelectionLength = Len(NEAG04_cboRiYoStrYMDMM.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the last part of the RiYo start date moves to the GG part of the RiYo end date.
    ''' </summary>
    Private Sub NEAG04_cboRiYoStrYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboRiYoStrYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboRiYoEndYMDGG.Focus()

        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Release handler for the RiYo start DD part; empty or single-character text is left without a
    ''' selection.
    ''' </summary>
    Private Sub NEAG04_cboRiYoStrYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboRiYoStrYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboRiYoStrYMDDD.Text) > 1 Then
            NEAG04_cboRiYoStrYMDDD.SelectionStart = 0
            NEAG04_cboRiYoStrYMDDD.SelectionLength = Len(NEAG04_cboRiYoStrYMDDD.Text)
        End If
    End Sub
    ''' <summary>
    ''' Head of the RiYo end date: Enter moves on to its YY part, and other keys are copied into
    ''' g_intKeyCd.
    ''' </summary>
    Private Sub NEAG04_cboRiYoEndYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboRiYoEndYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboRiYoEndYMDYY.Focus()

        Else
            g_intKeyCd = KeyAscii

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '*  機能　　：　編集中フラグのＯＮ処理                          *
    Private Sub NEAG04_cboRiYoEndYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboRiYoEndYMDGG.TextChanged
        ' RiYo end GG text changes are handed to Proc_Change.
        Call Proc_Change((NEAG04_cboRiYoEndYMDGG))
    End Sub
    ''' <summary>
    ''' Enter in the RiYo end YY part moves on to its MM part.
    ''' </summary>
    Private Sub NEAG04_cboRiYoEndYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboRiYoEndYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboRiYoEndYMDMM.Focus()
        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Select-all on release for the RiYo end YY part.
    ''' </summary>
    Private Sub NEAG04_cboRiYoEndYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboRiYoEndYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboRiYoEndYMDYY.Text) > 1 Then
            NEAG04_cboRiYoEndYMDYY.SelectionStart = 0
            NEAG04_cboRiYoEndYMDYY.SelectionLength = Len(NEAG04_cboRiYoEndYMDYY.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the RiYo end MM part moves on to its DD part.
    ''' </summary>
    Private Sub NEAG04_cboRiYoEndYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboRiYoEndYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboRiYoEndYMDDD.Focus()
        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Selects all of the RiYo end MM text after the key is released, once it is longer than one
    ''' character.
    ''' </summary>
    Private Sub NEAG04_cboRiYoEndYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboRiYoEndYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboRiYoEndYMDMM.Text) > 1 Then
            NEAG04_cboRiYoEndYMDMM.SelectionStart = 0
            NEAG04_cboRiYoEndYMDMM.SelectionLength = Len(NEAG04_cboRiYoEndYMDMM.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the last part of the RiYo end date moves on to the GG part of the SKN start date,
    ''' the next range in the chain.
    ''' </summary>
    Private Sub NEAG04_cboRiYoEndYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboRiYoEndYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboSKNStrYMDGG.Focus()

        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Release handler for the RiYo end DD part, using the same length rule.
    ''' </summary>
    Private Sub NEAG04_cboRiYoEndYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboRiYoEndYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboRiYoEndYMDDD.Text) > 1 Then
            NEAG04_cboRiYoEndYMDDD.SelectionStart = 0
            NEAG04_cboRiYoEndYMDDD.SelectionLength = Len(NEAG04_cboRiYoEndYMDDD.Text)
        End If
    End Sub
    ''' <summary>
    ''' Head of the SKN start date: Enter moves on to its YY part, and other keys update g_intKeyCd.
    ''' </summary>
    Private Sub NEAG04_cboSKNStrYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKNStrYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboSKNStrYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '*  機能　　：　編集中フラグのＯＮ処理                          *
    Private Sub NEAG04_cboSKNStrYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboSKNStrYMDGG.TextChanged
        ' SKN start GG text changes go to Proc_Change.
        Call Proc_Change((NEAG04_cboSKNStrYMDGG))
    End Sub
    ''' <summary>
    ''' Enter in the SKN start YY part moves on to its MM part.
    ''' </summary>
    Private Sub NEAG04_cboSKNStrYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKNStrYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboSKNStrYMDMM.Focus()
        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Selects the SKN start YY text on release so that the next keystroke replaces it.
    ''' </summary>
    Private Sub NEAG04_cboSKNStrYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKNStrYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboSKNStrYMDYY.Text) > 1 Then
            NEAG04_cboSKNStrYMDYY.SelectionStart = 0
            NEAG04_cboSKNStrYMDYY.SelectionLength = Len(NEAG04_cboSKNStrYMDYY.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the SKN start MM part moves on to its DD part.
    ''' </summary>
    Private Sub NEAG04_cboSKNStrYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKNStrYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboSKNStrYMDDD.Focus()
        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Release handler for the SKN start MM part.
    ''' </summary>
    Private Sub NEAG04_cboSKNStrYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKNStrYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboSKNStrYMDMM.Text) > 1 Then
            NEAG04_cboSKNStrYMDMM.SelectionStart = 0
            NEAG04_cboSKNStrYMDMM.SelectionLength = Len(NEAG04_cboSKNStrYMDMM.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the last part of the SKN start date moves on to the GG part of the SKN end date.
    ''' </summary>
    Private Sub NEAG04_cboSKNStrYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKNStrYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboSKNEndYMDGG.Focus()

        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Whole-text selection on release for the SKN start DD part.
    ''' </summary>
    Private Sub NEAG04_cboSKNStrYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKNStrYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboSKNStrYMDDD.Text) > 1 Then
            NEAG04_cboSKNStrYMDDD.SelectionStart = 0
            NEAG04_cboSKNStrYMDDD.SelectionLength = Len(NEAG04_cboSKNStrYMDDD.Text)
        End If
    End Sub
    ''' <summary>
    ''' Head of the SKN end date: Enter moves on to its YY part, and non-Enter keys are stored in
    ''' g_intKeyCd.
    ''' </summary>
    Private Sub NEAG04_cboSKNEndYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKNEndYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboSKNEndYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '*  機能　　：　編集中フラグのＯＮ処理                          *
    Private Sub NEAG04_cboSKNEndYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboSKNEndYMDGG.TextChanged
        ' SKN end GG text changes are passed to Proc_Change.
        Call Proc_Change((NEAG04_cboSKNEndYMDGG))
    End Sub
    ''' <summary>
    ''' Enter in the SKN end YY part moves on to its MM part.
    ''' </summary>
    Private Sub NEAG04_cboSKNEndYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKNEndYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboSKNEndYMDMM.Focus()
        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Select-all on release for the SKN end YY part when it has two or more characters.
    ''' </summary>
    Private Sub NEAG04_cboSKNEndYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKNEndYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboSKNEndYMDYY.Text) > 1 Then
            NEAG04_cboSKNEndYMDYY.SelectionStart = 0
            NEAG04_cboSKNEndYMDYY.SelectionLength = Len(NEAG04_cboSKNEndYMDYY.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the SKN end MM part moves on to its DD part.
    ''' </summary>
    Private Sub NEAG04_cboSKNEndYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKNEndYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboSKNEndYMDDD.Focus()
        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Release handler for the SKN end MM part.
    ''' </summary>
    Private Sub NEAG04_cboSKNEndYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKNEndYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboSKNEndYMDMM.Text) > 1 Then
            NEAG04_cboSKNEndYMDMM.SelectionStart = 0
            NEAG04_cboSKNEndYMDMM.SelectionLength = Len(NEAG04_cboSKNEndYMDMM.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the last part of the SKN end date moves on to the GG part of the KYFDWN start date.
    ''' </summary>
    Private Sub NEAG04_cboSKNEndYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKNEndYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboKYFDWNStrYMDGG.Focus()

        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Selects all of the SKN end DD text after release once it is longer than one character.
    ''' </summary>
    Private Sub NEAG04_cboSKNEndYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKNEndYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboSKNEndYMDDD.Text) > 1 Then
            NEAG04_cboSKNEndYMDDD.SelectionStart = 0
            NEAG04_cboSKNEndYMDDD.SelectionLength = Len(NEAG04_cboSKNEndYMDDD.Text)
        End If
    End Sub

    ''' <summary>
    ''' Head of the KYFDWN start date: Enter moves on to its YY part, and other keys are copied into
    ''' g_intKeyCd like the other GG combos.
    ''' </summary>
    Private Sub NEAG04_cboKYFDWNStrYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKYFDWNStrYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboKYFDWNStrYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '*  機能　　：　編集中フラグのＯＮ処理                          *
    Private Sub NEAG04_cboKYFDWNStrYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboKYFDWNStrYMDGG.TextChanged
        ' KYFDWN start GG text changes reach Proc_Change.
        Call Proc_Change((NEAG04_cboKYFDWNStrYMDGG))
    End Sub
    ''' <summary>
    ''' Enter in the KYFDWN start YY part moves on to its MM part.
    ''' </summary>
    Private Sub NEAG04_cboKYFDWNStrYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKYFDWNStrYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboKYFDWNStrYMDMM.Focus()
        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Release handler for the KYFDWN start YY part, with the same length rule as the other date
    ''' parts.
    ''' </summary>
    Private Sub NEAG04_cboKYFDWNStrYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKYFDWNStrYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboKYFDWNStrYMDYY.Text) > 1 Then
            NEAG04_cboKYFDWNStrYMDYY.SelectionStart = 0
            NEAG04_cboKYFDWNStrYMDYY.SelectionLength = Len(NEAG04_cboKYFDWNStrYMDYY.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the KYFDWN start MM part moves on to the KYFDWN start DD combo.
    ''' </summary>
    Private Sub NEAG04_cboKYFDWNStrYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKYFDWNStrYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboKYFDWNStrYMDDD.Focus()
        Else

        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Selects the KYFDWN start MM text on release when it has two or more characters, so retyping
    ''' a month replaces it.
    ''' </summary>
    Private Sub NEAG04_cboKYFDWNStrYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKYFDWNStrYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        '表示位置を先頭に
        If Len(NEAG04_cboKYFDWNStrYMDMM.Text) > 1 Then
            NEAG04_cboKYFDWNStrYMDMM.SelectionStart = 0
            NEAG04_cboKYFDWNStrYMDMM.SelectionLength = Len(NEAG04_cboKYFDWNStrYMDMM.Text)
        End If
    End Sub
End Class
