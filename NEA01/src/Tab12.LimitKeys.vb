' Keyboard handling for the repayment-condition input fields, plus persistence of the control's
' appearance settings. Each KeyPress handler turns Enter into a focus move to the next field,
' forming one fixed chain: the repayment amount, its start and end dates (era, year, month, day),
' the interim amount and its two dates, the display-timing combo, its amount, then its start-date
' fields. Era combos and cboHYJNKBN store every other key code in g_intKeyCd, and their
' TextChanged handlers pass the combo to Proc_Change. Year, month and day combos select their
' whole text on KeyUp once it holds two or more characters.
Imports System.Drawing
Imports FarPoint.Win.Spread

Partial Friend Class Tab12
    Inherits System.Windows.Forms.UserControl

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Restores six appearance values from the late-bound PropBag. Five of them default to zero as
	''' a Short, so a bag without a key gives those values zero.
	''' </summary>
	Private Sub UserControl_ReadProperties(ByRef PropBag As Object)
		m_BackColor = (PropBag.ReadProperty("BackColor", CShort(0)))
		m_ForeColor = (PropBag.ReadProperty("ForeColor", CShort(0)))
		m_Enabled = (PropBag.ReadProperty("Enabled", CShort(0)))
        ' Font is the one value whose default is the container's ambient font rather than zero.
        m_Font = (PropBag.ReadProperty("Font", Ambient.Font))
        m_BackStyle = (PropBag.ReadProperty("BackStyle", CShort(0)))
		m_BorderStyle = (PropBag.ReadProperty("BorderStyle", CShort(0)))
	End Sub
	''' <summary>
	''' Each call passes the same default that ReadProperties uses for that key. When adding a
	''' property, keep the two lists in step so a written value and a read-back default agree.
	''' </summary>
	Private Sub UserControl_WriteProperties(ByRef PropBag As Object)
		PropBag.WriteProperty("BackColor", m_BackColor, CShort(0))
		PropBag.WriteProperty("ForeColor", m_ForeColor, CShort(0))
        PropBag.WriteProperty("Enabled", m_Enabled, CShort(0))
        PropBag.WriteProperty("Font", m_Font, Ambient.Font)
        PropBag.WriteProperty("BackStyle", m_BackStyle, CShort(0))
		PropBag.WriteProperty("BorderStyle", m_BorderStyle, CShort(0))
	End Sub
#End Region 

    '返済条件指定時のエンターキー制御追加（ここから）
#Region "返済方法(一部)提供価格"
    ''' <summary>
    ''' Enter here starts the chain by moving focus to the era combo of the repayment start date.
    ''' Every other key is left as typed.
    ''' </summary>
    Private Sub NEAG04_txtHMNGNDGK_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtHMNGNDGK.KeyPress
        ' Asc gives the character code. Enter arrives as carriage return, code 13, which equals
        ' Keys.Return, so comparing against the Keys value works for this one key.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHMNGNDStrYMDGG.Focus()
        Else
        End If

        ' The code is written back unchanged, so the control receives the same character.
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A code of zero means the key is dropped. Setting Handled keeps the control from
        ' receiving it.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Whenever focus lands here, including through the Enter chain, this sets TabStrip1 of the
    ''' active NEAG04 form to index 1. If the active form is another type or none, TypeOf is False
    ''' and nothing changes.
    ''' </summary>
    Private Sub NEAG04_txtHMNGNDGK_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_txtHMNGNDGK.Enter
        If TypeOf System.Windows.Forms.Form.ActiveForm Is NEAG04 Then
            CType(System.Windows.Forms.Form.ActiveForm, NEAG04).TabStrip1.SelectedIndex = 1
        End If
    End Sub

#End Region
#Region "返済期間指定"
    ''' <summary>
    ''' Enter moves to the start year. Any other key has its code stored in g_intKeyCd before the
    ''' combo sees the key, so the code is already set when TextChanged runs for that typed
    ''' character.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDStrYMDGG_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHMNGNDStrYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHMNGNDStrYMDYY.Focus()
        Else
            ' Only the era combos and cboHYJNKBN store a code here. None of the year, month or day
            ' handlers in this class change g_intKeyCd.
            g_intKeyCd = KeyAscii
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' TextChanged fires for typed text and for list selection alike, so Proc_Change runs on both.
    ''' The extra parentheses make the argument an expression, so it is passed by value even if
    ''' Proc_Change declares it ByRef.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDStrYMDGG_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboHMNGNDStrYMDGG.TextChanged

        Call Proc_Change((NEAG04_cboHMNGNDStrYMDGG))
    End Sub


    ''' <summary>
    ''' Enter moves from year to month. No key code is recorded for year fields.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDStrYMDYY_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHMNGNDStrYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHMNGNDStrYMDMM.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Once the text reaches two characters, all of it is selected so the next key replaces it. For
    ''' example, after typing "2" nothing is selected and a second digit can follow; after "24" the
    ''' whole "24" is selected.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDStrYMDYY_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHMNGNDStrYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division by &H10000 moves the modifier flags down: Shift+A has KeyData &H10041,
        ' giving 1. Ctrl gives 2 and Alt gives 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' An empty or one-character text is left unselected. Len of an empty string is 0.
        If Len(NEAG04_cboHMNGNDStrYMDYY.Text) > 1 Then
            NEAG04_cboHMNGNDStrYMDYY.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboHMNGNDStrYMDYY.SelStart には新しい機能があります。
            NEAG04_cboHMNGNDStrYMDYY.SelectionLength = Len(NEAG04_cboHMNGNDStrYMDYY.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from month to day.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDStrYMDMM_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHMNGNDStrYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHMNGNDStrYMDDD.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same whole-text selection rule as the year combo: it applies at two or more characters.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDStrYMDMM_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHMNGNDStrYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboHMNGNDStrYMDMM.Text) > 1 Then
            NEAG04_cboHMNGNDStrYMDMM.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboHMNGNDStrYMDMM.SelStart には新しい機能があります。
            NEAG04_cboHMNGNDStrYMDMM.SelectionLength = Len(NEAG04_cboHMNGNDStrYMDMM.Text)
        End If
    End Sub

    ''' <summary>
    ''' The start day is the last start-date field, so Enter jumps to the end-date era combo.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDStrYMDDD_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHMNGNDStrYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHMNGNDEndYMDGG.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Selects the whole day text at two or more characters, so a third digit replaces rather than
    ''' extends it.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDStrYMDDD_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHMNGNDStrYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboHMNGNDStrYMDDD.Text) > 1 Then
            NEAG04_cboHMNGNDStrYMDDD.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboHMNGNDStrYMDDD.SelStart には新しい機能があります。
            NEAG04_cboHMNGNDStrYMDDD.SelectionLength = Len(NEAG04_cboHMNGNDStrYMDDD.Text)
        End If
    End Sub

    ''' <summary>
    ''' The end-date era combo follows the start-era pattern: Enter goes to the end year, and other
    ''' keys are stored in g_intKeyCd.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDEndYMDGG_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHMNGNDEndYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHMNGNDEndYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' End-era changes also go through Proc_Change, with the combo passed by value.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDEndYMDGG_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboHMNGNDEndYMDGG.TextChanged

        Call Proc_Change((NEAG04_cboHMNGNDEndYMDGG))
    End Sub

    ''' <summary>
    ''' Enter moves from end year to end month.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDEndYMDYY_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHMNGNDEndYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHMNGNDEndYMDMM.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same select-all-at-two-characters rule as the start year.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDEndYMDYY_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHMNGNDEndYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboHMNGNDEndYMDYY.Text) > 1 Then
            NEAG04_cboHMNGNDEndYMDYY.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboHMNGNDEndYMDYY.SelStart には新しい機能があります。
            NEAG04_cboHMNGNDEndYMDYY.SelectionLength = Len(NEAG04_cboHMNGNDEndYMDYY.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from end month to end day.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDEndYMDMM_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHMNGNDEndYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHMNGNDEndYMDDD.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same select-all rule for the end month.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDEndYMDMM_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHMNGNDEndYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboHMNGNDEndYMDMM.Text) > 1 Then
            NEAG04_cboHMNGNDEndYMDMM.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboHMNGNDEndYMDMM.SelStart には新しい機能があります。
            NEAG04_cboHMNGNDEndYMDMM.SelectionLength = Len(NEAG04_cboHMNGNDEndYMDMM.Text)

        End If
    End Sub

    ''' <summary>
    ''' The end day closes the repayment period. Enter leaves this group for the interim amount box.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDEndYMDDD_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHMNGNDEndYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            ' After focus moves, SelectionLength is set to 0 so no existing text is selected and
            ' the first typed character does not overwrite it.
            NEAG04_txtTNKGNDGK.Focus()
            'UPGRADE_WARNING: コントロール NEAG04.txtTNKGNDGK のメソッド .SetFocus には新しい動作があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。 
            NEAG04_txtTNKGNDGK.SelectionLength = 0
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Select-all rule for the end day, as in the other date parts.
    ''' </summary>
    Private Sub NEAG04_cboHMNGNDEndYMDDD_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboHMNGNDEndYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboHMNGNDEndYMDDD.Text) > 1 Then
            NEAG04_cboHMNGNDEndYMDDD.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboHMNGNDEndYMDDD.SelStart には新しい機能があります。
            NEAG04_cboHMNGNDEndYMDDD.SelectionLength = Len(NEAG04_cboHMNGNDEndYMDDD.Text)
        End If
    End Sub
#End Region
#Region "途中金指定"
    ''' <summary>
    ''' Enter moves from the interim amount to the era combo of the interim start date.
    ''' </summary>
    Private Sub NEAG04_txtTNKGNDGK_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtTNKGNDGK.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboTNKGNDStrYMDGG.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same as the other era combos: Enter goes to the year, and other key codes go to g_intKeyCd.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDStrYMDGG_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTNKGNDStrYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboTNKGNDStrYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Changes to the interim start era go through Proc_Change.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDStrYMDGG_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboTNKGNDStrYMDGG.TextChanged

        Call Proc_Change((NEAG04_cboTNKGNDStrYMDGG))
    End Sub
    ''' <summary>
    ''' Enter moves to the interim start month.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDStrYMDYY_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTNKGNDStrYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboTNKGNDStrYMDMM.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Select-all rule once the year text has two or more characters.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDStrYMDYY_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTNKGNDStrYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTNKGNDStrYMDYY.Text) > 1 Then
            NEAG04_cboTNKGNDStrYMDYY.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboTNKGNDStrYMDYY.SelStart には新しい機能があります。
            NEAG04_cboTNKGNDStrYMDYY.SelectionLength = Len(NEAG04_cboTNKGNDStrYMDYY.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the interim start day.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDStrYMDMM_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTNKGNDStrYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboTNKGNDStrYMDDD.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Select-all rule for the interim start month.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDStrYMDMM_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTNKGNDStrYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTNKGNDStrYMDMM.Text) > 1 Then
            NEAG04_cboTNKGNDStrYMDMM.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboTNKGNDStrYMDMM.SelStart には新しい機能があります。
            NEAG04_cboTNKGNDStrYMDMM.SelectionLength = Len(NEAG04_cboTNKGNDStrYMDMM.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter goes from the interim start day to the interim end-date era combo.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDStrYMDDD_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTNKGNDStrYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboTNKGNDEndYMDGG.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Select-all rule for the interim start day.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDStrYMDDD_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTNKGNDStrYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTNKGNDStrYMDDD.Text) > 1 Then
            NEAG04_cboTNKGNDStrYMDDD.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboTNKGNDStrYMDDD.SelStart には新しい機能があります。
            NEAG04_cboTNKGNDStrYMDDD.SelectionLength = Len(NEAG04_cboTNKGNDStrYMDDD.Text)
        End If
    End Sub

    ''' <summary>
    ''' Interim end era: Enter goes to the year, and other keys are stored in g_intKeyCd.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDEndYMDGG_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTNKGNDEndYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboTNKGNDEndYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Changes to the interim end era go through Proc_Change.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDEndYMDGG_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboTNKGNDEndYMDGG.TextChanged

        Call Proc_Change((NEAG04_cboTNKGNDEndYMDGG))
    End Sub

    ''' <summary>
    ''' Enter moves to the interim end month.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDEndYMDYY_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTNKGNDEndYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboTNKGNDEndYMDMM.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Select-all rule for the interim end year.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDEndYMDYY_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTNKGNDEndYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTNKGNDEndYMDYY.Text) > 1 Then
            NEAG04_cboTNKGNDEndYMDYY.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboTNKGNDEndYMDYY.SelStart には新しい機能があります。
            NEAG04_cboTNKGNDEndYMDYY.SelectionLength = Len(NEAG04_cboTNKGNDEndYMDYY.Text)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the interim end day.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDEndYMDMM_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTNKGNDEndYMDMM.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboTNKGNDEndYMDDD.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Select-all rule for the interim end month.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDEndYMDMM_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTNKGNDEndYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTNKGNDEndYMDMM.Text) > 1 Then
            NEAG04_cboTNKGNDEndYMDMM.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboTNKGNDEndYMDMM.SelStart には新しい機能があります。
            NEAG04_cboTNKGNDEndYMDMM.SelectionLength = Len(NEAG04_cboTNKGNDEndYMDMM.Text)
        End If
    End Sub

    ''' <summary>
    ''' The interim end day closes the interim group. Enter moves on to the display-timing combo.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDEndYMDDD_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboTNKGNDEndYMDDD.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHYJNKBN.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Select-all rule for the interim end day.
    ''' </summary>
    Private Sub NEAG04_cboTNKGNDEndYMDDD_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG04_cboTNKGNDEndYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTNKGNDEndYMDDD.Text) > 1 Then
            NEAG04_cboTNKGNDEndYMDDD.SelectionStart = 0 'UPGRADE_WARNING: COMBOBOX プロパティ NEAG04.cboTNKGNDEndYMDDD.SelStart には新しい機能があります。
            NEAG04_cboTNKGNDEndYMDDD.SelectionLength = Len(NEAG04_cboTNKGNDEndYMDDD.Text)
        End If
    End Sub
#End Region
#Region "表示時点"

    ''' <summary>
    ''' The display-timing combo behaves like an era combo: non-Enter keys are stored in g_intKeyCd
    ''' and TextChanged calls Proc_Change. Enter moves to txtHYJNFTNGK and clears its selection so
    ''' typing does not overwrite it.
    ''' </summary>
    Private Sub NEAG04_cboHYJNKBN_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHYJNKBN.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_txtHYJNFTNGK.Focus()
            'UPGRADE_WARNING: コントロール NEAG04.txtHYJNFTNGK のメソッド .SetFocus には新しい動作があります。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"' をクリックしてください。 
            NEAG04_txtHYJNFTNGK.SelectionLength = 0
        Else
            g_intKeyCd = KeyAscii
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Any change to the display-timing combo goes through Proc_Change.
    ''' </summary>
    Private Sub NEAG04_cboHYJNKBN_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboHYJNKBN.TextChanged

        Call Proc_Change((NEAG04_cboHYJNKBN))
    End Sub

    ''' <summary>
    ''' Enter moves from the display amount box to the display start era combo.
    ''' </summary>
    Private Sub NEAG04_txtHYJNFTNGK_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_txtHYJNFTNGK.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHYJNStrYMDGG.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Display start era: Enter goes to the year, and other key codes are stored in g_intKeyCd.
    ''' </summary>
    Private Sub NEAG04_cboHYJNStrYMDGG_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHYJNStrYMDGG.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHYJNStrYMDYY.Focus()
        Else
            g_intKeyCd = KeyAscii
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Changes to the display start era go through Proc_Change.
    ''' </summary>
    Private Sub NEAG04_cboHYJNStrYMDGG_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG04_cboHYJNStrYMDGG.TextChanged

        Call Proc_Change((NEAG04_cboHYJNStrYMDGG))
    End Sub
    ''' <summary>
    ''' Enter moves from the display start year to the display start month.
    ''' </summary>
    Private Sub NEAG04_cboHYJNStrYMDYY_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG04_cboHYJNStrYMDYY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = Keys.Return Then
            NEAG04_cboHYJNStrYMDMM.Focus()
        Else
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

#End Region

End Class
