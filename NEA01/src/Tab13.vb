' A tab-page user control that keeps its own color, font, enabled and style values, and steers
' keyboard entry through a set of combo boxes and text boxes. Each property setter stores its
' value in a private field and raises a matching change event. Pressing Enter in a field moves
' focus to the next field along a fixed chain. Combo boxes select all their text on key release,
' store non-Enter key codes in the shared g_intKeyCd, and report every text change to Proc_Change.
' Controls_Renamed finds a nested control by name and wraps it in a NEA_Comn.TabItem.
Partial Class Tab13
    Inherits System.Windows.Forms.UserControl

#Region "Windows フォーム デザイナで必要です。"

#End Region

    '固定のイベント

    '-*- プロパティ定義(BackColor) -*-
    ''' <summary>
    ''' These properties keep their own stored values. The setters only store and raise the matching
    ''' change event, which fires even when the value is unchanged.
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

    '-*- プロパティ定義(ForeColor) -*-
    Public Property ForeColor() As Integer
        Get
            ForeColor = m_ForeColor
        End Get
        Set(ByVal Value As Integer)
            m_ForeColor = Value
            RaiseEvent ForeColorChange()
        End Set
    End Property

    '-*- プロパティ定義(Enabled) -*-
    Public Property Enabled() As Boolean
        Get
            Enabled = m_Enabled
        End Get
        Set(ByVal Value As Boolean)
            m_Enabled = Value
            RaiseEvent EnabledChange()
        End Set
    End Property

    '-*- プロパティ定義(Font) -*-
    ''' <summary>
    ''' Overloads hides the inherited Font, so callers see the stored value, which starts as
    ''' Nothing.
    ''' </summary>
    Public Overloads Property Font() As Font
        Get
            Font = m_Font
        End Get
        Set(ByVal Value As Font)
            m_Font = Value
            RaiseEvent FontChange()
        End Set
    End Property

    '-*- プロパティ定義(BackStyle) -*-
    Public Property BackStyle() As Short
        Get
            BackStyle = m_BackStyle
        End Get
        Set(ByVal Value As Short)
            m_BackStyle = Value
            RaiseEvent BackStyleChange()
        End Set
    End Property

    '-*- プロパティ定義(BorderStyle) -*-
    Public Property BorderStyle() As Short
        Get
            BorderStyle = m_BorderStyle
        End Get
        Set(ByVal Value As Short)
            m_BorderStyle = Value
            RaiseEvent BorderStyleChange()
        End Set
    End Property

    '-*- VB互換のため -*-
    Public Function Controls_Renamed(ByVal ctlName As String) As NEA_Comn.TabItem
        Dim TI As New NEA_Comn.TabItem
        Dim ctl As System.Windows.Forms.Control
        ctl = Controls.Find(ctlName, True)(0)
        TI.ItemControl = ctl
        Return TI
    End Function
    ''' <summary>
    ''' The body is empty and the base is never called, so calling Refresh on this control does not
    ''' invalidate or redraw it.
    ''' </summary>
    Public Overrides Sub Refresh()

    End Sub

#Region " テキストボックス、コンボボックス用処理 "
    ''' <summary>
    ''' After each key release the whole entry is selected, so the next typed character replaces it.
    ''' For example, with text "abc", SelectionStart becomes 0 and SelectionLength becomes 3. An
    ''' empty box is left alone.
    ''' </summary>
    Private Sub NEAG04_cboTokSinchuKbn_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokSinchuKbn.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division by &H10000 moves the modifier bits down. For example, Shift+A gives
        ' KeyData &H10041, so Shift is 1. Neither KeyCode nor Shift is read afterwards.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboTokSinchuKbn.Text) > 0 Then
            NEAG04_cboTokSinchuKbn.SelectionStart = 0
            NEAG04_cboTokSinchuKbn.SelectionLength = Len(NEAG04_cboTokSinchuKbn.Text)
        End If
    End Sub
    ''' <summary>
    ''' Enter (code 13) moves focus to NEAG04_cboTokKaisaKbn and leaves g_intKeyCd holding its
    ''' earlier value. Any other key's code is stored there.
    ''' </summary>
    Private Sub NEAG04_cboTokSinchuKbn_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokSinchuKbn.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboTokKaisaKbn.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If
        ' KeyAscii is never changed, so the character written back is the one received. The key is
        ' marked handled only when its code is 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Every text change, whether typed or from picking another list item, passes this combo box to
    ''' Proc_Change.
    ''' </summary>
    Private Sub NEAG04_cboTokSinchuKbn_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboTokSinchuKbn.TextChanged
        'カーソル移動による設定値の変更検知対応(2023.8)
        Proc_Change(NEAG04_cboTokSinchuKbn)
    End Sub
    Private Sub NEAG04_cboTokKaisaKbn_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokKaisaKbn.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboTokKaisaKbn.Text) > 0 Then
            NEAG04_cboTokKaisaKbn.SelectionStart = 0
            NEAG04_cboTokKaisaKbn.SelectionLength = Len(NEAG04_cboTokKaisaKbn.Text)
        End If
    End Sub
    ''' <summary>
    ''' This is the next link in the Enter chain: cboTokSinchuKbn, then cboTokKaisaKbn, then
    ''' cboTokGenTai, then txtTokSyokugenGak, then txtTokSyokugenGakTan.
    ''' </summary>
    Private Sub NEAG04_cboTokKaisaKbn_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokKaisaKbn.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_cboTokGenTai.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboTokKaisaKbn_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboTokKaisaKbn.TextChanged
        'カーソル移動による設定値の変更検知対応(2023.8)
        Proc_Change(NEAG04_cboTokKaisaKbn)
    End Sub
    Private Sub NEAG04_cboTokGenTai_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTokGenTai.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Len(NEAG04_cboTokGenTai.Text) > 0 Then
            NEAG04_cboTokGenTai.SelectionStart = 0
            NEAG04_cboTokGenTai.SelectionLength = Len(NEAG04_cboTokGenTai.Text)
        End If
    End Sub
    ''' <summary>
    ''' After Focus, SelectionLength is set to 0 so the next text box does not start with its
    ''' contents highlighted.
    ''' </summary>
    Private Sub NEAG04_cboTokGenTai_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTokGenTai.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_txtTokSyokugenGak.Focus()
            NEAG04_txtTokSyokugenGak.SelectionLength = 0
        Else
            g_intKeyCd = KeyAscii
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub NEAG04_cboTokGenTai_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboTokGenTai.TextChanged
        'カーソル移動による設定値の変更検知対応(2023.8)
        Proc_Change(NEAG04_cboTokGenTai)
    End Sub
    ''' <summary>
    ''' Unlike the combo box handlers, the text box handlers never write g_intKeyCd. They only move
    ''' focus on Enter.
    ''' </summary>
    Private Sub NEAG04_txtTokSyokugenGak_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtTokSyokugenGak.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_txtTokSyokugenGakTan.Focus()
            NEAG04_txtTokSyokugenGakTan.SelectionLength = 0
        Else
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' This starts a separate Enter chain that runs from txtTokUniKoGenGak to txtTokUniJunGenGak to
    ''' txtTokJurTokGenGak.
    ''' </summary>
    Private Sub NEAG04_txtTokUniKoGenGak_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtTokUniKoGenGak.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_txtTokUniJunGenGak.Focus()
            NEAG04_txtTokUniJunGenGak.SelectionLength = 0
        Else
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' This is the end of the second chain. Enter here moves focus to txtTokJurTokGenGak with no
    ''' text selected.
    ''' </summary>
    Private Sub NEAG04_txtTokUniJunGenGak_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtTokUniJunGenGak.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            NEAG04_txtTokJurTokGenGak.Focus()
            NEAG04_txtTokJurTokGenGak.SelectionLength = 0
        Else
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
#End Region

End Class
