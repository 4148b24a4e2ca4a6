' Holds a tab page of input combos as a user control that keeps its own copies of colour, enabled,
' font, back-style and border-style values and announces each change through a matching event. The
' property setters write a backing field and then raise that event, while the init routine fills
' the same fields directly so that setup raises no change events. A caller can fetch any nested
' child control by name, wrapped in a new NEA_Comn.TabItem. The rest of the code is KeyUp handlers
' on the combos that select the whole text once it reaches a length threshold, so the next
' keystroke overwrites the entry instead of appending to it.
Partial Friend Class Tab11
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' These Shadows declarations hide the UserControl events of the same names, so a handler
    ''' attached through a Tab11 reference binds to these events rather than to the base ones and
    ''' receives only what this class raises.
    ''' </summary>
    Public Shadows Event Click As ClickEventHandler
    Public Shadows Event DblClick As DblClickEventHandler
    Public Shadows Event KeyDown As KeyDownEventHandler
    Public Shadows Event KeyPress As KeyPressEventHandler
    Public Shadows Event KeyUp As KeyUpEventHandler
    Public Shadows Event MouseDown As MouseDownEventHandler
    Public Shadows Event MouseMove As MouseMoveEventHandler
    Public Shadows Event MouseUp As MouseUpEventHandler

    ''' <summary>
    ''' BackColor and ForeColor are typed Integer, not Color, and shadow the base properties, so
    ''' assigning through a Tab11 reference sets only the backing field here and leaves the base
    ''' control's own colour property untouched.
    ''' </summary>
    Public Shadows Property BackColor() As Integer
        Get
            Return m_BackColor
        End Get
        Set(ByVal Value As Integer)
            ' The value is stored before the event is raised, so a handler that reads the property
            ' sees the new value; there is no equality check, so assigning the current value again
            ' still raises the event, and the setters below follow the same pattern.
            m_BackColor = Value
            RaiseEvent BackColorChange()
        End Set
    End Property

    Public Shadows Property ForeColor() As Integer
        Get
            Return m_ForeColor
        End Get
        Set(ByVal Value As Integer)
            m_ForeColor = Value
            RaiseEvent ForeColorChange()
        End Set
    End Property

    Public Shadows Property Enabled() As Boolean
        Get
            Return m_Enabled
        End Get
        Set(ByVal Value As Boolean)
            m_Enabled = Value
            RaiseEvent EnabledChange()
        End Set
    End Property

    Public Shadows Property Font() As System.Drawing.Font
        Get
            Return m_Font
        End Get
        Set(ByVal Value As System.Drawing.Font)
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

    Public Shadows Property BorderStyle() As Short
        Get
            Return m_BorderStyle
        End Get
        Set(ByVal Value As Short)
            m_BorderStyle = Value
            RaiseEvent BorderStyleChange()
        End Set
    End Property

    ''' <summary>
    ''' Controls.Find with True searches every nesting level, so a combo inside a panel or frame is
    ''' found too; (0) takes the first match when several share a name, and when none matches Find
    ''' returns an empty array, so indexing it throws IndexOutOfRangeException.
    ''' </summary>
    Public Function Controls_Renamed(ByVal ctlName As String) As NEA_Comn.TabItem
        Dim item As New NEA_Comn.TabItem
        Dim ctl As Control = Controls.Find(ctlName, True)(0)
        item.ItemControl = ctl
        Return item
    End Function

    ''' <summary>
    ''' With an empty body, any call to Refresh on this control, even through a base Control
    ''' reference, skips the base invalidate-and-update step, so the call itself repaints nothing.
    ''' </summary>
    Public Overrides Sub Refresh()

    End Sub

    ''' <summary>
    ''' Fields are written directly rather than through the properties, so none of the change events
    ''' fire while defaults are set; Enabled starts as False and the font is taken from
    ''' Ambient.Font.
    ''' </summary>
    Private Sub UserControl_InitProperties()
        m_BackColor = 0
        m_ForeColor = 0
        m_Enabled = False
        m_Font = Ambient.Font
        m_BackStyle = 0
        m_BorderStyle = 0
    End Sub

    Private Sub NEAG04_cboBirthdayGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboBirthdayGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps modifier flags in its high word (Shift &H10000, Control &H20000, Alt
        ' &H40000), so integer division by &H10000 leaves a mask: Shift+A (&H10041) gives 1 and
        ' Ctrl+Shift gives 3, while KeyCode holds the key without modifiers.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' KeyUp comes after the key has changed the text, so once there is at least one character
        ' the whole text is selected and the next typed key replaces it; typing 3 leaves "3"
        ' selected. Len treats a Nothing text as 0, so an empty combo is skipped, and navigation
        ' keys such as arrows also re-select.
        If Len(NEAG04_cboBirthdayGG.Text) > 0 Then
            NEAG04_cboBirthdayGG.SelectionStart = 0
            NEAG04_cboBirthdayGG.SelectionLength = Len(NEAG04_cboBirthdayGG.Text)
        End If
    End Sub


    Private Sub NEAG04_cboHNSNSeiKBN_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHNSNSeiKBN.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboHNSNSeiKBN.Text) > 0 Then
            NEAG04_cboHNSNSeiKBN.SelectionStart = 0
            NEAG04_cboHNSNSeiKBN.SelectionLength = Len(NEAG04_cboHNSNSeiKBN.Text)
        End If
    End Sub

    Private Sub NEAG04_cboIDoJiYu_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboIDoJiYu.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        '特定記録事由は英数2文字入力の為、2文字以上の入力でコンボの全選択を有効とする
        If Len(NEAG04_cboIDoJiYu.Text) > 1 Then
            ' With the threshold above 1, a single character stays unselected so the second one is
            ' appended, and only at two characters does select-all apply: "A" stays as typed, then
            ' "A1" is selected whole.
            NEAG04_cboIDoJiYu.SelectionStart = 0
            NEAG04_cboIDoJiYu.SelectionLength = Len(NEAG04_cboIDoJiYu.Text)
        End If
    End Sub

    ''' <summary>
    ''' Like most handlers here, this one repeats the one-character rule with only the combo
    ''' changed, so a change to the rule has to be made in each handler separately.
    ''' </summary>
    Private Sub NEAG04_cboKoHiFTJGNum_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKoHiFTJGNum.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboKoHiFTJGNum.Text) > 0 Then
            NEAG04_cboKoHiFTJGNum.SelectionStart = 0
            NEAG04_cboKoHiFTJGNum.SelectionLength = Len(NEAG04_cboKoHiFTJGNum.Text)
        End If
    End Sub

    Private Sub NEAG04_cboKTKPLNEndYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKTKPLNEndYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboKTKPLNEndYMDGG.Text) > 0 Then
            NEAG04_cboKTKPLNEndYMDGG.SelectionStart = 0
            NEAG04_cboKTKPLNEndYMDGG.SelectionLength = Len(NEAG04_cboKTKPLNEndYMDGG.Text)
        End If
    End Sub
    Private Sub NEAG04_cboKTKPLNStrYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboKTKPLNStrYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboKTKPLNStrYMDGG.Text) > 0 Then
            NEAG04_cboKTKPLNStrYMDGG.SelectionStart = 0
            NEAG04_cboKTKPLNStrYMDGG.SelectionLength = Len(NEAG04_cboKTKPLNStrYMDGG.Text)
        End If
    End Sub


    Private Sub NEAG04_cboMYoKaiGKBN_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboMYoKaiGKBN.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboMYoKaiGKBN.Text) > 0 Then
            NEAG04_cboMYoKaiGKBN.SelectionStart = 0
            NEAG04_cboMYoKaiGKBN.SelectionLength = Len(NEAG04_cboMYoKaiGKBN.Text)
        End If
    End Sub

    Private Sub NEAG04_cboNyuKoEndYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNyuKoEndYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboNyuKoEndYMDGG.Text) > 0 Then
            NEAG04_cboNyuKoEndYMDGG.SelectionStart = 0
            NEAG04_cboNyuKoEndYMDGG.SelectionLength = Len(NEAG04_cboNyuKoEndYMDGG.Text)
        End If
    End Sub
    ''' <summary>
    ''' Selecting from position 0 for the full length covers the text as it stands after the key,
    ''' including any text the combo filled in itself.
    ''' </summary>
    Private Sub NEAG04_cboNyuKoStrYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboNyuKoStrYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboNyuKoStrYMDGG.Text) > 0 Then
            NEAG04_cboNyuKoStrYMDGG.SelectionStart = 0
            NEAG04_cboNyuKoStrYMDGG.SelectionLength = Len(NEAG04_cboNyuKoStrYMDGG.Text)
        End If
    End Sub

    Private Sub NEAG04_cboSaKuSeiKBN_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSaKuSeiKBN.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboSaKuSeiKBN.Text) > 0 Then
            NEAG04_cboSaKuSeiKBN.SelectionStart = 0
            NEAG04_cboSaKuSeiKBN.SelectionLength = Len(NEAG04_cboSaKuSeiKBN.Text)
        End If
    End Sub

    ''' <summary>
    ''' Selection happens only on release, so while a key is held and auto-repeats, the repeated
    ''' characters are appended one after another and the text is selected only when the key comes
    ''' up.
    ''' </summary>
    Private Sub NEAG04_cboSex_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSex.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboSex.Text) > 0 Then
            NEAG04_cboSex.SelectionStart = 0
            NEAG04_cboSex.SelectionLength = Len(NEAG04_cboSex.Text)
        End If
    End Sub

    Private Sub NEAG04_cboSKAKGetYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKAKGetYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboSKAKGetYMDGG.Text) > 0 Then
            NEAG04_cboSKAKGetYMDGG.SelectionStart = 0
            NEAG04_cboSKAKGetYMDGG.SelectionLength = Len(NEAG04_cboSKAKGetYMDGG.Text)
        End If
    End Sub

    Private Sub NEAG04_cboSKAKLosYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSKAKLosYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboSKAKLosYMDGG.Text) > 0 Then
            NEAG04_cboSKAKLosYMDGG.SelectionStart = 0
            NEAG04_cboSKAKLosYMDGG.SelectionLength = Len(NEAG04_cboSKAKLosYMDGG.Text)
        End If
    End Sub

    Private Sub NEAG04_cboSNSeiSBT_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSNSeiSBT.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboSNSeiSBT.Text) > 0 Then
            NEAG04_cboSNSeiSBT.SelectionStart = 0
            NEAG04_cboSNSeiSBT.SelectionLength = Len(NEAG04_cboSNSeiSBT.Text)
        End If
    End Sub

    ''' <summary>
    ''' An empty text fails the length test and leaves the selection and caret exactly as the key
    ''' left them.
    ''' </summary>
    Private Sub NEAG04_cboSNSeiYMDGG_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboSNSeiYMDGG.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboSNSeiYMDGG.Text) > 0 Then
            NEAG04_cboSNSeiYMDGG.SelectionStart = 0
            NEAG04_cboSNSeiYMDGG.SelectionLength = Len(NEAG04_cboSNSeiYMDGG.Text)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same two-character threshold as the cboIDoJiYu handler, so a one-character entry is
    ''' left unselected and the next key extends it instead of replacing it.
    ''' </summary>
    Private Sub NEAG04_cboYoKaiGKBN_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboYoKaiGKBN.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboYoKaiGKBN.Text) > 1 Then
            NEAG04_cboYoKaiGKBN.SelectionStart = 0
            NEAG04_cboYoKaiGKBN.SelectionLength = Len(NEAG04_cboYoKaiGKBN.Text)
        End If
    End Sub

End Class
