' Checks the NEAG57 form's entries one field at a time and stops at the first entry that fails.
' NEAG57_InputCheck first checks the header controls on the form, then the controls held on Tab31
' and Tab32, and last checks pairs of dates for their order. On failure it returns False and fills
' its two ByRef strings with the names of the controls at fault and a message. On success it
' returns True and empties both strings. Date parts go to NEAG57_CheckEYMD, NEAG57_CheckVYMD and
' NEAG57_CheckRYMD, and coded combo values are looked up in module arrays such as arrIDoJiYu and
' arrSex, so those arrays must be filled before the call. Any exception is shown in a message box
' and also ends in False.
Imports ADODB

Partial Public Class NEAG57
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strCkPot receives one control name or several names separated by spaces, and strErrMsg
    ''' receives the message for the first check that fails. The checks run strictly top to bottom,
    ''' so moving a block changes which error the user sees first when several fields are wrong. The
    ''' outputs are written only on a failing path or at the very end, so after an exception they
    ''' still hold whatever the caller passed in.
    ''' </summary>
    Private Function NEAG57_InputCheck(ByRef strCkPot As String, ByRef strErrMsg As String) As Boolean

        Dim strMSG As String = String.Empty
        Dim blnRtn As Boolean = False
        Dim intRtn As Integer = 0
        ' Holds the integer returned by NEAG57_CheckRYMD in the date-order checks at the end. Only
        ' 2 and 3 are treated as failures, and any other value lets the check pass.
        Dim Idx As Integer = 0

        Dim rsGETDATA As String = String.Empty
        Dim ERRcode As String = String.Empty

        Try

            '訂正区分未入力時、チェック処理終了
            If NEAG57_optSyuuSei.Checked = False AndAlso NEAG57_optSaKuJyo.Checked = False Then
                ' NameOf gives the control's own identifier, so renaming a header control keeps
                ' this string in step. The Tab31 and Tab32 controls further down are reported with
                ' hand-written literals such as "Tab31_NEAG57_cboIDoJiYu", and those literals must
                ' be edited by hand if the controls are renamed.
                strCkPot = NameOf(NEAG57_optSyuuSei)
                strErrMsg = "訂正区分が設定されていません。設定してください。"

                Return False
            End If


            '訂正年月日チェック用
            blnRtn = NEAG57_CheckEYMD(NEAG57_cboTeiSeiYMDGG.Text,
                                      NEAG57_cboTeiSeiYMDYY.Text,
                                      NEAG57_cboTeiSeiYMDMM.Text,
                                      NEAG57_cboTeiSeiYMDDD.Text)
            ' Each header date is checked in a fixed order: NEAG57_CheckEYMD first, whose failure
            ' is reported as "not set", then the g_strInit test, then NEAG57_CheckVYMD for the
            ' date's form. A date therefore reaches the form check only after the first two tests
            ' have passed.
            If blnRtn = False Then
                strCkPot = NameOf(NEAG57_cboTeiSeiYMDGG) & " " & NameOf(NEAG57_cboTeiSeiYMDYY) & " " & NameOf(NEAG57_cboTeiSeiYMDMM) & " " & NameOf(NEAG57_cboTeiSeiYMDDD)
                strErrMsg = "訂正年月日が設定されていません。設定してください。"

                Return False
            End If

            '「00」（空白）は登録できない
            If NEAG57_cboTeiSeiYMDGG.Text = g_strInit Then
                ' Only the era box (GG) is compared with g_strInit; the year, month and day boxes
                ' are not. All four control names are still returned, so the whole date is
                ' flagged.
                strCkPot = NameOf(NEAG57_cboTeiSeiYMDGG) & " " & NameOf(NEAG57_cboTeiSeiYMDYY) & " " & NameOf(NEAG57_cboTeiSeiYMDMM) & " " & NameOf(NEAG57_cboTeiSeiYMDDD)
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            '訂正年月日チェック
            blnRtn = NEAG57_CheckVYMD(NEAG57_cboTeiSeiYMDGG.Text,
                                      NEAG57_cboTeiSeiYMDYY.Text,
                                      NEAG57_cboTeiSeiYMDMM.Text,
                                      NEAG57_cboTeiSeiYMDDD.Text,
                                      False)
            ' NEAG57_CheckVYMD is called here with False as its fifth argument, the same as for
            ' the other required-looking dates. The dates that pass True are listed further down.
            If blnRtn = False Then
                strCkPot = NameOf(NEAG57_cboTeiSeiYMDGG) & " " & NameOf(NEAG57_cboTeiSeiYMDYY) & " " & NameOf(NEAG57_cboTeiSeiYMDMM) & " " & NameOf(NEAG57_cboTeiSeiYMDDD)
                strErrMsg = "入力した訂正年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If

            '被保険者番号チェック
            If NEAG57_txtHiHKNNo.Text = "" Then
                ' An empty box is caught first, so the g_strInit test and the format tests below
                ' only ever see non-empty text.
                strCkPot = NameOf(NEAG57_txtHiHKNNo)
                strErrMsg = "被保険者番号が設定されていません。設定してください。"

                Return False
            End If

            If NEAG57_txtHiHKNNo.Text = g_strInit Then
                strCkPot = NameOf(NEAG57_txtHiHKNNo)
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            ' The number must begin with an uppercase "H" (StartsWith is case-sensitive here), and
            ' the rest must be one or more ASCII digits. "H" on its own leaves an empty remainder,
            ' which fails because the pattern needs at least one digit. Text without the leading
            ' "H" goes straight to the Else branch and gets the same message.
            If NEAG57_txtHiHKNNo.Text.StartsWith("H") Then

                If Not System.Text.RegularExpressions.Regex.Match(NEAG57_txtHiHKNNo.Text.Substring(1),
                    "^[0-9]+$").Success Then

                    strCkPot = NameOf(NEAG57_txtHiHKNNo)
                    strErrMsg = "被保険者番号に誤りがあります。訂正してください。"

                    Return False
                End If

            Else

                strCkPot = NameOf(NEAG57_txtHiHKNNo)
                strErrMsg = "被保険者番号に誤りがあります。訂正してください。"

                Return False
            End If

            '桁数チェック(10桁)
            If Len(NEAG57_txtHiHKNNo.Text) <> 10 Then
                ' The length test runs only after the format test, so the text accepted is "H"
                ' followed by nine digits, for example "H123456789". "H12345678" (9 characters)
                ' fails here with the length message, not the format message.
                strCkPot = NameOf(NEAG57_txtHiHKNNo)
                strErrMsg = "被保険者番号の桁数に誤りがあります。もう一度入力してください。"

                Return False
            End If

            '異動年月日チェック用
            blnRtn = NEAG57_CheckEYMD(NEAG57_cboIDoYMDGG.Text,
                                      NEAG57_cboIDoYMDYY.Text,
                                      NEAG57_cboIDoYMDMM.Text,
                                      NEAG57_cboIDoYMDDD.Text)
            If blnRtn = False Then
                strCkPot = NameOf(NEAG57_cboIDoYMDGG) & " " & NameOf(NEAG57_cboIDoYMDYY) & " " & NameOf(NEAG57_cboIDoYMDMM) & " " & NameOf(NEAG57_cboIDoYMDDD)
                strErrMsg = "異動年月日が設定されていません。設定してください。"

                Return False
            End If

            '「00」（空白）は登録できない
            If NEAG57_cboIDoYMDGG.Text = g_strInit Then
                strCkPot = NameOf(NEAG57_cboIDoYMDGG) & " " & NameOf(NEAG57_cboIDoYMDYY) & " " & NameOf(NEAG57_cboIDoYMDMM) & " " & NameOf(NEAG57_cboIDoYMDDD)
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            '異動年月日チェック
            blnRtn = NEAG57_CheckVYMD(NEAG57_cboIDoYMDGG.Text,
                                      NEAG57_cboIDoYMDYY.Text,
                                      NEAG57_cboIDoYMDMM.Text,
                                      NEAG57_cboIDoYMDDD.Text,
                                      False)
            If blnRtn = False Then
                strCkPot = NameOf(NEAG57_cboIDoYMDGG) & " " & NameOf(NEAG57_cboIDoYMDYY) & " " & NameOf(NEAG57_cboIDoYMDMM) & " " & NameOf(NEAG57_cboIDoYMDDD)
                strErrMsg = "入力した異動年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If

            '証記載保険者番号チェック
            If NEAG57_txtKiSaiHKNNo.Text = "" Then
                ' The text must be all digits and then exactly 6 characters long, for example
                ' "123456". "12345a" gets the non-digit message, not the length message, because
                ' the digit test runs first.
                strCkPot = NameOf(NEAG57_txtKiSaiHKNNo)
                strErrMsg = "証記載保険者番号が設定されていません。設定してください。"

                Return False
            End If

            If NEAG57_txtKiSaiHKNNo.Text = g_strInit Then
                strCkPot = NameOf(NEAG57_txtKiSaiHKNNo)
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            If Not System.Text.RegularExpressions.Regex.Match(NEAG57_txtKiSaiHKNNo.Text,
                "^[0-9]+$").Success Then

                strCkPot = NameOf(NEAG57_txtKiSaiHKNNo)
                strErrMsg = "証記載保険者番号に数字以外の値が入力されています。もう一度入力してください。"

                Return False
            End If

            '桁数チェック(6桁)
            If Len(NEAG57_txtKiSaiHKNNo.Text) <> 6 Then
                strCkPot = NameOf(NEAG57_txtKiSaiHKNNo)
                strErrMsg = "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"

                Return False
            End If


            '異動事由
            If Tab31.NEAG57_cboIDoJiYu.Text = g_strInit Then
                ' Tab31 controls are reported as literal strings with a "Tab31_" prefix instead of
                ' NameOf. The caller must match whatever these literals contain.
                strCkPot = "Tab31_NEAG57_cboIDoJiYu"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            If Tab31.NEAG57_cboIDoJiYu.Text <> "" Then

                ' Array.IndexOf matches the combo text exactly against arrIDoJiYu and returns -1
                ' when there is no equal entry. An empty combo skips the lookup and is accepted,
                ' while g_strInit was already rejected just above.
                intRtn = Array.IndexOf(arrIDoJiYu, Tab31.NEAG57_cboIDoJiYu.Text)

                If intRtn < 0 Then
                    strCkPot = "Tab31_NEAG57_cboIDoJiYu"
                    strErrMsg = "異動事由に誤りがあります。もう一度入力してください。"

                    Return False
                End If
            End If

            '被保険者氏名(カナ)は必須
            If Tab31.NEAG57_txtHiHKNKaNa.Text = g_strInit Then
                strCkPot = "Tab31_NEAG57_txtHiHKNKaNa"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            '被保険者氏名(カナ)チェック
            If Tab31.NEAG57_txtHiHKNKaNa.Text <> "" Then
                '半角チェック
                If Len(Tab31.NEAG57_txtHiHKNKaNa.Text) <> System.Text.Encoding.Default.GetByteCount(Tab31.NEAG57_txtHiHKNKaNa.Text) Then
                    ' Character count is compared with the byte count under Encoding.Default, so
                    ' the text passes only if each character takes one byte. For example, a
                    ' 5-character name containing one 2-byte character gives 6 bytes against 5
                    ' characters and fails. An empty name skips this test.
                    strCkPot = "Tab31_NEAG57_txtHiHKNKaNa"
                    strErrMsg = "被保険者氏名ｶﾅに半角カタカナ以外の値が入力されています。もう一度入力してください。"

                    Return False
                End If
            End If

            '桁数チェック(25桁)
            If Tab31.NEAG57_txtHiHKNKaNa.Text <> "" Then
                ' Len counts characters, but after the single-byte test above this is also a
                ' 25-byte limit. A 26-character name fails, and an empty name passes both tests.
                If Len(Tab31.NEAG57_txtHiHKNKaNa.Text) > 25 Then
                    strCkPot = "Tab31_NEAG57_txtHiHKNKaNa"
                    strErrMsg = "被保険者氏名ｶﾅの桁数に誤りがあります。もう一度入力してください。"

                    Return False
                End If
            End If


            '生年月日必須
            If Tab31.NEAG57_cboBirthdayGG.Text = g_strInit Then
                ' Unlike the header dates, the birth date gets no NEAG57_CheckEYMD presence call.
                ' It is only refused when its era box equals g_strInit and then checked with
                ' NEAG57_CheckVYMD.
                strCkPot = "Tab31_NEAG57_cboBirthdayGG Tab31_NEAG57_cboBirthdayYY Tab31_NEAG57_cboBirthdayMM Tab31_NEAG57_cboBirthdayDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            '生年月日チェック
            blnRtn = NEAG57_CheckVYMD(Tab31.NEAG57_cboBirthdayGG.Text,
                                      Tab31.NEAG57_cboBirthdayYY.Text,
                                      Tab31.NEAG57_cboBirthdayMM.Text,
                                      Tab31.NEAG57_cboBirthdayDD.Text,
                                      False)
            If blnRtn = False Then
                strCkPot = "Tab31_NEAG57_cboBirthdayGG Tab31_NEAG57_cboBirthdayYY Tab31_NEAG57_cboBirthdayMM Tab31_NEAG57_cboBirthdayDD"
                strErrMsg = "入力した生年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If


            '性別必須
            If Tab31.NEAG57_cboSex.Text = g_strInit Then
                ' Sex follows the same pattern as 異動事由: g_strInit is refused, an empty combo is
                ' accepted, and any other text must appear exactly in arrSex.
                strCkPot = "Tab31_NEAG57_cboSex"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            If Tab31.NEAG57_cboSex.Text <> "" Then

                intRtn = Array.IndexOf(arrSex, Tab31.NEAG57_cboSex.Text)

                If intRtn < 0 Then
                    strCkPot = "Tab31_NEAG57_cboSex"
                    strErrMsg = "性別に誤りがあります。もう一度入力してください。"

                    Return False
                End If
            End If


            '資格取得年月日
            If Tab31.NEAG57_cboSKAKGetYMDGG.Text = g_strInit Then
                strCkPot = "Tab31_NEAG57_cboSKAKGetYMDGG Tab31_NEAG57_cboSKAKGetYMDYY Tab31_NEAG57_cboSKAKGetYMDMM Tab31_NEAG57_cboSKAKGetYMDDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            '資格取得年月日チェック
            blnRtn = NEAG57_CheckVYMD(Tab31.NEAG57_cboSKAKGetYMDGG.Text,
                                      Tab31.NEAG57_cboSKAKGetYMDYY.Text,
                                      Tab31.NEAG57_cboSKAKGetYMDMM.Text,
                                      Tab31.NEAG57_cboSKAKGetYMDDD.Text,
                                      False)
            If blnRtn = False Then
                strCkPot = "Tab31_NEAG57_cboSKAKGetYMDGG Tab31_NEAG57_cboSKAKGetYMDYY Tab31_NEAG57_cboSKAKGetYMDMM Tab31_NEAG57_cboSKAKGetYMDDD"
                strErrMsg = "入力した資格取得年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If


            '資格喪失年月日チェック
            blnRtn = NEAG57_CheckVYMD(Tab31.NEAG57_cboSKAKLosYMDGG.Text,
                                      Tab31.NEAG57_cboSKAKLosYMDYY.Text,
                                      Tab31.NEAG57_cboSKAKLosYMDMM.Text,
                                      Tab31.NEAG57_cboSKAKLosYMDDD.Text,
                                      True)
            ' This call passes True as the fifth argument, as do the two service-plan dates and
            ' the application date further down. None of these four dates has a g_strInit test
            ' before it, whereas every date that passes False here has one.
            If blnRtn = False Then
                strCkPot = "Tab31_NEAG57_cboSKAKLosYMDGG Tab31_NEAG57_cboSKAKLosYMDYY Tab31_NEAG57_cboSKAKLosYMDMM Tab31_NEAG57_cboSKAKLosYMDDD"
                strErrMsg = "入力した資格喪失年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If


            'みなし資格
            If Tab31.NEAG57_cboMYoKaiGKBN.Text = g_strInit Then
                strCkPot = "Tab31_NEAG57_cboMYoKaiGKBN"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            If Tab31.NEAG57_cboMYoKaiGKBN.Text <> "" Then

                ' みなし区分 is looked up in arrMYoKaiGKbn only when the combo is non-empty, after the
                ' g_strInit value has been refused.
                intRtn = Array.IndexOf(arrMYoKaiGKbn, Tab31.NEAG57_cboMYoKaiGKBN.Text)

                If intRtn < 0 Then
                    strCkPot = "Tab31_NEAG57_cboMYoKaiGKBN"
                    strErrMsg = "みなし区分に誤りがあります。もう一度入力してください。"

                    Return False
                End If
            End If

            '要介護状態区分必須
            If Tab31.NEAG57_cboYoKaiGKBN.Text = g_strInit Then
                strCkPot = "Tab31_NEAG57_cboYoKaiGKBN"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            If Tab31.NEAG57_cboYoKaiGKBN.Text <> "" Then

                intRtn = Array.IndexOf(arrYoKaiGKbn, Tab31.NEAG57_cboYoKaiGKBN.Text)

                If intRtn < 0 Then
                    strCkPot = "Tab31_NEAG57_cboYoKaiGKBN"
                    strErrMsg = "要介護状態区分に誤りがあります。もう一度入力してください。"

                    Return False
                End If
            End If

            '要介護認定開始年月日チェック
            If Tab31.NEAG57_cboNyuKoStrYMDGG.Text = g_strInit Then
                ' The start and end dates of this pair are each checked on their own here. Their
                ' order is compared only after every single-field check has passed, in the
                ' NEAG57_CheckRYMD block near the end.
                strCkPot = "Tab31_NEAG57_cboNyuKoStrYMDGG Tab31_NEAG57_cboNyuKoStrYMDYY Tab31_NEAG57_cboNyuKoStrYMDMM Tab31_NEAG57_cboNyuKoStrYMDDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            blnRtn = NEAG57_CheckVYMD(Tab31.NEAG57_cboNyuKoStrYMDGG.Text,
                                      Tab31.NEAG57_cboNyuKoStrYMDYY.Text,
                                      Tab31.NEAG57_cboNyuKoStrYMDMM.Text,
                                      Tab31.NEAG57_cboNyuKoStrYMDDD.Text,
                                      False)
            If blnRtn = False Then
                strCkPot = "Tab31_NEAG57_cboNyuKoStrYMDGG Tab31_NEAG57_cboNyuKoStrYMDYY Tab31_NEAG57_cboNyuKoStrYMDMM Tab31_NEAG57_cboNyuKoStrYMDDD"
                strErrMsg = "入力した要介護認定開始年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If


            '要介護認定終了年月日チェック
            If Tab31.NEAG57_cboNyuKoEndYMDGG.Text = g_strInit Then
                strCkPot = "Tab31_NEAG57_cboNyuKoEndYMDGG Tab31_NEAG57_cboNyuKoEndYMDYY Tab31_NEAG57_cboNyuKoEndYMDMM Tab31_NEAG57_cboNyuKoEndYMDDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            blnRtn = NEAG57_CheckVYMD(Tab31.NEAG57_cboNyuKoEndYMDGG.Text,
                                      Tab31.NEAG57_cboNyuKoEndYMDYY.Text,
                                      Tab31.NEAG57_cboNyuKoEndYMDMM.Text,
                                      Tab31.NEAG57_cboNyuKoEndYMDDD.Text,
                                      False)
            If blnRtn = False Then
                strCkPot = "Tab31_NEAG57_cboNyuKoEndYMDGG Tab31_NEAG57_cboNyuKoEndYMDYY Tab31_NEAG57_cboNyuKoEndYMDMM Tab31_NEAG57_cboNyuKoEndYMDDD"
                strErrMsg = "入力した要介護認定終了年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If

            '居宅サービス計画作成区分
            If Tab31.NEAG57_cboSaKuSeiKBN.Text <> "" AndAlso Tab31.NEAG57_cboSaKuSeiKBN.Text <> g_strInit Then

                ' Unlike the combos above, this one lets both an empty text and g_strInit through
                ' without a lookup. Only other text is matched against arrSaKuSeiKbn. 変更申請中区分,
                ' 申請種別 and 小規模居宅サービス利用 follow the same pattern.
                intRtn = Array.IndexOf(arrSaKuSeiKbn, Tab31.NEAG57_cboSaKuSeiKBN.Text)

                If intRtn < 0 Then
                    strCkPot = "Tab31_NEAG57_cboSaKuSeiKBN"
                    strErrMsg = "居宅サービス計画作成区分に誤りがあります。もう一度入力してください。"

                    Return False
                End If
            End If

            ' 居宅介護支援事業所番号に規定英数字以外の値が入力されている場合
            If Tab31.NEAG57_txtSienJGYSyoNo.Text <> "" AndAlso Tab31.NEAG57_txtSienJGYSyoNo.Text <> g_strInit Then
                'REGEXチェック
                If Not System.Text.RegularExpressions.Regex.Match(Tab31.NEAG57_txtSienJGYSyoNo.Text,
                    "^[0-9]{2}[0-9A-HJ-NPR-Z][0-9]+$").Success Then

                    ' The pattern needs two ASCII digits, then one digit or uppercase letter other
                    ' than I, O or Q, then one or more digits. Lowercase letters and a letter in
                    ' any other position fail. Empty text and g_strInit skip the test.
                    strCkPot = "Tab31_NEAG57_txtSienJGYSyoNo"
                    strErrMsg = "居宅介護支援事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"

                    Return False
                End If
            End If

            ' 居宅介護支援事業所番号の桁数チェック
            If Tab31.NEAG57_txtSienJGYSyoNo.Text <> "" AndAlso Tab31.NEAG57_txtSienJGYSyoNo.Text <> g_strInit Then

                ' Together with the pattern, the length of 10 fixes the shape to 2 digits, 1 digit
                ' or allowed letter, and 7 digits. For example, "12A3456789" passes and
                ' "12A345678" fails here.
                If Len(Tab31.NEAG57_txtSienJGYSyoNo.Text) <> 10 Then

                    strCkPot = "Tab31_NEAG57_txtSienJGYSyoNo"
                    strErrMsg = "居宅介護支援事業所番号の桁数に誤りがあります。もう一度入力してください。"

                    Return False
                End If
            End If

            '居宅サービス計画適用開始年月日チェック
            blnRtn = NEAG57_CheckVYMD(Tab31.NEAG57_cboKTKPLNStrYMDGG.Text,
                                      Tab31.NEAG57_cboKTKPLNStrYMDYY.Text,
                                      Tab31.NEAG57_cboKTKPLNStrYMDMM.Text,
                                      Tab31.NEAG57_cboKTKPLNStrYMDDD.Text,
                                      True)
            If blnRtn = False Then
                strCkPot = "Tab31_NEAG57_cboKTKPLNStrYMDGG Tab31_NEAG57_cboKTKPLNStrYMDYY Tab31_NEAG57_cboKTKPLNStrYMDMM Tab31_NEAG57_cboKTKPLNStrYMDDD"
                ' The service-plan start date is checked only for form here. Its order against the
                ' end date is checked later by NEAG57_CheckRYMD.
                strErrMsg = "入力した居宅サービス計画適用開始年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If


            '居宅サービス計画適用終了年月日チェック
            blnRtn = NEAG57_CheckVYMD(Tab31.NEAG57_cboKTKPLNEndYMDGG.Text,
                                      Tab31.NEAG57_cboKTKPLNEndYMDYY.Text,
                                      Tab31.NEAG57_cboKTKPLNEndYMDMM.Text,
                                      Tab31.NEAG57_cboKTKPLNEndYMDDD.Text,
                                      True)
            If blnRtn = False Then
                strCkPot = "Tab31_NEAG57_cboKTKPLNEndYMDGG Tab31_NEAG57_cboKTKPLNEndYMDYY Tab31_NEAG57_cboKTKPLNEndYMDMM Tab31_NEAG57_cboKTKPLNEndYMDDD"
                strErrMsg = "入力した居宅サービス計画適用終了年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If

            '変更申請中区分チェック
            If Tab31.NEAG57_cboHNSNSeiKBN.Text <> "" _
                    AndAlso Tab31.NEAG57_cboHNSNSeiKBN.Text <> g_strInit Then

                ' Matched exactly against arrHNSNSeiKbn. Empty text and g_strInit are both
                ' accepted without a lookup.
                intRtn = Array.IndexOf(arrHNSNSeiKbn, Tab31.NEAG57_cboHNSNSeiKBN.Text)

                If intRtn < 0 Then
                    strCkPot = "Tab31_NEAG57_cboHNSNSeiKBN"
                    strErrMsg = "変更申請中区分に誤りがあります。もう一度入力してください。"

                    Return False
                End If
            End If

            '申請年月日チェック
            blnRtn = NEAG57_CheckVYMD(Tab31.NEAG57_cboSNSeiYMDGG.Text,
                                      Tab31.NEAG57_cboSNSeiYMDYY.Text,
                                      Tab31.NEAG57_cboSNSeiYMDMM.Text,
                                      Tab31.NEAG57_cboSNSeiYMDDD.Text,
                                      True)
            If blnRtn = False Then
                strCkPot = "Tab31_NEAG57_cboSNSeiYMDGG Tab31_NEAG57_cboSNSeiYMDYY Tab31_NEAG57_cboSNSeiYMDMM Tab31_NEAG57_cboSNSeiYMDDD"
                strErrMsg = "入力した申請年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If

            '公費負担上限額減額
            If Tab31.NEAG57_cboKoHiFTJGNum.Text = g_strInit Then
                ' This combo is handled like the required ones on Tab31: g_strInit is refused, an
                ' empty combo is accepted, and other text must appear in arrKoHiFTJGNum.
                strCkPot = "Tab31_NEAG57_cboKoHiFTJGNum"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            If Tab31.NEAG57_cboKoHiFTJGNum.Text <> "" Then

                intRtn = Array.IndexOf(arrKoHiFTJGNum, Tab31.NEAG57_cboKoHiFTJGNum.Text)

                If intRtn < 0 Then
                    strCkPot = "Tab31_NEAG57_cboKoHiFTJGNum"
                    strErrMsg = "公費負担上限額減額に誤りがあります。もう一度入力してください。"

                    Return False
                End If
            End If

            '申請種別
            If Tab31.NEAG57_cboSNSeiSBT.Text <> "" AndAlso Tab31.NEAG57_cboSNSeiSBT.Text <> g_strInit Then

                intRtn = Array.IndexOf(arrSNSeiSbt, Tab31.NEAG57_cboSNSeiSBT.Text)

                If intRtn < 0 Then
                    strCkPot = "Tab31_NEAG57_cboSNSeiSBT"
                    strErrMsg = "申請種別に誤りがあります。もう一度入力してください。"

                    Return False
                End If
            End If

            '訪問通所サービス支給限度基準額チェック
            If Tab32.NEAG57_txtHMNGNDGK.Text = g_strInit Then
                strCkPot = "Tab32_NEAG57_txtHMNGNDGK"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            If Tab32.NEAG57_txtHMNGNDGK.Text <> "" Then

                If Not System.Text.RegularExpressions.Regex.Match(Tab32.NEAG57_txtHMNGNDGK.Text,
                    "^[0-9]+$").Success Then

                    ' Only ASCII digits are accepted, so a sign, a comma or a decimal point fails
                    ' here, before the range check below can run.
                    strCkPot = "Tab32_NEAG57_txtHMNGNDGK"
                    strErrMsg = "訪問通所サービス支給限度基準額に数字以外の値が入力されています。もう一度入力してください。"

                    Return False
                End If
            End If

            If Tab32.NEAG57_txtHMNGNDGK.Text <> "" Then
                ' CInt is reached only with text that has passed the digit test. Leading zeros are
                ' harmless, since "000123" gives 123. "1000000" fails because it is above 999999.
                ' A digit string too large for Integer, such as eleven nines, makes CInt throw,
                ' and control jumps to the Catch block without setting either output string.
                If CInt(Tab32.NEAG57_txtHMNGNDGK.Text) > 999999 Then
                    strCkPot = "Tab32_NEAG57_txtHMNGNDGK"
                    strErrMsg = "入力した訪問通所サービス支給限度基準額が有効範囲を超えています。もう一度入力してください。"

                    Return False
                End If
            End If

            '管理開始年月日
            If Tab32.NEAG57_cboHMNGNDStrYMDGG.Text = g_strInit Then
                ' The management dates on Tab32 follow the same order as the Tab31 dates: the era
                ' box is refused when it equals g_strInit, then NEAG57_CheckVYMD is called with
                ' False.
                strCkPot = "Tab32_NEAG57_cboHMNGNDStrYMDGG Tab32_NEAG57_cboHMNGNDStrYMDYY Tab32_NEAG57_cboHMNGNDStrYMDMM Tab32_NEAG57_cboHMNGNDStrYMDDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            blnRtn = NEAG57_CheckVYMD(Tab32.NEAG57_cboHMNGNDStrYMDGG.Text,
                                      Tab32.NEAG57_cboHMNGNDStrYMDYY.Text,
                                      Tab32.NEAG57_cboHMNGNDStrYMDMM.Text,
                                      Tab32.NEAG57_cboHMNGNDStrYMDDD.Text,
                                      False)
            If blnRtn = False Then
                strCkPot = "Tab32_NEAG57_cboHMNGNDStrYMDGG Tab32_NEAG57_cboHMNGNDStrYMDYY Tab32_NEAG57_cboHMNGNDStrYMDMM Tab32_NEAG57_cboHMNGNDStrYMDDD"
                strErrMsg = "入力した管理開始年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If

            '管理終了年月日
            If Tab32.NEAG57_cboHMNGNDEndYMDGG.Text = g_strInit Then
                strCkPot = "Tab32_NEAG57_cboHMNGNDEndYMDGG Tab32_NEAG57_cboHMNGNDEndYMDYY Tab32_NEAG57_cboHMNGNDEndYMDMM Tab32_NEAG57_cboHMNGNDEndYMDDD"
                strErrMsg = "この項目は初期化することができません。もう一度入力してください。"

                Return False
            End If

            blnRtn = NEAG57_CheckVYMD(Tab32.NEAG57_cboHMNGNDEndYMDGG.Text,
                                      Tab32.NEAG57_cboHMNGNDEndYMDYY.Text,
                                      Tab32.NEAG57_cboHMNGNDEndYMDMM.Text,
                                      Tab32.NEAG57_cboHMNGNDEndYMDDD.Text,
                                      False)
            If blnRtn = False Then
                strCkPot = "Tab32_NEAG57_cboHMNGNDEndYMDGG Tab32_NEAG57_cboHMNGNDEndYMDYY Tab32_NEAG57_cboHMNGNDEndYMDMM Tab32_NEAG57_cboHMNGNDEndYMDDD"
                strErrMsg = "入力した管理終了年月日が日付形式ではありません。もう一度入力してください。"

                Return False
            End If

            '小規模居宅サービス利用
            If Tab32.NEAG57_cboSyokiboKyotakuServiceRiyo.Text <> "" AndAlso Tab32.NEAG57_cboSyokiboKyotakuServiceRiyo.Text <> g_strInit Then

                ' Matched exactly against arrSyokiboSvKbn. Empty text and g_strInit are both
                ' accepted without a lookup.
                intRtn = Array.IndexOf(arrSyokiboSvKbn, Tab32.NEAG57_cboSyokiboKyotakuServiceRiyo.Text)

                If intRtn < 0 Then
                    strCkPot = "Tab32_NEAG57_cboSyokiboKyotakuServiceRiyo"
                    strErrMsg = "小規模居宅サービス利用に誤りがあります。もう一度入力してください。"

                    Return False
                End If

            End If


            'テキストボックスの中身を取得（BOX１,BOX２）
            Dim strZip As String = Tab32.NEAG57_txtPostCode3Bit.Text.Trim & Tab32.NEAG57_txtPostCode4Bit.Text.Trim
            '3Bitが入力されている場合
            If String.IsNullOrEmpty(Tab32.NEAG57_txtPostCode3Bit.Text.Trim) = False Then

                '3Bitが初期化値以外の場合
                If Tab32.NEAG57_txtPostCode3Bit.Text.Trim <> g_strInit Then

                    '郵便番号が数値以外の場合
                    If Not System.Text.RegularExpressions.Regex.Match(strZip, "^[0-9]+$").Success Then
                        ' The digit test runs on the two trimmed halves joined together, so a space
                        ' inside either box is lost before testing.
                        strCkPot = "Tab32_NEAG57_txtPostCode3Bit Tab32_NEAG57_txtPostCode4Bit"
                        strErrMsg = "住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。"

                        Return False
                    End If

                    '半角7桁以外の場合
                    If Not (Len(strZip) = System.Text.Encoding.Default.GetByteCount(strZip) And Len(strZip) = 7) Then

                        ' The joined text must be exactly 7 characters, each one byte under
                        ' Encoding.Default. Where the split falls between the boxes is not
                        ' checked, so "12" plus "34567" passes just as "123" plus "4567" does,
                        ' while "123" plus "456" fails here.
                        strCkPot = "Tab32_NEAG57_txtPostCode3Bit Tab32_NEAG57_txtPostCode4Bit"
                        strErrMsg = "住所地郵便番号の桁数に誤りがあります。もう一度入力してください。"

                        Return False
                    End If

                    '3Bitが初期化値の場合
                Else

                    '4Bitが入力されている場合
                    If String.IsNullOrEmpty(Tab32.NEAG57_txtPostCode4Bit.Text.Trim) = False Then
                        ' When the 3-digit box holds g_strInit, the 4-digit box must be empty. Any
                        ' text in it, even digits, fails with the non-digit message.
                        strCkPot = "Tab32_NEAG57_txtPostCode3Bit Tab32_NEAG57_txtPostCode4Bit"
                        strErrMsg = "住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。"

                        Return False

                    End If

                End If

            Else

                '4Bitが入力されている場合
                If String.IsNullOrEmpty(Tab32.NEAG57_txtPostCode4Bit.Text.Trim) = False Then

                    ' With the 3-digit box empty, any text in the 4-digit box fails. The message
                    ' depends only on whether that text equals g_strInit. When both boxes are
                    ' empty, no error is raised at all.
                    strCkPot = "Tab32_NEAG57_txtPostCode3Bit Tab32_NEAG57_txtPostCode4Bit"

                    '4Bitが初期化値以外の場合
                    If Tab32.NEAG57_txtPostCode4Bit.Text.Trim <> g_strInit Then
                        strErrMsg = "住所地郵便番号の桁数に誤りがあります。もう一度入力してください。"
                    Else
                        strErrMsg = "住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。"
                    End If

                    Return False

                End If

            End If

            '資格取得年月日・資格喪失年月日前後チェック
            Idx = NEAG57_CheckRYMD(Tab31.NEAG57_cboSKAKGetYMDGG.Text,
                                   Tab31.NEAG57_cboSKAKGetYMDYY.Text,
                                   Tab31.NEAG57_cboSKAKGetYMDMM.Text,
                                   Tab31.NEAG57_cboSKAKGetYMDDD.Text,
                                   Tab31.NEAG57_cboSKAKLosYMDGG.Text,
                                   Tab31.NEAG57_cboSKAKLosYMDYY.Text,
                                   Tab31.NEAG57_cboSKAKLosYMDMM.Text,
                                   Tab31.NEAG57_cboSKAKLosYMDDD.Text)
            ' NEAG57_CheckRYMD gets the start date's four parts followed by the end date's four
            ' parts. A result of 2 is reported as an order error naming all eight controls. A
            ' result of 3 returns False with both outputs emptied. Every other value passes.
            ' Because this block runs after all the single-date checks, each date reaching it has
            ' already passed NEAG57_CheckVYMD.
            If Idx = 2 Then
                strCkPot = "Tab31_NEAG57_cboSKAKGetYMDGG Tab31_NEAG57_cboSKAKGetYMDYY Tab31_NEAG57_cboSKAKGetYMDMM Tab31_NEAG57_cboSKAKGetYMDDD " &
                           "Tab31_NEAG57_cboSKAKLosYMDGG Tab31_NEAG57_cboSKAKLosYMDYY Tab31_NEAG57_cboSKAKLosYMDMM Tab31_NEAG57_cboSKAKLosYMDDD"
                strErrMsg = "資格取得年月日と資格喪失年月日の前後関係に誤りがあります。もう一度入力してください。"

                Return False
            ElseIf Idx = 3 Then
                ' This is the only failure path that clears both outputs. The caller therefore
                ' gets False with no control name and no message.
                strCkPot = ""
                strErrMsg = ""

                Return False
            End If

            '要介護認定開始年月日・要介護認定終了年月日前後チェック
            Idx = NEAG57_CheckRYMD(Tab31.NEAG57_cboNyuKoStrYMDGG.Text,
                                   Tab31.NEAG57_cboNyuKoStrYMDYY.Text,
                                   Tab31.NEAG57_cboNyuKoStrYMDMM.Text,
                                   Tab31.NEAG57_cboNyuKoStrYMDDD.Text,
                                   Tab31.NEAG57_cboNyuKoEndYMDGG.Text,
                                   Tab31.NEAG57_cboNyuKoEndYMDYY.Text,
                                   Tab31.NEAG57_cboNyuKoEndYMDMM.Text,
                                   Tab31.NEAG57_cboNyuKoEndYMDDD.Text)
            ' Same result handling as the qualification dates, applied to the care-certification
            ' start and end dates.
            If Idx = 2 Then
                strCkPot = "Tab31_NEAG57_cboNyuKoStrYMDGG Tab31_NEAG57_cboNyuKoStrYMDYY Tab31_NEAG57_cboNyuKoStrYMDMM Tab31_NEAG57_cboNyuKoStrYMDDD " &
                           "Tab31_NEAG57_cboNyuKoEndYMDGG Tab31_NEAG57_cboNyuKoEndYMDYY Tab31_NEAG57_cboNyuKoEndYMDMM Tab31_NEAG57_cboNyuKoEndYMDDD"
                strErrMsg = "要介護認定開始年月日と要介護認定終了年月日の前後関係に誤りがあります。もう一度入力してください。"

                Return False
            ElseIf Idx = 3 Then
                strCkPot = ""
                strErrMsg = ""

                Return False
            End If

            '居宅サービス計画適用開始年月日・居宅サービス計画適用終了年月日前後チェック
            Idx = NEAG57_CheckRYMD(Tab31.NEAG57_cboKTKPLNStrYMDGG.Text,
                                   Tab31.NEAG57_cboKTKPLNStrYMDYY.Text,
                                   Tab31.NEAG57_cboKTKPLNStrYMDMM.Text,
                                   Tab31.NEAG57_cboKTKPLNStrYMDDD.Text,
                                   Tab31.NEAG57_cboKTKPLNEndYMDGG.Text,
                                   Tab31.NEAG57_cboKTKPLNEndYMDYY.Text,
                                   Tab31.NEAG57_cboKTKPLNEndYMDMM.Text,
                                   Tab31.NEAG57_cboKTKPLNEndYMDDD.Text)
            ' Same result handling, applied to the service-plan dates. Those dates were checked
            ' with True and had no g_strInit test, so they may reach this block in states the
            ' earlier pairs cannot.
            If Idx = 2 Then
                strCkPot = "Tab31_NEAG57_cboKTKPLNStrYMDGG Tab31_NEAG57_cboKTKPLNStrYMDYY Tab31_NEAG57_cboKTKPLNStrYMDMM Tab31_NEAG57_cboKTKPLNStrYMDDD " &
                           "Tab31_NEAG57_cboKTKPLNEndYMDGG Tab31_NEAG57_cboKTKPLNEndYMDYY Tab31_NEAG57_cboKTKPLNEndYMDMM Tab31_NEAG57_cboKTKPLNEndYMDDD"
                strErrMsg = "適用開始年月日と適用終了年月日の前後関係に誤りがあります。もう一度入力してください。"

                Return False
            ElseIf Idx = 3 Then
                strCkPot = ""
                strErrMsg = ""

                Return False
            End If

            '管理開始年月日・管理終了年月日前後チェック
            Idx = NEAG57_CheckRYMD(Tab32.NEAG57_cboHMNGNDStrYMDGG.Text,
                                   Tab32.NEAG57_cboHMNGNDStrYMDYY.Text,
                                   Tab32.NEAG57_cboHMNGNDStrYMDMM.Text,
                                   Tab32.NEAG57_cboHMNGNDStrYMDDD.Text,
                                   Tab32.NEAG57_cboHMNGNDEndYMDGG.Text,
                                   Tab32.NEAG57_cboHMNGNDEndYMDYY.Text,
                                   Tab32.NEAG57_cboHMNGNDEndYMDMM.Text,
                                   Tab32.NEAG57_cboHMNGNDEndYMDDD.Text)
            ' The last pair uses the Tab32 management dates. Its order is checked after the Tab31
            ' pairs, so a Tab31 order error is reported first.
            If Idx = 2 Then
                strCkPot = "Tab32_NEAG57_cboHMNGNDStrYMDGG Tab32_NEAG57_cboHMNGNDStrYMDYY Tab32_NEAG57_cboHMNGNDStrYMDMM Tab32_NEAG57_cboHMNGNDStrYMDDD " &
                           "Tab32_NEAG57_cboHMNGNDEndYMDGG Tab32_NEAG57_cboHMNGNDEndYMDYY Tab32_NEAG57_cboHMNGNDEndYMDMM Tab32_NEAG57_cboHMNGNDEndYMDDD"
                strErrMsg = "管理開始年月日と管理終了年月日の前後関係に誤りがあります。もう一度入力してください。"

                Return False
            ElseIf Idx = 3 Then
                strCkPot = ""
                strErrMsg = ""

                Return False
            End If

        Catch ex As Exception

            '意図しないエラーが発生した場合の処理
            strMSG =
                       "NEAG57(NEAG57_InputCheck関数)でエラーが発生しました。" & vbCrLf & vbCrLf &
                       " Code=" & Err.Number & vbCrLf &
                       " Reason=" & Err.Description

            ' In a Catch block Visual Basic fills Err from the caught exception, so Err.Number and
            ' Err.Description describe it here. The box takes the form's Text as its caption.
            ' strCkPot and strErrMsg are left as they were, since every assignment to them sits
            ' just before its own Return.
            MessageBox.Show(strMSG, Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return False
        End Try

        ' This point is reached only when no check failed and no exception occurred. Both outputs
        ' are emptied so the caller does not see values it passed in as an error.
        strCkPot = String.Empty
        strErrMsg = String.Empty

        Return True

    End Function

End Class
