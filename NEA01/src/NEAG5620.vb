' Validates the NEAG56 form's header fields and both tab pages (Tab21 and Tab22) in one function,
' walking the controls in a fixed order and stopping at the first failure. A failure returns
' False, with strCkPot naming one or more controls separated by spaces and strErrMsg holding the
' message. Success clears both and returns True. Date groups go through NEAG56_CheckEYMD for
' required entry and NEAG56_CheckVYMD for form, and NEAG56_CheckRYMD then compares four start/end
' pairs. Many checks tighten when the value read from the 異動区分 combo is "1", some only when the
' 要介護状態区分 value also differs from NEAG56_HIGAITOU, and code-list fields are looked up in arrays
' such as arrIDoKbn.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Text.RegularExpressions

Imports System.Runtime.InteropServices

Partial Public Class NEAG56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    ''' <param name="strCkPot">ポジション制御文字列（コントロール名が代入されます。複数の場合は半角スペースをつけて
    ''' 複数のコントロール名が代入されます）</param>
    ''' <param name="strErrMsg">処理で発生したエラーの場合のエラーメッセージ</param>
    ''' <returns>True: 正常
    '''          False: 処理で異常発生</returns>
    Private Function NEAG56_InputCheck(ByRef strCkPot As String, _
                                        ByRef strErrMsg As String) As Boolean

        ' Filled and shown only in the Catch block; validation messages go back to the caller
        ' through strErrMsg instead of being displayed here.
        Dim strMsg As String = String.Empty
        ' Reused for every NEAG56_CheckEYMD and NEAG56_CheckVYMD result; each call overwrites it,
        ' so it only reflects the latest date group tested.
        Dim blnRet As Boolean = False
        ' Holds the latest NEAG56_CheckRYMD result; 2 and 3 end the check, and any other value
        ' lets it go on to the next pair.
        Dim iResult As Integer = 0

        Dim lngRec As Integer = 0

        ' When this equals "1", many optional fields become required and the init marker g_strInit
        ' is forbidden for several more of them.
        Dim strSVSyubetu As String = String.Empty
        ' Compared with NEAG56_HIGAITOU to decide whether みなし区分, 公費負担上限額減額 and 訪問通所サービス支給限度基準額 are
        ' required.
        Dim strYoKaiGKubun As String = String.Empty

        ' Every check below returns as soon as it fails, so only the first problem in this order
        ' is reported; reordering the blocks changes which message and position the user sees when
        ' several fields are wrong at once.
        Try
            ' Both flags are read once, before the 異動区分 combo is itself validated further down, so
            ' they come from whatever text the combos hold now, even text that later fails the
            ' code-list check.
            strSVSyubetu = NEA_GetValue(Tab21.NEAG56_cboIdouKBN.Text, 1)
            strYoKaiGKubun = NEA_GetValue(Tab21.NEAG56_cboYoKaiGKBN.Text, 1)

            '-----------------------------------------------------------------------------------
            ' 入力必須項目をチェックする
            '-----------------------------------------------------------------------------------

            '被保険者番号（入力は必須）
            If NEAG56_txtHiHKNNo.Text = "" Then
                '未設定の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "NEAG56_txtHiHKNNo"
                ' Empty text is caught before the marker and format tests so that a blank field
                ' gets the "not set" message rather than a format message.
                strErrMsg = "被保険者番号が設定されていません。設定してください。"
                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If NEAG56_txtHiHKNNo.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "NEAG56_txtHiHKNNo"
                ' This field rejects the marker unconditionally, whatever 異動区分 holds.
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            '文字列＆長さチェック（文字列の先頭の文字を除いた残りが数字0～9であることを確認）
            If NEAG56_txtHiHKNNo.Text.StartsWith("H") Then
                ' The first character must be an uppercase "H" and the rest one or more ASCII
                ' digits; for the text "H" alone, Substring(1) is empty and fails the +
                ' quantifier.
                Dim m As Match = _
                Regex.Match(NEAG56_txtHiHKNNo.Text.Substring(1), "^[0-9]+$")

                ' For example "H12345678X" fails here because its tail is not all digits.
                If m.Success = False Then
                    '形式に誤りがある場合、エラーメッセージを表示し、コントロールにポジションを設定する
                    strCkPot = "NEAG56_txtHiHKNNo"
                    strErrMsg = "被保険者番号に誤りがあります。訂正してください。"
                    Return False
                End If
            Else
                '形式に誤りがある場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "NEAG56_txtHiHKNNo"
                ' Any text not starting with "H", such as "A123456789" or "h123456789", gets the
                ' same message as a bad tail, since StartsWith is case-sensitive.
                strErrMsg = "被保険者番号に誤りがあります。訂正してください。"
                Return False
            End If

            '半角10桁チェック
            If Not Len(NEAG56_txtHiHKNNo.Text) = 10 Then
                '桁数に誤りがある場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "NEAG56_txtHiHKNNo"
                ' Ten characters means "H" plus nine digits, e.g. "H123456789"; "H12" passes the
                ' format test above and stops here with the digit-count message.
                strErrMsg = "被保険者番号の桁数に誤りがあります。もう一度入力してください。"
                Return False
            End If

            '異動年月日（入力は必須）
            blnRet = NEAG56_CheckEYMD(NEAG56_cboIDoYMDGG.Text, NEAG56_cboIDoYMDYY.Text, NEAG56_cboIDoYMDMM.Text, NEAG56_cboIDoYMDDD.Text, DateChkType.Required)

            ' NEAG56_CheckEYMD gets the four combo parts and DateChkType.Required; this date group
            ' is the only one in the method that uses that mode, the others using RequiredNewOnly
            ' variants.
            If Not blnRet Then
                ' 必須項目がすべて未設定（初期化状態）の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "NEAG56_cboIDoYMDGG NEAG56_cboIDoYMDYY NEAG56_cboIDoYMDMM NEAG56_cboIDoYMDDD"
                ' strCkPot lists all four date combos separated by single spaces, so the caller
                ' receives the whole group rather than one control.
                strErrMsg = "異動年月日が設定されていません。設定してください。"
                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If NEAG56_cboIDoYMDGG.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "NEAG56_cboIDoYMDGG NEAG56_cboIDoYMDYY NEAG56_cboIDoYMDMM NEAG56_cboIDoYMDDD"
                ' Only the GG combo of the group is compared with the marker; the YY, MM and DD
                ' combos are not tested for it here.
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            '年月日チェック
            blnRet = NEAG56_CheckVYMD(NEAG56_cboIDoYMDGG.Text, NEAG56_cboIDoYMDYY.Text, NEAG56_cboIDoYMDMM.Text, NEAG56_cboIDoYMDDD.Text, False)

            ' False is passed as the last argument for every date group that already went through
            ' NEAG56_CheckEYMD, while True is passed for groups that have no NEAG56_CheckEYMD
            ' call.
            If Not blnRet Then
                ' 未入力分がある（片入力の）場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "NEAG56_cboIDoYMDGG NEAG56_cboIDoYMDYY NEAG56_cboIDoYMDMM NEAG56_cboIDoYMDDD"

                strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            '証記載保険者番号（入力は必須）
            If NEAG56_txtKiSaiHKNNo.Text = "" Then
                '未設定の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "NEAG56_txtKiSaiHKNNo"
                strErrMsg = "証記載保険者番号が設定されていません。設定してください。"
                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If NEAG56_txtKiSaiHKNNo.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "NEAG56_txtKiSaiHKNNo"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                ' Rejected unconditionally, like the marker on the other header numbers.
                Return False
            End If

            '文字列＆長さチェック（文字列が数字0～9であることを確認）
            Dim m1 As Match = _
              Regex.Match(NEAG56_txtKiSaiHKNNo.Text, "^[0-9]+$")

            ' The digit test comes before the length test, so "12A456" gets the non-digit message
            ' and "12345" the digit-count message.
            If m1.Success = False Then
                '値が数字以外の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "NEAG56_txtKiSaiHKNNo"
                strErrMsg = "証記載保険者番号に数字以外の値が入力されています。もう一度入力してください。"
                Return False
            End If

            '半角6桁チェック
            If Not Len(NEAG56_txtKiSaiHKNNo.Text) = 6 Then
                '桁数に誤りがある場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "NEAG56_txtKiSaiHKNNo"
                ' Exactly six digits pass, e.g. "123456"; "1234567" stops here.
                strErrMsg = "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"
                Return False
            End If

            '公費負担者番号（入力は必須）
            If NEAG56_txtKouhiFutanNo.Text = "" Then
                '未設定の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "NEAG56_txtKouhiFutanNo"
                strErrMsg = "公費負担者番号が設定されていません。設定してください。"
                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If NEAG56_txtKouhiFutanNo.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "NEAG56_txtKouhiFutanNo"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            '文字列＆長さチェック（文字列が数字0～9であることを確認）
            Dim m2 As Match = _
              Regex.Match(NEAG56_txtKouhiFutanNo.Text, "^[0-9]+$")

            If m2.Success = False Then
                '値が数字以外の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "NEAG56_txtKouhiFutanNo"
                strErrMsg = "公費負担者番号に数字以外の値が入力されています。もう一度入力してください。"

                Return False
            End If

            '半角8桁チェック
            If Not Len(NEAG56_txtKouhiFutanNo.Text) = 8 Then
                '桁数に誤りがある場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "NEAG56_txtKouhiFutanNo"
                ' Exactly eight digits pass, e.g. "12345678"; the digit test runs first, in the
                ' same order as for 証記載保険者番号.
                strErrMsg = "公費負担者番号の桁数に誤りがあります。もう一度入力してください。"
                Return False
            End If


            '異動区分（入力は必須）
            If Tab21.NEAG56_cboIdouKBN.Text = "" Then
                '未設定の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboIdouKBN"
                ' Position names for controls reached through Tab21 carry a "Tab21_" prefix joined
                ' by an underscore instead of the dotted path used in the code.
                strErrMsg = "異動区分が設定されていません。設定してください。"

                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab21.NEAG56_cboIdouKBN.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboIdouKBN"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                ' The marker is rejected before the code-list lookup, so it always gets the
                ' initialisation message rather than the code-list one.
                Return False
            End If

            '区分コードに設定されていない値が選択されていないことをチェック
            If Array.IndexOf(arrIDoKbn, Tab21.NEAG56_cboIdouKBN.Text) < 0 Then
                '区分コードに設定されていない値が選択されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboIdouKBN"
                ' Array.IndexOf compares the exact combo text with each element of arrIDoKbn; any
                ' typed text that matches no element, even by a single space, gives -1 and this
                ' message.
                strErrMsg = "異動区分に誤りがあります。もう一度入力してください。"
                Return False
            End If

            '異動事由（入力は必須）
            If Tab21.NEAG56_cboIDoJiYu.Text = "" Then
                '未設定の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboIDoJiYu"
                strErrMsg = "異動事由が設定されていません。設定してください。"

                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab21.NEAG56_cboIDoJiYu.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboIDoJiYu"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            '区分コードに設定されていない値が選択されていないことをチェック
            If Array.IndexOf(arrIDoJiYu, Tab21.NEAG56_cboIDoJiYu.Text) < 0 Then
                '区分コードに設定されていない値が選択されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboIDoJiYu"
                ' arrIDoJiYu is searched without an emptiness guard because the field was already
                ' required to be non-empty just above.
                strErrMsg = "異動事由に誤りがあります。もう一度入力してください。"
                Return False
            End If

            ' The name is required only when 異動区分 is "1"; for other values an empty name passes,
            ' and the kana and length tests below skip it because they are guarded by a non-empty
            ' test.
            If strSVSyubetu = "1" Then
                '被保険者氏名ｶﾅ（入力は必須）
                If Tab21.NEAG56_txtHiHKNKaNa.Text = "" Then
                    '未設定の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_txtHiHKNKaNa"
                    strErrMsg = "被保険者氏名ｶﾅが設定されていません。設定してください。"
                    Return False
                End If
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab21.NEAG56_txtHiHKNKaNa.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_txtHiHKNKaNa"
                ' Unlike the required test above, the marker test on the name runs whatever 異動区分
                ' holds.
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            '被保険者氏名ｶﾅは半角全てがカタカナであることをチェック
            If Not Tab21.NEAG56_txtHiHKNKaNa.Text = "" Then
                ' Len counts characters and GetByteCount counts bytes in the system default
                ' encoding, so the two match only when every character takes one byte; a
                ' full-width character takes more than one byte in a multibyte code page and makes
                ' the counts differ.
                If Not Len(Tab21.NEAG56_txtHiHKNKaNa.Text) = Encoding.Default.GetByteCount(Tab21.NEAG56_txtHiHKNKaNa.Text) Then
                    '全てがカタカナではない場合、エラーメッセージを表示し、
                    '該当のコントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_txtHiHKNKaNa"
                    strErrMsg = "被保険者氏名ｶﾅに半角カタカナ以外の値が入力されています。もう一度入力してください。"
                    Return False
                End If
            End If

            '氏名の長さチェック(20でもよいのだが、スペース考慮＆ほかと同じように４つのtextboxをチェックするように25としておきます
            If Not Tab21.NEAG56_txtHiHKNKaNa.Text = "" Then
                ' Runs after the single-byte test, so 26 half-width characters reach this message
                ' while multibyte input has already been rejected above.
                If Len(Tab21.NEAG56_txtHiHKNKaNa.Text) > 25 Then
                    '桁数に誤りがある場合、エラーメッセージを表示し、
                    '該当のコントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_txtHiHKNKaNa"
                    strErrMsg = "被保険者氏名ｶﾅの桁数に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If

            '生年月日（入力は必須）
            blnRet = NEAG56_CheckEYMD(Tab21.NEAG56_cboBirthdayGG.Text, _
                                      Tab21.NEAG56_cboBirthdayYY.Text, _
                                      Tab21.NEAG56_cboBirthdayMM.Text, _
                                      Tab21.NEAG56_cboBirthdayDD.Text, DateChkType.RequiredNewOnly)

            ' DateChkType.RequiredNewOnly is used here and for 資格取得年月日; what that mode demands is
            ' decided inside NEAG56_CheckEYMD, and a False result is reported as the date not
            ' being set.
            If Not blnRet Then
                ' 必須項目がすべて未設定（初期化状態）の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboBirthdayGG Tab21_NEAG56_cboBirthdayYY Tab21_NEAG56_cboBirthdayMM Tab21_NEAG56_cboBirthdayDD"
                strErrMsg = "生年月日が設定されていません。設定してください。"
                Return False
            End If

            ' 初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab21.NEAG56_cboBirthdayGG.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboBirthdayGG Tab21_NEAG56_cboBirthdayYY Tab21_NEAG56_cboBirthdayMM Tab21_NEAG56_cboBirthdayDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                ' The marker test on the birthday GG combo is unconditional, unlike the optional
                ' date groups further down.
                Return False
            End If

            ' 年月日チェック
            blnRet = NEAG56_CheckVYMD(Tab21.NEAG56_cboBirthdayGG.Text, _
                                      Tab21.NEAG56_cboBirthdayYY.Text, _
                                      Tab21.NEAG56_cboBirthdayMM.Text, _
                                      Tab21.NEAG56_cboBirthdayDD.Text, False)

            If Not blnRet Then
                ' 未入力分がある（片入力の）場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboBirthdayGG Tab21_NEAG56_cboBirthdayYY Tab21_NEAG56_cboBirthdayMM Tab21_NEAG56_cboBirthdayDD"

                strErrMsg = "入力した生年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            ' 性別 is required only for 異動区分 "1"; for other values the marker and code-list tests
            ' below still run when text is present.
            If strSVSyubetu = "1" Then
                '性別（入力は必須）
                If Tab21.NEAG56_cboSex.Text = "" Then
                    '未設定の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboSex"
                    strErrMsg = "性別が設定されていません。設定してください。"
                    Return False
                End If
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab21.NEAG56_cboSex.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboSex"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            '区分コードに設定されていない値が選択されていないことをチェック
            If Not Tab21.NEAG56_cboSex.Text = "" Then
                ' The lookup is skipped for empty text, so an empty 性別 passes whenever 異動区分 is not
                ' "1".
                If Array.IndexOf(arrSex, Tab21.NEAG56_cboSex.Text) < 0 Then
                    '区分コードに設定されていない値が選択されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboSex"
                    strErrMsg = "性別に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If

            '資格取得年月日（入力は必須）
            blnRet = NEAG56_CheckEYMD(Tab21.NEAG56_cboSKAKGetYMDGG.Text, _
                                      Tab21.NEAG56_cboSKAKGetYMDYY.Text, _
                                      Tab21.NEAG56_cboSKAKGetYMDMM.Text, _
                                      Tab21.NEAG56_cboSKAKGetYMDDD.Text, DateChkType.RequiredNewOnly)

            ' This group is later paired with 資格喪失年月日 in the order check near the end of the
            ' function.
            If Not blnRet Then
                ' 必須項目がすべて未設定（初期化状態）の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboSKAKGetYMDGG Tab21_NEAG56_cboSKAKGetYMDYY Tab21_NEAG56_cboSKAKGetYMDMM Tab21_NEAG56_cboSKAKGetYMDDD"
                strErrMsg = "資格取得年月日が設定されていません。設定してください。"
                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab21.NEAG56_cboSKAKGetYMDGG.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboSKAKGetYMDGG Tab21_NEAG56_cboSKAKGetYMDYY Tab21_NEAG56_cboSKAKGetYMDMM Tab21_NEAG56_cboSKAKGetYMDDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            ' 年月日チェック
            blnRet = NEAG56_CheckVYMD(Tab21.NEAG56_cboSKAKGetYMDGG.Text, _
                                      Tab21.NEAG56_cboSKAKGetYMDYY.Text, _
                                      Tab21.NEAG56_cboSKAKGetYMDMM.Text, _
                                      Tab21.NEAG56_cboSKAKGetYMDDD.Text, False)

            If Not blnRet Then
                ' 未入力分がある（片入力の）場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboSKAKGetYMDGG Tab21_NEAG56_cboSKAKGetYMDYY Tab21_NEAG56_cboSKAKGetYMDMM Tab21_NEAG56_cboSKAKGetYMDDD"

                strErrMsg = "入力した資格取得年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            '資格喪失年月日
            If strSVSyubetu = "1" Then
                ' The marker on 資格喪失年月日 is forbidden only when 異動区分 is "1"; for other values a GG
                ' equal to g_strInit goes on to NEAG56_CheckVYMD with True.
                If Tab21.NEAG56_cboSKAKLosYMDGG.Text = g_strInit Then
                    '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboSKAKLosYMDGG Tab21_NEAG56_cboSKAKLosYMDYY Tab21_NEAG56_cboSKAKLosYMDMM Tab21_NEAG56_cboSKAKLosYMDDD"
                    strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                    Return False
                End If
            End If

            '年月日チェック
            blnRet = NEAG56_CheckVYMD(Tab21.NEAG56_cboSKAKLosYMDGG.Text, _
                                      Tab21.NEAG56_cboSKAKLosYMDYY.Text, _
                                      Tab21.NEAG56_cboSKAKLosYMDMM.Text, _
                                      Tab21.NEAG56_cboSKAKLosYMDDD.Text, True)

            ' 資格喪失年月日 has no required check, so this form check and the later order check against
            ' 資格取得年月日 are its only validation here.
            If Not blnRet Then
                ' 未入力分がある（片入力の）場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboSKAKLosYMDGG Tab21_NEAG56_cboSKAKLosYMDYY Tab21_NEAG56_cboSKAKLosYMDMM Tab21_NEAG56_cboSKAKLosYMDDD"

                strErrMsg = "入力した資格喪失年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            If strSVSyubetu = "1" Then
                ' みなし区分 becomes required only when both conditions hold, 異動区分 "1" and a 要介護状態区分
                ' value other than NEAG56_HIGAITOU; e.g. with 異動区分 "2" it may stay empty.
                If strYoKaiGKubun <> NEAG56_HIGAITOU Then
                    'みなし区分（入力は必須）
                    If Tab21.NEAG56_cboMYoKaiGKBN.Text = "" Then
                        '未設定の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                        strCkPot = "Tab21_NEAG56_cboMYoKaiGKBN"
                        strErrMsg = "みなし区分が設定されていません。設定してください。"
                        Return False
                    End If
                End If
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab21.NEAG56_cboMYoKaiGKBN.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboMYoKaiGKBN"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            '区分コードに設定されていない値が選択されていないことをチェック
            If Not Tab21.NEAG56_cboMYoKaiGKBN.Text = "" Then
                ' Reached only with non-empty text that is not the marker, because the marker was
                ' rejected just above; arrMYoKaiGKbn must contain the exact combo text.
                If Array.IndexOf(arrMYoKaiGKbn, Tab21.NEAG56_cboMYoKaiGKBN.Text) < 0 Then
                    '区分コードに設定されていない値が選択されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboMYoKaiGKBN"
                    strErrMsg = "みなし区分に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If

            ' 要介護状態区分 is required for 異動区分 "1", but its value was already read into strYoKaiGKubun
            ' at the top, before this check runs.
            If strSVSyubetu = "1" Then
                '要介護状態区分（入力は必須）
                If Tab21.NEAG56_cboYoKaiGKBN.Text = "" Then
                    '未設定の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboYoKaiGKBN"
                    strErrMsg = "要介護状態区分が設定されていません。設定してください。"
                    Return False
                End If
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab21.NEAG56_cboYoKaiGKBN.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboYoKaiGKBN"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            '区分コードに設定されていない値が選択されていないことをチェック
            If Not Tab21.NEAG56_cboYoKaiGKBN.Text = "" Then
                ' An empty combo skips the lookup, so when 異動区分 is not "1" this field may stay
                ' empty.
                If Array.IndexOf(arrYoKaiGKbn, Tab21.NEAG56_cboYoKaiGKBN.Text) < 0 Then
                    '区分コードに設定されていない値が選択されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboYoKaiGKBN"
                    strErrMsg = "要介護状態区分に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If

            '認定開始中年月日（入力は必須）
            blnRet = NEAG56_CheckEYMD(Tab21.NEAG56_cboNyuKoStrYMDGG.Text, _
                                      Tab21.NEAG56_cboNyuKoStrYMDYY.Text, _
                                      Tab21.NEAG56_cboNyuKoStrYMDMM.Text, _
                                      Tab21.NEAG56_cboNyuKoStrYMDDD.Text, DateChkType.RequiredNewOnly1)

            ' RequiredNewOnly1 is passed for this start date and for 管理開始年月日, and RequiredNewOnly2
            ' for the matching end dates; each pair is compared later with NEAG56_CheckRYMD.
            If Not blnRet Then
                ' 必須項目がすべて未設定（初期化状態）の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboNyuKoStrYMDGG Tab21_NEAG56_cboNyuKoStrYMDYY Tab21_NEAG56_cboNyuKoStrYMDMM Tab21_NEAG56_cboNyuKoStrYMDDD"
                strErrMsg = "要介護認定開始年月日が設定されていません。設定してください。"
                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab21.NEAG56_cboNyuKoStrYMDGG.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboNyuKoStrYMDGG Tab21_NEAG56_cboNyuKoStrYMDYY Tab21_NEAG56_cboNyuKoStrYMDMM Tab21_NEAG56_cboNyuKoStrYMDDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            ' 年月日チェック
            blnRet = NEAG56_CheckVYMD(Tab21.NEAG56_cboNyuKoStrYMDGG.Text, _
                                      Tab21.NEAG56_cboNyuKoStrYMDYY.Text, _
                                      Tab21.NEAG56_cboNyuKoStrYMDMM.Text, _
                                      Tab21.NEAG56_cboNyuKoStrYMDDD.Text, False)

            If Not blnRet Then
                ' 未入力分がある（片入力の）場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboNyuKoStrYMDGG Tab21_NEAG56_cboNyuKoStrYMDYY Tab21_NEAG56_cboNyuKoStrYMDMM Tab21_NEAG56_cboNyuKoStrYMDDD"

                strErrMsg = "入力した要介護認定開始年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            '認定終了中年月日（入力は必須）
            blnRet = NEAG56_CheckEYMD(Tab21.NEAG56_cboNyuKoEndYMDGG.Text, _
                                      Tab21.NEAG56_cboNyuKoEndYMDYY.Text, _
                                      Tab21.NEAG56_cboNyuKoEndYMDMM.Text, _
                                      Tab21.NEAG56_cboNyuKoEndYMDDD.Text, DateChkType.RequiredNewOnly2)

            ' Same required, marker and form sequence as the start date, but with
            ' RequiredNewOnly2.
            If Not blnRet Then
                ' 必須項目がすべて未設定（初期化状態）の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboNyuKoEndYMDGG Tab21_NEAG56_cboNyuKoEndYMDYY Tab21_NEAG56_cboNyuKoEndYMDMM Tab21_NEAG56_cboNyuKoEndYMDDD"
                strErrMsg = "要介護認定終了年月日が設定されていません。設定してください。"
                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab21.NEAG56_cboNyuKoEndYMDGG.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboNyuKoEndYMDGG Tab21_NEAG56_cboNyuKoEndYMDYY Tab21_NEAG56_cboNyuKoEndYMDMM Tab21_NEAG56_cboNyuKoEndYMDDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            ' 年月日チェック
            blnRet = NEAG56_CheckVYMD(Tab21.NEAG56_cboNyuKoEndYMDGG.Text, _
                                      Tab21.NEAG56_cboNyuKoEndYMDYY.Text, _
                                      Tab21.NEAG56_cboNyuKoEndYMDMM.Text, _
                                      Tab21.NEAG56_cboNyuKoEndYMDDD.Text, False)

            If Not blnRet Then
                ' 未入力分がある（片入力の）場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboNyuKoEndYMDGG Tab21_NEAG56_cboNyuKoEndYMDYY Tab21_NEAG56_cboNyuKoEndYMDMM Tab21_NEAG56_cboNyuKoEndYMDDD"

                strErrMsg = "入力した要介護認定終了年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            ' The marker on 居宅サービス計画作成区分 is rejected only under 異動区分 "1"; for other values it
            ' passes, and the code-list test below explicitly skips it.
            If strSVSyubetu = "1" Then
                '居宅サービス計画作成区分
                If Tab21.NEAG56_cboSaKuSeiKBN.Text = g_strInit Then
                    '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboSaKuSeiKBN"
                    strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                    Return False
                End If
            End If

            '居宅サービス計画作成区分
            If Tab21.NEAG56_cboSaKuSeiKBN.Text <> "" AndAlso Tab21.NEAG56_cboSaKuSeiKBN.Text <> g_strInit Then
                '区分コードに設定されていない値が選択されていないことをチェック
                If Array.IndexOf(arrSaKuSeiKbn, Tab21.NEAG56_cboSaKuSeiKBN.Text) < 0 Then
                    '区分コードに設定されていない値が選択されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboSaKuSeiKBN"
                    ' Non-empty text that is neither the marker nor an element of arrSaKuSeiKbn
                    ' stops here; an empty combo is accepted in every case.
                    strErrMsg = "居宅サービス計画作成区分に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If

            If strSVSyubetu = "1" Then
                '居宅介護支援事業所番号
                If Tab21.NEAG56_txtSienJGYSyoNo.Text = g_strInit Then
                    '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_txtSienJGYSyoNo"
                    ' The marker on 居宅介護支援事業所番号 is forbidden only when 異動区分 is "1"; for other
                    ' values the guarded format tests below skip it.
                    strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                    Return False
                End If
            End If

            '居宅介護支援事業所を設定している場合
            If Tab21.NEAG56_txtSienJGYSyoNo.Text <> "" AndAlso _
               Tab21.NEAG56_txtSienJGYSyoNo.Text <> g_strInit Then
                '居宅介護支援事業所番号は規定英数字であることをチェック
                Dim m As Match = _
                    Regex.Match(Tab21.NEAG56_txtSienJGYSyoNo.Text, "^[0-9]{2}[0-9A-HJ-NPR-Z][0-9]+$")

                ' The pattern needs two digits, then one digit or an uppercase letter other than
                ' I, O and Q, then one or more digits; e.g. "13A1234567" passes and "13I1234567"
                ' fails here.
                If m.Success = False Then
                    '規定英数字以外の場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_txtSienJGYSyoNo"
                    strErrMsg = "居宅介護支援事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"
                    Return False
                End If

                '半角10桁チェック
                If Not Len(Tab21.NEAG56_txtSienJGYSyoNo.Text) = 10 Then
                    '桁数に誤りがある場合、エラーメッセージを表示し、コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_txtSienJGYSyoNo"
                    ' Together with the pattern, ten characters means two digits, the
                    ' letter-or-digit position and seven digits; "13A12345" matches the pattern
                    ' and stops here.
                    strErrMsg = "居宅介護支援事業所番号の桁数に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If

            If strSVSyubetu = "1" Then
                '居宅サービス計画適用開始年月日
                If Tab21.NEAG56_cboKTKPLNStrYMDGG.Text = g_strInit Then
                    '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboKTKPLNStrYMDGG Tab21_NEAG56_cboKTKPLNStrYMDYY Tab21_NEAG56_cboKTKPLNStrYMDMM Tab21_NEAG56_cboKTKPLNStrYMDDD"
                    ' For 異動区分 "1" the marker is forbidden on the GG combo; for other values the
                    ' group goes straight to NEAG56_CheckVYMD.
                    strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                    Return False
                End If
            End If

            ' 年月日チェック
            blnRet = NEAG56_CheckVYMD(Tab21.NEAG56_cboKTKPLNStrYMDGG.Text, _
                                      Tab21.NEAG56_cboKTKPLNStrYMDYY.Text, _
                                      Tab21.NEAG56_cboKTKPLNStrYMDMM.Text, _
                                      Tab21.NEAG56_cboKTKPLNStrYMDDD.Text, True)

            ' This group, like its end date and 申請年月日, has no NEAG56_CheckEYMD call, so True is
            ' passed to NEAG56_CheckVYMD.
            If Not blnRet Then
                ' 未入力分がある（片入力の）場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboKTKPLNStrYMDGG Tab21_NEAG56_cboKTKPLNStrYMDYY Tab21_NEAG56_cboKTKPLNStrYMDMM Tab21_NEAG56_cboKTKPLNStrYMDDD"

                strErrMsg = "入力した居宅サービス計画適用開始年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            If strSVSyubetu = "1" Then
                '居宅サービス計画適用終了年月日
                If Tab21.NEAG56_cboKTKPLNEndYMDGG.Text = g_strInit Then
                    '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboKTKPLNEndYMDGG Tab21_NEAG56_cboKTKPLNEndYMDYY Tab21_NEAG56_cboKTKPLNEndYMDMM Tab21_NEAG56_cboKTKPLNEndYMDDD"
                    strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                    Return False
                End If
            End If

            ' 年月日チェック
            blnRet = NEAG56_CheckVYMD(Tab21.NEAG56_cboKTKPLNEndYMDGG.Text, _
                                      Tab21.NEAG56_cboKTKPLNEndYMDYY.Text, _
                                      Tab21.NEAG56_cboKTKPLNEndYMDMM.Text, _
                                      Tab21.NEAG56_cboKTKPLNEndYMDDD.Text, True)

            ' The start and end of the plan period are each checked alone here; their order is
            ' compared near the end.
            If Not blnRet Then
                ' 未入力分がある（片入力の）場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboKTKPLNEndYMDGG Tab21_NEAG56_cboKTKPLNEndYMDYY Tab21_NEAG56_cboKTKPLNEndYMDMM Tab21_NEAG56_cboKTKPLNEndYMDDD"

                strErrMsg = "入力した居宅サービス計画適用終了年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            If strSVSyubetu = "1" Then
                '変更申請中区分
                If Tab21.NEAG56_cboHNSNSeiKBN.Text = g_strInit Then
                    '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboHNSNSeiKBN"
                    strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                    Return False
                End If
            End If

            '変更申請中区分
            If Not Tab21.NEAG56_cboHNSNSeiKBN.Text = "" AndAlso Not Tab21.NEAG56_cboHNSNSeiKBN.Text = g_strInit Then
                '区分コードに設定されていない値が選択されていないことをチェック
                If Array.IndexOf(arrHNSNSeiKbn, Tab21.NEAG56_cboHNSNSeiKBN.Text) < 0 Then
                    '区分コードに設定されていない値が選択されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboHNSNSeiKBN"
                    ' Only non-empty, non-marker text is looked up in arrHNSNSeiKbn, so an empty
                    ' 変更申請中区分 is accepted whatever 異動区分 holds.
                    strErrMsg = "変更申請中区分に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If

            If strSVSyubetu = "1" Then
                '申請年月日
                If Tab21.NEAG56_cboSNSeiYMDGG.Text = g_strInit Then
                    '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboSNSeiYMDGG Tab21_NEAG56_cboSNSeiYMDYY Tab21_NEAG56_cboSNSeiYMDMM Tab21_NEAG56_cboSNSeiYMDDD"
                    strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                    Return False
                End If
            End If

            ' 年月日チェック
            blnRet = NEAG56_CheckVYMD(Tab21.NEAG56_cboSNSeiYMDGG.Text, _
                                      Tab21.NEAG56_cboSNSeiYMDYY.Text, _
                                      Tab21.NEAG56_cboSNSeiYMDMM.Text, _
                                      Tab21.NEAG56_cboSNSeiYMDDD.Text, True)

            ' 申請年月日 is not paired with any other date in this method, so form is its only test.
            If Not blnRet Then
                ' 未入力分がある（片入力の）場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboSNSeiYMDGG Tab21_NEAG56_cboSNSeiYMDYY Tab21_NEAG56_cboSNSeiYMDMM Tab21_NEAG56_cboSNSeiYMDDD"

                strErrMsg = "入力した申請年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            If strSVSyubetu = "1" Then
                ' Follows the same two-level rule as みなし区分: required only for 異動区分 "1" together
                ' with a 要介護状態区分 value other than NEAG56_HIGAITOU.
                If strYoKaiGKubun <> NEAG56_HIGAITOU Then
                    '公費負担上限額減額等（履行開始後）（入力は必須）
                    If Tab21.NEAG56_cboKoHiFTJGNum.Text = "" Then
                        '未設定の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                        strCkPot = "Tab21_NEAG56_cboKoHiFTJGNum"
                        strErrMsg = "公費負担上限額減額が設定されていません。設定してください。"
                        Return False
                    End If
                End If
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab21.NEAG56_cboKoHiFTJGNum.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab21_NEAG56_cboKoHiFTJGNum"
                ' Unconditional, so the marker is never accepted for 公費負担上限額減額, even where the
                ' field is optional.
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            '区分コードに設定されていない値が選択されていないことをチェック
            If Not Tab21.NEAG56_cboKoHiFTJGNum.Text = "" Then
                If Array.IndexOf(arrKoHiFTJGNum, Tab21.NEAG56_cboKoHiFTJGNum.Text) < 0 Then
                    '区分コードに設定されていない値が選択されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboKoHiFTJGNum"
                    strErrMsg = "公費負担上限額減額に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If

            If strSVSyubetu = "1" Then
                '申請種別
                If Tab21.NEAG56_cboSNSeiSBT.Text = g_strInit Then
                    '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboSNSeiSBT"
                    strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                    Return False
                End If
            End If

            '申請種別
            If Not Tab21.NEAG56_cboSNSeiSBT.Text = "" AndAlso Not Tab21.NEAG56_cboSNSeiSBT.Text = g_strInit Then
                '区分コードに設定されていない値が選択されていないことをチェック
                If Array.IndexOf(arrSNSeiSbt, Tab21.NEAG56_cboSNSeiSBT.Text) < 0 Then
                    '区分コードに設定されていない値が選択されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab21_NEAG56_cboSNSeiSBT"
                    ' arrSNSeiSbt is searched like the other code lists; an empty or marker 申請種別
                    ' skips the lookup.
                    strErrMsg = "申請種別に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If


            'Tab２！！


            If strSVSyubetu = "1" Then
                ' The Tab22 fields start here, and their position names carry the "Tab22_" prefix.
                If strYoKaiGKubun <> NEAG56_HIGAITOU Then
                    '訪問通所サービス支給限度基準額（入力は必須）
                    If Tab22.NEAG56_txtHMNGNDGK.Text = "" Then
                        '未設定の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                        strCkPot = "Tab22_NEAG56_txtHMNGNDGK"
                        strErrMsg = "訪問通所サービス支給限度基準額が設定されていません。設定してください。"
                        ' Required only under the same two conditions as みなし区分 and 公費負担上限額減額.
                        Return False
                    End If
                End If
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab22.NEAG56_txtHMNGNDGK.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab22_NEAG56_txtHMNGNDGK"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                ' The marker is rejected for this amount regardless of 異動区分.
                Return False
            End If

            '訪問通所サービス支給限度基準額
            If Not Tab22.NEAG56_txtHMNGNDGK.Text = "" Then
                ' 文字列＆長さチェック（文字列が数字0～9であることを確認）
                Dim m As Match = _
                    Regex.Match(Tab22.NEAG56_txtHMNGNDGK.Text, "^[0-9]+$")

                ' Only ASCII digits pass, so text such as "1,000" or " 500" stops here before CInt
                ' sees it.
                If m.Success = False Then
                    '値が数字以外の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                    strCkPot = "Tab22_NEAG56_txtHMNGNDGK"
                    strErrMsg = "訪問通所サービス支給限度基準額に数字以外の値が入力されています。もう一度入力してください。"
                    Return False
                End If
            End If

            '訪問通所サービス支給限度基準額
            If Not Tab22.NEAG56_txtHMNGNDGK.Text = "" Then
                ' 有効範囲チェック
                If CInt(Tab22.NEAG56_txtHMNGNDGK.Text) > 999999 Then
                    'エラー処理
                    strCkPot = "Tab22_NEAG56_txtHMNGNDGK"
                    ' "999999" passes and "1000000" stops here; a digit string beyond the Integer
                    ' range makes CInt throw instead, which ends in the Catch block with its own
                    ' message box.
                    strErrMsg = "入力した訪問通所サービス支給限度基準額が有効範囲を超えています。もう一度入力してください。"
                    Return False
                End If
            End If

            '管理開始年月日
            blnRet = NEAG56_CheckEYMD(Tab22.NEAG56_cboHMNGNDStrYMDGG.Text, _
                                      Tab22.NEAG56_cboHMNGNDStrYMDYY.Text, _
                                      Tab22.NEAG56_cboHMNGNDStrYMDMM.Text, _
                                      Tab22.NEAG56_cboHMNGNDStrYMDDD.Text, DateChkType.RequiredNewOnly1)

            If Not blnRet Then
                ' 必須項目がすべて未設定（初期化状態）の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab22_NEAG56_cboHMNGNDStrYMDGG Tab22_NEAG56_cboHMNGNDStrYMDYY Tab22_NEAG56_cboHMNGNDStrYMDMM Tab22_NEAG56_cboHMNGNDStrYMDDD"
                strErrMsg = "管理開始年月日が設定されていません。設定してください。"
                ' 管理開始年月日 uses RequiredNewOnly1 like 要介護認定開始年月日.
                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab22.NEAG56_cboHMNGNDStrYMDGG.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab22_NEAG56_cboHMNGNDStrYMDGG Tab22_NEAG56_cboHMNGNDStrYMDYY Tab22_NEAG56_cboHMNGNDStrYMDMM Tab22_NEAG56_cboHMNGNDStrYMDDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                ' Both 管理 date groups go through the same required, marker and form sequence as
                ' the Tab21 認定 dates.
                Return False
            End If

            ' 年月日チェック
            blnRet = NEAG56_CheckVYMD(Tab22.NEAG56_cboHMNGNDStrYMDGG.Text, _
                                      Tab22.NEAG56_cboHMNGNDStrYMDYY.Text, _
                                      Tab22.NEAG56_cboHMNGNDStrYMDMM.Text, _
                                      Tab22.NEAG56_cboHMNGNDStrYMDDD.Text, False)

            If Not blnRet Then
                ' 未入力分がある（片入力の）場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab22_NEAG56_cboHMNGNDStrYMDGG Tab22_NEAG56_cboHMNGNDStrYMDYY Tab22_NEAG56_cboHMNGNDStrYMDMM Tab22_NEAG56_cboHMNGNDStrYMDDD"

                strErrMsg = "入力した管理開始年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            '管理終了年月日
            blnRet = NEAG56_CheckEYMD(Tab22.NEAG56_cboHMNGNDEndYMDGG.Text, _
                                      Tab22.NEAG56_cboHMNGNDEndYMDYY.Text, _
                                      Tab22.NEAG56_cboHMNGNDEndYMDMM.Text, _
                                      Tab22.NEAG56_cboHMNGNDEndYMDDD.Text, DateChkType.RequiredNewOnly2)

            If Not blnRet Then
                ' 必須項目がすべて未設定（初期化状態）の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab22_NEAG56_cboHMNGNDEndYMDGG Tab22_NEAG56_cboHMNGNDEndYMDYY Tab22_NEAG56_cboHMNGNDEndYMDMM Tab22_NEAG56_cboHMNGNDEndYMDDD"
                strErrMsg = "管理終了年月日が設定されていません。設定してください。"
                ' 管理終了年月日 uses RequiredNewOnly2 like 要介護認定終了年月日.
                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab22.NEAG56_cboHMNGNDEndYMDGG.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab22_NEAG56_cboHMNGNDEndYMDGG Tab22_NEAG56_cboHMNGNDEndYMDYY Tab22_NEAG56_cboHMNGNDEndYMDMM Tab22_NEAG56_cboHMNGNDEndYMDDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            ' 年月日チェック
            blnRet = NEAG56_CheckVYMD(Tab22.NEAG56_cboHMNGNDEndYMDGG.Text, _
                                      Tab22.NEAG56_cboHMNGNDEndYMDYY.Text, _
                                      Tab22.NEAG56_cboHMNGNDEndYMDMM.Text, _
                                      Tab22.NEAG56_cboHMNGNDEndYMDDD.Text, False)

            If Not blnRet Then
                ' 未入力分がある（片入力の）場合、エラーメッセージを表示し、コントロールにポジションを設定する
                strCkPot = "Tab22_NEAG56_cboHMNGNDEndYMDGG Tab22_NEAG56_cboHMNGNDEndYMDYY Tab22_NEAG56_cboHMNGNDEndYMDMM Tab22_NEAG56_cboHMNGNDEndYMDDD"

                strErrMsg = "入力した管理終了年月日が日付形式ではありません。もう一度入力してください。"
                Return False
            End If

            '初期値設定不可用のアンダースコアが設定されているかをチェック
            If Tab22.NEAG56_txtKouikiHIHKNNo.Text = g_strInit Then
                '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                'コントロールにポジションを設定する
                strCkPot = "Tab22_NEAG56_txtKouikiHIHKNNo"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                Return False
            End If

            ' 広域（政令市）保険者番号 is optional in every case: the marker is always rejected, and an empty
            ' box skips both the digit and the six-digit tests.
            If Not Tab22.NEAG56_txtKouikiHIHKNNo.Text = "" Then
                '文字列＆長さチェック（文字列が数字0～9であることを確認）
                Dim m As Match = _
                  Regex.Match(Tab22.NEAG56_txtKouikiHIHKNNo.Text, "^[0-9]+$")

                If m.Success = False Then
                    '値が数字以外の場合、エラーメッセージを表示し、コントロールにポジションを設定する
                    strCkPot = "Tab22_NEAG56_txtKouikiHIHKNNo"
                    strErrMsg = "広域（政令市）保険者番号に数字以外の値が入力されています。もう一度入力してください。"
                    Return False
                End If

                '半角6桁チェック
                If Not Len(Tab22.NEAG56_txtKouikiHIHKNNo.Text) = 6 Then
                    '桁数に誤りがある場合、エラーメッセージを表示し、コントロールにポジションを設定する
                    strCkPot = "Tab22_NEAG56_txtKouikiHIHKNNo"
                    ' Six digits pass, e.g. "123456"; the digit test runs first, so "12A" gets the
                    ' non-digit message.
                    strErrMsg = "広域（政令市）保険者番号の桁数に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If

            If strSVSyubetu = "1" Then
                '小規模居宅サービス利用
                If Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Text = g_strInit Then
                    '初期化できない項目が初期化の条件の状態で入力されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab22_NEAG56_cboSyokiboKyotakuServiceRiyo"
                    strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                    Return False
                End If
            End If

            '小規模居宅サービス利用
            If Not Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Text = "" AndAlso Not Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Text = g_strInit Then
                '区分コードに設定されていない値が選択されていないことをチェック
                If Array.IndexOf(arrSyokiboSvKbn, Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Text) < 0 Then
                    '区分コードに設定されていない値が選択されている場合、エラーメッセージを表示し、
                    'コントロールにポジションを設定する
                    strCkPot = "Tab22_NEAG56_cboSyokiboKyotakuServiceRiyo"
                    ' Only non-empty text other than the marker reaches the lookup in
                    ' arrSyokiboSvKbn.
                    strErrMsg = "小規模居宅サービス利用に誤りがあります。もう一度入力してください。"
                    Return False
                End If
            End If

            ' Both boxes are trimmed and joined before any branch, so surrounding spaces are
            ' ignored; e.g. " 123" and "4567 " become "1234567".
            Dim strCode As String = Tab22.NEAG56_txtPostCode3Bit.Text.Trim() & Tab22.NEAG56_txtPostCode4Bit.Text.Trim()

            ' The branches depend on whether the trimmed first box is empty, the marker or a
            ' value; the second box is judged through the joined code, or only by whether it is
            ' empty.
            If Not String.IsNullOrEmpty(Tab22.NEAG56_txtPostCode3Bit.Text.Trim()) Then
                ' The joined code is tested with the same [0-9] pattern used for the other numbers.
                ' The byte-count test after it also requires every character of the joined code to
                ' be one byte in Encoding.Default, as well as the length of 7.
                If Not Tab22.NEAG56_txtPostCode3Bit.Text.Trim() = g_strInit Then
                    '住所地郵便番号
                    '文字列＆長さチェック（文字列が数字0～9であることを確認）
                    If Not Regex.IsMatch(strCode, "^[0-9]+$") Then
                        '形式に誤りがある場合、エラーメッセージを表示し、コントロールにポジションを設定する
                        strCkPot = "Tab22_NEAG56_txtPostCode3Bit Tab22_NEAG56_txtPostCode4Bit"
                        ' A non-digit in either box fails here, e.g. "12A" with "4567"; an empty
                        ' second box still passes this test when the first box holds digits.
                        strErrMsg = "住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。"
                        Return False
                    End If

                    '半角７桁チェック
                    If Not Len(strCode) = Encoding.Default.GetByteCount(strCode) OrElse _
                       Not Len(strCode) = 7 Then
                        '桁数に誤りがある場合、エラーメッセージを表示し、コントロールにポジションを設定する
                        strCkPot = "Tab22_NEAG56_txtPostCode3Bit Tab22_NEAG56_txtPostCode4Bit"
                        ' The joined code must be seven characters, so "123" with "45" gives
                        ' "12345" and stops here.
                        strErrMsg = "住所地郵便番号の桁数に誤りがあります。もう一度入力してください。"
                        Return False
                    End If
                Else
                    ' With the marker in the first box the second box must be empty; any text
                    ' there gets the non-digit message.
                    If Not String.IsNullOrEmpty(Tab22.NEAG56_txtPostCode4Bit.Text.Trim()) Then
                        strCkPot = "Tab22_NEAG56_txtPostCode3Bit Tab22_NEAG56_txtPostCode4Bit"
                        strErrMsg = "住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。"
                        Return False
                    End If

                    '異動区分が１の時はエラー
                    If strSVSyubetu = "1" Then
                        ' The marker in the first box with an empty second box is accepted only
                        ' when 異動区分 is not "1".
                        strCkPot = "Tab22_NEAG56_txtPostCode3Bit Tab22_NEAG56_txtPostCode4Bit"
                        strErrMsg = "この項目は初期化することができません。もう一度入力してください。"
                        Return False
                    End If
                End If
            Else
                ' Both boxes empty passes in every case; with only the first box empty, the marker
                ' in the second box gets the non-digit message and any other text the digit-count
                ' message.
                If Not String.IsNullOrEmpty(Tab22.NEAG56_txtPostCode4Bit.Text.Trim()) Then
                    strCkPot = "Tab22_NEAG56_txtPostCode3Bit Tab22_NEAG56_txtPostCode4Bit"
                    If Not Tab22.NEAG56_txtPostCode4Bit.Text.Trim() = g_strInit Then
                        strErrMsg = "住所地郵便番号の桁数に誤りがあります。もう一度入力してください。"
                    Else
                        strErrMsg = "住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。"
                    End If
                    Return False
                End If
            End If

            '資格取得年月日TO資格喪失年月日前後チェック
            iResult = NEAG56_CheckRYMD(Tab21.NEAG56_cboSKAKGetYMDGG.Text, _
                                       Tab21.NEAG56_cboSKAKGetYMDYY.Text, _
                                       Tab21.NEAG56_cboSKAKGetYMDMM.Text, _
                                       Tab21.NEAG56_cboSKAKGetYMDDD.Text, _
                                       Tab21.NEAG56_cboSKAKLosYMDGG.Text, _
                                       Tab21.NEAG56_cboSKAKLosYMDYY.Text, _
                                       Tab21.NEAG56_cboSKAKLosYMDMM.Text, _
                                       Tab21.NEAG56_cboSKAKLosYMDDD.Text)

            ' Code 2 is reported as a wrong order between 資格取得年月日 and 資格喪失年月日, and strCkPot then
            ' names all eight combos, with a space joining the two groups.
            If iResult = 2 Then
                strCkPot = "Tab21_NEAG56_cboSKAKGetYMDGG Tab21_NEAG56_cboSKAKGetYMDYY Tab21_NEAG56_cboSKAKGetYMDMM Tab21_NEAG56_cboSKAKGetYMDDD " _
                    & "Tab21_NEAG56_cboSKAKLosYMDGG Tab21_NEAG56_cboSKAKLosYMDYY Tab21_NEAG56_cboSKAKLosYMDMM Tab21_NEAG56_cboSKAKLosYMDDD"
                strErrMsg = "資格取得年月日と資格喪失年月日の前後関係に誤りがあります。もう一度入力してください。"
                Return False
            ElseIf iResult = 3 Then
                ' Code 3 returns False with both outputs empty, so this function supplies no
                ' position and no message for that case.
                strCkPot = ""
                strErrMsg = ""
                Return False
            End If

            '要介護認定開始中年月日TO要介護認定終了中年月日前後チェック
            iResult = NEAG56_CheckRYMD(Tab21.NEAG56_cboNyuKoStrYMDGG.Text, _
                                       Tab21.NEAG56_cboNyuKoStrYMDYY.Text, _
                                       Tab21.NEAG56_cboNyuKoStrYMDMM.Text, _
                                       Tab21.NEAG56_cboNyuKoStrYMDDD.Text, _
                                       Tab21.NEAG56_cboNyuKoEndYMDGG.Text, _
                                       Tab21.NEAG56_cboNyuKoEndYMDYY.Text, _
                                       Tab21.NEAG56_cboNyuKoEndYMDMM.Text, _
                                       Tab21.NEAG56_cboNyuKoEndYMDDD.Text)

            ' Same handling for the 要介護認定 start and end dates, the pair whose dates used
            ' RequiredNewOnly1 and RequiredNewOnly2.
            If iResult = 2 Then
                strCkPot = "Tab21_NEAG56_cboNyuKoStrYMDGG Tab21_NEAG56_cboNyuKoStrYMDYY Tab21_NEAG56_cboNyuKoStrYMDMM Tab21_NEAG56_cboNyuKoStrYMDDD " _
                    & "Tab21_NEAG56_cboNyuKoEndYMDGG Tab21_NEAG56_cboNyuKoEndYMDYY Tab21_NEAG56_cboNyuKoEndYMDMM Tab21_NEAG56_cboNyuKoEndYMDDD"
                strErrMsg = "要介護認定開始年月日と要介護認定終了年月日の前後関係に誤りがあります。もう一度入力してください。"
                Return False
            ElseIf iResult = 3 Then
                strCkPot = ""
                strErrMsg = ""
                Return False
            End If

            '適用開始年月日TO適用終了年月日チェック
            iResult = NEAG56_CheckRYMD(Tab21.NEAG56_cboKTKPLNStrYMDGG.Text, _
                                       Tab21.NEAG56_cboKTKPLNStrYMDYY.Text, _
                                       Tab21.NEAG56_cboKTKPLNStrYMDMM.Text, _
                                       Tab21.NEAG56_cboKTKPLNStrYMDDD.Text, _
                                       Tab21.NEAG56_cboKTKPLNEndYMDGG.Text, _
                                       Tab21.NEAG56_cboKTKPLNEndYMDYY.Text, _
                                       Tab21.NEAG56_cboKTKPLNEndYMDMM.Text, _
                                       Tab21.NEAG56_cboKTKPLNEndYMDDD.Text)

            ' Both 計画適用 dates are optional, so the comparison is left to NEAG56_CheckRYMD with
            ' whatever text the combos hold.
            If iResult = 2 Then
                strCkPot = "Tab21_NEAG56_cboKTKPLNStrYMDGG Tab21_NEAG56_cboKTKPLNStrYMDYY Tab21_NEAG56_cboKTKPLNStrYMDMM Tab21_NEAG56_cboKTKPLNStrYMDDD " _
                    & "Tab21_NEAG56_cboKTKPLNEndYMDGG Tab21_NEAG56_cboKTKPLNEndYMDYY Tab21_NEAG56_cboKTKPLNEndYMDMM Tab21_NEAG56_cboKTKPLNEndYMDDD"
                strErrMsg = "適用開始年月日と適用終了年月日の前後関係に誤りがあります。もう一度入力してください。"
                Return False
            ElseIf iResult = 3 Then
                strCkPot = ""
                strErrMsg = ""
                Return False
            End If

            '管理開始年月日TO管理終了年月日
            iResult = NEAG56_CheckRYMD(Tab22.NEAG56_cboHMNGNDStrYMDGG.Text, _
                                       Tab22.NEAG56_cboHMNGNDStrYMDYY.Text, _
                                       Tab22.NEAG56_cboHMNGNDStrYMDMM.Text, _
                                       Tab22.NEAG56_cboHMNGNDStrYMDDD.Text, _
                                       Tab22.NEAG56_cboHMNGNDEndYMDGG.Text, _
                                       Tab22.NEAG56_cboHMNGNDEndYMDYY.Text, _
                                       Tab22.NEAG56_cboHMNGNDEndYMDMM.Text, _
                                       Tab22.NEAG56_cboHMNGNDEndYMDDD.Text)

            ' The last pair covers the Tab22 管理 dates and is compared only after every Tab21 pair
            ' has passed.
            If iResult = 2 Then
                strCkPot = "Tab22_NEAG56_cboHMNGNDStrYMDGG Tab22_NEAG56_cboHMNGNDStrYMDYY Tab22_NEAG56_cboHMNGNDStrYMDMM Tab22_NEAG56_cboHMNGNDStrYMDDD " _
                    & "Tab22_NEAG56_cboHMNGNDEndYMDGG Tab22_NEAG56_cboHMNGNDEndYMDYY Tab22_NEAG56_cboHMNGNDEndYMDMM Tab22_NEAG56_cboHMNGNDEndYMDDD"
                strErrMsg = "管理開始年月日と管理終了年月日の前後関係に誤りがあります。もう一度入力してください。"
                Return False
            ElseIf iResult = 3 Then
                strCkPot = ""
                strErrMsg = ""
                Return False
            End If

        Catch ex As Exception
            '例外が発生した時の処理

            strMsg = "NEAG56(NEAG56_InputCheck関数)でエラーが発生しました。" _
                & vbCrLf & vbCrLf _
                & " Code=" & Err.Number & vbCrLf _
                & " Reason=" & Err.Description

            '------------------
            'エラーメッセージ
            '------------------
            MessageBox.Show(strMsg, Me.Text, _
                MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Err.Number and Err.Description come from the Visual Basic Err object, which the
            ' runtime fills when the exception is caught; this path does not write strCkPot or
            ' strErrMsg, so the caller keeps the values it passed in.
            Return False
        End Try

        ' Both outputs are cleared only on success, after every field check and all four order
        ' checks have passed, so True always comes with empty strings.
        strCkPot = String.Empty
        strErrMsg = String.Empty
        Return True
    End Function

End Class
