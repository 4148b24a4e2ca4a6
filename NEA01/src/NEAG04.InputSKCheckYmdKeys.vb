' Checks and converts the entry fields of the NEAG04 form and drives keyboard navigation between
' them. The main check runs in a fixed order and stops at the first failure, returning the failing
' control name(s) and a message through ByRef arguments. Helper functions convert between an
' eight-character yyyymmdd string and four era/year/month/day parts, check that a four-part date
' is filled consistently, and check that one date is earlier than another. Enter-key handlers pass
' focus along a fixed chain of controls. The era lookups share NEA_Comn.g_arrNengou, and both era
' combo KeyDown handlers write the shared NEA_Comn.g_intKeyCd.
Option Strict Off
Option Explicit On
Imports NEAPC_Common
Partial Friend Class NEAG04
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナによって生成されたコード "
#End Region

    ''' <summary>
    ''' Returns True only when every field passes, in this order: insured number, change date,
    ''' correction date, card-printed insurer number, then the correction/deletion option. On
    ''' failure strCkPot receives the control name, or several names separated by spaces for a date,
    ''' and strErrMsg receives the message to show. strCkPot is left untouched on success.
    ''' </summary>
    Private Function NEAG04_InputSKCheck_Proc(ByRef strCkPot As String, ByRef strErrMsg As String) As Boolean
        ' Any runtime error jumps to the handler at the end, which returns False with the error
        ' text and leaves strCkPot as it was.
        On Error GoTo INPUT_SKCHK_PROC_ERR

        '入力チェック処理

        Dim result As Boolean


        '被保険者番号チェック
        '未入力
        If NEAG04_txtHiHKNNo.Text = "" Then
            strCkPot = "NEAG04_txtHiHKNNo"
            strErrMsg = "被保険者番号が設定されていません。設定してください。"
            Return False
        End If


        ' Two forms are accepted: a leading "H" followed by digits, or digits only. For example,
        ' both "H123456789" and "1234567890" pass this stage.
        If Microsoft.VisualBasic.Left(NEAG04_txtHiHKNNo.Text, 1) <> "H" Then
            ' Each character is tested on its own, so a sign, a decimal point or a space anywhere
            ' fails the check.
            For i As Integer = 1 To Len(NEAG04_txtHiHKNNo.Text)
                '半角数字チェック
                If IsNumeric(Mid(NEAG04_txtHiHKNNo.Text, i, 1)) = False Then
                    strCkPot = "NEAG04_txtHiHKNNo"
                    strErrMsg = "被保険者番号の入力値が不正です。もう一度入力してください。"
                    Return False
                End If

            Next i
        Else
            '半角文字列チェック
            If Len(NEAG04_txtHiHKNNo.Text) <> System.Text.Encoding.Default.GetByteCount(NEAG04_txtHiHKNNo.Text) Then
                ' The system ANSI encoding uses one byte per single-byte character and more for a
                ' double-byte character, so the byte count exceeds Len whenever such a character
                ' is present.
                strCkPot = "NEAG04_txtHiHKNNo"
                strErrMsg = "被保険者番号に全角文字が入力されています。もう一度入力してください。"
                Return False
            End If

            ' The loop starts at 2 to skip the leading "H" that was already matched.
            For i As Integer = 2 To Len(NEAG04_txtHiHKNNo.Text)
                '半角数字チェック
                If IsNumeric(Mid(NEAG04_txtHiHKNNo.Text, i, 1)) = False Then
                    strCkPot = "NEAG04_txtHiHKNNo"
                    strErrMsg = "被保険者番号の入力値が不正です。もう一度入力してください。"
                    Return False
                End If

            Next i

        End If

        '桁数チェック
        If Len(NEAG04_txtHiHKNNo.Text) <> 10 Then
            ' Length is tested after the character checks, so a short value that also has a bad
            ' character reports the character error first.
            strCkPot = "NEAG04_txtHiHKNNo"
            strErrMsg = "被保険者番号の桁数に誤りがあります。もう一度入力してください。"
            Return False
        End If

        '半角文字列チェック
        If Len(NEAG04_txtHiHKNNo.Text) <> System.Text.Encoding.Default.GetByteCount(NEAG04_txtHiHKNNo.Text) Then
            ' This repeats the byte-count test for both branches; only here does the digits-only
            ' branch get it.
            strCkPot = "NEAG04_txtHiHKNNo"
            strErrMsg = "被保険者番号に全角文字が入力されています。もう一度入力してください。"
            Return False
        End If

        '異動年月日チェック

        '未入力
        If NEAG04_cboIDoYMDGG.Text = "" Or NEAG04_cboIDoYMDYY.Text = "" Or NEAG04_cboIDoYMDMM.Text = "" Or NEAG04_cboIDoYMDDD.Text = "" Then
            ' Any one empty part fails, and all four combo names are reported so the whole date
            ' can be marked.
            strCkPot = "NEAG04_cboIDoYMDGG NEAG04_cboIDoYMDYY NEAG04_cboIDoYMDMM NEAG04_cboIDoYMDDD"
            strErrMsg = "異動年月日が設定されていません。設定してください。"
            Return False
        End If

        '年月日妥当性チェック(年号)
        If NEAG04_cboIDoYMDGG.Text <> "" And NEAG04_cboIDoYMDGG.Text <> "*" Then
            ' An era of "*" skips this lookup. Otherwise the era text is valid when its first two
            ' characters match the first two characters of any g_arrNengou entry.
            result = False
            For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
                If Microsoft.VisualBasic.Left(NEAG04_cboIDoYMDGG.Text, 2) = Microsoft.VisualBasic.Left(NEA_Comn.g_arrNengou(i), 2) Then
                    result = True
                    Exit For
                End If
            Next i

            If result = False Then

                strCkPot = "NEAG04_cboIDoYMDGG NEAG04_cboIDoYMDYY NEAG04_cboIDoYMDMM NEAG04_cboIDoYMDDD"
                strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If
        End If
        '年月日妥当性チェック
        result = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(NEAG04_cboIDoYMDGG.Text, 2) & "/" & NEAG04_cboIDoYMDYY.Text & "/" & NEAG04_cboIDoYMDMM.Text & "/" & NEAG04_cboIDoYMDDD.Text, "yyyy/MM/dd"))
        ' NEA_GetValue(…, 2) reduces the era text before it is joined with year, month and day and
        ' passed to NEAG00.FormatDate. A combination that the result cannot turn into a real date
        ' makes IsDate False.
        If result = False Then
            strCkPot = "NEAG04_cboIDoYMDGG NEAG04_cboIDoYMDYY NEAG04_cboIDoYMDMM NEAG04_cboIDoYMDDD"
            strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
            Return False
        End If


        '訂正年月日チェック
        '未入力
        If NEAG04_cboTeiSeiYMDGG.Text = "" Or NEAG04_cboTeiSeiYMDYY.Text = "" Or NEAG04_cboTeiSeiYMDMM.Text = "" Or NEAG04_cboTeiSeiYMDDD.Text = "" Then
            ' The correction date goes through the same three stages as the change date: all parts
            ' present, known era, then a real date.
            strCkPot = "NEAG04_cboTeiSeiYMDGG NEAG04_cboTeiSeiYMDYY NEAG04_cboTeiSeiYMDMM NEAG04_cboTeiSeiYMDDD"
            strErrMsg = "訂正年月日が設定されていません。設定してください。"
            Return False
        End If


        '年月日妥当性チェック(年号)
        If NEAG04_cboTeiSeiYMDGG.Text <> "" And NEAG04_cboTeiSeiYMDGG.Text <> "*" Then
            result = False
            For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
                If Microsoft.VisualBasic.Left(NEAG04_cboTeiSeiYMDGG.Text, 2) = Microsoft.VisualBasic.Left(NEA_Comn.g_arrNengou(i), 2) Then
                    result = True
                    Exit For
                End If
            Next i

            If result = False Then

                strCkPot = "NEAG04_cboTeiSeiYMDGG NEAG04_cboTeiSeiYMDYY NEAG04_cboTeiSeiYMDMM NEAG04_cboTeiSeiYMDDD"
                strErrMsg = "入力した訂正年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If
        End If

        '年月日妥当性チェック
        result = IsDate(NEAG00.FormatDate(NEA_Comn.NEA_GetValue(NEAG04_cboTeiSeiYMDGG.Text, 2) & "/" & NEAG04_cboTeiSeiYMDYY.Text & "/" & NEAG04_cboTeiSeiYMDMM.Text & "/" & NEAG04_cboTeiSeiYMDDD.Text, "yyyy/MM/dd"))
        ' The same FormatDate and IsDate test as for the change date, applied to the
        ' correction-date combos.
        If result = False Then
            strCkPot = "NEAG04_cboTeiSeiYMDGG NEAG04_cboTeiSeiYMDYY NEAG04_cboTeiSeiYMDMM NEAG04_cboTeiSeiYMDDD"
            strErrMsg = "入力した訂正年月日が日付形式ではありません。もう一度入力してください。"
            Return False
        End If


        '証記載保険者番号チェック
        If NEAG04_txtKiSaiHKNNo.Text = "" Then
            strCkPot = "NEAG04_txtKiSaiHKNNo"
            strErrMsg = "証記載保険者番号が設定されていません。設定してください。"
            Return False
        End If

        ' The digit check runs before the length check, so "12A" reports non-digits rather than a
        ' wrong length.
        For i As Integer = 1 To Len(NEAG04_txtKiSaiHKNNo.Text)
            '半角数字チェック
            If IsNumeric(Mid(NEAG04_txtKiSaiHKNNo.Text, i, 1)) = False Then
                strCkPot = "NEAG04_txtKiSaiHKNNo"
                strErrMsg = "証記載保険者番号に数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If
        Next i

        '桁数チェック
        If Len(NEAG04_txtKiSaiHKNNo.Text) <> 6 Then
            ' Exactly six characters are required; for example, "12345" and "1234567" both fail
            ' here.
            strCkPot = "NEAG04_txtKiSaiHKNNo"
            strErrMsg = "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"
            Return False
        End If

        '半角文字列チェック
        If Len(NEAG04_txtKiSaiHKNNo.Text) <> System.Text.Encoding.Default.GetByteCount(NEAG04_txtKiSaiHKNNo.Text) Then
            strCkPot = "NEAG04_txtKiSaiHKNNo"
            strErrMsg = "証記載保険者番号に全角文字が入力されています。もう一度入力してください。"
            Return False
        End If

        '訂正区分/削除区分チェック
        If NEAG04_optSyuuSei.Checked = False And NEAG04_optSaKuJyo.Checked = False Then
            ' One of the two option buttons must be checked. Only the first button is named for
            ' focus even when neither is chosen.
            strCkPot = "NEAG04_optSyuuSei"
            strErrMsg = "訂正区分が設定されていません。設定してください。"
            Return False
        End If


        ' Clearing the message on success lets the caller treat a non-Nothing message as an error.
        strErrMsg = Nothing

        Return True

INPUT_SKCHK_PROC_ERR:
        ' The error number is joined directly to its description with no separator.
        strErrMsg = Err.Number & Err.Description

        Return False
    End Function

    ''' <summary>
    ''' Splits an eight-character yyyymmdd string into the text for one era-date combo. strCode "1"
    ''' selects the era, "2" the era year, "3" the month and "4" the day. Any other code returns "".
    ''' </summary>
    Public Function NEAG04_GetGYMD(strCode As String, strGYMD As String) As String

        ' The result is set before error handling starts, so an error path and an empty input both
        ' return "".
        NEAG04_GetGYMD = ""

        On Error GoTo L0

        Dim strGYY As String, strGMM As String
        Dim arrWk(2) As String
        Dim strWk As String
        Dim arrGengou() As String

        If strGYMD <> "" And strGYMD <> "*" Then
            ' Fixed positions are used: for example, "20190501" gives year "2019", month "05" and
            ' day "01". The input must therefore be exactly eight characters.
            arrWk(0) = Microsoft.VisualBasic.Left(strGYMD, 4)
            arrWk(1) = Mid(strGYMD, 5, 2)
            arrWk(2) = Microsoft.VisualBasic.Right(strGYMD, 2)

            '西暦 -> 元号変換
            strWk = NEAG00.FormatDate(arrWk(0) & "/" & arrWk(1) & "/" & arrWk(2), "gggee年mm月dd日")

            '元号の生成
            arrGengou = Split(strWk, "年")
            ' The text before the first "年" in FormatDate's output is split into its first two
            ' characters, used as the era, and the remainder, used as the era year.
            strGYY = Microsoft.VisualBasic.Left(arrGengou(0), 2)
            strGMM = Mid(arrGengou(0), 3)

            ' Every g_arrNengou entry whose last two characters equal the era text prefixes its
            ' first two characters to it, producing the form the era combo holds.
            For i As Integer = 0 To UBound(NEA_Comn.g_arrNengou)
                If strGYY = Microsoft.VisualBasic.Right(NEA_Comn.g_arrNengou(i), 2) Then
                    strGYY = Microsoft.VisualBasic.Left(NEA_Comn.g_arrNengou(i), 2) & strGYY
                End If
            Next i

            ' Month and day come from the raw input substrings, not from the formatted text, so
            ' they keep any leading zero, for example "05".
            If strCode = "1" Then
                NEAG04_GetGYMD = strGYY
            ElseIf strCode = "2" Then
                NEAG04_GetGYMD = strGMM
            ElseIf strCode = "3" Then
                NEAG04_GetGYMD = arrWk(1)
            ElseIf strCode = "4" Then
                NEAG04_GetGYMD = arrWk(2)
            End If

        ElseIf strGYMD = "*" Then
            ' An input of "*" fills only the era with "*" and leaves the other three parts empty,
            ' matching what NEAG04_GetTYMD turns back into "*".
            If strCode = "1" Then
                NEAG04_GetGYMD = "*"
            ElseIf strCode = "2" Then
                NEAG04_GetGYMD = ""
            ElseIf strCode = "3" Then
                NEAG04_GetGYMD = ""
            ElseIf strCode = "4" Then
                NEAG04_GetGYMD = ""
            End If
        End If


        Exit Function
' The error is shown to the user in a message box, and the function then returns the "" set at the
' start.
L0:
        Dim strErrMsg As String
        strErrMsg = "NEAG04(NEAG04_GetGYMD関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, "保険者エントリー機能")
    End Function

    ''' <summary>
    ''' Reverses NEAG04_GetGYMD by turning era, year, month and day back into a yyyymmdd string.
    ''' NEAG04_CheckRYMD calls it after reducing the era with NEA_GetValue.
    ''' </summary>
    Public Function NEAG04_GetTYMD(ByRef strYmdgg As String, ByRef strYMDyy As String, ByRef strYMDmm As String, ByRef strYMDdd As String) As String

        On Error GoTo L0

        Dim strWk As String
        Dim arrWk(2) As String


        ' An era of "*" with the other three parts empty is passed through as "*" without
        ' conversion.
        If strYmdgg = "*" And strYMDyy = "" And strYMDmm = "" And strYMDdd = "" Then
            NEAG04_GetTYMD = "*"
            Exit Function
        End If
        '和暦 -> 西暦変換
        strWk = NEAG00.FormatDate(strYmdgg & "/" & strYMDyy & "/" & strYMDmm & "/" & strYMDdd, "yyyy/MM/dd")

        ' For example, "2019/05/01" splits into three parts and becomes "20190501".
        arrWk = Split(strWk, "/")
        ' When FormatDate's output does not split into exactly three parts, the array is reset to
        ' three empty elements, so the function returns "" instead of failing on a missing index.
        If arrWk.Length <> 3 Then
            ReDim arrWk(2)
        End If

        NEAG04_GetTYMD = arrWk(0) & arrWk(1) & arrWk(2)
        Exit Function
' After the message box the function returns without having set a value.
L0:
        Dim strErrMsg As String
        strErrMsg = "NEAG04(NEAG04_GetTYMD関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description
        MsgBox(strErrMsg, MsgBoxStyle.Critical, "保険者エントリー機能")
    End Function

    ''' <summary>
    ''' Accepts a four-part date in three states: all parts empty, all parts filled with an era
    ''' other than "*", or an era of "*" with the other parts empty. Any other mix returns False.
    ''' </summary>
    Private Function NEAG04_CheckEYMD(ByRef strYmdgg As String, ByRef strYMDyy As String, ByRef strYMDmm As String, ByRef strYMDdd As String) As Boolean

        On Error GoTo L0

        Dim result As Boolean

        result = False


        ' With an era of "*", any filled year, month or day is rejected.
        If strYmdgg = "*" Then
            If strYMDyy <> "" Or strYMDmm <> "" Or strYMDdd <> "" Then
                Return False
            End If

        End If

        '年号部分がアスタリスク以外の場合の処理
        If strYmdgg <> "*" Then
            '年号部分が空ではない時
            If strYmdgg <> "" Then
                ' With a real era, year, month and day must all be present.
                If strYMDyy = "" Or strYMDmm = "" Or strYMDdd = "" Then
                    Return False
                End If
            Else

                '年部分が空ではない時
                If strYMDyy <> "" Then
                    ' This branch is reached only when the era is empty, so any filled year, month
                    ' or day returns False here and in the two branches below.
                    If strYmdgg = "" Or strYMDmm = "" Or strYMDdd = "" Then
                        Return False
                    End If
                Else
                    '月部分が空ではない時
                    If strYMDmm <> "" Then
                        If strYmdgg = "" Or strYMDyy = "" Or strYMDdd = "" Then
                            Return False
                        End If
                    Else
                        '日が空ではない時
                        If strYMDdd <> "" Then
                            If strYmdgg = "" Or strYMDyy = "" Or strYMDmm = "" Then
                                Return False
                            End If
                        End If
                    End If

                End If
            End If
        Else

            If strYmdgg = "*" And strYMDyy = "*" And strYMDmm = "*" And strYMDdd = "*" Then
                Return False
            End If


        End If
        Return True

' An error lands here and ends the function without a return value, so the caller sees the Boolean
' default, False.
L0:

    End Function

    ''' <summary>
    ''' Checks that date 1 (from) is strictly earlier than date 2 (to). strCode is set to "1" when
    ''' date 1 is empty and to "2" when the order is wrong.
    ''' </summary>
    Private Function NEAG04_CheckRYMD(ByRef strYmdgg1 As String, ByRef strYMDyy1 As String, ByRef strYMDmm1 As String, ByRef strYMDdd1 As String, ByRef strYmdgg2 As String, ByRef strYMDyy2 As String, ByRef strYMDmm2 As String, ByRef strYMDdd2 As String, ByRef strCode As String) As Boolean

        On Error GoTo L0

        Dim result As Boolean

        ' No check is made unless every part of date 2 is filled; in that case the result is True.
        If strYmdgg2 = "" Or strYMDyy2 = "" Or strYMDmm2 = "" Or strYMDdd2 = "" Then
            'チェックなし

        Else
            ' A complete date 2 with a fully empty date 1 fails with code "1".
            If (strYmdgg1 = "" And strYMDyy1 = "" And strYMDmm1 = "" And strYMDdd1 = "") Then
                NEAG04_CheckRYMD = False
                strCode = "1"
                Exit Function
            End If

            ' Both dates become yyyymmdd strings. Because they have equal width, comparing them as
            ' strings gives calendar order.
            Dim strF_Day As String = NEAG04_GetTYMD(NEA_Comn.NEA_GetValue(strYmdgg1, 2), strYMDyy1, strYMDmm1, strYMDdd1)
            Dim strT_Day As String = NEAG04_GetTYMD(NEA_Comn.NEA_GetValue(strYmdgg2, 2), strYMDyy2, strYMDmm2, strYMDdd2)

            'どちらかがアスタリスクだった場合、チェックしない
            If strF_Day = "*" Or strT_Day = "*" Then
                ' A "*" on either side means the date is unspecified, so the order cannot be
                ' compared and the pair is accepted.
                Return True
            Else
                'FromとToの大小をチェック

                If Not (strF_Day < strT_Day) Then
                    ' Equal dates also fail: "20190501" against "20190501" gives code "2".
                    NEAG04_CheckRYMD = False
                    strCode = "2"
                    Exit Function
                End If
            End If

        End If


        Return True

L0:

    End Function


    ''' <summary>
    ''' Each Enter handler moves focus to the next control in a fixed chain: option button,
    ''' correction date, insured number, change date, insurer number, then the control looked up
    ''' through Tab11.
    ''' </summary>
    Private Sub NEAG04_optSyuuSei_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_optSyuuSei.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves only the modifier bits, so Shift gives 1, Ctrl gives
        ' 2 and Alt gives 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboTeiSeiYMDGG.Focus()
            Exit Sub
        End If
    End Sub


    Private Sub NEAG04_cboTeiSeiYMDGG_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboTeiSeiYMDGG.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboTeiSeiYMDYY.Focus()
            Exit Sub
        Else
            ' Any key other than Enter is stored in the shared g_intKeyCd. Only the two era combos
            ' record keys this way.
            NEA_Comn.g_intKeyCd = KeyCode
        End If

    End Sub

    ''' <summary>
    ''' Each edit of the era text is handed to NEA_Comn.Proc_Change together with the combo that
    ''' changed.
    ''' </summary>
    Private Sub NEAG04_cboTeiSeiYMDGG_TextChanged(sender As Object, e As EventArgs) Handles NEAG04_cboTeiSeiYMDGG.TextChanged
        NEA_Comn.Proc_Change(NEAG04_cboTeiSeiYMDGG)
    End Sub

    Private Sub NEAG04_cboTeiSeiYMDYY_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboTeiSeiYMDYY.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboTeiSeiYMDMM.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub NEAG04_cboTeiSeiYMDYY_KeyUp(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboTeiSeiYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Once two or more characters are present, the whole text is selected, so the next key
        ' typed replaces it. For example, after "05" is entered, typing "1" starts over.
        If Len(NEAG04_cboTeiSeiYMDYY.Text) > 1 Then
            NEAG04_cboTeiSeiYMDYY.SelectionStart = 0
            NEAG04_cboTeiSeiYMDYY.SelectionLength = Len(NEAG04_cboTeiSeiYMDYY.Text)
        End If
    End Sub


    Private Sub NEAG04_cboTeiSeiYMDMM_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboTeiSeiYMDMM.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboTeiSeiYMDDD.Focus()
            Exit Sub
        End If
    End Sub


    Private Sub NEAG04_cboTeiSeiYMDMM_KeyUp(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboTeiSeiYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTeiSeiYMDMM.Text) > 1 Then
            NEAG04_cboTeiSeiYMDMM.SelectionStart = 0
            NEAG04_cboTeiSeiYMDMM.SelectionLength = Len(NEAG04_cboTeiSeiYMDMM.Text)
        End If
    End Sub

    Private Sub NEAG04_cboTeiSeiYMDDD_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboTeiSeiYMDDD.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Clearing the selection after the focus move keeps the next keystroke from
            ' overwriting the existing number.
            NEAG04_txtHiHKNNo.Focus()
            NEAG04_txtHiHKNNo.SelectionLength = 0
            Exit Sub
        End If
    End Sub

    Private Sub NEAG04_cboTeiSeiYMDDD_KeyUp(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboTeiSeiYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboTeiSeiYMDDD.Text) > 1 Then
            NEAG04_cboTeiSeiYMDDD.SelectionStart = 0
            NEAG04_cboTeiSeiYMDDD.SelectionLength = Len(NEAG04_cboTeiSeiYMDDD.Text)
        End If
    End Sub

    Private Sub NEAG04_txtHiHKNNo_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_txtHiHKNNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboIDoYMDGG.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub NEAG04_cboIDoYMDGG_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboIDoYMDGG.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboIDoYMDYY.Focus()
            Exit Sub
        Else
            ' Stores the key in the same shared g_intKeyCd as the correction-date era combo.
            NEA_Comn.g_intKeyCd = KeyCode
        End If
    End Sub
    Private Sub NEAG04_cboIDoYMDGG_TextChanged(sender As Object, e As EventArgs) Handles NEAG04_cboIDoYMDGG.TextChanged
        NEA_Comn.Proc_Change(NEAG04_cboIDoYMDGG)
    End Sub

    Private Sub NEAG04_cboIDoYMDYY_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboIDoYMDYY.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboIDoYMDMM.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub NEAG04_cboIDoYMDYY_KeyUp(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboIDoYMDYY.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboIDoYMDYY.Text) > 1 Then
            NEAG04_cboIDoYMDYY.SelectionStart = 0
            NEAG04_cboIDoYMDYY.SelectionLength = Len(NEAG04_cboIDoYMDYY.Text)
        End If
    End Sub

    Private Sub NEAG04_cboIDoYMDMM_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboIDoYMDMM.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            NEAG04_cboIDoYMDDD.Focus()
            Exit Sub
        End If
    End Sub


    Private Sub NEAG04_cboIDoYMDMM_KeyUp(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboIDoYMDMM.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboIDoYMDMM.Text) > 1 Then
            NEAG04_cboIDoYMDMM.SelectionStart = 0
            NEAG04_cboIDoYMDMM.SelectionLength = Len(NEAG04_cboIDoYMDMM.Text)
        End If
    End Sub

    Private Sub NEAG04_cboIDoYMDDD_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboIDoYMDDD.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' The change-date day field hands focus on to the insurer number, with its selection
            ' cleared as for the insured number.
            NEAG04_txtKiSaiHKNNo.Focus()
            NEAG04_txtKiSaiHKNNo.SelectionLength = 0
            Exit Sub
        End If
    End Sub

    Private Sub NEAG04_cboIDoYMDDD_KeyUp(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_cboIDoYMDDD.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Len(NEAG04_cboIDoYMDDD.Text) > 1 Then
            NEAG04_cboIDoYMDDD.SelectionStart = 0
            NEAG04_cboIDoYMDDD.SelectionLength = Len(NEAG04_cboIDoYMDDD.Text)
        End If
    End Sub

    Private Sub NEAG04_txtKiSaiHKNNo_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles NEAG04_txtKiSaiHKNNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' The last step looks up NEAG04_txtHiHKNKaNa by name through Tab11 instead of
            ' referring to a form field directly.
            Me.Tab11.Controls_Renamed("NEAG04_txtHiHKNKaNa").SetFocus()
            Me.Tab11.Controls_Renamed("NEAG04_txtHiHKNKaNa").SelectionLength = 0
            Exit Sub
        End If
    End Sub

End Class
