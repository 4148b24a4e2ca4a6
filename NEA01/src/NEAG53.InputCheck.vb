' Checks and reformats what the user types on the NEAG53 form for a unit-count master record, and
' drives the form's status-bar clock and the Enter-key navigation of its Spread sheet. The two
' formatting helpers turn a date string into digits-only Gregorian form, or into an era-name form
' looked up in g_arrNengou. The validation function reads dictionary keys 1 to 28 in a fixed order
' and stops at the first failure. It returns False, puts the failing key (or a comma list of keys)
' in strSpCode and the message in strErrMsg. It runs a cross-field rule only after every
' single-field check passes. Option Strict Off is what lets the integer keys below be assigned
' straight to the String parameter strSpCode.
Option Strict Off
Option Explicit On

Imports System.Text.RegularExpressions
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win


Partial Friend Class NEAG53
    Inherits System.Windows.Forms.Form

    '############################################################################
    '#　機能       : 日付入力値再編集関数
    '#　@BIKO@     :
    '#                                     ------   引数説明   ------
    '#　入力       : ByVal strDate     （I）  入力した値
    '#　出力       :
    '#　備考       :
    '############################################################################
    Private Function NEAG53_FormatYMD(ByRef strDate As String) As String

        ' The placeholder value g_strInit is passed back unchanged, so a field left at its initial
        ' value is never reformatted.
        If strDate = g_strInit Then
            Return g_strInit
        End If

        Dim strValue As String = String.Empty

        ' A 10-character value is treated as a year-month and any other length as a full date; in
        ' both cases the first two characters are dropped before NEAG00.FormatDate parses the
        ' rest.
        If strDate.Length = 10 Then
            strValue = NEAG00.FormatDate(Mid(strDate, 3), "yyyy/MM")
            ' The year is the text before the first slash and the month is the two characters
            ' after it; if FormatDate returns "2024/05", Left(…, 4) gives "2024" and Mid(…, 6, 2)
            ' gives "05", so the result is "202405".
            Return Strings.Left(strValue, InStr(strValue, "/") - 1) & Mid(strValue, InStr(strValue, "/") + 1, 2)
        Else
            strValue = NEAG00.FormatDate(Mid(strDate, 3), "yyyy/MM/dd")
            ' Like the year-month case, with the last two characters added as the day;
            ' "2024/05/09" becomes "2024" & "05" & "09" = "20240509".
            Return Strings.Left(strValue, InStr(strValue, "/") - 1) & Mid(strValue, InStr(strValue, "/") + 1, 2) & Strings.Right(strValue, 2)
        End If

    End Function


    '############################################################################
    '#　機能       : 和暦日付入力値再編集関数
    '#　@BIKO@     :
    '#                                     ------   引数説明   ------
    '#　入力       : ByVal strDate     （I）  入力した値
    '#　出力       :
    '#　備考       :
    '############################################################################
    Private Function NEAG53_FormatGYMD(ByVal strDate As String) As String
        Dim strValue As String = String.Empty

        ' The result stays empty unless a supported length is given and an era entry matches and
        ' passes IsDate, so the caller gets "" for anything that cannot be converted.
        NEAG53_FormatGYMD = ""
        If strDate = g_strInit Then
            NEAG53_FormatGYMD = g_strInit
            Exit Function
        End If

        ' An 8-digit yyyyMMdd value gets slashes added before formatting, so "20240509" becomes
        ' "2024/05/09".
        If strDate.Length = 8 Then
            strDate = Strings.Left(strDate, 4) & "/" & Mid(strDate, 5, 2) & "/" & Mid(strDate, 7, 2)
            strValue = NEAG00.FormatDate(strDate, "gggee年mm月dd日")
            ' Each entry of g_arrNengou whose last two characters equal the first two characters
            ' of the formatted value replaces those two characters. The loop does not stop at a
            ' match, and later passes compare against the already substituted strValue.
            For i As Integer = 0 To UBound(g_arrNengou)
                If Strings.Left(strValue, 2) = Strings.Right(g_arrNengou(i), 2) Then
                    strValue = g_arrNengou(i) & Mid(strValue, 3)
                    ' The text after the first two characters must still parse as a date for the
                    ' result to be kept; otherwise the function keeps returning "".
                    If (IsDate(Strings.Right(strValue, Len(strValue) - 2))) Then

                        NEAG53_FormatGYMD = strValue
                    End If
                End If
            Next i
        ElseIf strDate.Length = 6 Then
            ' A 6-digit yyyyMM value gets one slash and a year-month pattern, so "202405" becomes
            ' "2024/05"; the era lookup below works the same way as the 8-digit branch.
            strDate = Strings.Left(strDate, 4) & "/" & Mid(strDate, 5, 2)
            strValue = NEAG00.FormatDate(strDate, "gggee年mm月")
            For i As Integer = 0 To UBound(g_arrNengou)
                If Strings.Left(strValue, 2) = Strings.Right(g_arrNengou(i), 2) Then
                    strValue = g_arrNengou(i) & Mid(strValue, 3)
                    If IsDate(Strings.Right(strValue, Len(strValue) - 2)) Then
                        NEAG53_FormatGYMD = strValue
                    End If
                End If
            Next i
        End If
    End Function

    '############################################################################
    '#　機能       : 「I 単位数マスタ」入力値チェック関数
    '#　@BIKO@     :
    '#                                     ------   引数説明   ------
    '#　入力       : ByRef dicSpContent    （I）  入力値
    '#　出力       : ByRef strSpCode       （O）  エラーロック
    '#　戻り値     : True:整合性チェックOK False:整合性チェックNG
    '#　備考       :
    '############################################################################
    Public Function NEAG53_InputSpCheck_Proc(ByRef dicSpContent As Dictionary(Of Integer, String),
                                             ByRef strSpCode As String, ByRef strErrMsg As String) As Boolean

        Dim strFrDate As String = String.Empty
        Dim strToDate As String = String.Empty
        Dim strYYYY As String = String.Empty
        Dim strMM As String = String.Empty
        Dim strDD As String = String.Empty
        Dim strLP As String = String.Empty
        Dim blnRtn As Boolean = False
        Dim tmpDate As String = String.Empty

        ' Any runtime error jumps to the handler at the end and returns False. Examples are a key
        ' from 1 to 28 missing from the dictionary, a one-character service type at the Substring
        ' call, or a rate too large for CInt. The handler does not assign strSpCode, so it keeps
        ' the value the caller passed in.
        On Error GoTo 異常終了
        '異動年月日
        If String.IsNullOrEmpty(dicSpContent(1)) Then
            ' strSpCode names the failing field by its dictionary key, so the caller can tell
            ' which input to flag.
            strSpCode = 1
            strErrMsg = "異動年月日が設定されていません。設定してください。"
            Return False
        ElseIf dicSpContent(1).Length <> 13 Then
            ' A movement date must be exactly 13 characters; the year, month and day parts are
            ' then read from fixed positions, so a shorter or longer value cannot be split.
            strSpCode = 1
            strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
            Return False

        Else
            ' Characters 1–4, 5–6, 8–9 and 11–12 are taken as separate parts; characters 7, 10 and
            ' 13 are never inspected.
            strYYYY = Strings.Left(dicSpContent(1), 4)                 'YYYY
            strMM = Mid(dicSpContent(1), 5, 2)                'MM
            strDD = Mid(dicSpContent(1), 8, 2)                 'DD

            ' Any message that NEAP01_InputYMDCheck_Proc writes into strErrMsg is replaced below
            ' by this field's own message when the check fails.
            blnRtn = NEAP01_InputYMDCheck_Proc(strYYYY, strMM, strDD, Mid(dicSpContent(1), 11, 2), strErrMsg)
            If blnRtn = False Then
                strSpCode = 1
                strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If
        End If

        '訂正年月日
        If String.IsNullOrEmpty(dicSpContent(2)) Then
            strSpCode = 2
            strErrMsg = "訂正年月日が設定されていません。設定してください。"
            Return False
        ElseIf dicSpContent(2).Length <> 13 Then
            strSpCode = 2
            strErrMsg = "入力した訂正年月日が日付形式ではありません。もう一度入力してください。"
            Return False

        Else
            strYYYY = Strings.Left(dicSpContent(2), 4)                 'YYYY
            strMM = Mid(dicSpContent(2), 5, 2)                'MM
            strDD = Mid(dicSpContent(2), 8, 2)                 'DD

            ' Key 2 goes through the same 13-character split and the same
            ' NEAP01_InputYMDCheck_Proc check as key 1.
            blnRtn = NEAP01_InputYMDCheck_Proc(strYYYY, strMM, strDD, Mid(dicSpContent(2), 11, 2), strErrMsg)
            If blnRtn = False Then
                strSpCode = 2
                strErrMsg = "入力した訂正年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If
        End If

        '訂正区分
        If String.IsNullOrEmpty(dicSpContent(3)) Then
            strSpCode = 3
            strErrMsg = "訂正区分が設定されていません。設定してください。"
            Return False
        ElseIf Array.LastIndexOf(arrTeiseikbn, dicSpContent(3)) < 0 Then
            ' Membership uses Array.LastIndexOf, which needs an exact, case-sensitive match with
            ' an entry of arrTeiseikbn; the same rule holds for every list check below.
            strSpCode = 3
            strErrMsg = "訂正区分に誤りがあります。もう一度入力してください。"
            Return False
        End If

        '証記載保険者番号
        If String.IsNullOrEmpty(dicSpContent(4)) Then
            strSpCode = 4
            strErrMsg = "証記載保険者番号が設定されていません。設定してください。"
            Return False
        ElseIf Not Regex.Match(dicSpContent(4), "^[0-9]+$").Success Then
            ' The digit check runs before the length check, so "12a" gets the non-digit message
            ' and "12345" gets the length message.
            strSpCode = 4
            strErrMsg = "証記載保険者番号は数字以外の値が入力されています。もう一度入力してください。"
            Return False
        ElseIf Len(dicSpContent(4)) <> 6 Then
            strSpCode = 4
            strErrMsg = "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"
            Return False
        End If

        'サービス種類
        If String.IsNullOrEmpty(dicSpContent(5)) Then
            strSpCode = 5
            strErrMsg = "サービス種類が設定されていません。設定してください。"
            Return False
        ElseIf Array.LastIndexOf(arrSvcesr, dicSpContent(5)) < 0 Then
            strSpCode = 5
            strErrMsg = "サービス種類に誤りがあります。もう一度入力してください。"
            Return False
        End If

        'サービス項目コード
        If String.IsNullOrEmpty(dicSpContent(6)) Then
            strSpCode = 6
            strErrMsg = "サービス項目コードが設定されていません。設定してください。"
            Return False
        ElseIf Not Regex.Match(dicSpContent(6), "^[0-9A-HJ-NPR-Z]+$").Success Then
            ' Allowed characters are digits and uppercase letters other than I, O and Q; lowercase
            ' input fails here, and the value must also be exactly 4 characters.
            strSpCode = 6
            strErrMsg = "サービス項目コードは規定英数字以外の値が入力されています。もう一度入力してください。"
            Return False
        ElseIf Len(dicSpContent(6)) <> 4 Then
            strSpCode = 6
            strErrMsg = "サービス項目コードの桁数に誤りがあります。もう一度入力してください。"
            Return False
        End If

        '適用開始年月
        If String.IsNullOrEmpty(dicSpContent(7)) = False Then
            ' The start year-month is optional; if it is empty, strFrDate stays empty and the
            ' later order check cannot fail.
            If dicSpContent(7).Length <> 10 Then
                strSpCode = 7
                strErrMsg = "入力した適用開始年月が日付形式ではありません。もう一度入力してください。"
                Return False

            Else
                strYYYY = Strings.Left(dicSpContent(7), 4)                 'YYYY
                strMM = Mid(dicSpContent(7), 5, 2)                'MM
                strDD = Mid(dicSpContent(7), 8, 2)                 'DD

                ' The last argument is fixed at "01" instead of characters 11–12, which a
                ' 10-character value does not have.
                blnRtn = NEAP01_InputYMDCheck_Proc(strYYYY, strMM, strDD, "01", strErrMsg)
                If blnRtn = False Then
                    strSpCode = 7
                    strErrMsg = "入力した適用開始年月が日付形式ではありません。もう一度入力してください。"
                    Return False
                End If

                ' The start year-month is formatted the same way as NEAG53_FormatYMD does it, for
                ' the order comparison with the end year-month.
                strFrDate = NEAG00.FormatDate(Mid(dicSpContent(7), 3), "yyyy/MM")
            End If
        End If

        '適用終了年月
        If String.IsNullOrEmpty(dicSpContent(8)) = False AndAlso dicSpContent(8) <> g_strInit Then
            ' Unlike the start year-month, the end year-month is also skipped when it still holds
            ' g_strInit.
            If dicSpContent(8).Length <> 10 Then
                strSpCode = 8
                strErrMsg = "入力した適用終了年月が日付形式ではありません。もう一度入力してください。"
                Return False

            Else
                strYYYY = Strings.Left(dicSpContent(8), 4)                 'YYYY
                strMM = Mid(dicSpContent(8), 5, 2)                'MM
                strDD = Mid(dicSpContent(8), 8, 2)                 'DD

                blnRtn = NEAP01_InputYMDCheck_Proc(strYYYY, strMM, strDD, "01", strErrMsg)
                If blnRtn = False Then
                    strSpCode = 8
                    strErrMsg = "入力した適用終了年月が日付形式ではありません。もう一度入力してください。"
                    Return False
                End If
                strToDate = NEAG00.FormatDate(Mid(dicSpContent(8), 3), "yyyy/MM")

                ' With the slashes removed, both values are equal-width digit strings, so string
                ' comparison follows date order; "202404" > "202403" rejects an end before the
                ' start. An empty strFrDate never compares greater.
                strFrDate = Replace(strFrDate, "/", "")
                strToDate = Replace(strToDate, "/", "")
                If strFrDate > strToDate Then
                    strSpCode = "8"
                    strErrMsg = "適用開始年月と適用終了年月の前後関係に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If
        End If

        'サービス名称
        If String.IsNullOrEmpty(dicSpContent(9)) = False AndAlso dicSpContent(9) <> g_strInit Then
            '全角漢字入力チェック
            If Not NEAP01_ChkKanji(dicSpContent(9)) Then
                ' NEAP01_ChkKanji must accept the whole name before its length is measured.
                strSpCode = 9
                strErrMsg = "サービス名称に漢字以外の文字が設定されています。もう一度入力してください。"
                Return False
            End If

            '入力最大桁数チェック
            If System.Text.Encoding.Default.GetByteCount(dicSpContent(9)) > 64 Then
                ' The limit counts bytes in the default system encoding, not characters, so under
                ' a two-byte code page 32 full-width characters reach the 64-byte maximum.
                strSpCode = 9
                strErrMsg = "入力したサービス名称が最大桁数を超えています。もう一度入力してください。"
                Return False
            End If
        End If

        '単位数
        If String.IsNullOrEmpty(dicSpContent(10)) = False AndAlso dicSpContent(10) <> g_strInit Then
            ' A leading minus sign is allowed here, so "-5" and "120" both pass.
            If Not Regex.Match(dicSpContent(10), "^\-?[0-9]+$").Success Then
                strSpCode = 10
                strErrMsg = "単位数は数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If
        End If

        '算定単位
        If String.IsNullOrEmpty(dicSpContent(11)) = False AndAlso dicSpContent(11) <> g_strInit Then
            If Array.LastIndexOf(arrSougojgstty, dicSpContent(11)) < 0 Then
                strSpCode = 11
                strErrMsg = "算定単位に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '制限日数/回数
        If String.IsNullOrEmpty(dicSpContent(12)) = False AndAlso dicSpContent(12) <> g_strInit Then
            ' Either a minus sign followed only by zeros or a plain digit string is accepted; "-0"
            ' and "12" pass, but "-3" fails.
            If Not Regex.Match(dicSpContent(12), "^\-?[0]+$|^[0-9]+$").Success Then
                strSpCode = 12
                strErrMsg = "入力した制限日数・回数は数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If
        End If

        '算定回数制限期間
        If String.IsNullOrEmpty(dicSpContent(13)) = False AndAlso dicSpContent(13) <> g_strInit Then
            ' Keys 11, 13 and 14 each have their own list of allowed values, and each is checked
            ' only when filled in and not g_strInit.
            If Array.LastIndexOf(arrSanteikys, dicSpContent(13)) < 0 Then
                strSpCode = 13
                strErrMsg = "算定回数制限期間に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '支給限度額対象区分
        If String.IsNullOrEmpty(dicSpContent(14)) = False AndAlso dicSpContent(14) <> g_strInit Then
            If Array.LastIndexOf(arrSikyugd, dicSpContent(14)) < 0 Then
                strSpCode = 14
                strErrMsg = "支給限度額対象区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '給付率
        If String.IsNullOrEmpty(dicSpContent(15)) = False AndAlso dicSpContent(15) <> g_strInit Then
            ' After the digit check, CInt cannot fail on format; the value must lie between 1 and
            ' 100 inclusive, so "0" fails and "090" passes as 90.
            If Not Regex.Match(dicSpContent(15), "^[0-9]+$").Success Then
                strSpCode = 15
                strErrMsg = "入力した給付率は数字以外の値が入力されています。もう一度入力してください。"
                Return False
            ElseIf CInt(dicSpContent(15)) > 100 OrElse CInt(dicSpContent(15)) < 1 Then
                strSpCode = 15
                strErrMsg = "入力した給付率が有効範囲を超えています。もう一度入力してください。"
                Return False
            End If
        End If

        '利用者負担額
        If String.IsNullOrEmpty(dicSpContent(16)) = False AndAlso dicSpContent(16) <> g_strInit Then
            ' The same pattern as the day/count limit: zeros with an optional minus, or unsigned
            ' digits.
            If Not Regex.Match(dicSpContent(16), "^\-?[0]+$|^[0-9]+$").Success Then
                strSpCode = 16
                strErrMsg = "入力した利用者負担額は数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If
        End If

        '事業対象者実施区分
        If String.IsNullOrEmpty(dicSpContent(17)) = False AndAlso dicSpContent(17) <> g_strInit Then
            ' Keys 17 to 24 are all checked against the same list, arrJissiKBN.
            If Array.LastIndexOf(arrJissiKBN, dicSpContent(17)) < 0 Then
                strSpCode = 17
                strErrMsg = "事業対象者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '要支援１受給者実施区分
        If String.IsNullOrEmpty(dicSpContent(18)) = False AndAlso dicSpContent(18) <> g_strInit Then
            If Array.LastIndexOf(arrJissiKBN, dicSpContent(18)) < 0 Then
                strSpCode = 18
                strErrMsg = "要支援１受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '要支援２受給者実施区分
        If String.IsNullOrEmpty(dicSpContent(19)) = False AndAlso dicSpContent(19) <> g_strInit Then
            If Array.LastIndexOf(arrJissiKBN, dicSpContent(19)) < 0 Then
                strSpCode = 19
                strErrMsg = "要支援２受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '要介護１受給者実施区分
        If String.IsNullOrEmpty(dicSpContent(20)) = False AndAlso dicSpContent(20) <> g_strInit Then
            If Array.LastIndexOf(arrJissiKBN, dicSpContent(20)) < 0 Then
                strSpCode = 20
                strErrMsg = "要介護１受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '要介護２受給者実施区分
        If String.IsNullOrEmpty(dicSpContent(21)) = False AndAlso dicSpContent(21) <> g_strInit Then
            If Array.LastIndexOf(arrJissiKBN, dicSpContent(21)) < 0 Then
                strSpCode = 21
                strErrMsg = "要介護２受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '要介護３受給者実施区分
        If String.IsNullOrEmpty(dicSpContent(22)) = False AndAlso dicSpContent(22) <> g_strInit Then
            If Array.LastIndexOf(arrJissiKBN, dicSpContent(22)) < 0 Then
                strSpCode = 22
                strErrMsg = "要介護３受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '要介護４受給者実施区分
        If String.IsNullOrEmpty(dicSpContent(23)) = False AndAlso dicSpContent(23) <> g_strInit Then
            If Array.LastIndexOf(arrJissiKBN, dicSpContent(23)) < 0 Then
                strSpCode = 23
                strErrMsg = "要介護４受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '要介護５受給者実施区分
        If String.IsNullOrEmpty(dicSpContent(24)) = False AndAlso dicSpContent(24) <> g_strInit Then
            If Array.LastIndexOf(arrJissiKBN, dicSpContent(24)) < 0 Then
                strSpCode = 24
                strErrMsg = "要介護５受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '運動器機能向上体制
        If String.IsNullOrEmpty(dicSpContent(25)) = False AndAlso dicSpContent(25) <> g_strInit Then
            ' Keys 25 to 28 each use their own list of allowed values.
            If Array.LastIndexOf(arrUndoknktSei, dicSpContent(25)) < 0 Then
                strSpCode = 25
                strErrMsg = "運動器機能向上体制に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '栄養マネジメント（改善）体制
        If String.IsNullOrEmpty(dicSpContent(26)) = False AndAlso dicSpContent(26) <> g_strInit Then
            If Array.LastIndexOf(arrEiyomngtSei, dicSpContent(26)) < 0 Then
                strSpCode = 26
                strErrMsg = "栄養マネジメント（改善）体制に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '口腔機能向上体制
        If String.IsNullOrEmpty(dicSpContent(27)) = False AndAlso dicSpContent(27) <> g_strInit Then
            If Array.LastIndexOf(arrKokuknktSei, dicSpContent(27)) < 0 Then
                strSpCode = 27
                strErrMsg = "口腔機能向上体制に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '事業所評価加算
        If String.IsNullOrEmpty(dicSpContent(28)) = False AndAlso dicSpContent(28) <> g_strInit Then
            If Array.LastIndexOf(arrJigyohyokkSn, dicSpContent(28)) < 0 Then
                strSpCode = 28
                strErrMsg = "事業所評価加算に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '▼▼▼項目間関連チェック
        If dicSpContent(5).Substring(0, 2) <> "AF" Then
            ' For a service type not starting with "AF", keys 17–19 must not all be the exact text
            ' "1:実施不可". Any of them being empty skips this rule. A value still equal to g_strInit
            ' counts as non-empty, and it fails this rule only if it equals that exact text.
            If Not String.IsNullOrEmpty(dicSpContent(17)) AndAlso Not String.IsNullOrEmpty(dicSpContent(18)) AndAlso Not String.IsNullOrEmpty(dicSpContent(19)) Then
                If dicSpContent(17).Equals("1:実施不可") AndAlso dicSpContent(18).Equals("1:実施不可") AndAlso dicSpContent(19).Equals("1:実施不可") Then
                    ' Several keys are reported at once as a comma-separated string, here
                    ' "5,17,18,19", so every field involved in the conflict can be flagged.
                    strSpCode = $"{5},{17},{18},{19}"
                    strErrMsg = "項目間の関連に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If
        Else
            ' For "AF" service types the same rule covers keys 17 to 24, and all eight must be
            ' filled in for it to apply.
            If Not String.IsNullOrEmpty(dicSpContent(17)) AndAlso Not String.IsNullOrEmpty(dicSpContent(18)) AndAlso Not String.IsNullOrEmpty(dicSpContent(19)) AndAlso
                Not String.IsNullOrEmpty(dicSpContent(20)) AndAlso Not String.IsNullOrEmpty(dicSpContent(21)) AndAlso Not String.IsNullOrEmpty(dicSpContent(22)) AndAlso
                Not String.IsNullOrEmpty(dicSpContent(23)) AndAlso Not String.IsNullOrEmpty(dicSpContent(24)) Then
                If dicSpContent(17).Equals("1:実施不可") AndAlso dicSpContent(18).Equals("1:実施不可") AndAlso dicSpContent(19).Equals("1:実施不可") AndAlso
                    dicSpContent(20).Equals("1:実施不可") AndAlso dicSpContent(21).Equals("1:実施不可") AndAlso dicSpContent(22).Equals("1:実施不可") AndAlso
                    dicSpContent(23).Equals("1:実施不可") AndAlso dicSpContent(24).Equals("1:実施不可") Then
                    strSpCode = $"{5},{17},{18},{19},{20},{21},{22},{23},{24}"
                    strErrMsg = "項目間の関連に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If
        End If

        ' On success the outputs are reset, so a caller reusing the same variables does not see an
        ' earlier failure; 0 becomes the string "0" by implicit conversion.
        strSpCode = 0
        strErrMsg = Nothing

        Return True

異常終了:
        ' The handler message carries the runtime error number and description so the cause can be
        ' seen in the dialog text.
        strErrMsg = "NEAG53(NEAG53_InputSpCheck_Proc関数)でエラーが発生しました。" & vbCrLf & vbCrLf &
                   " Code=" & Err.Number & vbCrLf &
                   " Reason=" & Err.Description
        Return False
    End Function

    '############################################################################
    '#　機能       : ステータスバーの時刻を表示するイベント
    '#　@BIKO@     :
    '#                                     ------   引数説明   ------
    '#　入力       : ByVal sender    (I)  装飾時間
    '#　出力       : なし
    '#　備考       :
    '############################################################################
    Private Sub Timer53_Tick(sender As Object, e As EventArgs) Handles Timer53.Tick

        ' The date panel is written only when the day changes, while the time panel is refreshed
        ' on every tick in 24-hour HH:mm form.
        If DateTime.Now.ToString("yyyy/MM/dd") <> _StatusBar1_Panel2.Text Then
            _StatusBar1_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        End If
        _StatusBar1_Panel3.Text = DateTime.Now.ToString("HH:mm")

    End Sub

    '############################################################################
    '#　機能       : スプレッドシートの設定制御関連
    '#　@BIKO@     :
    '#                                     ------   引数説明   ------
    '#　入力       : なし
    '#　出力       : なし
    '#　備考       :
    '############################################################################
    Private Sub NEAG53_EditEnter()

        Dim iptMap As InputMap = New InputMap
        With NEAG53_vaSp
            ' Enter key moves to the next cell and wraps when at the end of row
            iptMap = .GetInputMap(InputMapMode.WhenFocused)
            ' Put replaces whatever action the focused sheet had bound to Enter, so Enter moves
            ' across columns and wraps to the next row instead of moving down.
            iptMap.Put(New Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)

            ' Shift + Enter moves to the previous cell and wraps when at the beginning of row
            iptMap.Put(New Keystroke(Keys.Enter, Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)

            ' Enter key moves to the next cell and wraps when at the end of row

            iptMap = .GetInputMap(InputMapMode.WhenAncestorOfFocused)
            ' The same bindings go into the map used when a control inside the sheet, such as an
            ' active cell editor, holds focus, so Enter behaves the same while a cell is being
            ' edited.
            iptMap.Put(New Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)

            ' Shift + Enter moves to the previous cell and wraps when at the beginning of row
            iptMap.Put(New Keystroke(Keys.Enter, Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)

        End With

        ' Focus is moved to the sheet after the key maps are set, so the user can start typing in
        ' the sheet at once.
        NEAG53_vaSp.Focus()

    End Sub

End Class
