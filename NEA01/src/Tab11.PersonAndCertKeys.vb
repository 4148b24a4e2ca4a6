' Keyboard and text-change handlers for the patient fields on Tab11: a kana text box, a
' move-reason combo, four date groups made of GG, YY, MM and DD combos, a sex combo and two GKBN
' combos. Each KeyPress handler turns Enter into a move of focus to a fixed next field. Together
' they form one entry chain: txtHiHKNKaNa, cboIDoJiYu, the Birthday date group, cboSex, the
' SKAKGet group, the SKAKLos group, cboMYoKaiGKBN, cboYoKaiGKBN, the NyuKoStr group, then
' cboNyuKoEndYMDGG. The combos whose TextChanged calls Proc_Change also store each non-Enter key
' in the shared g_intKeyCd. The YY, MM and DD combos instead select their whole text on KeyUp once
' it holds two or more characters. Two routines at the end write and read six appearance settings
' through a property bag under matching key names.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Friend Class Tab11
	Inherits System.Windows.Forms.UserControl
	
#Region "患者基本 イベント処理 - Tab11(9)"
	
	''' <summary>
	''' Enter (code 13) moves focus to cboIDoJiYu, and any other key passes through untouched.
	''' Handled is not set for Enter, so the box still receives that key after focus has been moved.
	''' </summary>
	Private Sub NEAG04_txtHiHKNKaNa_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtHiHKNKaNa.KeyPress
		' Asc gives the character's code in the current ANSI code page, so Enter yields 13, the
		' value that every test in these handlers compares against.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboIDoJiYu.Focus()
		Else
		End If
		
		' KeyAscii is never changed in this handler, so this writes back the original character.
		' The test below marks the event handled only when the incoming character was itself code
		' 0.
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' On entry, selects page 0 of TabStrip1 on the active form, cast to NEAG04. If there is no
	''' active form, or the active form is not an NEAG04, the cast or the member access throws, and
	''' the empty Catch leaves the tab selection unchanged.
	''' </summary>
	Private Sub NEAG04_txtHiHKNKaNa_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_txtHiHKNKaNa.Enter
		Try
			CType(System.Windows.Forms.Form.ActiveForm, NEAG04).TabStrip1.SelectedIndex = 0
		Catch ex As Exception
		End Try
	End Sub
	
	''' <summary>
	''' Last combo of the Birthday date group, so Enter moves on to cboSex. Like the other DD, MM
	''' and YY combos, it does not record keys in g_intKeyCd.
	''' </summary>
	Private Sub NEAG04_cboBirthdayDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboBirthdayDD.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboSex.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboBirthdayDD.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboBirthdayDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboBirthdayDD.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData carries the modifier flags above the low 16 bits, so integer division by &H10000
		' moves them down. For example, Shift+A gives &H10041 \ &H10000 = 1, and Ctrl+Shift+A
		' gives 3.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Once the field holds two or more characters, it is fully selected after every key
		' release, so the next typed character replaces the whole value. For example, typing 1
		' then 2 leaves 12 selected, and typing 3 then leaves just 3. One character stays
		' unselected so a second can be added, and an empty field has length 0 and is skipped.
		If Len(NEAG04_cboBirthdayDD.Text) > 1 Then
			NEAG04_cboBirthdayDD.SelectionStart = 0
			NEAG04_cboBirthdayDD.SelectionLength = Len(NEAG04_cboBirthdayDD.Text)
		End If
	End Sub
	
	''' <summary>
	''' First combo of the Birthday date group. Enter goes to the YY combo, and every date group in
	''' this chain runs in the order GG, YY, MM, DD.
	''' </summary>
	Private Sub NEAG04_cboBirthdayGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboBirthdayGG.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboBirthdayYY.Focus()
		Else
			' KeyPress runs before the character enters the combo, so this value is already stored
			' when the TextChanged handler below calls Proc_Change. If the text changes without
			' typing, for example when an item is picked from the list, nothing here updates
			' g_intKeyCd and it keeps the last key stored.
			g_intKeyCd = KeyAscii
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Hands the combo to Proc_Change on every text change, with no length check, so even a cleared
	''' or one-character text reaches it.
	''' </summary>
	Private Sub NEAG04_cboBirthdayGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboBirthdayGG.TextChanged
		Dim p_Control As Object
		p_Control = NEAG04_cboBirthdayGG
		Call Proc_Change(p_Control)
		p_Control = Nothing
	End Sub
	
	''' <summary>
	''' Enter goes from the Birthday MM combo to its DD combo.
	''' </summary>
	Private Sub NEAG04_cboBirthdayMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboBirthdayMM.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboBirthdayDD.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboBirthdayMM.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboBirthdayMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboBirthdayMM.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Same select-all rule as the DD combo: at two or more characters, the next keystroke
		' replaces the value instead of extending it.
		If Len(NEAG04_cboBirthdayMM.Text) > 1 Then
			NEAG04_cboBirthdayMM.SelectionStart = 0
			NEAG04_cboBirthdayMM.SelectionLength = Len(NEAG04_cboBirthdayMM.Text)
		End If
	End Sub
	
	''' <summary>
	''' Enter goes from the Birthday YY combo to its MM combo.
	''' </summary>
	Private Sub NEAG04_cboBirthdayYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboBirthdayYY.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboBirthdayMM.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboBirthdayYY.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboBirthdayYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboBirthdayYY.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' A two-or-more-character year becomes fully selected, so retyping overwrites it. A single
		' character is left as typed.
		If Len(NEAG04_cboBirthdayYY.Text) > 1 Then
			NEAG04_cboBirthdayYY.SelectionStart = 0
			NEAG04_cboBirthdayYY.SelectionLength = Len(NEAG04_cboBirthdayYY.Text)
		End If
	End Sub
	
	''' <summary>
	''' Enter goes to cboBirthdayGG. Other keys are stored in g_intKeyCd before the text changes, so
	''' the TextChanged handler below sees them.
	''' </summary>
	Private Sub NEAG04_cboIDoJiYu_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboIDoJiYu.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboBirthdayGG.Focus()
		Else
			g_intKeyCd = KeyAscii
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboIDoJiYu.TextChangedイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   入力文字が２文字以上の場合は、<br/>
    '''   NEA_comn.Proc_Change に制御を渡す
    '''   </remarks>
	
	Private Sub NEAG04_cboIDoJiYu_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboIDoJiYu.TextChanged
		' p_Control is typed Object, so under Option Strict Off the p_Control.Text lookup on the
		' next lines is resolved at run time.
		Dim p_Control As Object
		p_Control = NEAG04_cboIDoJiYu
		' Texts of length 0 or 1 do nothing. Typing A is ignored, a second character makes the
		' length 2 and calls Proc_Change, and every later change at length 2 or more does the
		' same. Clearing the field never reaches Proc_Change.
		If Len(p_Control.Text) >= 2 Then
			Call Proc_Change(p_Control)
		End If
		p_Control = Nothing
	End Sub
	
	''' <summary>
	''' Enter goes from cboMYoKaiGKBN to cboYoKaiGKBN, the only step in the chain from one GKBN
	''' combo to the other.
	''' </summary>
	Private Sub NEAG04_cboMYoKaiGKBN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboMYoKaiGKBN.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboYoKaiGKBN.Focus()
		Else
			g_intKeyCd = KeyAscii
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Unlike cboYoKaiGKBN, this combo calls Proc_Change at any text length, including an empty
	''' text or a single character.
	''' </summary>
	Private Sub NEAG04_cboMYoKaiGKBN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboMYoKaiGKBN.TextChanged
		Dim p_Control As Object
		p_Control = NEAG04_cboMYoKaiGKBN
		Call Proc_Change(p_Control)
		p_Control = Nothing
	End Sub
	
	''' <summary>
	''' Last combo of the NyuKoStr date group. Enter moves focus to cboNyuKoEndYMDGG, the final
	''' target in this chain.
	''' </summary>
	Private Sub NEAG04_cboNyuKoStrYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNyuKoStrYMDDD.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboNyuKoEndYMDGG.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboNyuKoStrYMDDD.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboNyuKoStrYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNyuKoStrYMDDD.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' At two or more characters the day is selected in full after each key release, so the
		' next keystroke replaces it.
		If Len(NEAG04_cboNyuKoStrYMDDD.Text) > 1 Then
			NEAG04_cboNyuKoStrYMDDD.SelectionStart = 0
			NEAG04_cboNyuKoStrYMDDD.SelectionLength = Len(NEAG04_cboNyuKoStrYMDDD.Text)
		End If
	End Sub
	
	''' <summary>
	''' First combo of the NyuKoStr date group. Enter goes to its YY combo, and other keys go to
	''' g_intKeyCd for the Proc_Change call made on text change.
	''' </summary>
	Private Sub NEAG04_cboNyuKoStrYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNyuKoStrYMDGG.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboNyuKoStrYMDYY.Focus()
		Else
			g_intKeyCd = KeyAscii
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Passes the NyuKoStr GG combo to Proc_Change on every text change, whatever the length.
	''' </summary>
	Private Sub NEAG04_cboNyuKoStrYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboNyuKoStrYMDGG.TextChanged
		Dim p_Control As Object
		p_Control = NEAG04_cboNyuKoStrYMDGG
		Call Proc_Change(p_Control)
		p_Control = Nothing
	End Sub
	
	''' <summary>
	''' Enter goes from the NyuKoStr MM combo to its DD combo.
	''' </summary>
	Private Sub NEAG04_cboNyuKoStrYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNyuKoStrYMDMM.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboNyuKoStrYMDDD.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboNyuKoStrYMDMM.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboNyuKoStrYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNyuKoStrYMDMM.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Len(NEAG04_cboNyuKoStrYMDMM.Text) > 1 Then
			NEAG04_cboNyuKoStrYMDMM.SelectionStart = 0
			NEAG04_cboNyuKoStrYMDMM.SelectionLength = Len(NEAG04_cboNyuKoStrYMDMM.Text)
		End If
	End Sub
	
	''' <summary>
	''' Enter goes from the NyuKoStr YY combo to its MM combo.
	''' </summary>
	Private Sub NEAG04_cboNyuKoStrYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNyuKoStrYMDYY.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboNyuKoStrYMDMM.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboNyuKoStrYMDYY.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboNyuKoStrYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNyuKoStrYMDYY.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Same select-all-after-two-characters rule as the other YY combos.
		If Len(NEAG04_cboNyuKoStrYMDYY.Text) > 1 Then
			NEAG04_cboNyuKoStrYMDYY.SelectionStart = 0
			NEAG04_cboNyuKoStrYMDYY.SelectionLength = Len(NEAG04_cboNyuKoStrYMDYY.Text)
		End If
	End Sub
	
	''' <summary>
	''' Enter goes to cboSKAKGetYMDGG and starts the SKAKGet date group. Other keys are kept in
	''' g_intKeyCd.
	''' </summary>
	Private Sub NEAG04_cboSex_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSex.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboSKAKGetYMDGG.Focus()
		Else
			g_intKeyCd = KeyAscii
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Calls Proc_Change for any change to the sex combo's text, including a cleared one.
	''' </summary>
	Private Sub NEAG04_cboSex_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboSex.TextChanged
		Dim p_Control As Object
		p_Control = NEAG04_cboSex
		Call Proc_Change(p_Control)
		p_Control = Nothing
	End Sub
	
	''' <summary>
	''' Last combo of the SKAKGet group. Enter goes on to the first combo of the SKAKLos group.
	''' </summary>
	Private Sub NEAG04_cboSKAKGetYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKAKGetYMDDD.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboSKAKLosYMDGG.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboSKAKGetYMDDD.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboSKAKGetYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKAKGetYMDDD.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' A two-or-more-character day is selected in full after each key release, and a single
		' character is left alone.
		If Len(NEAG04_cboSKAKGetYMDDD.Text) > 1 Then
			NEAG04_cboSKAKGetYMDDD.SelectionStart = 0
			NEAG04_cboSKAKGetYMDDD.SelectionLength = Len(NEAG04_cboSKAKGetYMDDD.Text)
		End If
	End Sub
	
	''' <summary>
	''' First combo of the SKAKGet group. Enter goes to its YY combo, and other keys are stored in
	''' g_intKeyCd.
	''' </summary>
	Private Sub NEAG04_cboSKAKGetYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKAKGetYMDGG.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboSKAKGetYMDYY.Focus()
		Else
			g_intKeyCd = KeyAscii
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Passes the SKAKGet GG combo to Proc_Change on each text change, with no length check.
	''' </summary>
	Private Sub NEAG04_cboSKAKGetYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboSKAKGetYMDGG.TextChanged
		Dim p_Control As Object
		p_Control = NEAG04_cboSKAKGetYMDGG
		Call Proc_Change(p_Control)
		p_Control = Nothing
	End Sub
	
	''' <summary>
	''' Enter goes from the SKAKGet MM combo to its DD combo.
	''' </summary>
	Private Sub NEAG04_cboSKAKGetYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKAKGetYMDMM.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboSKAKGetYMDDD.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboSKAKGetYMDMM.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboSKAKGetYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKAKGetYMDMM.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Len(NEAG04_cboSKAKGetYMDMM.Text) > 1 Then
			NEAG04_cboSKAKGetYMDMM.SelectionStart = 0
			NEAG04_cboSKAKGetYMDMM.SelectionLength = Len(NEAG04_cboSKAKGetYMDMM.Text)
		End If
	End Sub
	
	''' <summary>
	''' Enter goes from the SKAKGet YY combo to its MM combo.
	''' </summary>
	Private Sub NEAG04_cboSKAKGetYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKAKGetYMDYY.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboSKAKGetYMDMM.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboSKAKGetYMDYY.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboSKAKGetYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKAKGetYMDYY.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Len(NEAG04_cboSKAKGetYMDYY.Text) > 1 Then
			NEAG04_cboSKAKGetYMDYY.SelectionStart = 0
			NEAG04_cboSKAKGetYMDYY.SelectionLength = Len(NEAG04_cboSKAKGetYMDYY.Text)
		End If
	End Sub
	
	''' <summary>
	''' Last combo of the SKAKLos group. Enter moves on to cboMYoKaiGKBN, leaving the date groups
	''' for the two GKBN combos.
	''' </summary>
	Private Sub NEAG04_cboSKAKLosYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKAKLosYMDDD.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboMYoKaiGKBN.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboSKAKLosYMDDD.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboSKAKLosYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKAKLosYMDDD.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Len(NEAG04_cboSKAKLosYMDDD.Text) > 1 Then
			NEAG04_cboSKAKLosYMDDD.SelectionStart = 0
			NEAG04_cboSKAKLosYMDDD.SelectionLength = Len(NEAG04_cboSKAKLosYMDDD.Text)
		End If
	End Sub
	
	''' <summary>
	''' First combo of the SKAKLos group. Enter goes to its YY combo, and other keys are stored in
	''' g_intKeyCd.
	''' </summary>
	Private Sub NEAG04_cboSKAKLosYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKAKLosYMDGG.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboSKAKLosYMDYY.Focus()
		Else
			g_intKeyCd = KeyAscii
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Passes the SKAKLos GG combo to Proc_Change on each text change, with no length check.
	''' </summary>
	Private Sub NEAG04_cboSKAKLosYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboSKAKLosYMDGG.TextChanged
		Dim p_Control As Object
		p_Control = NEAG04_cboSKAKLosYMDGG
		Call Proc_Change(p_Control)
		p_Control = Nothing
	End Sub
	
	''' <summary>
	''' Enter goes from the SKAKLos MM combo to its DD combo.
	''' </summary>
	Private Sub NEAG04_cboSKAKLosYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKAKLosYMDMM.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboSKAKLosYMDDD.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboSKAKLosYMDMM.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboSKAKLosYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKAKLosYMDMM.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Len(NEAG04_cboSKAKLosYMDMM.Text) > 1 Then
			NEAG04_cboSKAKLosYMDMM.SelectionStart = 0
			NEAG04_cboSKAKLosYMDMM.SelectionLength = Len(NEAG04_cboSKAKLosYMDMM.Text)
		End If
	End Sub
	
	''' <summary>
	''' Enter goes from the SKAKLos YY combo to its MM combo.
	''' </summary>
	Private Sub NEAG04_cboSKAKLosYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSKAKLosYMDYY.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboSKAKLosYMDMM.Focus()
		Else
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboSKAKLosYMDYY.KeyUpイベントのイベントプロシージャ
    '''   </summary>
    '''   <param name="eventSender">関数が呼ばれた原因となったコントロール</param>
    '''   <param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   キー入力対処
    '''   </remarks>
	
	Private Sub NEAG04_cboSKAKLosYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKAKLosYMDYY.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Len(NEAG04_cboSKAKLosYMDYY.Text) > 1 Then
			NEAG04_cboSKAKLosYMDYY.SelectionStart = 0
			NEAG04_cboSKAKLosYMDYY.SelectionLength = Len(NEAG04_cboSKAKLosYMDYY.Text)
		End If
	End Sub
	
	''' <summary>
	''' Enter goes from cboYoKaiGKBN to the NyuKoStr GG combo. Other keys are stored in g_intKeyCd
	''' before the text changes.
	''' </summary>
	Private Sub NEAG04_cboYoKaiGKBN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboYoKaiGKBN.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		If KeyAscii = 13 Then
			NEAG04_cboNyuKoStrYMDGG.Focus()
		Else
			g_intKeyCd = KeyAscii
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
    '''<summary>
    '''   cboYoKaiGKBN.TextChangedのイベントプロシージャ
    '''   </summary>
    '''<param name="eventSender">イベント発生時のコントロールインスタンス</param>
    '''<param name="eventArgs">関数に渡されたイベントパラメータ</param>
    '''<remarks>
    '''   入力文字が２文字以上の場合は、<br/>
    '''   NEA_comn.Proc_Change に制御を渡す
    '''</remarks>
	
	Private Sub NEAG04_cboYoKaiGKBN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboYoKaiGKBN.TextChanged
		Dim p_Control As Object
		p_Control = NEAG04_cboYoKaiGKBN
		' As with cboIDoJiYu, only texts of two or more characters reach Proc_Change. A
		' one-character or emptied text is left without that call.
		If Len(p_Control.Text) >= 2 Then
			Call Proc_Change(p_Control)
		End If
		p_Control = Nothing
	End Sub
	
#Region "UserControl_ReadPropertiesイベントプロシージャ"
	'
	'-------------------------------------------------------------------------------
	'機能       :UserControl_ReadPropertiesイベントプロシージャ
	'
	'返り値     :なし
	'
	'機能説明   :UserControl または VBAlias.UserControl の新しいインスタンスの
	'           :PropBag に保存されているデータを読み込みます。
	'
	'補足       :なし
	'-------------------------------------------------------------------------------
	'
	Private Sub UserControl_ReadProperties(ByRef PropBag)
		' PropBag is untyped, so each ReadProperty call is bound at run time. Every call passes
		' the key and a second argument: &H0S, a Short zero, for five keys, and Ambient.Font for
		' Font. The results go into the m_ fields that WriteProperties later saves.
		m_BackColor = PropBag.ReadProperty("BackColor", &H0S)
		m_ForeColor = PropBag.ReadProperty("ForeColor", &H0S)
		m_Enabled = PropBag.ReadProperty("Enabled", &H0S)
		' Font is the only setting whose second argument comes from the ambient properties rather
		' than a literal zero.
		m_Font = PropBag.ReadProperty("Font", Ambient.Font)
		m_BackStyle = PropBag.ReadProperty("BackStyle", &H0S)
		m_BorderStyle = PropBag.ReadProperty("BorderStyle", &H0S)
	End Sub
#End Region
	
	''' <summary>
	''' Writes the same six keys that ReadProperties reads, in the same order. A key renamed in one
	''' routine but not in the other would leave the read side unable to find the saved value.
	''' </summary>
	Private Sub UserControl_WriteProperties(ByRef PropBag)
		Call PropBag.WriteProperty("BackColor", m_BackColor, &H0)
		Call PropBag.WriteProperty("ForeColor", m_ForeColor, &H0)
		Call PropBag.WriteProperty("Enabled", m_Enabled, &H0)
		' Font is written with Ambient.Font as its third argument, matching the value
		' ReadProperties passes for the same key.
		Call PropBag.WriteProperty("Font", m_Font, Ambient.Font)
		Call PropBag.WriteProperty("BackStyle", m_BackStyle, &H0)
		Call PropBag.WriteProperty("BorderStyle", m_BorderStyle, &H0)
	End Sub
	
#End Region
End Class
