' Gives this tab user control a MultiPage-style surface: mouse and key events, appearance
' properties that keep their value in a private field and raise a matching change event, and a
' lookup that wraps a nested child control in a TabItem. The rest wires keyboard handlers for the
' NEAG04 combo boxes. On each key release, each of these combo boxes selects its whole text, so
' the next keystroke overwrites the text rather than adding to it. One combo also moves focus to
' NEAG04_cmdExec on Enter and passes every text change to Proc_Change. UserControl_InitProperties
' writes the defaults straight into the fields, so it raises none of the change events.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Class Tab12
    Inherits System.Windows.Forms.UserControl

    '------------------------------------------------------------
    '  MultiPage共通インターフェース
    '------------------------------------------------------------

    Public Event Click As ClickEventHandler
    Public Event DblClick As DblClickEventHandler
    Public Event KeyDown As KeyDownEventHandler
    Public Event KeyPress As KeyPressEventHandler
    Public Event KeyUp As KeyUpEventHandler
    Public Event MouseDown As MouseDownEventHandler
    Public Event MouseMove As MouseMoveEventHandler
    Public Event MouseUp As MouseUpEventHandler

    ''' <summary>
    ''' Declared as Integer, this hides the inherited Color-typed BackColor. The setter changes only
    ''' m_BackColor and raises BackColorChange, even when the new value equals the old one. Any
    ''' repaint is left to whoever handles that event.
    ''' </summary>
    Public Property BackColor() As Integer
        Get
            BackColor = m_BackColor
        End Get
        Set(ByVal Value As Integer)
            m_BackColor = Value
            RaiseEvent BackColorChange()
        End Set
    End Property

    ''' <summary>
    ''' Searches the whole child tree, not just direct children, for a control with this name. It
    ''' returns a new TabItem whose ItemControl is the match, so each call gives a separate wrapper
    ''' around the same control.
    ''' </summary>
    Public Function Controls_Renamed(ByVal ctlName As String) As TabItem
        Dim TmpItem As New TabItem
        Dim TmpCtl As Control
        ' If several controls share the name, the first element of Find's result is taken. If none
        ' matches, indexing the empty array with (0) throws IndexOutOfRangeException.
        TmpCtl = Me.Controls.Find(ctlName, True)(0)
        TmpItem.ItemControl = TmpCtl
        Controls_Renamed = TmpItem
    End Function

    ''' <summary>
    ''' Uses the same field-and-event pattern as BackColor: only m_ForeColor changes, and
    ''' ForeColorChange fires on every assignment.
    ''' </summary>
    Public Property ForeColor() As Integer
        Get
            ForeColor = m_ForeColor
        End Get
        Set(ByVal Value As Integer)
            m_ForeColor = Value
            RaiseEvent ForeColorChange()
        End Set
    End Property

    ''' <summary>
    ''' Hides the inherited Enabled. Setting False here does not disable the control or its children
    ''' by itself; it only updates m_Enabled and raises EnabledChange.
    ''' </summary>
    Public Property Enabled() As Boolean
        Get
            Enabled = m_Enabled
        End Get
        Set(ByVal Value As Boolean)
            m_Enabled = Value
            RaiseEvent EnabledChange()
        End Set
    End Property

    ''' <summary>
    ''' Stores the given Font reference as it is, including Nothing, with no check before FontChange
    ''' is raised.
    ''' </summary>
    Public Property Font() As Drawing.Font
        Get
            Font = m_Font
        End Get
        Set(ByVal Value As Drawing.Font)
            m_Font = Value
            RaiseEvent FontChange()
        End Set
    End Property

    ''' <summary>
    ''' Any Short is accepted and stored without a range check before BackStyleChange fires.
    ''' </summary>
    Public Property BackStyle() As Short
        Get
            BackStyle = m_BackStyle
        End Get
        Set(ByVal Value As Short)
            m_BackStyle = Value
            RaiseEvent BackStyleChange()
        End Set
    End Property

    ''' <summary>
    ''' Like BackStyle, any Short code is stored unchecked and BorderStyleChange is raised on every
    ''' set.
    ''' </summary>
    Public Property BorderStyle() As Short
        Get
            BorderStyle = m_BorderStyle
        End Get
        Set(ByVal Value As Short)
            m_BorderStyle = Value
            RaiseEvent BorderStyleChange()
        End Set
    End Property

    ''' <summary>
    ''' MyBase.Refresh is not called, so calling Refresh on this control repaints nothing through
    ''' this path.
    ''' </summary>
    Public Overrides Sub Refresh()

    End Sub

    ''' <summary>
    ''' Runs on every key release, including Tab, arrows and typed characters. Because the whole
    ''' text is selected again after each keystroke, the next printable key replaces everything
    ''' instead of extending it.
    ''' </summary>
    Private Sub NEAG04_cboGenSNSeiKBN_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboGenSNSeiKBN.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier flags sit above the low 16 bits of KeyData, so integer division by &H10000
        ' leaves them as 1 for Shift, 2 for Ctrl and 4 for Alt. For example, Ctrl+A gives KeyData
        ' &H20041, and &H20041 \ &H10000 = 2.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboGenSNSeiKBN
            ' With empty text there is nothing to select, so the caret is left where it is.
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the select-all-on-release rule for this combo. Any change to that behavior has to be
    ''' copied into each of these near-identical handlers.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDEndYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHMNGNDEndYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboHMNGNDEndYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboHMNGNDStrYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHMNGNDStrYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboHMNGNDStrYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboHYJNEndYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHYJNEndYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboHYJNEndYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboHYJNKBN_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHYJNKBN.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboHYJNKBN
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboHYJNStrYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHYJNStrYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboHYJNStrYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboKYFDWNEndYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKYFDWNEndYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboKYFDWNEndYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboKYFDWNStrYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKYFDWNStrYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboKYFDWNStrYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboRiYoEndYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboRiYoEndYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboRiYoEndYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboRiYoKBN_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboRiYoKBN.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboRiYoKBN
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboRiYoStrYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboRiYoStrYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboRiYoStrYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Same select-all logic again. These handlers share no helper, so each keeps its own copy of
    ''' the Len guard.
    ''' </summary>
    Private Sub NEAG04_cboSKNEndYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKNEndYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboSKNEndYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboSKNStrYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKNStrYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboSKNStrYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    ''' <summary>
    ''' KeyPress fires before KeyUp, so Enter is handled here before this combo's select-all handler
    ''' would run.
    ''' </summary>
    Private Sub NEAG04_cboSyokiboKyotakuServiceRiyo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboSyokiboKyotakuServiceRiyo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' With Option Strict Off, the string "13" is converted to the number 13 and matches
            ' the carriage return sent by Enter.
            Case "13"
                ' Moves focus straight to the execute button on the NEAG04 form, skipping the
                ' normal tab order.
                NEAG04.NEAG04_cmdExec.Focus()
                '２００１／０３／１５　ＩＮＳ　－　Ｓ
            Case Else
                '２００１／０３／１５　ＩＮＳ　－　Ｅ

        End Select
        ' KeyAscii is never changed in this handler, so the character written back is the one that
        ' arrived. Enter is not suppressed.
        eventArgs.KeyChar = Chr(KeyAscii)
        ' Only a NUL character arriving gives 0 here, and only then is the key marked handled and
        ' dropped.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub NEAG04_cboSyokiboKyotakuServiceRiyo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboSyokiboKyotakuServiceRiyo.TextChanged
        ' Fires on every text change, whether typed, picked from the list or set by code, and
        ' hands the combo to Proc_Change as Object.
        Proc_Change(CObj(NEAG04_cboSyokiboKyotakuServiceRiyo))
    End Sub

    ''' <summary>
    ''' Runs after the KeyPress handler above for the same key, selecting the full text so the next
    ''' keystroke replaces it.
    ''' </summary>
    Private Sub NEAG04_cboSyokiboKyotakuServiceRiyo_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSyokiboKyotakuServiceRiyo.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboSyokiboKyotakuServiceRiyo
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboTNKGNDEndYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTNKGNDEndYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboTNKGNDEndYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    Private Sub NEAG04_cboTNKGNDStrYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTNKGNDStrYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        With NEAG04_cboTNKGNDStrYMDGG
            If Len(.Text) > 0 Then
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the fields directly rather than through the properties, so none of the change events
    ''' fire and no listener hears about these defaults.
    ''' </summary>
    Private Sub UserControl_InitProperties()
        m_BackColor = 0
        m_ForeColor = 0
        ' The stored Enabled flag starts as False, not True, until something assigns the Enabled
        ' property.
        m_Enabled = False
        ' Copies the font from Ambient rather than choosing one here, so the initial font depends
        ' on what Ambient.Font returns.
        m_Font = Ambient.Font
        m_BackStyle = 0
        m_BorderStyle = 0
    End Sub
End Class
