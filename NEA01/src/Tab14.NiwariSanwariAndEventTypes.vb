' Tab14 is a user control for the NEAG04 screen that handles keys, focus and text changes on its
' date combo boxes, its insurer-number text box and its postcode text boxes, and it declares
' event-argument classes and delegates that carry key and mouse data as Short and Single values.
' On the Niwari date combos, KeyPress moves focus along a fixed chain when Enter is pressed: start
' era, year, month, day, then end era, year, month, day, then the Sanwari start era. Any other key
' is written to g_intKeyCd. On the Sanwari combos and the postcode boxes, Tab14_KeyPress moves
' focus on Enter. KeyUp handlers select a combo's whole text once it is long enough, and era or
' Tokurei combo text changes are passed to Proc_Change. Leaving the insurer-number or postcode
' boxes forwards the event to NEAG04 only while g_intTeiseiInfKbn is 3.
Partial Friend Class Tab14
	Inherits System.Windows.Forms.UserControl

#Region "Windows フォーム デザイナで生成されたコード "
	''' <summary>
	''' These change-notification delegates take no parameters, so a handler learns neither the
	''' sender nor any event data.
	''' </summary>
	Public Delegate Sub BackColorChangeEventHandler()
	Public Delegate Sub BackStyleChangeEventHandler()
	Public Delegate Sub BorderStyleChangeEventHandler()
	''' <summary>
	''' Click and DblClick delegates use the standard sender and EventArgs pair.
	''' </summary>
	Public Delegate Sub ClickEventHandler(ByVal Sender As Object, ByVal e As System.EventArgs)
	Public Delegate Sub DblClickEventHandler(ByVal Sender As Object, ByVal e As System.EventArgs)
	Public Delegate Sub EnabledChangeEventHandler()
	Public Delegate Sub FontChangeEventHandler()
	Public Delegate Sub ForeColorChangeEventHandler()
	''' <summary>
	''' The ProgId attribute gives this class a COM program identifier; the class carries a key-down
	''' code and shift state as Short values.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("KeyDownEventArgs_NET.KeyDownEventArgs")> _
	Public NotInheritable Class KeyDownEventArgs
		Inherits System.EventArgs
		Public KeyCode As Short
		''' <summary>
		''' Shift holds modifier bits in the same form the KeyUp handlers below compute by
		''' integer-dividing KeyData by &amp;H10000.
		''' </summary>
		Public Shift As Short
		''' <summary>
		''' The parameters are ByRef but are only read; the fields receive copies of the Short
		''' values, so changing e.KeyCode later does not write back to the caller's variables.
		''' </summary>
		Public Sub New(ByRef KeyCode As Short, ByRef Shift As Short)
			MyBase.New()
			Me.KeyCode = KeyCode
			Me.Shift = Shift
		End Sub
	End Class
	''' <summary>
	''' Handlers of this delegate receive the sender and the KeyCode/Shift pair above.
	''' </summary>
	Public Delegate Sub KeyDownEventHandler(ByVal Sender As Object, ByVal e As Tab14.KeyDownEventArgs)
	''' <summary>
	''' This class carries one character code as a Short, exposed through a COM ProgId.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("KeyPressEventArgs_NET.KeyPressEventArgs")> _
	Public NotInheritable Class KeyPressEventArgs
		Inherits System.EventArgs
		Public KeyAscii As Short
		''' <summary>
		''' KeyAscii is copied into the field; the ByRef argument itself is never assigned.
		''' </summary>
		Public Sub New(ByRef KeyAscii As Short)
			MyBase.New()
			Me.KeyAscii = KeyAscii
		End Sub
	End Class
	Public Delegate Sub KeyPressEventHandler(ByVal Sender As Object, ByVal e As Tab14.KeyPressEventArgs)
	''' <summary>
	''' This class has the same shape as KeyDownEventArgs but is raised for key release.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("KeyUpEventArgs_NET.KeyUpEventArgs")> _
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
	Public Delegate Sub KeyUpEventHandler(ByVal Sender As Object, ByVal e As Tab14.KeyUpEventArgs)
	''' <summary>
	''' Button and Shift are Short codes, and X and Y are Single coordinates.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("MouseDownEventArgs_NET.MouseDownEventArgs")> _
	Public NotInheritable Class MouseDownEventArgs
		Inherits System.EventArgs
		Public Button As Short
		Public Shift As Short
		Public X As Single
		Public Y As Single
		''' <summary>
		''' All four values are copied into public fields, which stay writable after construction.
		''' </summary>
		Public Sub New(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
			MyBase.New()
			Me.Button = Button
			Me.Shift = Shift
			Me.X = X
			Me.Y = Y
		End Sub
	End Class
	Public Delegate Sub MouseDownEventHandler(ByVal Sender As Object, ByVal e As Tab14.MouseDownEventArgs)
	''' <summary>
	''' This class has the same four fields as MouseDownEventArgs, used for mouse movement.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("MouseMoveEventArgs_NET.MouseMoveEventArgs")> _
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
	Public Delegate Sub MouseMoveEventHandler(ByVal Sender As Object, ByVal e As Tab14.MouseMoveEventArgs)
	''' <summary>
	''' This class has the same four fields again, used for mouse-button release.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("MouseUpEventArgs_NET.MouseUpEventArgs")> _
	Public NotInheritable Class MouseUpEventArgs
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
	Public Delegate Sub MouseUpEventHandler(ByVal Sender As Object, ByVal e As Tab14.MouseUpEventArgs)
#End Region

	'特例終了日・月コンボボックスにフォーカスがあった時の選択状態をセット
	Private Sub NEAG04_cboTokureiEndYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokureiEndYMDMM.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		' Integer division by &H10000 moves the modifier bits down. For example, Shift+A gives
		' KeyData = &H10000 Or 65 = 65601, and 65601 \ 65536 = 1. Control alone gives 2 and Alt
		' alone gives 4.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' The whole text is selected only when it has two or more characters, so the next typed
		' character replaces it. A single character is left unselected, and the caret stays where
		' the control put it.
		If Len(NEAG04_cboTokureiEndYMDMM.Text) > 1 Then
			' SelectionStart is set before SelectionLength so that the length counts from position
			' 0.
			NEAG04_cboTokureiEndYMDMM.SelectionStart = 0
			NEAG04_cboTokureiEndYMDMM.SelectionLength = Len(NEAG04_cboTokureiEndYMDMM.Text)
		End If
	End Sub
	
	'特例終了日・日コンボボックスにフォーカスがあった時の選択状態をセット
	Private Sub NEAG04_cboTokureiEndYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokureiEndYMDDD.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Len(NEAG04_cboTokureiEndYMDDD.Text) > 1 Then
			NEAG04_cboTokureiEndYMDDD.SelectionStart = 0
			NEAG04_cboTokureiEndYMDDD.SelectionLength = Len(NEAG04_cboTokureiEndYMDDD.Text)
		End If
	End Sub
	
	'特例区分が変更された時の処理
	Private Sub NEAG04_cboTokureiKBN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboTokureiKBN.TextChanged
		' Proc_Change takes the combo as Object. The local reference is cleared after the call,
		' and the combo itself is unchanged here.
		Dim objCombo As Object = NEAG04_cboTokureiKBN
		Proc_Change(objCombo)
		objCombo = Nothing
	End Sub
	
	'特例開始日・元号が変更された時の処理
	Private Sub NEAG04_cboTokureiStrYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboTokureiStrYMDGG.TextChanged
		Dim objCombo As Object = NEAG04_cboTokureiStrYMDGG
		Proc_Change(objCombo)
		objCombo = Nothing
	End Sub
	
	'特例終了日・元号が変更された時の処理
	Private Sub NEAG04_cboTokureiEndYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboTokureiEndYMDGG.TextChanged
		Dim objCombo As Object = NEAG04_cboTokureiEndYMDGG
		Proc_Change(objCombo)
		objCombo = Nothing
	End Sub

    '施設サービスで使用する保険者番号でキーが押された時の処理
    Private Sub NEAG04_txtSisetuHKNNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtSisetuHKNNo.KeyPress
        ' Keys.Enter has the value 13, the same as the carriage-return character code, so
        ' comparing the character code with it detects Enter.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter moves focus to the Tokurei start era combo. The key is not cancelled, because
        ' KeyAscii stays 13.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboTokureiStrYMDGG.Focus()
        End If

        ' KeyAscii is not modified in this handler, so the character is written back unchanged.
        ' The key is suppressed only if the typed character's code is 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    '施設サービスで使用する保険者番号にフォーカスが外れた時の処理
    Private Sub NEAG04_txtSisetuHKNNo_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_txtSisetuHKNNo.LostFocus
        Dim strHokenshaNo As String

        strHokenshaNo = NEAG04_txtSisetuHKNNo.Text

        ' Text of any length other than 0 or 6 that is not "*" is left-padded with zeros. For
        ' example, "123" becomes "000123". A 7-character entry is left as is, because PadLeft
        ' never shortens text, and empty text and "*" are also left unchanged.
        If Len(NEAG04_txtSisetuHKNNo.Text) <> 6 And Len(NEAG04_txtSisetuHKNNo.Text) <> 0 And strHokenshaNo <> "*" Then
            'ゼロパディング
            NEAG04_txtSisetuHKNNo.Text = strHokenshaNo.PadLeft(6, "0"c)
        End If

        ' This check runs after the padding, so NEAG04_SharedEventHandler receives the text box as
        ' sender with its already-padded text.
        If g_intTeiseiInfKbn = 3 Then
            'イベント手動実行
            NEAG04.NEAG04_SharedEventHandler(eventSender)
        End If
    End Sub

    '二割適用判定記録開始日・元号にフォーカスがあったとき
    Private Sub NEAG04_cboNiwariStrYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNiwariStrYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter moves focus to the year combo. Every other key overwrites g_intKeyCd, while Enter
        ' leaves the previously stored code in place.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboNiwariStrYMDYY.Focus()
        Else
            '入力された値を保管(Shift + Tab対応)
            g_intKeyCd = KeyAscii
        End If
        ' Writing Chr(KeyAscii) back keeps the typed character unchanged; Handled is set only for
        ' code 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '二割適用判定記録開始日・元号コンボボックスにフォーカスがあった時の選択状態をセット
    Private Sub NEAG04_cboNiwariStrYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNiwariStrYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Era combos select their text from one character upward, while the year, month and day
        ' combos below require at least two characters.
        If Len(NEAG04_cboNiwariStrYMDGG.Text) > 0 Then
            NEAG04_cboNiwariStrYMDGG.SelectionStart = 0
            NEAG04_cboNiwariStrYMDGG.SelectionLength = Len(NEAG04_cboNiwariStrYMDGG.Text)
        End If
    End Sub
    '二割適用判定記録開始日・元号が変更された時の処理
    Private Sub NEAG04_cboNiwariStrYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboNiwariStrYMDGG.TextChanged
        ' The TextChanged handlers for both Niwari era combos (this one and
        ' NEAG04_cboNiwariEndYMDGG) pass that combo to Proc_Change, as the Tokurei era handlers
        ' do.
        Dim objCombo As Object = Nothing
        objCombo = NEAG04_cboNiwariStrYMDGG
        Proc_Change(objCombo)
        objCombo = Nothing
    End Sub

    '二割適用判定記録開始日・年にフォーカスがあったとき
    Private Sub NEAG04_cboNiwariStrYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNiwariStrYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' From the start year, Enter moves focus to the start month, and other keys are saved in
        ' g_intKeyCd.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboNiwariStrYMDMM.Focus()
        Else
            '入力された値を保管(Shift + Tab対応)
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '二割適用判定記録開始日・年コンボボックスにフォーカスがあった時の選択状態をセット
    Private Sub NEAG04_cboNiwariStrYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNiwariStrYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' A one-digit year is left unselected; two or more digits are selected whole.
        If Len(NEAG04_cboNiwariStrYMDYY.Text) > 1 Then
            NEAG04_cboNiwariStrYMDYY.SelectionStart = 0
            NEAG04_cboNiwariStrYMDYY.SelectionLength = Len(NEAG04_cboNiwariStrYMDYY.Text)
        End If
    End Sub

    '二割適用判定記録開始日・月にフォーカスがあったとき
    Private Sub NEAG04_cboNiwariStrYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNiwariStrYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' From the start month, Enter moves focus to the start day.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboNiwariStrYMDDD.Focus()
        Else
            '入力された値を保管(Shift + Tab対応)
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '二割適用判定記録開始日・月コンボボックスにフォーカスがあった時の選択状態をセット
    Private Sub NEAG04_cboNiwariStrYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNiwariStrYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboNiwariStrYMDMM.Text) > 1 Then
            NEAG04_cboNiwariStrYMDMM.SelectionStart = 0
            NEAG04_cboNiwariStrYMDMM.SelectionLength = Len(NEAG04_cboNiwariStrYMDMM.Text)
        End If
    End Sub

    '二割適用判定記録開始日・日にフォーカスがあったとき
    Private Sub NEAG04_cboNiwariStrYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNiwariStrYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' From the start day, Enter moves focus to the end era, which leads from the start date
        ' into the end date.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboNiwariEndYMDGG.Focus()
        Else
            '入力された値を保管(Shift + Tab対応)
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '二割適用判定記録開始日・日コンボボックスにフォーカスがあった時の選択状態をセット
    Private Sub NEAG04_cboNiwariStrYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNiwariStrYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboNiwariStrYMDDD.Text) > 1 Then
            NEAG04_cboNiwariStrYMDDD.SelectionStart = 0
            NEAG04_cboNiwariStrYMDDD.SelectionLength = Len(NEAG04_cboNiwariStrYMDDD.Text)
        End If
    End Sub

    '二割適用判定記録終了日・元号にフォーカスがあったとき
    Private Sub NEAG04_cboNiwariEndYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNiwariEndYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' From the end era, Enter moves focus to the end year.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboNiwariEndYMDYY.Focus()
        Else
            '入力された値を保管(Shift + Tab対応)
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '二割適用判定記録終了日・元号コンボボックスにフォーカスがあった時の選択状態をセット
    Private Sub NEAG04_cboNiwariEndYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNiwariEndYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' The end era uses the same one-character threshold as the start era.
        If Len(NEAG04_cboNiwariEndYMDGG.Text) > 0 Then
            NEAG04_cboNiwariEndYMDGG.SelectionStart = 0
            NEAG04_cboNiwariEndYMDGG.SelectionLength = Len(NEAG04_cboNiwariEndYMDGG.Text)
        End If
    End Sub
    '二割適用判定記録終了日・元号が変更された時の処理
    Private Sub NEAG04_cboNiwariEndYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboNiwariEndYMDGG.TextChanged
        ' The end era's text change goes through the same Proc_Change path as the start era.
        Dim objCombo As Object = Nothing
        objCombo = NEAG04_cboNiwariEndYMDGG
        Proc_Change(objCombo)
        objCombo = Nothing
    End Sub

    '二割適用判定記録終了日・年にフォーカスがあったとき
    Private Sub NEAG04_cboNiwariEndYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNiwariEndYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' From the end year, Enter moves focus to the end month.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboNiwariEndYMDMM.Focus()
        Else
            '入力された値を保管(Shift + Tab対応)
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '二割適用判定記録終了日・年コンボボックスにフォーカスがあった時の選択状態をセット
    Private Sub NEAG04_cboNiwariEndYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNiwariEndYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboNiwariEndYMDYY.Text) > 1 Then
            NEAG04_cboNiwariEndYMDYY.SelectionStart = 0
            NEAG04_cboNiwariEndYMDYY.SelectionLength = Len(NEAG04_cboNiwariEndYMDYY.Text)
        End If
    End Sub

    '二割適用判定記録終了日・月にフォーカスがあったとき
    Private Sub NEAG04_cboNiwariEndYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNiwariEndYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' From the end month, Enter moves focus to the end day.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboNiwariEndYMDDD.Focus()
        Else
            '入力された値を保管(Shift + Tab対応)
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '二割適用判定記録終了日・月コンボボックスにフォーカスがあった時の選択状態をセット
    Private Sub NEAG04_cboNiwariEndYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNiwariEndYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboNiwariEndYMDMM.Text) > 1 Then
            NEAG04_cboNiwariEndYMDMM.SelectionStart = 0
            NEAG04_cboNiwariEndYMDMM.SelectionLength = Len(NEAG04_cboNiwariEndYMDMM.Text)
        End If
    End Sub

    '二割適用判定記録終了日・日にフォーカスがあったとき
    Private Sub NEAG04_cboNiwariEndYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboNiwariEndYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' From the last Niwari field, Enter moves focus to the Sanwari start era, and from there
        ' Tab14_KeyPress takes over Enter handling.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboSanwariStrYMDGG.Focus()
        Else
            '入力された値を保管(Shift + Tab対応)
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    '二割適用判定記録終了日・日コンボボックスにフォーカスがあった時の選択状態をセット
    Private Sub NEAG04_cboNiwariEndYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNiwariEndYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboNiwariEndYMDDD.Text) > 1 Then
            NEAG04_cboNiwariEndYMDDD.SelectionStart = 0
            NEAG04_cboNiwariEndYMDDD.SelectionLength = Len(NEAG04_cboNiwariEndYMDDD.Text)
        End If
    End Sub

    '入力項目(No.1系)にフォーカスがあった時の選択状態をセット
    Private Sub Tab14_cboInput1K_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSanwariStrYMDGG.KeyUp, NEAG04_cboSanwariEndYMDGG.KeyUp
        ' The Object sender is converted to ComboBox. This conversion succeeds because both events
        ' handled here come from Sanwari era combo boxes.
        Dim cboSender As System.Windows.Forms.ComboBox = eventSender

        ' The era combos use a threshold of more than zero characters, matching the Niwari era
        ' combos.
        If Len(cboSender.Text) > 0 Then
            cboSender.SelectionStart = 0
            cboSender.SelectionLength = cboSender.Text.Length
        End If
    End Sub
    '入力項目(No.2系)にフォーカスがあった時の選択状態をセット
    Private Sub Tab14_cboInput2K_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSanwariStrYMDYY.KeyUp, NEAG04_cboSanwariStrYMDMM.KeyUp, NEAG04_cboSanwariStrYMDDD.KeyUp, NEAG04_cboSanwariEndYMDYY.KeyUp, NEAG04_cboSanwariEndYMDMM.KeyUp, NEAG04_cboSanwariEndYMDDD.KeyUp
        ' One handler serves all six Sanwari year, month and day combos through the sender.
        Dim cboSender As System.Windows.Forms.ComboBox = eventSender

        ' These combos use a threshold of more than one character, matching the Niwari year, month
        ' and day combos.
        If Len(cboSender.Text) > 1 Then
            cboSender.SelectionStart = 0
            cboSender.SelectionLength = cboSender.Text.Length
        End If
    End Sub

    'Enterキー押下でフォーカス遷移
    Private Sub Tab14_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress, NEAG04_txtPostCode4Bit.KeyPress, NEAG04_txtPostCode3Bit.KeyPress, NEAG04_cboSanwariStrYMDYY.KeyPress, NEAG04_cboSanwariStrYMDMM.KeyPress, NEAG04_cboSanwariStrYMDGG.KeyPress, NEAG04_cboSanwariStrYMDDD.KeyPress, NEAG04_cboSanwariEndYMDYY.KeyPress, NEAG04_cboSanwariEndYMDMM.KeyPress, NEAG04_cboSanwariEndYMDGG.KeyPress, NEAG04_cboSanwariEndYMDDD.KeyPress

        ' This handler also receives KeyPress on the control itself, so ActiveControl decides
        ' which control's Enter is being handled. Unlike the Niwari handlers, it never writes
        ' g_intKeyCd and never cancels the key.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            ' Enter on the 4-digit postcode box jumps out of the tab to NEAG04_cmdExec. From any
            ' other active control, Enter moves to the next tab stop within Tab14 and wraps from
            ' the last stop back to the first.
            If Me.ActiveControl.Name = "NEAG04_txtPostCode4Bit" Then
                NEAG04.NEAG04_cmdExec.Focus()
            Else
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        End If

    End Sub

    '三割適用判定記録の元号コンボボックスの値が変わった
    Private Sub Tab14_TextChange(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles NEAG04_cboSanwariStrYMDGG.TextChanged, NEAG04_cboSanwariEndYMDGG.TextChanged
        ' Both Sanwari era combos send themselves to Proc_Change, as the Niwari era handlers do.
        Dim cboSender As System.Windows.Forms.ComboBox = eventSender
        Proc_Change(cboSender)
    End Sub

    '郵便番号にフォーカスが外れた時の処理
    Private Sub NEAG04_txtPostCode_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_txtPostCode4Bit.LostFocus, NEAG04_txtPostCode3Bit.LostFocus

        ' Unlike the insurer-number box, the postcode boxes are not padded. Leaving either box
        ' forwards the event to NEAG04_SharedEventHandlerPostCode only while g_intTeiseiInfKbn is
        ' 3.
        If g_intTeiseiInfKbn = 3 Then
            NEAG04.NEAG04_SharedEventHandlerPostCode(eventSender)
        End If

    End Sub

End Class
