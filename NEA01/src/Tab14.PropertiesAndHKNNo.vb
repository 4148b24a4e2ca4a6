' Tab14 is a user control that moves data entry through a chain of number text boxes and tidies
' their values. Its appearance properties keep values in member fields and raise the matching
' change event on assignment. Pressing Enter in each box moves focus to the next box in a fixed
' order. On leaving the KNPHKNNo or KNPHIHKNNo box, the text is zero-padded to a fixed width. When
' g_intTeiseiInfKbn equals 3, those two handlers also pass the sender to
' NEAG04.NEAG04_SharedEventHandler.
Imports ADODB

Partial Friend Class Tab14
    Inherits System.Windows.Forms.UserControl

#Region "Windows フォーム デザイナで必要です。"
#End Region

    Public Event BorderStyleChange As BorderStyleChangeEventHandler
    Public Event BackColorChange As BackColorChangeEventHandler
    Public Event BackStyleChange As BackStyleChangeEventHandler
    Public Event EnabledChange As EnabledChangeEventHandler
    Public Event ForeColorChange As ForeColorChangeEventHandler
    Public Event FontChange As FontChangeEventHandler
    Public Event Click As ClickEventHandler
    Public Event DblClick As DblClickEventHandler
    Public Event KeyDown As KeyDownEventHandler
    Public Event KeyPress As KeyPressEventHandler
    Public Event KeyUp As KeyUpEventHandler
    Public Event MouseDown As MouseDownEventHandler
    Public Event MouseMove As MouseMoveEventHandler
    Public Event MouseUp As MouseUpEventHandler

    ''' <summary>
    ''' Each setter here raises its change event on every assignment, even when the new value equals
    ''' the stored one, and none of them checks the value.
    ''' </summary>
    Public Property BackColor() As Integer
        Get
            Return m_BackColor
        End Get
        Set(ByVal Value As Integer)
            m_BackColor = Value
            RaiseEvent BackColorChange()
        End Set
    End Property

    Public Property ForeColor() As Integer
        Get
            Return m_ForeColor
        End Get
        Set(ByVal Value As Integer)
            m_ForeColor = Value
            RaiseEvent ForeColorChange()
        End Set
    End Property

    Public Property Enabled() As Boolean
        Get
            Return m_Enabled
        End Get
        Set(ByVal Value As Boolean)
            m_Enabled = Value
            RaiseEvent EnabledChange()
        End Set
    End Property

    Public Property Font() As Font
        Get
            Return m_Font
        End Get
        Set(ByVal Value As Font)
            m_Font = Value
            RaiseEvent FontChange()
        End Set
    End Property

    Public Property BackStyle() As Short
        Get
            Return m_BackStyle
        End Get
        Set(ByVal Value As Short)
            m_BackStyle = Value
            RaiseEvent BackStyleChange()
        End Set
    End Property

    Public Property BorderStyle() As Short
        Get
            Return m_BorderStyle
        End Get
        Set(ByVal Value As Short)
            m_BorderStyle = Value
            RaiseEvent BorderStyleChange()
        End Set
    End Property

    ''' <summary>
    ''' Searches all nested child controls for the name ctlName and wraps the first match in a new
    ''' TabItem. When several controls share the name, only the first is used. When none match,
    ''' reading index 0 of the empty array raises an exception.
    ''' </summary>
    Function Controls_Renamed(ByVal ctlName As String) As NEA_Comn.TabItem
        Dim Temp As New NEA_Comn.TabItem
        Dim TempControls() As Control
        Dim TempControl As Control
        TempControls = Me.Controls.Find(ctlName, True)
        TempControl = TempControls(0)
        Temp.ItemControl = TempControl
        Controls_Renamed = Temp
    End Function

    'UPGRADE_ISSUE: UserControl イベント UserControl.Refresh はUpgradeされませんでした。
    Public Overrides Sub Refresh()

    End Sub

    ''' <summary>
    ''' Enter (character code 13) moves focus along the chain KOKIHKNNo, KOKIHIHKNNo, KNPHKNNo,
    ''' KNPHIHKNNo, KNPKJNNo. The key is marked handled only when its code is 0.
    ''' </summary>
    Private Sub NEAG04_txtKOKIHKNNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtKOKIHKNNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter
        If KeyAscii = 13 Then
            NEAG04_txtKOKIHIHKNNo.Focus()
            ' Clearing SelectionLength leaves the newly focused box with no text selected.
            NEAG04_txtKOKIHIHKNNo.SelectionLength = 0
        Else
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Enter handling, moving from KOKIHIHKNNo on to KNPHKNNo.
    ''' </summary>
    Private Sub NEAG04_txtKOKIHIHKNNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtKOKIHIHKNNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter
        If KeyAscii = 13 Then
            NEAG04_txtKNPHKNNo.Focus()
            NEAG04_txtKNPHKNNo.SelectionLength = 0
        Else
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_txtKNPHKNNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtKNPHKNNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter
        If KeyAscii = 13 Then
            NEAG04_txtKNPHIHKNNo.Focus()
            NEAG04_txtKNPHIHKNNo.SelectionLength = 0
        Else
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_txtKNPHKNNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEAG04_txtKNPHKNNo.LostFocus
        Dim strWork As String = NEAG04_txtKNPHKNNo.Text
        ' Pads on the left with zeros to 8 characters unless the box is empty, already 8 long, or
        ' holds just "*". For example, "1234" becomes "00001234", while a 9-character entry stays
        ' as it is because PadLeft never shortens text.
        If Not Len(NEAG04_txtKNPHKNNo.Text) = 8 And (Len(NEAG04_txtKNPHKNNo.Text) <> 0) And Not strWork = "*" Then
            '0詰め
            NEAG04_txtKNPHKNNo.Text = strWork.PadLeft(8, CChar("0"))
        End If
        ' Forwarding comes after padding, so the shared handler sees the padded text.
        If g_intTeiseiInfKbn = 3 Then
            NEAG04.NEAG04_SharedEventHandler(sender)
        End If
    End Sub

    ''' <summary>
    ''' Same Enter handling, moving from KNPHIHKNNo on to KNPKJNNo.
    ''' </summary>
    Private Sub NEAG04_txtKNPHIHKNNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtKNPHIHKNNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter
        If KeyAscii = 13 Then
            NEAG04_txtKNPKJNNo.Focus()
            NEAG04_txtKNPKJNNo.SelectionLength = 0
        Else
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_txtKNPHIHKNNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEAG04_txtKNPHIHKNNo.LostFocus
        Dim strWork As String = NEAG04_txtKNPHIHKNNo.Text
        ' Same rule with width 20: "42" becomes eighteen zeros followed by "42", while empty text
        ' and "*" are left unchanged.
        If Not Len(NEAG04_txtKNPHIHKNNo.Text) = 20 And (Len(NEAG04_txtKNPHIHKNNo.Text) <> 0) And Not strWork = "*" Then
            '0詰め
            NEAG04_txtKNPHIHKNNo.Text = strWork.PadLeft(20, CChar("0"))
        End If

        If g_intTeiseiInfKbn = 3 Then
            NEAG04.NEAG04_SharedEventHandler(sender)
        End If
    End Sub
End Class
