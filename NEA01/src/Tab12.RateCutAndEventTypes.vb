' Keyboard and focus handling for a chain of date combo boxes and text boxes on this user control,
' plus small event-argument classes and delegate types nested in the class. Pressing Enter in each
' field moves focus to the next one in a fixed order. The date parts then go to the end date, then
' to two text boxes, then to a combo box. KeyUp selects a part's whole text once it holds two or
' more characters. LostFocus on many controls is forwarded, with the sender, to shared handlers on
' NEAG04, but only while g_intTeiseiInfKbn equals 3. Option Strict Off lets the Keys values and
' integer results below be assigned to Short without explicit casts.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Friend Class Tab12
    Inherits System.Windows.Forms.UserControl

#Region "Windows フォーム デザイナで必要です。"
#End Region

    ''' <summary>
    ''' Enter moves from the start date's last part to the first part of the end date, so the end
    ''' date is typed in the order GG, YY, MM, DD.
    ''' </summary>
    Private Sub NEAG04_cboKYFDWNStrYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKYFDWNStrYMDDD.KeyPress
        ' The typed character is held as its character code so it can be tested against 13 (Enter)
        ' and 0 below.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            NEAG04_cboKYFDWNEndYMDGG.Focus()
        Else
        End If

        ' KeyAscii is not changed in this handler, so the same character is written back and the
        ' key is only suppressed if its code is 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboKYFDWNStrYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKYFDWNStrYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData carries the modifier flags in its upper bits, so dividing by &H10000 brings them
        ' down to small numbers: Shift gives 1, Control gives 2, Alt gives 4, and Ctrl+Shift gives
        ' 3.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' With two or more characters present, the whole text is selected so the next keystroke
        ' replaces it. For example, after typing "1" the caret simply advances, but once "12" is
        ' shown both characters are highlighted.
        If Len(NEAG04_cboKYFDWNStrYMDDD.Text) > 1 Then
            NEAG04_cboKYFDWNStrYMDDD.SelectionStart = 0
            NEAG04_cboKYFDWNStrYMDDD.SelectionLength = Len(NEAG04_cboKYFDWNStrYMDDD.Text)
        End If

    End Sub

    ''' <summary>
    ''' This handler differs from its siblings: besides Enter navigation, it also stores every other
    ''' key code in g_intKeyCd.
    ''' </summary>
    Private Sub NEAG04_cboKYFDWNEndYMDGG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKYFDWNEndYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboKYFDWNEndYMDYY.Focus()
        Else
            ' Only non-Enter keys reach this branch, so g_intKeyCd keeps the code of the last such
            ' key typed into this combo box.
            g_intKeyCd = KeyAscii
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboKYFDWNEndYMDGG_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboKYFDWNEndYMDGG.TextChanged
        ' The combo box is passed to Proc_Change typed as Object, and the local reference is
        ' cleared after the call.
        Dim objCtrl As Object = NEAG04_cboKYFDWNEndYMDGG
        Proc_Change(objCtrl)
        objCtrl = Nothing
    End Sub

    Private Sub NEAG04_cboKYFDWNEndYMDYY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKYFDWNEndYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            NEAG04_cboKYFDWNEndYMDMM.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This handler uses the same select-all rule as the other date parts. A single digit stays
    ''' unselected, and two or more characters are highlighted as a block.
    ''' </summary>
    Private Sub NEAG04_cboKYFDWNEndYMDYY_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKYFDWNEndYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboKYFDWNEndYMDYY.Text) > 1 Then
            NEAG04_cboKYFDWNEndYMDYY.SelectionStart = 0
            NEAG04_cboKYFDWNEndYMDYY.SelectionLength = Len(NEAG04_cboKYFDWNEndYMDYY.Text)
        End If

    End Sub

    Private Sub NEAG04_cboKYFDWNEndYMDMM_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKYFDWNEndYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            NEAG04_cboKYFDWNEndYMDDD.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboKYFDWNEndYMDMM_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKYFDWNEndYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboKYFDWNEndYMDMM.Text) > 1 Then
            NEAG04_cboKYFDWNEndYMDMM.SelectionStart = 0
            NEAG04_cboKYFDWNEndYMDMM.SelectionLength = Len(NEAG04_cboKYFDWNEndYMDMM.Text)
        End If

    End Sub

    Private Sub NEAG04_cboKYFDWNEndYMDDD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboKYFDWNEndYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter on the end date's last part leaves the date group and moves to the first text box.
        If KeyAscii = 13 Then
            NEAG04_txtRJNSiCyoSNNo.Focus()
            ' Clearing the selection after the focus change keeps the existing number from being
            ' highlighted, so typing does not overwrite it at once.
            NEAG04_txtRJNSiCyoSNNo.SelectionLength = 0
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboKYFDWNEndYMDDD_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKYFDWNEndYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000


        If Len(NEAG04_cboKYFDWNEndYMDDD.Text) > 1 Then
            NEAG04_cboKYFDWNEndYMDDD.SelectionStart = 0
            NEAG04_cboKYFDWNEndYMDDD.SelectionLength = Len(NEAG04_cboKYFDWNEndYMDDD.Text)
        End If

    End Sub

    Private Sub NEAG04_txtRJNSiCyoSNNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtRJNSiCyoSNNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 13 Then
            NEAG04_txtRJNJuKyuNo.Focus()
            ' The same as above: focus moves to the next text box with nothing selected, leaving
            ' its current content intact.
            NEAG04_txtRJNJuKyuNo.SelectionLength = 0
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_txtRJNJuKyuNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtRJNJuKyuNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Enter in this text box moves to the combo box that ends the chain handled in this class.
        If KeyAscii = 13 Then
            NEAG04_cboSyokiboKyotakuServiceRiyo.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' One handler covers ten text boxes and combo boxes. The sender is passed on so the shared
    ''' routine can tell which control lost focus.
    ''' </summary>
    Private Sub SharedEventHandler_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        NEAG04_cboSyokiboKyotakuServiceRiyo.LostFocus,
        NEAG04_txtRJNJuKyuNo.LostFocus,
        NEAG04_txtRJNSiCyoSNNo.LostFocus,
        NEAG04_txtHMNGNDGK.LostFocus,
        NEAG04_txtHYJNFTNGK.LostFocus,
        NEAG04_txtRiYoKYFRIT.LostFocus,
        NEAG04_txtTNKGNDGK.LostFocus,
        NEAG04_cboHYJNKBN.LostFocus,
        NEAG04_cboRiYoKBN.LostFocus,
        NEAG04_cboGenSNSeiKBN.LostFocus

        ' When g_intTeiseiInfKbn holds any value other than 3, losing focus triggers nothing here.
        If g_intTeiseiInfKbn = 3 Then
            NEAG04.NEAG04_SharedEventHandler(sender)
        End If
    End Sub
    ''' <summary>
    ''' This handler covers 48 date-part controls: six date pairs, each with a start and an end date
    ''' split into GG, YY, MM and DD. Like the handler above, it forwards the sender only when
    ''' g_intTeiseiInfKbn equals 3.
    ''' </summary>
    Private Sub SharedEventHandlerYMD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    NEAG04_cboHMNGNDEndYMDYY.LostFocus, NEAG04_cboHMNGNDEndYMDMM.LostFocus, NEAG04_cboHMNGNDEndYMDDD.LostFocus, NEAG04_cboHMNGNDEndYMDGG.LostFocus, NEAG04_cboHMNGNDStrYMDYY.LostFocus, NEAG04_cboHMNGNDStrYMDMM.LostFocus, NEAG04_cboHMNGNDStrYMDDD.LostFocus, NEAG04_cboHMNGNDStrYMDGG.LostFocus,
    NEAG04_cboKYFDWNEndYMDYY.LostFocus, NEAG04_cboKYFDWNEndYMDMM.LostFocus, NEAG04_cboKYFDWNEndYMDDD.LostFocus, NEAG04_cboKYFDWNEndYMDGG.LostFocus, NEAG04_cboKYFDWNStrYMDYY.LostFocus, NEAG04_cboKYFDWNStrYMDMM.LostFocus, NEAG04_cboKYFDWNStrYMDDD.LostFocus, NEAG04_cboKYFDWNStrYMDGG.LostFocus,
    NEAG04_cboSKNEndYMDYY.LostFocus, NEAG04_cboSKNEndYMDMM.LostFocus, NEAG04_cboSKNEndYMDDD.LostFocus, NEAG04_cboSKNEndYMDGG.LostFocus, NEAG04_cboSKNStrYMDYY.LostFocus, NEAG04_cboSKNStrYMDMM.LostFocus, NEAG04_cboSKNStrYMDDD.LostFocus, NEAG04_cboSKNStrYMDGG.LostFocus,
    NEAG04_cboRiYoEndYMDYY.LostFocus, NEAG04_cboRiYoEndYMDMM.LostFocus, NEAG04_cboRiYoEndYMDDD.LostFocus, NEAG04_cboRiYoEndYMDGG.LostFocus, NEAG04_cboRiYoStrYMDYY.LostFocus, NEAG04_cboRiYoStrYMDMM.LostFocus, NEAG04_cboRiYoStrYMDDD.LostFocus, NEAG04_cboRiYoStrYMDGG.LostFocus,
    NEAG04_cboTNKGNDEndYMDYY.LostFocus, NEAG04_cboTNKGNDEndYMDMM.LostFocus, NEAG04_cboTNKGNDEndYMDDD.LostFocus, NEAG04_cboTNKGNDEndYMDGG.LostFocus, NEAG04_cboTNKGNDStrYMDYY.LostFocus, NEAG04_cboTNKGNDStrYMDMM.LostFocus, NEAG04_cboTNKGNDStrYMDDD.LostFocus, NEAG04_cboTNKGNDStrYMDGG.LostFocus,
    NEAG04_cboHYJNEndYMDYY.LostFocus, NEAG04_cboHYJNEndYMDMM.LostFocus, NEAG04_cboHYJNEndYMDDD.LostFocus, NEAG04_cboHYJNEndYMDGG.LostFocus, NEAG04_cboHYJNStrYMDYY.LostFocus, NEAG04_cboHYJNStrYMDMM.LostFocus, NEAG04_cboHYJNStrYMDDD.LostFocus, NEAG04_cboHYJNStrYMDGG.LostFocus
        If g_intTeiseiInfKbn = 3 Then
            NEAG04.NEAG04_SharedEventHandlerYMD(sender)
        End If
    End Sub

#Region "MouseUpEventArgs"
    ''' <summary>
    ''' This class carries the mouse button, the modifier state and the pointer position as plain
    ''' public fields. ProgIdAttribute gives it a COM programmatic identifier.
    ''' </summary>
    <System.Runtime.InteropServices.ProgIdAttribute("MouseUpEventArgs_NET.MouseUpEventArgs")>
    Public NotInheritable Class MouseUpEventArgs
        Inherits EventArgs
        Public Button As Short
        Public Shift As Short
        Public X As Single
        Public Y As Single
        ''' <summary>
        ''' The parameters are ByRef, but their values are only copied into the fields. These are
        ''' value types, so later changes to the caller's variables do not reach the object.
        ''' </summary>
        Public Sub New(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
            Me.Button = Button
            Me.Shift = Shift
            Me.X = X
            Me.Y = Y
        End Sub
    End Class

#End Region

#Region "MouseMoveEventArgs"
    <System.Runtime.InteropServices.ProgIdAttribute("MouseMoveEventArgs_NET.MouseMoveEventArgs")>
    Public NotInheritable Class MouseMoveEventArgs
        Inherits EventArgs
        Public Button As Short
        Public Shift As Short
        Public X As Single
        Public Y As Single
        Public Sub New(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
            Me.Button = Button
            Me.Shift = Shift
            Me.X = X
            Me.Y = Y
        End Sub
    End Class

#End Region

#Region "MouseDownEventArgs"
    <System.Runtime.InteropServices.ProgIdAttribute("MouseDownEventArgs_NET.MouseDownEventArgs")>
    Public NotInheritable Class MouseDownEventArgs
        Inherits EventArgs
        Public Button As Short
        Public Shift As Short
        Public X As Single
        Public Y As Single
        Public Sub New(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
            Me.Button = Button
            Me.Shift = Shift
            Me.X = X
            Me.Y = Y
        End Sub
    End Class

#End Region

#Region "KeyUpEventArgs"
    ''' <summary>
    ''' This class holds a key code and modifier state in the same Short layout as the Shift value
    ''' derived in the KeyUp handlers above.
    ''' </summary>
    <System.Runtime.InteropServices.ProgIdAttribute("KeyUpEventArgs_NET.KeyUpEventArgs")>
    Public NotInheritable Class KeyUpEventArgs
        Inherits EventArgs
        Public KeyCode As Short
        Public Shift As Short
        Public Sub New(ByRef KeyCode As Short, ByRef Shift As Short)
            Me.KeyCode = KeyCode
            Me.Shift = Shift
        End Sub
    End Class

#End Region

#Region "KeyPressEventArgs"
    <System.Runtime.InteropServices.ProgIdAttribute("KeyPressEventArgs_NET.KeyPressEventArgs")>
    Public NotInheritable Class KeyPressEventArgs
        Inherits EventArgs
        Public KeyAscii As Short
        ''' <summary>
        ''' This is the single value the matching KeyPressEventHandler delegate receives, copied
        ''' from the ByRef argument.
        ''' </summary>
        Public Sub New(ByRef KeyAscii As Short)
            Me.KeyAscii = KeyAscii
        End Sub
    End Class

#End Region

#Region "KeyDownEventArgs"
    ''' <summary>
    ''' This class has the same shape as KeyUpEventArgs. It is kept as a separate type so
    ''' KeyDownEventHandler and KeyUpEventHandler take distinct argument classes.
    ''' </summary>
    <System.Runtime.InteropServices.ProgIdAttribute("KeyDownEventArgs_NET.KeyDownEventArgs")>
    Public NotInheritable Class KeyDownEventArgs
        Inherits EventArgs
        Public KeyCode As Short
        Public Shift As Short
        Public Sub New(ByRef KeyCode As Short, ByRef Shift As Short)
            Me.KeyCode = KeyCode
            Me.Shift = Shift
        End Sub
    End Class

#End Region

    ''' <summary>
    ''' These delegate types are nested in Tab12, so outside code names them through the class, for
    ''' example Tab12.ClickEventHandler. The change-notification delegates take no arguments.
    ''' </summary>
    Public Delegate Sub BackColorChangeEventHandler()

    Public Delegate Sub BackStyleChangeEventHandler()

    Public Delegate Sub BorderStyleChangeEventHandler()

    ''' <summary>
    ''' Click and DblClick pass the plain EventArgs base type, while the key and mouse delegates
    ''' below take the nested argument classes defined above.
    ''' </summary>
    Public Delegate Sub ClickEventHandler(ByVal Sender As Object, ByVal e As EventArgs)

    Public Delegate Sub DblClickEventHandler(ByVal Sender As Object, ByVal e As EventArgs)

    Public Delegate Sub EnabledChangeEventHandler()

    Public Delegate Sub FontChangeEventHandler()

    Public Delegate Sub ForeColorChangeEventHandler()

    ''' <summary>
    ''' Each key delegate pairs the sender with the matching nested class, so handlers read KeyCode
    ''' and Shift as Short fields rather than from the framework Keys value.
    ''' </summary>
    Public Delegate Sub KeyDownEventHandler(ByVal Sender As Object, ByVal e As KeyDownEventArgs)

    Public Delegate Sub KeyPressEventHandler(ByVal Sender As Object, ByVal e As KeyPressEventArgs)

    Public Delegate Sub KeyUpEventHandler(ByVal Sender As Object, ByVal e As KeyUpEventArgs)

    ''' <summary>
    ''' The three mouse delegates each take their own argument class, although all three classes
    ''' carry the same Button, Shift, X and Y fields.
    ''' </summary>
    Public Delegate Sub MouseDownEventHandler(ByVal Sender As Object, ByVal e As MouseDownEventArgs)

    Public Delegate Sub MouseMoveEventHandler(ByVal Sender As Object, ByVal e As MouseMoveEventArgs)

    Public Delegate Sub MouseUpEventHandler(ByVal Sender As Object, ByVal e As MouseUpEventArgs)

End Class
