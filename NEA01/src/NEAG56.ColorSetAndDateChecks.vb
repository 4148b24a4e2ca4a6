' Validates dates that are entered as four separate parts (era, year, month, day), highlights the
' controls named in a failed check and moves focus to the first of them, keeps the status bar's
' date and time current, and handles Enter-key navigation and text selection in the entry fields.
' NEAG56_CheckEYMD decides whether a blank date is acceptable, and NEAG56_CheckVYMD decides
' whether a filled one is well formed. NEAG56_CheckRYMD orders two dates by converting each to
' digits through NEAG56_GetTYMD. The date checks read the form's NEAG56_cboIdouKBN combo on Tab21
' on every call instead of taking it as an argument.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Public Class NEAG56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared against the value read from NEAG56_cboYoKaiGKBN in NEAG56_CheckEYMD, where a match
    ''' exempts a blank date from being required.
    ''' </summary>
    Private Const NEAG56_HIGAITOU As String = "01"
    Private Const NEAG56_JIGYOUTAISYOSYA As String = "06"

    ''' <summary>
    ''' Selects which form state turns an entirely blank date into a failure in NEAG56_CheckEYMD.
    ''' </summary>
    Private Enum DateChkType As Integer
        Required = 0
        RequiredNewOnly = 1
        RequiredNewOnly1 = 2
        RequiredNewOnly2 = 3
    End Enum

    Private Enum ProcessType As Integer
        TextUnSelect = 0
        BackColorReset = 1
        TextClear = 2
    End Enum

    ''' <summary>
    ''' strCode holds space-separated control names. Each named control gets the same fixed
    ''' highlight back colour, and only the first entry receives focus. A name starting with Tab21
    ''' or Tab22 loses its first six characters (for example "Tab21_abc" becomes "abc") and switches
    ''' TabStrip1 to page 0 or 1, so the last such entry decides the visible page. A name that Find
    ''' does not match throws on (0), and the names after it are left unprocessed.
    ''' </summary>
    Private Sub NEAG56_ColorSet(ByVal strCode As String)
        Dim strCtrlName As String = String.Empty
        Dim strMsg As String = String.Empty
        Dim arrCode() As String = Nothing
        Try
            If strCode Is Nothing OrElse strCode = "" Then Exit Sub
            arrCode = strCode.Split(New Char() {" "c})
            For i As Integer = 0 To arrCode.Length - 1
                strCtrlName = arrCode(i)
                If strCtrlName.StartsWith("Tab21") Then
                    strCtrlName = strCtrlName.Substring(6)
                    Me.Controls.Find(strCtrlName, True)(0).BackColor = ColorTranslator.FromOle(12632319)
                    If i = 0 Then Me.Controls.Find(strCtrlName, True)(0).Focus()
                    TabStrip1.SelectedIndex = 0
                ElseIf strCtrlName.StartsWith("Tab22") Then
                    strCtrlName = strCtrlName.Substring(6)
                    Me.Controls.Find(strCtrlName, True)(0).BackColor = ColorTranslator.FromOle(12632319)
                    If i = 0 Then Me.Controls.Find(strCtrlName, True)(0).Focus()
                    TabStrip1.SelectedIndex = 1
                Else
                    Me.Controls.Find(arrCode(i), True)(0).BackColor = ColorTranslator.FromOle(12632319)
                    If i = 0 Then Me.Controls.Find(arrCode(i), True)(0).Focus()
                End If
            Next
        Catch ex As Exception
            ' VB's Err object is filled from the caught exception, so the number and description
            ' shown are those of ex. The form's Text is used as the caption.
            strMsg = "NEAG56(NEAG56_ColorSet関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & CStr(Err.Number) & vbCrLf & " Reason=" & Err.Description
            MessageBox.Show(strMsg, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False only when all four parts are empty and the condition for dtChkType holds;
    ''' otherwise it returns True. For example, with RequiredNewOnly2, a kind value of "1" and
    ''' NEAG56_cboYoKaiGKBN equal to NEAG56_JIGYOUTAISYOSYA, an empty date still returns True. An
    ''' exception also yields False, so the date is treated as missing.
    ''' </summary>
    Private Function NEAG56_CheckEYMD(ByVal strYmdgg As String, ByVal strYmdyy As String, ByVal strYmdmm As String, ByVal strYmddd As String, ByVal dtChkType As DateChkType) As Boolean
        Dim strIdouKbn As String = String.Empty
        Dim strYoKaiGKbn As String = String.Empty
        Try
            strIdouKbn = NEA_Comn.NEA_GetValue(Me.Tab21.NEAG56_cboIdouKBN.Text, "1")
            strYoKaiGKbn = NEA_Comn.NEA_GetValue(Me.Tab21.NEAG56_cboYoKaiGKBN.Text, "1")
            If dtChkType = DateChkType.Required Then
                If strYmdgg = "" AndAlso strYmdyy = "" AndAlso strYmdmm = "" AndAlso strYmddd = "" Then
                    Return False
                End If
            ElseIf dtChkType = DateChkType.RequiredNewOnly Then
                If strIdouKbn = "1" AndAlso strYmdgg = "" AndAlso strYmdyy = "" AndAlso strYmdmm = "" AndAlso strYmddd = "" Then
                    Return False
                End If
            ElseIf dtChkType = DateChkType.RequiredNewOnly1 Then
                If strIdouKbn = "1" AndAlso strYoKaiGKbn <> NEAG56_HIGAITOU AndAlso strYmdgg = "" AndAlso strYmdyy = "" AndAlso strYmdmm = "" AndAlso strYmddd = "" Then
                    Return False
                End If
            ElseIf dtChkType = DateChkType.RequiredNewOnly2 Then
                If strIdouKbn = "1" AndAlso strYoKaiGKbn <> NEAG56_HIGAITOU AndAlso strYoKaiGKbn <> NEAG56_JIGYOUTAISYOSYA AndAlso strYmdgg = "" AndAlso strYmdyy = "" AndAlso strYmdmm = "" AndAlso strYmddd = "" Then
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' An entirely blank date counts as valid here, because requiredness is NEAG56_CheckEYMD's job.
    ''' A blank era with other parts filled fails. An era equal to g_strInit passes only when
    ''' isAsteriskValid is set, the kind combo is not "1" and the other three parts are blank.
    ''' </summary>
    Private Function NEAG56_CheckVYMD(ByVal strYmdgg As String, ByVal strYmdyy As String, ByVal strYmdmm As String, ByVal strYmddd As String, ByVal isAsteriskValid As Boolean) As Boolean
        Dim strDate As String = String.Empty
        Dim blnRet As Boolean = False
        Try
            If strYmdgg = "" AndAlso strYmdyy = "" AndAlso strYmdmm = "" AndAlso strYmddd = "" Then
                Return True
            End If
            If strYmdgg = "" Then
                Return False
            End If
            If strYmdgg = NEA_Comn.g_strInit Then
                If Not isAsteriskValid Then
                    Return False
                End If
                If NEA_Comn.NEA_GetValue(Me.Tab21.NEAG56_cboIdouKBN.Text, "1") = "1" Then
                    Return False
                End If
                If strYmdyy = "" AndAlso strYmdmm = "" AndAlso strYmddd = "" Then
                    Return True
                End If
                Return False
            End If
            ' Only era entries listed in g_arrNengou are accepted. The first two characters are
            ' then dropped before the date string is built for FormatDate and checked with IsDate.
            If Array.IndexOf(NEA_Comn.g_arrNengou, strYmdgg) < 0 Then
                Return False
            End If
            strDate = My.Forms.NEAG00.FormatDate(strYmdgg.Substring(2) & "/" & strYmdyy & "/" & strYmdmm & "/" & strYmddd, "yyyy/MM/dd")
            blnRet = IsDate(strDate)
            Return blnRet
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns 1 when date 2 is fully filled but date 1 is entirely blank, 2 when date 1 falls
    ''' after date 2, and 3 after reporting an exception. It returns 0 in every other case,
    ''' including an incomplete date 2 or either side equal to g_strInit.
    ''' </summary>
    Private Function NEAG56_CheckRYMD(ByVal strYmdgg1 As String, ByVal strYmdyy1 As String, ByVal strYmdmm1 As String, ByVal strYmddd1 As String, ByVal strYmdgg2 As String, ByVal strYmdyy2 As String, ByVal strYmdmm2 As String, ByVal strYmddd2 As String) As Integer
        Dim strDate1 As String = String.Empty
        Dim strDate2 As String = String.Empty
        Dim strMsg As String = String.Empty
        Try
            If strYmdgg2 <> "" AndAlso strYmdyy2 <> "" AndAlso strYmdmm2 <> "" AndAlso strYmddd2 <> "" Then
                If strYmdgg1 = "" AndAlso strYmdyy1 = "" AndAlso strYmdmm1 = "" AndAlso strYmddd1 = "" Then
                    Return 1
                End If
                strDate1 = NEAG56_GetTYMD(NEA_Comn.NEA_GetValue(strYmdgg1, "2"), strYmdyy1, strYmdmm1, strYmddd1)
                strDate2 = NEAG56_GetTYMD(NEA_Comn.NEA_GetValue(strYmdgg2, "2"), strYmdyy2, strYmdmm2, strYmddd2)
                If strDate1 = NEA_Comn.g_strInit OrElse strDate2 = NEA_Comn.g_strInit Then
                    Return 0
                End If
                ' Both sides are eight-digit yyyyMMdd strings, so integer order matches date
                ' order; for example, 20240401 > 20240331 returns 2. An empty string from
                ' NEAG56_GetTYMD makes CInt throw, which leads to the handler and the result 3.
                If CInt(strDate1) > CInt(strDate2) Then
                    Return 2
                End If
            End If
            Return 0
        Catch ex As Exception
            strMsg = "NEAG56(NEAG56_CheckRYMD関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & CStr(Err.Number) & vbCrLf & " Reason=" & Err.Description
            MessageBox.Show(strMsg, "保険者エントリー機能", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return 3
        End Try
    End Function

    ''' <summary>
    ''' Returns g_strInit unchanged when the era is g_strInit and the rest is blank. Otherwise it
    ''' formats the date as yyyy/MM/dd and strips the slashes, so "2024/04/01" becomes "20240401".
    ''' An empty format result, or an exception after its message, both return "".
    ''' </summary>
    Private Function NEAG56_GetTYMD(ByVal strYmdgg As String, ByVal strYmdyy As String, ByVal strYmdmm As String, ByVal strYmddd As String) As String
        Dim strDate As String = String.Empty
        Dim strMsg As String = String.Empty
        If strYmdgg = NEA_Comn.g_strInit AndAlso strYmdyy = "" AndAlso strYmdmm = "" AndAlso strYmddd = "" Then
            Return NEA_Comn.g_strInit
        Else
            Try
                strDate = My.Forms.NEAG00.FormatDate(strYmdgg & "/" & strYmdyy & "/" & strYmdmm & "/" & strYmddd, "yyyy/MM/dd")
                If strDate = "" Then
                    Return ""
                End If
                strDate = strDate.Replace("/", "")
                Return strDate
            Catch ex As Exception
                strMsg = "NEAG56(NEAG56_GetTYMD関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & CStr(Err.Number) & vbCrLf & " Reason=" & Err.Description
                MessageBox.Show(strMsg, "保険者エントリー機能", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Return ""
            End Try
        End If
    End Function

    '*  機能        :   RefreshTimeStatus
    '*  備考        :   Update status bar
    '************************************************************************************************
    Private Sub RefreshTimeStatus()
        ' Each panel is written only when its text differs, so most timer ticks leave the status
        ' bar untouched.
        If _NEAG56_stbInf_Panel2.Text <> Date.Now.ToString("yyyy/MM/dd") Then
            _NEAG56_stbInf_Panel2.Text = Date.Now.ToString("yyyy/MM/dd")

        End If
        If _NEAG56_stbInf_Panel3.Text <> Date.Now.ToString("HH:mm") Then
            _NEAG56_stbInf_Panel3.Text = Date.Now.ToString("HH:mm")

        End If
    End Sub

    ''' <summary>
    ''' Takes no parameters, so it matches RefreshTimeStatus for BeginInvoke.
    ''' </summary>
    Public Delegate Sub InvokeDelegate()

    '*  機能        :   Timer1_Tick
    '*  備考        :   Timer1_Tick
    '************************************************************************************************
    Private Sub Timer1_Tick() Handles Timer1.Tick
        ' BeginInvoke queues the refresh on the form's message loop and returns at once.
        BeginInvoke(New InvokeDelegate(AddressOf RefreshTimeStatus))
    End Sub

    ''' <summary>
    ''' Selects the whole text after a key is released so that the next keystroke overwrites it. The
    ''' era combo does this from one character and the others from two; for example, typing "0" in
    ''' the month leaves it unselected, while "04" selects it.
    ''' </summary>
    Private Sub NEAG56_KeyUp(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles NEAG56_cboIDoYMDGG.KeyUp, NEAG56_cboIDoYMDYY.KeyUp, NEAG56_cboIDoYMDMM.KeyUp, NEAG56_cboIDoYMDDD.KeyUp
        Dim cbo As ComboBox = CType(eventSender, ComboBox)
        If cbo Is NEAG56_cboIDoYMDGG Then
            If Len(cbo.Text) > 0 Then
                cbo.SelectionStart = 0
                cbo.SelectionLength = cbo.Text.Length
            End If
        Else
            If Len(cbo.Text) > 1 Then
                cbo.SelectionStart = 0
                cbo.SelectionLength = cbo.Text.Length
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter (13) moves focus to the next tab stop, searching nested containers and wrapping.
    ''' NEAG56_txtKouhiFutanNo is the exception and jumps to the kind combo on Tab21. The key is not
    ''' marked handled.
    ''' </summary>
    Private Sub NEAG56_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles NEAG56_txtKiSaiHKNNo.KeyPress, NEAG56_txtHiHKNNo.KeyPress, NEAG56_txtKouhiFutanNo.KeyPress, NEAG56_cboIDoYMDGG.KeyPress, NEAG56_cboIDoYMDYY.KeyPress, NEAG56_cboIDoYMDMM.KeyPress, NEAG56_cboIDoYMDDD.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        If KeyAscii = 13 Then
            If Me.ActiveControl.Name = "NEAG56_txtKouhiFutanNo" Then
                Me.Tab21.NEAG56_cboIdouKBN.Focus()
            Else
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub NEAG56_cboIDoYMDGG_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles NEAG56_cboIDoYMDGG.TextChanged
        Dim objCtrl As Object = NEAG56_cboIDoYMDGG
        ' Passes the era combo, typed as Object, to the shared NEA_Comn.Proc_Change routine on
        ' every text change.
        NEA_Comn.Proc_Change(objCtrl)
    End Sub

    ''' <summary>
    ''' Clears any selection and places the caret after the last character when the text box loses
    ''' focus.
    ''' </summary>
    Private Sub NEAG56_TextBox_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles NEAG56_txtKiSaiHKNNo.Leave, NEAG56_txtHiHKNNo.Leave, NEAG56_txtKouhiFutanNo.Leave
        Dim txt As TextBox = CType(sender, TextBox)
        txt.SelectionLength = 0
        txt.SelectionStart = txt.Text.Length
    End Sub
End Class
