' Part of the NEAG57 form: it highlights and focuses input controls named in a space-separated
' list, validates era/year/month/day date groups, compares two such dates, keeps the status-bar
' date and time current, and adjusts keyboard and caret behaviour for the date combo boxes and
' number text boxes. For date ordering, NEAG57_CheckRYMD turns each date into a YYYYMMDD string
' through NEAG57_GetTYMD, which builds the text with NEAG00.FormatDate. NEAG57_CheckVYMD also uses
' FormatDate, after checking the era code against g_strInit and g_arrNengou. Most routines catch
' their own exceptions and return False, an empty string or 3; some also show an error message
' box.
Option Strict Off
Option Explicit On

Partial Public Class NEAG57
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used by Timer1_Tick to queue RefreshTimeStatus through BeginInvoke.
    ''' </summary>
    Public Delegate Sub InvokeDelegate()

    '================================================================================
    '   機能      : 列挙定義（処理区分）
    '================================================================================
    Private Enum ProcessType
        TextUnSelect = 0
        BackColorReset = 1
        TextClear = 2
    End Enum
    '================================================================================
    '   機能      : 色設定処理(タブは切替対応)
    '   機能説明  : 呼ばれたタイミングで、指定されたコントロールに文字入力可能色
    '             : をセットする。また、タブの切り換えを行う
    '   返り値    : なし
    '   機能      : １番目に呼ばれたコントロールをフォーカスセットする。
    '                                               2005/09/21
    '================================================================================
    Private Sub NEAG57_ColorSet(ByVal strCode As String)
        '定数定義
        Const g_strUC As Char = " "c     '区切文字

        '変数定義
        Dim Code As String = String.Empty         'コントロール名称
        Dim G_strFNAME As String = String.Empty   '関数名称(エラー時に表示する)
        Dim strPara() As String = Nothing         '区切文字でsplitしたコントロール名称
        Dim i As Integer                          'ループカウンタ

        Try
            ' A Nothing or empty list returns here, before Split, so no control is coloured or
            ' focused.
            If strCode Is Nothing OrElse strCode = "" Then Exit Sub

            'パラメータを区切文字で分割して配列にセットする
            strPara = strCode.Split(g_strUC)

            '配列に格納したコントロール名称のコントロールを前順に変更する
            For i = 0 To strPara.Length - 1

                Code = strPara(i)
                ' The "Tab31" and "Tab32" entries lose their first six characters: the
                ' five-character prefix and the one character after it. For example,
                ' "Tab31_NEAG57_txtA" becomes "NEAG57_txtA".
                If Code.StartsWith("Tab31") Then
                    Code = Code.Substring(6)
                    ' Find searches child containers too. If no control has the name, indexing (0)
                    ' raises, the Catch shows the message, and the remaining entries are not
                    ' processed.
                    Controls.Find(Code, True)(0).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
                    ' Only the first entry in the list gets focus. Every prefixed entry still sets
                    ' the tab, so TabStrip1 ends up on the tab of the last prefixed entry.
                    If i = 0 Then Controls.Find(Code, True)(0).Focus()

                    'タブ切り換え
                    TabStrip1.SelectedIndex = 0

                ElseIf Code.StartsWith("Tab32") Then
                    Code = Code.Substring(6)
                    Controls.Find(Code, True)(0).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
                    If i = 0 Then Controls.Find(Code, True)(0).Focus()

                    'タブ切り換え
                    TabStrip1.SelectedIndex = 1

                Else
                    ' Unprefixed entries are looked up by their full text and leave the selected
                    ' tab unchanged.
                    Controls.Find(strPara(i), True)(0).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0FF)
                    If i = 0 Then Controls.Find(strPara(i), True)(0).Focus()
                End If
            Next

        Catch ex As Exception
            ' Inside the Catch, VB's Err object reflects the caught exception, so its number and
            ' description go into the message.
            G_strFNAME = "NEAG57(NEAG57_ColorSet関数)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                    " Code=" & CStr(Err.Number) & vbCrLf & _
                    " Reason=" & Err.Description
            MessageBox.Show(G_strFNAME, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
    '================================================================================
    '   機能      : 有効日チェック処理
    '   機能説明  : 与えられた年月日の必須チェック処理を行う
    '             : すべて未入力の場合はエラーとする
    '   引数      : strYmdgg：暦コード（有効日）
    '               strYmdyy：年（有効日）
    '               strYmdmm：月（有効日）
    '               strYmddd：日（有効日）
    '   返り値    : 真偽値
    '                                               2005/09/16
    '================================================================================
    Private Function NEAG57_CheckEYMD(ByVal strYmdgg As String, ByVal strYmdyy As String, ByVal strYmdmm As String, ByVal strYmddd As String) As Boolean

        ' Returns False only when all four parts are empty. Because VB treats Nothing as equal to
        ' "", Nothing parts count as empty. Any single non-empty part passes, and the values
        ' themselves are not validated.
        Try
            '入力は必須
            If strYmdgg = "" And strYmdyy = "" And strYmdmm = "" And strYmddd = "" Then
                NEAG57_CheckEYMD = False
                Exit Function
            End If

            NEAG57_CheckEYMD = True

        Catch ex As Exception
            NEAG57_CheckEYMD = False
            Exit Function
        End Try

    End Function

    '================================================================================
    '   機能      : 必須日チェック処理
    '   機能説明  : 与えられた年月日の入力チェック処理を行う
    '   引数      : strYmdgg：暦コード（必須日）
    '               strYmdyy：年（必須日）
    '               strYmdmm：月（必須日）
    '               strYmddd：日（必須日）
    '               isAsteriskValid：アスタリスクを有効とするか
    '   返り値    : 真偽値
    '                                               2005/09/13
    '================================================================================
    Private Function NEAG57_CheckVYMD(ByVal strYmdgg As String, ByVal strYmdyy As String, ByVal strYmdmm As String, ByVal strYmddd As String, ByVal isAsteriskValid As Boolean) As Boolean

        '変数定義
        Dim dateString As String = String.Empty
        ' The checks run in order. All parts empty passes, because the date is optional here. A
        ' missing era code fails. An era equal to g_strInit passes only when isAsteriskValid is
        ' set and year, month and day are empty. Any other era must appear in g_arrNengou, and the
        ' assembled date must then parse.
        Dim blnIsDate As Boolean = False
        Try
            ' 空であればOKを返す
            If strYmdgg = "" And strYmdyy = "" And strYmdmm = "" And strYmddd = "" Then Return True
            ' 暦コードが未入力の場合はエラーを返す
            If strYmdgg = "" Then Return False
            ' アスタリスクの場合、設定によりOKを返す場合もあり得る
            If strYmdgg = g_strInit Then
                If Not isAsteriskValid Then Return False
                ' 年・月・日が未入力の場合のみOKを返す
                If strYmdyy = "" AndAlso strYmdmm = "" AndAlso strYmddd = "" Then Return True
                Return False
            End If
            ' 暦コードに不適切な値が入っている場合にエラーを返す
            If Array.IndexOf(g_arrNengou, strYmdgg) < 0 Then
                Return False
            End If
            ' The first two characters of the era entry are dropped before formatting. An entry
            ' shorter than two characters would raise here and be caught as False. An empty
            ' FormatDate result fails IsDate.
            dateString = NEAG00.FormatDate(strYmdgg.Substring(2) & "/" & strYmdyy & "/" & strYmdmm & "/" & strYmddd, "yyyy/MM/dd")
            blnIsDate = IsDate(dateString)
            Return blnIsDate

        Catch ex As Exception
            Return False
        End Try

    End Function
    '================================================================================
    '   機能      : 前後入力チェック処理
    '   機能説明  : 与えられた年月日の前後入力整合性チェック処理を行う
    '             : 後の日付が入力されていない場合は無視する
    '   引数      : strYmdgg1：暦コード（前の日付）
    '               strYmdyy1：年（前の日付）
    '               strYmdmm1：月（前の日付）
    '               strYmddd1：日（前の日付）
    '               strYmdgg2：暦コード（後の日付）
    '               strYmdyy2：年（後の日付）
    '               strYmdmm2：月（後の日付）
    '               strYmddd2：日（後の日付）
    '   返り値    : 0 ; 逆転なし
    '             : 1 ; 前の日付入力なし
    '             : 2 ; 逆転あり
    '             : 3 ; 処理で異常発生
    '                                               2005/09/13
    '================================================================================
    Private Function NEAG57_CheckRYMD(ByVal strYmdgg1 As String, ByVal strYmdyy1 As String, ByVal strYmdmm1 As String, _
                                      ByVal strYmddd1 As String, ByVal strYmdgg2 As String, ByVal strYmdyy2 As String, _
                                      ByVal strYmdmm2 As String, ByVal strYmddd2 As String) As Integer

        '変数定義
        Dim strYmd1 As String = String.Empty     '内部用日付
        Dim strYmd2 As String = String.Empty     '内部用日付
        Dim strRmsgs As String = String.Empty    'エラーメッセージ
        ' The result is 0 when the later date has any empty part, regardless of the earlier date.
        ' It is 1 when the earlier date is wholly empty, 0 when either date converts to g_strInit,
        ' and 2 when the earlier date is after the later one. Otherwise it stays 0; an exception
        ' gives 3 after a message.
        Try
            '初期値を設定する。(正常)
            NEAG57_CheckRYMD = 0

            '後の日付が一つでも未設定ならば終了
            If strYmdgg2 = "" Or strYmdyy2 = "" Or strYmdmm2 = "" Or strYmddd2 = "" Then
                Exit Function
            End If

            If strYmdgg1 = "" And strYmdyy1 = "" And strYmdmm1 = "" And strYmddd1 = "" Then 'すべて未入力ならば
                NEAG57_CheckRYMD = 1                                                         ' 未入力エラー
                Exit Function
            End If

            ' 前後の日付を内部日付に
            strYmd1 = Me.NEAG57_GetTYMD(NEA_GetValue(strYmdgg1, 2), strYmdyy1, strYmdmm1, strYmddd1)
            strYmd2 = Me.NEAG57_GetTYMD(NEA_GetValue(strYmdgg2, 2), strYmdyy2, strYmdmm2, strYmddd2)

            ' NEAG57_GetTYMD returns g_strInit only for an era equal to g_strInit with year, month
            ' and day empty.
            If strYmd1 = g_strInit Or strYmd2 = g_strInit Then
                NEAG57_CheckRYMD = 0      '終了
                Exit Function
            End If

            ' 前後比較
            If CInt(strYmd1) > CInt(strYmd2) Then NEAG57_CheckRYMD = 2
        Catch ex As Exception
            '内部処理でエラー
            strRmsgs = "NEAG57(NEAG57_CheckRYMD関数)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                    " Code=" & CStr(Err.Number) & vbCrLf & _
                    " Reason=" & Err.Description
            MessageBox.Show(strRmsgs, "保険者エントリー機能", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 3
        End Try
    End Function
    '================================================================================
    '   機能      : 内部日付作成処理
    '   機能説明  : 与えられた年月日から内部日付(YYYYMMDD)を作成する
    '             : 処理の過程で不正な値が発見された場合、エラーメッセージを
    '             : 表示する
    '   引数      : strYmdgg：暦コード
    '               strYmdyy：年
    '               strYmdmm：月
    '               strYmddd：日
    '   返り値    : 内部日付
    '             : （エラー発生時、空文字列）
    '                                               2005/09/16
    '================================================================================
    Private Function NEAG57_GetTYMD(ByVal strYmdgg As String, ByVal strYmdyy As String, ByVal strYmdmm As String, ByVal strYmddd As String) As String

        '変数定義
        Dim strDate As String = String.Empty    '内部用日付
        Dim strErrMsg As String = String.Empty  'エラーメッセージ

        ' Checked before the Try, so the g_strInit case passes straight through without calling
        ' FormatDate.
        If strYmdgg = g_strInit And strYmdyy = "" And strYmdmm = "" And strYmddd = "" Then
            NEAG57_GetTYMD = g_strInit
            Exit Function
        End If

        Try
            '内部日付取得
            strDate = NEAG00.FormatDate(strYmdgg & "/" & strYmdyy & "/" & strYmdmm & "/" & strYmddd, "yyyy/MM/dd")
            ' A failed format returns "" here without showing a message; only exceptions show one.
            If strDate = "" Then Return ""

            '日付をYYYYMMDD形式に編集して返す
            strDate = strDate.Replace("/", "")
            Return strDate

        Catch ex As Exception
            strErrMsg = "NEAG57(NEAG57_GetTYMD関数)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                    " Code=" & CStr(Err.Number) & vbCrLf & _
                    " Reason=" & Err.Description
            MessageBox.Show(strErrMsg, "保険者エントリー機能", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""

        End Try
        '処理終了
    End Function

    ' ステータスバーの日付・時刻を更新する
    Private Sub RefreshTimeStatus()
        ' Each panel is compared before it is assigned, so its text changes only when the
        ' displayed day or minute changes, not on every tick.
        If _NEAG57_stbInf_Panel2.Text <> DateTime.Now.ToString("yyyy/MM/dd") Then _NEAG57_stbInf_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        If _NEAG57_stbInf_Panel3.Text <> DateTime.Now.ToString("HH:mm") Then _NEAG57_stbInf_Panel3.Text = DateTime.Now.ToString("HH:mm")
    End Sub

    Private Sub Timer1_Tick() Handles Timer1.Tick
        ' BeginInvoke posts the refresh to the form's thread and returns at once, so the tick
        ' handler does not wait for the update.
        Me.BeginInvoke(New InvokeDelegate(AddressOf RefreshTimeStatus))
    End Sub

    Private Sub NEAG57_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles NEAG57_cboTeiSeiYMDGG.KeyUp, NEAG57_cboTeiSeiYMDYY.KeyUp, NEAG57_cboTeiSeiYMDMM.KeyUp, NEAG57_cboTeiSeiYMDDD.KeyUp, NEAG57_cboIDoYMDYY.KeyUp, NEAG57_cboIDoYMDMM.KeyUp, NEAG57_cboIDoYMDDD.KeyUp, NEAG57_cboIDoYMDGG.KeyUp
        Dim cboSender As System.Windows.Forms.ComboBox = CType(eventSender, System.Windows.Forms.ComboBox)
        ' After each key release the whole text is selected, so the next keystroke replaces it.
        ' Era combos select once they hold any character; the other combos wait for two.
        If cboSender Is NEAG57_cboIDoYMDGG OrElse cboSender Is NEAG57_cboTeiSeiYMDGG Then
            If Len(cboSender.Text) > 0 Then
                cboSender.SelectionStart = 0
                cboSender.SelectionLength = cboSender.Text.Length
            End If
        Else
            ' For example, typing "1" into a month combo leaves it unselected so a second digit
            ' can follow; "12" then becomes selected.
            If Len(cboSender.Text) > 1 Then
                cboSender.SelectionStart = 0
                cboSender.SelectionLength = cboSender.Text.Length
            End If
        End If
    End Sub

    Private Sub NEAG57_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles NEAG57_optSaKuJyo.KeyPress, NEAG57_optSyuuSei.KeyPress, NEAG57_cboTeiSeiYMDGG.KeyPress, NEAG57_cboTeiSeiYMDYY.KeyPress, NEAG57_cboTeiSeiYMDMM.KeyPress, NEAG57_cboTeiSeiYMDDD.KeyPress, NEAG57_cboIDoYMDYY.KeyPress, NEAG57_cboIDoYMDMM.KeyPress, NEAG57_cboIDoYMDDD.KeyPress, NEAG57_cboIDoYMDGG.KeyPress, NEAG57_txtHiHKNNo.KeyPress, NEAG57_txtKiSaiHKNNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            ' Only Enter is handled. From NEAG57_txtKiSaiHKNNo it jumps to the Tab31 combo; from
            ' any other control it moves forward in tab order, including nested containers and
            ' wrapping at the end. Handled is not set, so the control still receives the key.
            Case System.Windows.Forms.Keys.Return
                If Me.ActiveControl.Name = "NEAG57_txtKiSaiHKNNo" Then
                    Tab31.NEAG57_cboIDoJiYu.Focus()
                Else
                    Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End If
        End Select
    End Sub

    Private Sub NEAG57_cboIDoYMDGG_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NEAG57_cboTeiSeiYMDGG.TextChanged, NEAG57_cboIDoYMDGG.TextChanged
        Dim cboSender As System.Windows.Forms.ComboBox = CType(eventSender, System.Windows.Forms.ComboBox)
        Dim objControl As Object
        ' Both branches pass the same combo that raised the event. It is held as Object, which
        ' Option Strict Off allows to be late-bound in NEA_Comn.Proc_Change.
        If cboSender Is NEAG57_cboTeiSeiYMDGG Then
            objControl = NEAG57_cboTeiSeiYMDGG
        Else
            objControl = NEAG57_cboIDoYMDGG
        End If
        Call NEA_Comn.Proc_Change(objControl)
    End Sub

    ''' <summary>
    ''' The Syuusei option is tested first, so it wins if both are checked. If neither is checked,
    ''' or an exception occurs, execution falls off the end and returns the Short default 0.
    ''' </summary>
    Private Function NEAG57_GetTeiSeiKbn() As Short
        '================================================================================
        '   処理名    : NEAG57_GetTeiSeiKbn
        '   機能      : 訂正区分取得処理
        '   機能説明  : 画面のオブジェクトから、訂正区分の情報を取得する
        '   返り値    : 訂正区分（2：修正、3：削除）
        '================================================================================

        '変数定義
        Dim strErrMsg As String = String.Empty
        Try
            ' 処理を行う
            If NEAG57_optSyuuSei.Checked = True Then Return 2
            If NEAG57_optSaKuJyo.Checked = True Then Return 3

        Catch ex As Exception
            strErrMsg = "NEA57(NEAG57_GetTeiSeiKbn関数)でエラーが発生しました。" & vbCrLf & vbCrLf & _
                    " Code=" & CStr(Err.Number) & vbCrLf & _
                    " Reason=" & Err.Description
            MessageBox.Show(strErrMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
    End Function

    Private Sub NEAG57_TextBox_Leave(sender As Object, e As EventArgs) Handles NEAG57_txtHiHKNNo.Leave, NEAG57_txtKiSaiHKNNo.Leave
        Dim txtSender As TextBox = CType(sender, TextBox)

        ' カーソルを末尾に移動
        txtSender.SelectionLength = 0
        txtSender.SelectionStart = txtSender.Text.Length
    End Sub

End Class
