' Checks one entered row of service code data before it is accepted: the row arrives as a
' dictionary keyed by column number 1 to 27, and the fields are tested in a fixed order so the
' first failure ends the check. On failure, the failing column key or keys come back in strSpCode
' and the message in strErrMsg. Lookup fields pass only if their exact text is found in the form's
' arrays, such as arrIdokbn and arrJissiKBN519, so those arrays must be filled before the check is
' called. The same partial form also refreshes the status bar clock on a timer and remaps Enter in
' the NEAG52_vaSp grid.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Class NEAG52
    Inherits System.Windows.Forms.Form

#Region "配列定義"
#End Region

#Region "入力チェック"
    ' ********************************************************************************
    ' * 機能      : 入力チェック       総合事業サービスコード情報
    ' * 関数名    : NEAG52_InputSpCheck_Proc
    ' * 機能      : 入力されたデータのチェックを行う
    ' * 返り値    : True：正常, False：異常
    ' *           :   strSpCode   エラー発生時の、該当するスプレッドのコード値
    ' *           :   strErrMsg   エラーメッセージ
    ' ********************************************************************************
    Public Function NEAG52_InputSpCheck_Proc(ByRef dicSpContent As Dictionary(Of Integer, String), ByRef strSpCode As String, ByRef strErrMsg As String) As Boolean

        ' Holds the start month as yyyy/MM once 適用開始年月 is validated; the end-month ordering check
        ' reads it later. It stays empty when no start month was entered.
        Dim strTmpMaenen As String : strTmpMaenen = ""

        ' Any runtime error in the checks jumps to the handler at the end. Examples are a
        ' dictionary key that is absent, or a digit string too long for CInt. The handler returns
        ' False and leaves strSpCode as the caller passed it.
        On Error GoTo NEAG52_InputSpCheck_Proc_Err

        '異動年月日
        If dicSpContent.Item(1) = "" Then
            ' The code returned is the dictionary key of the failing column as text, so the caller
            ' can locate the column to highlight.
            strSpCode = "1"
            strErrMsg = "異動年月日が設定されていません。設定してください。"
            Return False
        End If

        Dim strTmpymd As String : strTmpymd = ""
        Dim blnymd As Boolean
        '異動年月日
        If Not (String.IsNullOrEmpty(dicSpContent.Item(1))) Then
            ' A date entry must carry a prefix and colon before the date text; with no colon at
            ' all, the value is rejected before any parsing is attempted.
            If InStr(dicSpContent.Item(1), ":") = 0 Then
                strSpCode = "1"
                strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            ' InStr is 1-based, so a result of 2 means exactly one character precedes the colon.
            ' For example, "X:" followed by text containing 年, 月 and 日 passes this test, while a
            ' two-character prefix gives 3 and fails.
            If InStr(dicSpContent.Item(1), ":") <> 2 Or _
               InStr(dicSpContent.Item(1), "年") = 0 Or _
               InStr(dicSpContent.Item(1), "月") = 0 Or _
               InStr(dicSpContent.Item(1), "日") = 0 Then
                strSpCode = "1"
                strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            ' Mid from position 3 drops the one-character prefix and the colon. NEAG00.FormatDate
            ' then turns the remaining text into yyyy/MM/dd so IsDate can judge it.
            strTmpymd = NEAG00.FormatDate(Mid(dicSpContent.Item(1), 3), "yyyy/MM/dd")
        End If
        ' IsDate is the real validity test; the marker checks above only confirm the shape of the
        ' text.
        blnymd = IsDate(strTmpymd)
        If blnymd = False Then
            strSpCode = "1"
            strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
            Return False
        End If

        '異動区分
        If dicSpContent.Item(2) = "" Then
            strSpCode = "2"
            strErrMsg = "異動区分が設定されていません。設定してください。"
            Return False
        End If

        '異動区分にマッピングされる値かを確認する
        If Array.LastIndexOf(Of String)(arrIdokbn, dicSpContent.Item(2)) < 0 Then
            strSpCode = "2"
            strErrMsg = "異動区分に誤りがあります。もう一度入力してください。"
            Return False
        End If

        '証記載保険者番号
        If dicSpContent.Item(3) = "" Then
            strSpCode = "3"
            strErrMsg = "証記載保険者番号が設定されていません。設定してください。"
            Return False
        End If

        '証記載保険者番号
        If Not (String.IsNullOrEmpty(dicSpContent.Item(3))) Then
            'チェック
            If Microsoft.VisualBasic.Left(dicSpContent.Item(3), 1) = "-" Then
                strSpCode = "3"
                strErrMsg = "証記載保険者番号は数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If

            Dim strNumber As String
            Dim intLen As Integer
            Dim intIdx As Integer

            strNumber = dicSpContent.Item(3)
            intLen = Len(strNumber)
            intIdx = 1
            ' Each character is tested on its own with IsNumeric, so signs, spaces and separators
            ' anywhere in the value fail. A whole-string IsNumeric would accept some of these.
            While intIdx <= intLen
                If Not IsNumeric(Mid(strNumber, intIdx, 1)) Then
                    strSpCode = "3"
                    strErrMsg = "証記載保険者番号は数字以外の値が入力されています。もう一度入力してください。"
                    Return False
                End If
                intIdx += 1
            End While

            'バイト数チェック
            If Not (Len(dicSpContent.Item(3)) = System.Text.Encoding.Default.GetByteCount(dicSpContent.Item(3))) OrElse Len(dicSpContent.Item(3)) <> 6 Then
                strSpCode = "3"
                strErrMsg = "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"
                Return False
            End If

        End If

        'サービス種類
        If dicSpContent.Item(4) = "" Then
            strSpCode = "4"
            strErrMsg = "サービス種類が設定されていません。設定してください。"
            Return False
        End If

        'サービス種類にマッピングされる値かを確認する
        If Array.LastIndexOf(Of String)(arrSvcesr, dicSpContent.Item(4)) < 0 Then
            strSpCode = "4"
            strErrMsg = "サービス種類に誤りがあります。もう一度入力してください。"
            Return False
        End If

        'サービス項目コード
        If dicSpContent.Item(5) = "" Then
            strSpCode = "5"
            strErrMsg = "サービス項目コードが設定されていません。設定してください。"
            Return False
        End If

        'サービス項目コード
        If Not (String.IsNullOrEmpty(dicSpContent.Item(5))) Then
            'チェック
            If Not System.Text.RegularExpressions.Regex.Match(dicSpContent.Item(5), "^[0-9A-HJ-NPR-Z]+$").Success Then
                strSpCode = "5"
                strErrMsg = "サービス項目コードは規定英数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If

            'バイト数チェック
            If Not (Len(dicSpContent.Item(5)) = System.Text.Encoding.Default.GetByteCount(dicSpContent.Item(5))) OrElse Len(dicSpContent.Item(5)) <> 4 Then
                strSpCode = "5"
                strErrMsg = "サービス項目コードの桁数に誤りがあります。もう一度入力してください。"
                Return False
            End If

        End If

        '適用開始年月
        If Microsoft.VisualBasic.Left(dicSpContent.Item(2), 1) = "1" Then
            If dicSpContent.Item(6) = "" Then
                strSpCode = "6"
                strErrMsg = "適用開始年月が設定されていません。設定してください。"
                Return False
            End If
        End If


        '適用開始年月
        If Not (String.IsNullOrEmpty(dicSpContent.Item(6))) Then
            strTmpMaenen = ""
            If InStr(dicSpContent.Item(6), ":") = 0 Then
                strSpCode = "6"
                strErrMsg = "入力した適用開始年月が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            ' Month entries need the 年 and 月 markers but not 日, and they keep the same
            ' one-character prefix before the colon.
            If InStr(dicSpContent.Item(6), ":") <> 2 Or _
              InStr(dicSpContent.Item(6), "年") = 0 Or _
              InStr(dicSpContent.Item(6), "月") = 0 Then
                strSpCode = "6"
                strErrMsg = "入力した適用開始年月が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            ' The result is kept in strTmpMaenen in yyyy/MM form for the ordering check against
            ' the end month.
            strTmpMaenen = NEAG00.FormatDate(Mid(dicSpContent.Item(6), 3), "yyyy/MM")
            blnymd = IsDate(strTmpMaenen)
            If blnymd = False Then
                strSpCode = "6"
                strErrMsg = "入力した適用開始年月が日付形式ではありません。もう一度入力してください。"
                Return False
            End If
        End If

        '適用終了年月
        If Microsoft.VisualBasic.Left(dicSpContent.Item(2), 1) = "3" Then
            ' 適用終了年月 is required only when the 異動区分 text begins with "3".
            If dicSpContent.Item(7) = "" Then
                strSpCode = "7"
                strErrMsg = "適用終了年月が設定されていません。設定してください。"
                Return False
            End If
        End If

        '適用終了年月
        Dim strTmpMonthEnd As String : strTmpMonthEnd = ""
        ' A value equal to NEA_Comn.g_strInit is treated like an empty cell and skips all
        ' end-month checks, including the ordering check.
        If Not (String.IsNullOrEmpty(dicSpContent.Item(7))) AndAlso Not (String.Equals(dicSpContent.Item(7), NEA_Comn.g_strInit)) Then
            strTmpMonthEnd = ""
            If InStr(dicSpContent.Item(7), ":") = 0 Then
                strSpCode = "7"
                strErrMsg = "入力した適用終了年月が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            If InStr(dicSpContent.Item(7), ":") <> 2 Or _
              InStr(dicSpContent.Item(7), "年") = 0 Or _
              InStr(dicSpContent.Item(7), "月") = 0 Then
                strSpCode = "7"
                strErrMsg = "入力した適用終了年月が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            strTmpMonthEnd = NEAG00.FormatDate(Mid(dicSpContent.Item(7), 3), "yyyy/MM")
            blnymd = IsDate(strTmpMonthEnd)
            If blnymd = False Then
                strSpCode = "7"
                strErrMsg = "入力した適用終了年月が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            '前後関係チェック
            strTmpMaenen = Replace(strTmpMaenen, "/", "")
            strTmpMonthEnd = Replace(strTmpMonthEnd, "/", "")
            If strTmpMaenen > strTmpMonthEnd Then
                strSpCode = "7"
                strErrMsg = "適用開始年月と適用終了年月の前後関係に誤りがあります。もう一度入力してください。"
                Return False
            End If

        End If

        'サービス名称
        If Not (String.IsNullOrEmpty(dicSpContent.Item(8))) Then
            '漢字チェック
            If NEA_Comn.NEAP01_ChkKanji(dicSpContent.Item(8)) = False Then
                strSpCode = "8"
                strErrMsg = "サービス名称に漢字以外の文字が設定されています。もう一度入力してください。"
                Return False
            End If

            'バイト数チェック
            If System.Text.Encoding.Default.GetByteCount(dicSpContent.Item(8)) > 64 Then
                strSpCode = "8"
                strErrMsg = "入力したサービス名称が最大桁数を超えています。もう一度入力してください。"
                Return False
            End If

        End If

        '単位数
        If Microsoft.VisualBasic.Left(dicSpContent.Item(2), 1) = "1" Then
            If dicSpContent.Item(9) = "" Then
                strSpCode = "9"
                strErrMsg = "単位数が設定されていません。設定してください。"
                Return False
            End If
        End If
        '単位数
        If Not (String.IsNullOrEmpty(dicSpContent.Item(9))) AndAlso Not (String.Equals(dicSpContent.Item(9), NEA_Comn.g_strInit)) Then
            ' A lone minus sign is rejected here; the prefix strip below would otherwise leave an
            ' empty string that the digit loop accepts.
            If dicSpContent.Item(9) = "-" Then
                strSpCode = "9"
                strErrMsg = "単位数は数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If

            ' 単位数 accepts any negative value. One leading minus is stripped and only the rest must
            ' be digits, so "-12" passes and "1-2" fails.
            If Microsoft.VisualBasic.Left(dicSpContent.Item(9), 1) = "-" Then
                strTmpymd = Mid(dicSpContent.Item(9), 2) 'ハイフン含む場合はハイフン以降の文字列
            Else
                strTmpymd = dicSpContent.Item(9) 'ハイフンがない場合はそのままの文字列
            End If

            Dim strNumber As String
            Dim intLen As Integer
            Dim intIdx As Integer

            strNumber = strTmpymd
            intLen = Len(strNumber)
            intIdx = 1
            While intIdx <= intLen
                If Not IsNumeric(Mid(strNumber, intIdx, 1)) Then
                    strSpCode = "9"
                    strErrMsg = "単位数は数字以外の値が入力されています。もう一度入力してください。"
                    Return False
                End If
                intIdx += 1
            End While

        End If

        '算定単位
        If Not (String.IsNullOrEmpty(dicSpContent.Item(10))) Then

            '算定単位
            If Array.LastIndexOf(Of String)(arrSougojgstty, dicSpContent.Item(10)) < 0 Then
                strSpCode = "10"
                strErrMsg = "算定単位に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '制限日数・回数
        If Not (String.IsNullOrEmpty(dicSpContent.Item(11))) AndAlso Not (String.Equals(dicSpContent.Item(11), NEA_Comn.g_strInit)) Then

            ' Unlike 単位数, the only signed value allowed here is "-0". For example, "-3" is
            ' rejected immediately, while "-0" is stripped to "0" and passes the digit loop.
            If Microsoft.VisualBasic.Left(dicSpContent.Item(11), 1) = "-" AndAlso Not (String.Equals(dicSpContent.Item(11), "-0")) Then
                strSpCode = "11"
                strErrMsg = "入力した制限日数・回数は数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If

            ' strTmpymd is reused only as scratch space for the unsigned digits; the date value it
            ' held earlier is no longer needed.
            If Microsoft.VisualBasic.Left(dicSpContent.Item(11), 1) = "-" Then
                strTmpymd = Mid(dicSpContent.Item(11), 2) 'ハイフン含む場合はハイフン以降の文字列
            Else
                strTmpymd = dicSpContent.Item(11) 'ハイフンがない場合はそのままの文字列
            End If

            Dim strNumber As String
            Dim intLen As Integer
            Dim intIdx As Integer

            strNumber = strTmpymd
            intLen = Len(strNumber)
            intIdx = 1
            While intIdx <= intLen
                If Not IsNumeric(Mid(strNumber, intIdx, 1)) Then
                    strSpCode = "11"
                    strErrMsg = "入力した制限日数・回数は数字以外の値が入力されています。もう一度入力してください。"
                    Return False
                End If
                intIdx += 1
            End While

        End If

        '算定回数制限期間
        If Not (String.IsNullOrEmpty(dicSpContent.Item(12))) AndAlso Not (String.Equals(dicSpContent.Item(12), NEA_Comn.g_strInit)) Then

            '算定回数制限期間
            If Array.LastIndexOf(Of String)(arrSanteikys, dicSpContent.Item(12)) < 0 Then
                strSpCode = "12"
                strErrMsg = "算定回数制限期間に誤りがあります。もう一度入力してください。"
                Return False
            End If

        End If

        '支給限度額対象区分
        If Not (String.IsNullOrEmpty(dicSpContent.Item(13))) AndAlso Not (String.Equals(dicSpContent.Item(13), NEA_Comn.g_strInit)) Then

            '支給限度額対象区分
            If Array.LastIndexOf(Of String)(arrSikyugd, dicSpContent.Item(13)) < 0 Then
                strSpCode = "13"
                strErrMsg = "支給限度額対象区分に誤りがあります。もう一度入力してください。"
                Return False
            End If

        End If

        '給付率
        If Not (String.IsNullOrEmpty(dicSpContent.Item(14))) Then

            ' 給付率 takes no sign at all. Because of the digit loop, the CInt below only ever sees
            ' plain digit strings.
            If Microsoft.VisualBasic.Left(dicSpContent.Item(14), 1) = "-" Then
                strSpCode = "14"
                strErrMsg = "入力した給付率は数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If

            'チェック
            Dim strNumber As String
            Dim intLen As Integer
            Dim intIdx As Integer

            strNumber = dicSpContent.Item(14)
            intLen = Len(strNumber)
            intIdx = 1
            While intIdx <= intLen
                If Not IsNumeric(Mid(strNumber, intIdx, 1)) Then
                    strSpCode = "14"
                    strErrMsg = "入力した給付率は数字以外の値が入力されています。もう一度入力してください。"
                    Return False
                End If
                intIdx += 1
            End While

            ' The range is 1 to 100 inclusive. For example, "90" passes, while "0" and "101" fail;
            ' leading zeros are harmless, so "050" passes as 50.
            If CInt(dicSpContent.Item(14)) > 100 OrElse CInt(dicSpContent.Item(14)) < 1 Then
                strSpCode = "14"
                strErrMsg = "入力した給付率が有効範囲を超えています。もう一度入力してください。"
                Return False
            End If

        End If

        '利用者負担額
        If Not (String.IsNullOrEmpty(dicSpContent.Item(15))) AndAlso Not (String.Equals(dicSpContent.Item(15), NEA_Comn.g_strInit)) Then

            ' Same sign rule as 制限日数・回数: only "-0" may start with a minus.
            If Microsoft.VisualBasic.Left(dicSpContent.Item(15), 1) = "-" AndAlso Not (String.Equals(dicSpContent.Item(15), "-0")) Then
                strSpCode = "15"
                strErrMsg = "入力した利用者負担額は数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If

            If Microsoft.VisualBasic.Left(dicSpContent.Item(15), 1) = "-" Then
                strTmpymd = Mid(dicSpContent.Item(15), 2) 'ハイフン含む場合はハイフン以降の文字列
            Else
                strTmpymd = dicSpContent.Item(15) 'ハイフンがない場合はそのままの文字列
            End If

            Dim strNumber As String
            Dim intLen As Integer
            Dim intIdx As Integer

            strNumber = strTmpymd
            intLen = Len(strNumber)
            intIdx = 1
            While intIdx <= intLen
                If Not IsNumeric(Mid(strNumber, intIdx, 1)) Then
                    strSpCode = "15"
                    strErrMsg = "入力した利用者負担額は数字以外の値が入力されています。もう一度入力してください。"
                    Return False
                End If
                intIdx += 1
            End While

        End If

        '事業対象者実施区分
        If Not (String.IsNullOrEmpty(dicSpContent.Item(16))) Then

            '事業対象者実施区分
            If Array.LastIndexOf(Of String)(arrJissiKBN519, dicSpContent.Item(16)) < 0 Then
                strSpCode = "16"
                strErrMsg = "事業対象者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If

        End If

        '要支援１受給者実施区分
        If Not (String.IsNullOrEmpty(dicSpContent.Item(17))) Then

            '要支援１受給者実施区分
            If Array.LastIndexOf(Of String)(arrJissiKBN519, dicSpContent.Item(17)) < 0 Then
                strSpCode = "17"
                strErrMsg = "要支援１受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If

        End If

        '要支援２受給者実施区分
        If Not (String.IsNullOrEmpty(dicSpContent.Item(18))) Then

            '要支援２受給者実施区分
            If Array.LastIndexOf(Of String)(arrJissiKBN519, dicSpContent.Item(18)) < 0 Then
                strSpCode = "18"
                strErrMsg = "要支援２受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If

        End If

        '要介護１受給者実施区分
        If Not (String.IsNullOrEmpty(dicSpContent.Item(19))) AndAlso Not (String.Equals(dicSpContent.Item(19), NEA_Comn.g_strInit)) Then

            '要介護１受給者実施区分
            If Array.LastIndexOf(Of String)(arrJissiKBN519, dicSpContent.Item(19)) < 0 Then
                strSpCode = "19"
                strErrMsg = "要介護１受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '要介護２受給者実施区分
        If Not (String.IsNullOrEmpty(dicSpContent.Item(20))) AndAlso Not (String.Equals(dicSpContent.Item(20), NEA_Comn.g_strInit)) Then

            '要介護２受給者実施区分
            If Array.LastIndexOf(Of String)(arrJissiKBN519, dicSpContent.Item(20)) < 0 Then
                strSpCode = "20"
                strErrMsg = "要介護２受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '要介護３受給者実施区分
        If Not (String.IsNullOrEmpty(dicSpContent.Item(21))) AndAlso Not (String.Equals(dicSpContent.Item(21), NEA_Comn.g_strInit)) Then

            '要介護３受給者実施区分
            If Array.LastIndexOf(Of String)(arrJissiKBN519, dicSpContent.Item(21)) < 0 Then
                strSpCode = "21"
                strErrMsg = "要介護３受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '要介護４受給者実施区分
        If Not (String.IsNullOrEmpty(dicSpContent.Item(22))) AndAlso Not (String.Equals(dicSpContent.Item(22), NEA_Comn.g_strInit)) Then

            '要介護４受給者実施区分
            If Array.LastIndexOf(Of String)(arrJissiKBN519, dicSpContent.Item(22)) < 0 Then
                strSpCode = "22"
                strErrMsg = "要介護４受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '要介護５受給者実施区分
        If Not (String.IsNullOrEmpty(dicSpContent.Item(23))) AndAlso Not (String.Equals(dicSpContent.Item(23), NEA_Comn.g_strInit)) Then

            '要介護５受給者実施区分
            If Array.LastIndexOf(Of String)(arrJissiKBN519, dicSpContent.Item(23)) < 0 Then
                strSpCode = "23"
                strErrMsg = "要介護５受給者実施区分に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '運動器機能向上体制
        If Not (String.IsNullOrEmpty(dicSpContent.Item(24))) AndAlso Not (String.Equals(dicSpContent.Item(24), NEA_Comn.g_strInit)) Then

            '運動器機能向上体制
            If Array.LastIndexOf(Of String)(arrUndoknktSei, dicSpContent.Item(24)) < 0 Then
                strSpCode = "24"
                strErrMsg = "運動器機能向上体制に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '栄養マネジメント体制
        If Not (String.IsNullOrEmpty(dicSpContent.Item(25))) AndAlso Not (String.Equals(dicSpContent.Item(25), NEA_Comn.g_strInit)) Then

            '栄養マネジメント体制
            If Array.LastIndexOf(Of String)(arrEiyomngtSei, dicSpContent.Item(25)) < 0 Then
                strSpCode = "25"
                strErrMsg = "栄養マネジメント（改善）体制に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '口腔機能向上体制
        If Not (String.IsNullOrEmpty(dicSpContent.Item(26))) AndAlso Not (String.Equals(dicSpContent.Item(26), NEA_Comn.g_strInit)) Then

            '口腔機能向上体制
            If Array.LastIndexOf(Of String)(arrKokuknktSei, dicSpContent.Item(26)) < 0 Then
                strSpCode = "26"
                strErrMsg = "口腔機能向上体制に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        '事業所評価加算
        If Not (String.IsNullOrEmpty(dicSpContent.Item(27))) AndAlso Not (String.Equals(dicSpContent.Item(27), NEA_Comn.g_strInit)) Then

            '事業所評価加算
            If Array.LastIndexOf(Of String)(arrJigyohyokkSn, dicSpContent.Item(27)) < 0 Then
                strSpCode = "27"
                strErrMsg = "事業所評価加算に誤りがあります。もう一度入力してください。"
                Return False
            End If
        End If

        ' This cross-field check runs only after every single-field check has passed. The first
        ' two characters of サービス種類 choose which 実施区分 columns are compared, and a value shorter
        ' than two characters would raise an error and end in the handler.
        If Not String.Equals(dicSpContent.Item(4).Substring(0, 2), "AF") Then

            ' When any of the three columns is empty, the combination is not judged and the row
            ' passes this check.
            If Not String.IsNullOrEmpty(dicSpContent.Item(16)) AndAlso
               Not String.IsNullOrEmpty(dicSpContent.Item(17)) AndAlso
               Not String.IsNullOrEmpty(dicSpContent.Item(18)) Then
                ' Fails only when every compared column reads exactly "1:実施不可". One column set to
                ' any other listed value lets the row through.
                If dicSpContent.Item(16).Equals("1:実施不可") AndAlso
                   dicSpContent.Item(17).Equals("1:実施不可") AndAlso
                   dicSpContent.Item(18).Equals("1:実施不可") Then
                    ' Several keys are returned as one comma-separated string, "4,16,17,18", so
                    ' the caller can mark every column involved in the conflict.
                    strSpCode = String.Format("{0},{1},{2},{3}", 4, 16, 17, 18)
                    strErrMsg = "項目間の関連に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If

        Else

            ' For "AF" types, eight columns are compared instead of three; all eight must be
            ' filled for the rule to apply.
            If Not String.IsNullOrEmpty(dicSpContent.Item(16)) AndAlso
               Not String.IsNullOrEmpty(dicSpContent.Item(17)) AndAlso
               Not String.IsNullOrEmpty(dicSpContent.Item(18)) AndAlso
               Not String.IsNullOrEmpty(dicSpContent.Item(19)) AndAlso
               Not String.IsNullOrEmpty(dicSpContent.Item(20)) AndAlso
               Not String.IsNullOrEmpty(dicSpContent.Item(21)) AndAlso
               Not String.IsNullOrEmpty(dicSpContent.Item(22)) AndAlso
               Not String.IsNullOrEmpty(dicSpContent.Item(23)) Then

                If dicSpContent.Item(16).Equals("1:実施不可") AndAlso
                   dicSpContent.Item(17).Equals("1:実施不可") AndAlso
                   dicSpContent.Item(18).Equals("1:実施不可") AndAlso
                   dicSpContent.Item(19).Equals("1:実施不可") AndAlso
                   dicSpContent.Item(20).Equals("1:実施不可") AndAlso
                   dicSpContent.Item(21).Equals("1:実施不可") AndAlso
                   dicSpContent.Item(22).Equals("1:実施不可") AndAlso
                   dicSpContent.Item(23).Equals("1:実施不可") Then
                    ' Here the returned code is "4,16,17,18,19,20,21,22,23", listing サービス種類 and
                    ' all eight compared columns.
                    strSpCode = String.Format("{0},{1},{2},{3},{4},{5},{6},{7},{8}", 4, 16, 17, 18, 19, 20, 21, 22, 23)
                    strErrMsg = "項目間の関連に誤りがあります。もう一度入力してください。"
                    Return False
                End If

            End If
        End If

        ' On success strSpCode receives the text "0", since the integer is converted on
        ' assignment, and the message is cleared to Nothing.
        strSpCode = 0
        strErrMsg = Nothing

        NEAG52_InputSpCheck_Proc = True

        Exit Function

NEAG52_InputSpCheck_Proc_Err:
        ' The message becomes the error number followed by the description, with no separator
        ' between them.
        strErrMsg = Err.Number & Err.Description
        NEAG52_InputSpCheck_Proc = False
        Exit Function

    End Function
#End Region

    ''' <summary>
    ''' Each tick rewrites the date panel only when the day text has changed, but refreshes the time
    ''' panel every time.
    ''' </summary>
    Private Sub Timer52_Tick(sender As Object, e As EventArgs) Handles Timer52.Tick

        If DateTime.Now.ToString("yyyy/MM/dd") <> _StatusBar1_Panel2.Text Then
            _StatusBar1_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        End If

        ' "HH:mm" is a 24-hour clock with no seconds, so the shown value changes at most once a
        ' minute, whatever the timer interval.
        _StatusBar1_Panel3.Text = DateTime.Now.ToString("HH:mm")

    End Sub

    ''' <summary>
    ''' After this runs, Enter moves to the next column in the grid and Shift+Enter to the previous
    ''' one, wrapping across row ends instead of using the grid's default Enter action.
    ''' </summary>
    Private Sub NEAG52_EditEnter()

        Dim pmapKey_EditEnter As New InputMap

        ' The WhenFocused map covers keystrokes while the grid itself has focus.
        pmapKey_EditEnter = NEAG52_vaSp.GetInputMap(InputMapMode.WhenFocused)
        pmapKey_EditEnter.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextColumnWrap)
        pmapKey_EditEnter.Put(New Keystroke(Keys.Enter, Keys.Shift), SpreadActions.MoveToPreviousColumnWrap)

        ' The WhenAncestorOfFocused map covers keystrokes while a cell editor inside the grid has
        ' focus, so Enter behaves the same during editing.
        pmapKey_EditEnter = NEAG52_vaSp.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        pmapKey_EditEnter.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.MoveToNextColumnWrap)
        pmapKey_EditEnter.Put(New Keystroke(Keys.Enter, Keys.Shift), SpreadActions.MoveToPreviousColumnWrap)

        ' Focus is then given to the grid so the new key bindings take effect at once.
        NEAG52_vaSp.Focus()

    End Sub

End Class
