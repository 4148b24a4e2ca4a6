' Fills the controls of this form from the single record held in the shared variable
' g_tblJikyuTbl, so that record must be loaded before this runs; the code only reads the record
' and writes control text. Header values go into text boxes through the With block, while the
' fields on the four tab pages Tab11 to Tab14 are reached by looking each control up by its name
' string. Every date is spread over four combo boxes by calling NEAG04_GetGYMD with part numbers 1
' to 4. Most coded fields are shown as "code:description" text built from NEAG04_GetValueByCode,
' and any exception is reported in a message box and then thrown again to the caller.
Partial Class NEAG04
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets control text only and never clears controls first, so a control whose assignment is
    ''' skipped keeps the text it had before the call. The guarded change date below is the one such
    ''' control. Because the values come from g_tblJikyuTbl rather than a parameter, calling this
    ''' again after the shared record changes redraws the screen with the new values.
    ''' </summary>
    Private Sub NEAG04_SetDisplayData()

        ' One handler covers every lookup and conversion, so the first failing field stops the
        ' whole fill: controls above it already show the new record, and those below it keep their
        ' old text.
        Try

            With Me

                'ヘッダ
                .NEAG04_txtHiHKNNo.Text = Trim(g_tblJikyuTbl.tblHiHKNNo)             '被保険者番号
                ' Header numbers are trimmed before display, so padding in the stored record never
                ' reaches the text boxes, and a field that is all blanks leaves its box empty.
                .NEAG04_txtKiSaiHKNNo.Text = Trim(g_tblJikyuTbl.tblKiSaiHKNNo)       '記載保険者番号


                ' The change date is numeric here (compared with 0 and turned into text with
                ' ToString before splitting), and it is the only date that is guarded. A value of
                ' 0 leaves its four combo boxes untouched, while every other date below is passed
                ' to NEAG04_GetGYMD whatever it holds.
                If g_tblJikyuTbl.tblIDoYMD <> 0 Then
                    ' NEAG04_GetGYMD is called once per piece with the same date text; only the
                    ' first argument changes, and it picks the piece named in the trailing
                    ' comment. The date is handed over again on each call, so all four boxes are
                    ' derived from one stored value.
                    .NEAG04_cboIDoYMDGG.Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblIDoYMD.ToString())       '異動_異動日(元号)
                    .NEAG04_cboIDoYMDYY.Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblIDoYMD.ToString())       '異動_異動日(年)
                    .NEAG04_cboIDoYMDMM.Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblIDoYMD.ToString())       '異動_異動日(月)
                    .NEAG04_cboIDoYMDDD.Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblIDoYMD.ToString())       '異動_異動日(日)
                End If

                '被保険者
                Me.Tab11.Controls("NEAG04_txtHiHKNKaNa").Text = Trim(g_tblJikyuTbl.tblHiHKNKaNa)     '氏名(カナ)
                ' The second argument selects the code list to search. The description found is
                ' held in strBufTmp, which is reused for every coded field below, so each lookup
                ' has to stay directly before the line that builds that field's text.
                Dim strBufTmp As String = NEAG04_GetValueByCode(g_tblJikyuTbl.tblIDoJiYu, "25")
                ' Gives an empty box when code and description together trim to nothing, otherwise
                ' "code:description" with only the outer ends trimmed. For example, code "3" with
                ' description "X" gives "3:X", code "3" with no description gives "3:", and ""
                ' with "" gives "". IIf evaluates both branches and returns Object, which becomes
                ' a String when assigned to Text.
                Me.Tab11.Controls("NEAG04_cboIDoJiYu").Text = IIf(Trim(g_tblJikyuTbl.tblIDoJiYu & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblIDoJiYu & ":" & strBufTmp))       '異動事由
                ' From here the tab-page controls are found by name string on Tab11. Those strings
                ' are only checked at run time, so renaming a control without changing its string
                ' here makes this method fail at that line and end in the Catch block.
                Me.Tab11.Controls("NEAG04_cboBirthdayGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblBirthday)       '生年月日(元号)
                Me.Tab11.Controls("NEAG04_cboBirthdayYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblBirthday)       '生年月日(年)
                Me.Tab11.Controls("NEAG04_cboBirthdayMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblBirthday)       '生年月日(月)
                Me.Tab11.Controls("NEAG04_cboBirthdayDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblBirthday)       '生年月日(日)
                ' The same code-and-description rule applies as for the change reason, using its
                ' own code list.
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblSex, "18")
                Me.Tab11.Controls("NEAG04_cboSex").Text = IIf(Trim(g_tblJikyuTbl.tblSex & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblSex & ":" & strBufTmp))       '性別
                ' Tab11 controls are reached both through Controls and through Controls_Renamed,
                ' with the same name-string pattern. Each line keeps the lookup it already uses.
                Me.Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblSKAKGetYMD)       '資格取得年月日(元号)
                Me.Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblSKAKGetYMD)       '資格取得年月日(年)
                Me.Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblSKAKGetYMD)       '資格取得年月日(月)
                Me.Tab11.Controls_Renamed("NEAG04_cboSKAKGetYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblSKAKGetYMD)       '資格取得年月日(日)
                ' Acquisition and loss dates are filled separately, with no check that one comes
                ' before the other or that both are present.
                Me.Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblSKAKLosYMD)       '資格喪失年月日(元号)
                Me.Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblSKAKLosYMD)       '資格喪失年月日(年)
                Me.Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblSKAKLosYMD)       '資格喪失年月日(月)
                Me.Tab11.Controls_Renamed("NEAG04_cboSKAKLosYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblSKAKLosYMD)       '資格喪失年月日(日)
                ' There is no "*" case for this field or the next one. A "*" code would go through
                ' the general rule and show "*:" followed by whatever description the lookup
                ' returns.
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblMYoKaiGKBN, "27")
                Me.Tab11.Controls_Renamed("NEAG04_cboMYoKaiGKBN").Text = IIf(Trim(g_tblJikyuTbl.tblMYoKaiGKBN & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblMYoKaiGKBN & ":" & strBufTmp))       '未要介護該当区分
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblYoKaiGKBN, "1")
                Me.Tab11.Controls_Renamed("NEAG04_cboYoKaiGKBN").Text = IIf(Trim(g_tblJikyuTbl.tblYoKaiGKBN & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblYoKaiGKBN & ":" & strBufTmp))       '要介護該当区分
                ' Each period's start and end boxes are set independently, so an empty end date
                ' beside a filled start date is displayed as stored.
                Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblNyuKoStrYMD)       '入院期間(自)(元号)
                Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblNyuKoStrYMD)       '入院期間(自)(年)
                Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblNyuKoStrYMD)       '入院期間(自)(月)
                Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblNyuKoStrYMD)       '入院期間(自)(日)
                Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblNyuKoEndYMD)       '入院期間(到)(元号)
                Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblNyuKoEndYMD)       '入院期間(到)(年)
                Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblNyuKoEndYMD)       '入院期間(到)(月)
                Me.Tab11.Controls_Renamed("NEAG04_cboNyuKoEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblNyuKoEndYMD)       '入院期間(到)(日)
                ' The lookup runs even when the code is "*", although its result is then unused.
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblSaKuSeiKBN, "17")
                ' A "*" code is shown bare, because the general rule would give "*:" plus any
                ' description found. This test compares the untrimmed field, so a "*" with
                ' surrounding spaces falls through to the general rule.
                If g_tblJikyuTbl.tblSaKuSeiKBN = "*" Then
                    Me.Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text = "*"         '再区分
                Else
                    Me.Tab11.Controls_Renamed("NEAG04_cboSaKuSeiKBN").Text = IIf(Trim(g_tblJikyuTbl.tblSaKuSeiKBN & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblSaKuSeiKBN & ":" & strBufTmp))      '再区分
                End If
                ' Plain number fields are only trimmed and never looked up in a code list.
                Me.Tab11.Controls_Renamed("NEAG04_txtSienJGYSyoNo").Text = Trim(g_tblJikyuTbl.tblSienJGYSyoNo)       '支援事業所番号
                ' The plan period follows the same start-and-end pattern as the other periods on
                ' this tab.
                Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblKTKPLNStrYMD)       '支援計画指定期間(自)(元号)
                Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblKTKPLNStrYMD)       '支援計画指定期間(自)(年)
                Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblKTKPLNStrYMD)       '支援計画指定期間(自)(月)
                Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblKTKPLNStrYMD)       '支援計画指定期間(自)(日)
                Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblKTKPLNEndYMD)       '支援計画指定期間(到)(元号)
                Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblKTKPLNEndYMD)       '支援計画指定期間(到)(年)
                Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblKTKPLNEndYMD)       '支援計画指定期間(到)(月)
                Me.Tab11.Controls_Renamed("NEAG04_cboKTKPLNEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblKTKPLNEndYMD)       '支援計画指定期間(到)(日)
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblHNSNSeiKBN, "30")
                ' This uses the same untrimmed "*" test and the same code-and-description rule as
                ' the field above, with its own code list.
                If g_tblJikyuTbl.tblHNSNSeiKBN = "*" Then
                    Me.Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text = "*"         '判定申請区分
                Else
                    Me.Tab11.Controls_Renamed("NEAG04_cboHNSNSeiKBN").Text = IIf(Trim(g_tblJikyuTbl.tblHNSNSeiKBN & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblHNSNSeiKBN & ":" & strBufTmp))       '判定申請区分
                End If
                ' The request date is shown in four parts, like every other date, with no guard
                ' for an empty value.
                Me.Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblSNSeiYMD)       '審査請求申請日(元号)
                Me.Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblSNSeiYMD)       '審査請求申請日(年)
                Me.Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblSNSeiYMD)       '審査請求申請日(月)
                Me.Tab11.Controls_Renamed("NEAG04_cboSNSeiYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblSNSeiYMD)       '審査請求申請日(日)
                ' This field uses fixed labels for "1" and "2" instead of a code-list lookup. Any
                ' other value, including "*", is shown trimmed with no colon, and an empty field
                ' gives an empty box.
                If Trim(g_tblJikyuTbl.tblKoHiFTJGNum) = "1" Then
                    Me.Tab11.Controls("NEAG04_cboKoHiFTJGNum").Text = Trim(g_tblJikyuTbl.tblKoHiFTJGNum) & ":無し"       '他法受給の有無
                ElseIf Trim(g_tblJikyuTbl.tblKoHiFTJGNum) = "2" Then
                    Me.Tab11.Controls("NEAG04_cboKoHiFTJGNum").Text = Trim(g_tblJikyuTbl.tblKoHiFTJGNum) & ":有り"       '他法受給の有無
                Else
                    Me.Tab11.Controls("NEAG04_cboKoHiFTJGNum").Text = Trim(g_tblJikyuTbl.tblKoHiFTJGNum)       '他法受給の有無
                End If
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblSNSeiSBT, "29")
                ' This is again compared untrimmed with "*". It is the last Tab11 field, and it
                ' uses Controls rather than Controls_Renamed.
                If g_tblJikyuTbl.tblSNSeiSBT = "*" Then
                    Me.Tab11.Controls("NEAG04_cboSNSeiSBT").Text = "*"            '審査請求種別
                Else
                    Me.Tab11.Controls("NEAG04_cboSNSeiSBT").Text = IIf(Trim(g_tblJikyuTbl.tblSNSeiSBT & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblSNSeiSBT & ":" & strBufTmp))               '審査請求種別
                End If

                ''タブ申請理由情報
                Me.Tab12.Controls_Renamed("NEAG04_txtHMNGNDGK").Text = g_tblJikyuTbl.tblHMNGNDGK.ToString()       '包括減免額
                ' Each Tab12 period sits next to an amount or code, but its dates are filled
                ' regardless of that value, even when the amount is zero or the code is blank.
                Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblHMNGNDStrYMD)       '包括減免期間(自)(元号)
                Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblHMNGNDStrYMD)       '包括減免期間(自)(年)
                Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblHMNGNDStrYMD)       '包括減免期間(自)(月)
                Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblHMNGNDStrYMD)       '包括減免期間(自)(日)
                Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblHMNGNDEndYMD)       '包括減免期間(到)(元号)
                Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblHMNGNDEndYMD)       '包括減免期間(到)(年)
                Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblHMNGNDEndYMD)       '包括減免期間(到)(月)
                Me.Tab12.Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblHMNGNDEndYMD)       '包括減免期間(到)(日)
                ' Amounts are turned into text with ToString and are not trimmed, unlike the
                ' number fields that are kept as text.
                Me.Tab12.Controls_Renamed("NEAG04_txtTNKGNDGK").Text = g_tblJikyuTbl.tblTNKGNDGK.ToString()       '低所得者減免額
                Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblTNKGNDStrYMD)       '低所得者減免期間(自)(元号)
                Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblTNKGNDStrYMD)       '低所得者減免期間(自)(年)
                Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblTNKGNDStrYMD)       '低所得者減免期間(自)(月)
                Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblTNKGNDStrYMD)       '低所得者減免期間(自)(日)
                Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblTNKGNDEndYMD)       '低所得者減免期間(到)(元号)
                Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblTNKGNDEndYMD)       '低所得者減免期間(到)(年)
                Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblTNKGNDEndYMD)       '低所得者減免期間(到)(月)
                Me.Tab12.Controls_Renamed("NEAG04_cboTNKGNDEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblTNKGNDEndYMD)       '低所得者減免期間(到)(日)
                ' The three Tab12 code fields (this one and the two below) all use the untrimmed
                ' "*" test, each with its own code list.
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblHYJNKBN, "31")
                If g_tblJikyuTbl.tblHYJNKBN = "*" Then
                    Me.Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text = "*"            '非課税年金区分
                Else
                    Me.Tab12.Controls_Renamed("NEAG04_cboHYJNKBN").Text = IIf(Trim(g_tblJikyuTbl.tblHYJNKBN & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblHYJNKBN & ":" & strBufTmp))                '非課税年金区分
                End If
                ' The amount is shown as its ToString text with no formatting, unlike the Tab13
                ' rate, which is scaled and given one decimal place.
                Me.Tab12.Controls_Renamed("NEAG04_txtHYJNFTNGK").Text = g_tblJikyuTbl.tblHYJNFTNGK.ToString()       '非課税年金支給額
                Me.Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblHYJNStrYMD)       '非課税年金期間(自)(元号)
                Me.Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblHYJNStrYMD)       '非課税年金期間(自)(年)
                Me.Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblHYJNStrYMD)       '非課税年金期間(自)(月)
                Me.Tab12.Controls_Renamed("NEAG04_cboHYJNStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblHYJNStrYMD)       '非課税年金期間(自)(日)
                Me.Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblHYJNEndYMD)       '非課税年金期間(到)(元号)
                Me.Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblHYJNEndYMD)       '非課税年金期間(到)(年)
                Me.Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblHYJNEndYMD)       '非課税年金期間(到)(月)
                Me.Tab12.Controls_Renamed("NEAG04_cboHYJNEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblHYJNEndYMD)       '非課税年金期間(到)(日)
                ' The reduction-request code follows the same pattern. strBufTmp is overwritten
                ' here, so the previous description is no longer available.
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblGenSNSeiKBN, "32")
                If g_tblJikyuTbl.tblGenSNSeiKBN = "*" Then
                    Me.Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text = "*"         '減額申請区分
                Else
                    Me.Tab12.Controls_Renamed("NEAG04_cboGenSNSeiKBN").Text = IIf(Trim(g_tblJikyuTbl.tblGenSNSeiKBN & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblGenSNSeiKBN & ":" & strBufTmp))       '減額申請区分
                End If
                ' The usage-restriction code is filled before its rate and period, but nothing
                ' below depends on its value.
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblRiYoKBN, "33")
                If g_tblJikyuTbl.tblRiYoKBN = "*" Then
                    Me.Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text = "*"             '利用抑制区分
                Else
                    Me.Tab12.Controls_Renamed("NEAG04_cboRiYoKBN").Text = IIf(Trim(g_tblJikyuTbl.tblRiYoKBN & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblRiYoKBN & ":" & strBufTmp))             '利用抑制区分
                End If
                ' The usage rate is shown as stored, without the division by 10 applied to the
                ' rate on Tab13.
                Me.Tab12.Controls_Renamed("NEAG04_txtRiYoKYFRIT").Text = g_tblJikyuTbl.tblRiYoKYFRIT.ToString()       '利用率
                Me.Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblRiYoStrYMD)       '利用抑制期間(自)(元号)
                Me.Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblRiYoStrYMD)       '利用抑制期間(自)(年)
                Me.Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblRiYoStrYMD)       '利用抑制期間(自)(月)
                Me.Tab12.Controls_Renamed("NEAG04_cboRiYoStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblRiYoStrYMD)       '利用抑制期間(自)(日)
                Me.Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblRiYoEndYMD)       '利用抑制期間(到)(元号)
                Me.Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblRiYoEndYMD)       '利用抑制期間(到)(年)
                Me.Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblRiYoEndYMD)       '利用抑制期間(到)(月)
                Me.Tab12.Controls_Renamed("NEAG04_cboRiYoEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblRiYoEndYMD)       '利用抑制期間(到)(日)
                ' The eligibility-check period is another date pair with no related code or amount
                ' on the screen.
                Me.Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblSKNStrYMD)       '資格確認期間(自)(元号)
                Me.Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblSKNStrYMD)       '資格確認期間(自)(年)
                Me.Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblSKNStrYMD)       '資格確認期間(自)(月)
                Me.Tab12.Controls_Renamed("NEAG04_cboSKNStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblSKNStrYMD)       '資格確認期間(自)(日)
                Me.Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblSKNEndYMD)       '資格確認期間(到)(元号)
                Me.Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblSKNEndYMD)       '資格確認期間(到)(年)
                Me.Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblSKNEndYMD)       '資格確認期間(到)(月)
                Me.Tab12.Controls_Renamed("NEAG04_cboSKNEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblSKNEndYMD)       '資格確認期間(到)(日)
                ' The trailing comments on these eight lines don't name the date part, but part
                ' numbers 1 to 4 follow the same era, year, month and day order as elsewhere.
                Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblKYFDWNStrYMD)       '居住費等負担限度額適用期間(自)
                Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblKYFDWNStrYMD)       '居住費等負担限度額適用期間(自)
                Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblKYFDWNStrYMD)       '居住費等負担限度額適用期間(自)
                Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblKYFDWNStrYMD)       '居住費等負担限度額適用期間(自)
                Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblKYFDWNEndYMD)       '居住費等負担限度額適用期間(到)
                Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblKYFDWNEndYMD)       '居住費等負担限度額適用期間(到)
                Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblKYFDWNEndYMD)       '居住費等負担限度額適用期間(到)
                Me.Tab12.Controls_Renamed("NEAG04_cboKYFDWNEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblKYFDWNEndYMD)       '居住費等負担限度額適用期間(到)

                ' These two numbers are trimmed text, like the header numbers.
                Me.Tab12.Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").Text = Trim(g_tblJikyuTbl.tblRJNSiCyoSNNo)       '隣住支援券番号
                Me.Tab12.Controls_Renamed("NEAG04_txtRJNJuKyuNo").Text = Trim(g_tblJikyuTbl.tblRJNJuKyuNo)       '隣住受給券番号

                'サービス（３）
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblTokSinchuKbn, "510")
                ' From this tab on, the "*" test trims the field first, so " * " also shows a bare
                ' "*". The Tab11 and Tab12 tests above compare the raw value instead.
                If Trim(g_tblJikyuTbl.tblTokSinchuKbn) = "*" Then
                    Me.Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text = "*"             '特養加算（身体合意）
                Else
                    Me.Tab13.Controls_Renamed("NEAG04_cboTokSinchuKbn").Text = IIf(Trim(g_tblJikyuTbl.tblTokSinchuKbn & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblTokSinchuKbn & ":" & strBufTmp))             '特養加算（身体合意）
                End If
                ' Each Tab13 code field does its own lookup into strBufTmp just before its test,
                ' and the "*" branch ignores that result.
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblTokKaisaKbn, "511")
                If Trim(g_tblJikyuTbl.tblTokKaisaKbn) = "*" Then
                    Me.Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text = "*"             '特養加算（介護職員等）
                Else
                    Me.Tab13.Controls_Renamed("NEAG04_cboTokKaisaKbn").Text = IIf(Trim(g_tblJikyuTbl.tblTokKaisaKbn & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblTokKaisaKbn & ":" & strBufTmp))             '特養加算（介護職員等）
                End If
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblTokGenTai, "512")
                If Trim(g_tblJikyuTbl.tblTokGenTai) = "*" Then
                    Me.Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text = "*"             '特養減額退所
                Else
                    Me.Tab13.Controls_Renamed("NEAG04_cboTokGenTai").Text = IIf(Trim(g_tblJikyuTbl.tblTokGenTai & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblTokGenTai & ":" & strBufTmp))             '特養減額退所
                End If
                ' These nine amounts are shown as ToString text, one field per box, and none of
                ' them is trimmed or checked.
                Me.Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGak").Text = g_tblJikyuTbl.tblTokSyokugenGak.ToString()       '特養食費減額申請額
                Me.Tab13.Controls_Renamed("NEAG04_txtTokUniKoGenGak").Text = g_tblJikyuTbl.tblTokUniKoGenGak.ToString()       '特養ユニット個室減額申請額
                Me.Tab13.Controls_Renamed("NEAG04_txtTokUniJunGenGak").Text = g_tblJikyuTbl.tblTokUniJunGenGak.ToString()       '特養ユニット準個室減額申請額
                Me.Tab13.Controls_Renamed("NEAG04_txtTokJurTokGenGak").Text = g_tblJikyuTbl.tblTokJurTokGenGak.ToString()       '特養従来型個室減額申請額
                Me.Tab13.Controls_Renamed("NEAG04_txtTokJurRouGenGak").Text = g_tblJikyuTbl.tblTokJurRouGenGak.ToString()       '特養従来型老健型・療養所型減額申請額
                Me.Tab13.Controls_Renamed("NEAG04_txtTokTatoGenGak").Text = g_tblJikyuTbl.tblTokTatoGenGak.ToString()       '特用療養所型その他減額申請額
                ' This box is filled from tblSin1GenGak, so the control name and field name don't
                ' match; keep this pairing when changing either one.
                Me.Tab13.Controls_Renamed("NEAG04_txtTokSyokugenGakTan").Text = g_tblJikyuTbl.tblSin1GenGak.ToString()       '特養食費減額申請額（単独）
                Me.Tab13.Controls_Renamed("NEAG04_txtTokSin2GenGak").Text = g_tblJikyuTbl.tblSin2GenGak.ToString()       '特養食費減額申請額（新２階）
                Me.Tab13.Controls_Renamed("NEAG04_txtTokSin3GenGak").Text = g_tblJikyuTbl.tblSin3GenGak.ToString()       '特養食費減額申請額（新３階）
                Me.Tab13.Controls_Renamed("NEAG04_cboTokStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblTokStrYMD)       '特養申請対象期間(自)(元号)
                Me.Tab13.Controls_Renamed("NEAG04_cboTokStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblTokStrYMD)       '特養申請対象期間(自)(年)
                Me.Tab13.Controls_Renamed("NEAG04_cboTokStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblTokStrYMD)       '特養申請対象期間(自)(月)
                Me.Tab13.Controls_Renamed("NEAG04_cboTokStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblTokStrYMD)       '特養申請対象期間(自)(日)
                Me.Tab13.Controls_Renamed("NEAG04_cboTokEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblTokEndYMD)       '特養申請対象期間(到)(元号)
                Me.Tab13.Controls_Renamed("NEAG04_cboTokEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblTokEndYMD)       '特養申請対象期間(到)(年)
                Me.Tab13.Controls_Renamed("NEAG04_cboTokEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblTokEndYMD)       '特養申請対象期間(到)(月)
                Me.Tab13.Controls_Renamed("NEAG04_cboTokEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblTokEndYMD)       '特養申請対象期間(到)(日)
                ' The stored rate is read as tenths: it is converted with CDec, divided by 10 and
                ' shown with one decimal place, so 125 becomes "12.5", 5 becomes "0.5" and 0
                ' becomes "0.0". A value that CDec cannot convert throws here and ends the fill in
                ' the Catch block. The decimal separator follows the current culture.
                Me.Tab13.Controls_Renamed("NEAG04_txtFukuKeigenRt").Text = String.Format("{0:0.0}", CDec(g_tblJikyuTbl.tblFukuKeigenRt) / 10)     '副専門減算率

                ' This period is filled whatever the rate above holds.
                Me.Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblFukuStrYMD)       '副専門期間(自)(元号)
                Me.Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblFukuStrYMD)       '副専門期間(自)(年)
                Me.Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblFukuStrYMD)       '副専門期間(自)(月)
                Me.Tab13.Controls_Renamed("NEAG04_cboFukuStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblFukuStrYMD)       '副専門期間(自)(日)
                Me.Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblFukuEndYMD)       '副専門期間(到)(元号)
                Me.Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblFukuEndYMD)       '副専門期間(到)(年)
                Me.Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblFukuEndYMD)       '副専門期間(到)(月)
                Me.Tab13.Controls_Renamed("NEAG04_cboFukuEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblFukuEndYMD)       '副専門期間(到)(日)

                ' Although it is filled in the Tab13 block, this control sits on Tab12. "1" and
                ' "2" get fixed labels, a trimmed "*" is shown bare, and any other value is shown
                ' trimmed with no colon.
                If Trim(g_tblJikyuTbl.tblSyokiboKyotakuServiceRiyo) = "1" Then
                    Me.Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text = Trim(g_tblJikyuTbl.tblSyokiboKyotakuServiceRiyo) & ":利用無し"  '小規模多機能型居宅介護等利用の有無
                ElseIf Trim(g_tblJikyuTbl.tblSyokiboKyotakuServiceRiyo) = "2" Then
                    Me.Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text = Trim(g_tblJikyuTbl.tblSyokiboKyotakuServiceRiyo) & ":利用有り"  '小規模多機能型居宅介護等利用の有無
                ElseIf Trim(g_tblJikyuTbl.tblSyokiboKyotakuServiceRiyo) = "*" Then
                    Me.Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text = "*"  '小規模多機能型居宅介護等利用の有無
                Else
                    Me.Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").Text = Trim(g_tblJikyuTbl.tblSyokiboKyotakuServiceRiyo) '小規模多機能型居宅介護等利用の有無
                End If

                ''サービス（４）
                Me.Tab14.Controls_Renamed("NEAG04_txtKOKIHKNNo").Text = Trim(g_tblJikyuTbl.tblOKIHKNNo)       '後期被保険者番号
                ' Each insurer and insured number on Tab14 is a trimmed text copy of its field,
                ' with no lookup.
                Me.Tab14.Controls_Renamed("NEAG04_txtKOKIHIHKNNo").Text = Trim(g_tblJikyuTbl.tblKOKIHIHKNNo)       '国保被保険者番号
                Me.Tab14.Controls_Renamed("NEAG04_txtKNPHKNNo").Text = Trim(g_tblJikyuTbl.tblKNPHKNNo)       '国共被保険者番号
                Me.Tab14.Controls_Renamed("NEAG04_txtKNPHIHKNNo").Text = Trim(g_tblJikyuTbl.tblKNPHIHKNNo)       '国共保険者番号
                Me.Tab14.Controls_Renamed("NEAG04_txtSisetuHKNNo").Text = Trim(g_tblJikyuTbl.tblSisetuHKNNo)       '施設保険者番号
                Me.Tab14.Controls_Renamed("NEAG04_txtKNPKJNNo").Text = Trim(g_tblJikyuTbl.tblKNPKJNNo)       '国共管轄（郵便番号）
                ' The Tab14 code fields use the trimmed "*" test, as on Tab13.
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblYobouKBN, "514")
                If Trim(g_tblJikyuTbl.tblYobouKBN) = "*" Then
                    Me.Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text = "*"            '養護区分
                Else
                    Me.Tab14.Controls_Renamed("NEAG04_cboYobouKBN").Text = IIf(Trim(g_tblJikyuTbl.tblYobouKBN & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblYobouKBN & ":" & strBufTmp))            '養護区分
                End If
                ' Dates are passed on exactly as stored, so how an empty or zero date appears is
                ' decided inside NEAG04_GetGYMD. The header change date is the exception, because
                ' it is skipped when 0.
                Me.Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblYobouStrYMD)       '養護期間(自)(元号)
                Me.Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblYobouStrYMD)       '養護期間(自)(年)
                Me.Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblYobouStrYMD)       '養護期間(自)(月)
                Me.Tab14.Controls_Renamed("NEAG04_cboYobouStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblYobouStrYMD)       '養護期間(自)(日)
                Me.Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblYobouEndYMD)       '養護期間(到)(元号)
                Me.Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblYobouEndYMD)       '養護期間(到)(年)
                Me.Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblYobouEndYMD)       '養護期間(到)(月)
                Me.Tab14.Controls_Renamed("NEAG04_cboYobouEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblYobouEndYMD)       '養護期間(到)(日)
                ' The Syozaiti fields feed the Tokurei controls on this tab: first the code, then
                ' the start and end dates below. The field and control names differ here, so check
                ' both when moving a value.
                strBufTmp = NEAG04_GetValueByCode(g_tblJikyuTbl.tblSyozaitiTSKbn, "520")
                If Trim(g_tblJikyuTbl.tblSyozaitiTSKbn) = "*" Then
                    Me.Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text = "*"          '特例該当区分
                Else
                    Me.Tab14.Controls_Renamed("NEAG04_cboTokureiKBN").Text = IIf(Trim(g_tblJikyuTbl.tblSyozaitiTSKbn & strBufTmp) = "", "", Trim(g_tblJikyuTbl.tblSyozaitiTSKbn & ":" & strBufTmp))          '特例該当区分
                End If
                Me.Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblSyozaitiStrYMD)       '特例期間(自)(元号)
                Me.Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblSyozaitiStrYMD)       '特例期間(自)(年)
                Me.Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblSyozaitiStrYMD)       '特例期間(自)(月)
                Me.Tab14.Controls_Renamed("NEAG04_cboTokureiStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblSyozaitiStrYMD)       '特例期間(自)(日)
                Me.Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblSyozaitiEndYMD)       '特例期間(到)(元号)
                Me.Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblSyozaitiEndYMD)       '特例期間(到)(年)
                Me.Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblSyozaitiEndYMD)       '特例期間(到)(月)
                Me.Tab14.Controls_Renamed("NEAG04_cboTokureiEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblSyozaitiEndYMD)       '特例期間(到)(日)
                ' The two ratio periods are date pairs only, with no code or amount shown for
                ' them.
                Me.Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblNiwariStrYMD)       '二割期間(自)(元号)
                Me.Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblNiwariStrYMD)       '二割期間(自)(年)
                Me.Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblNiwariStrYMD)       '二割期間(自)(月)
                Me.Tab14.Controls_Renamed("NEAG04_cboNiwariStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblNiwariStrYMD)       '二割期間(自)(日)
                Me.Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblNiwariEndYMD)       '二割期間(到)(元号)
                Me.Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblNiwariEndYMD)       '二割期間(到)(年)
                Me.Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblNiwariEndYMD)       '二割期間(到)(月)
                Me.Tab14.Controls_Renamed("NEAG04_cboNiwariEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblNiwariEndYMD)       '二割期間(到)(日)
                Me.Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblSanwariStrYMD)       '三割期間(自)(元号)
                Me.Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblSanwariStrYMD)       '三割期間(自)(年)
                Me.Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblSanwariStrYMD)       '三割期間(自)(月)
                Me.Tab14.Controls_Renamed("NEAG04_cboSanwariStrYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblSanwariStrYMD)       '三割期間(自)(日)
                Me.Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDGG").Text = NEAG04_GetGYMD(1, g_tblJikyuTbl.tblSanwariEndYMD)       '三割期間(到)(元号)
                Me.Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDYY").Text = NEAG04_GetGYMD(2, g_tblJikyuTbl.tblSanwariEndYMD)       '三割期間(到)(年)
                Me.Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDMM").Text = NEAG04_GetGYMD(3, g_tblJikyuTbl.tblSanwariEndYMD)       '三割期間(到)(月)
                Me.Tab14.Controls_Renamed("NEAG04_cboSanwariEndYMDDD").Text = NEAG04_GetGYMD(4, g_tblJikyuTbl.tblSanwariEndYMD)       '三割期間(到)(日)


                '国保連おくり情報
                Me.Tab14.Controls("NEAG04_txtPostCode3Bit").Text = NEA_GetPostCodeInfo(g_tblJikyuTbl.tblPostCode)(0)       '郵便番号（上３桁）
                ' NEA_GetPostCodeInfo is called once for each postal-code box with the same stored
                ' code. Element 0 of its result went to the box above and element 1 goes here, so
                ' the result must keep the parts in that order.
                Me.Tab14.Controls("NEAG04_txtPostCode4Bit").Text = NEA_GetPostCodeInfo(g_tblJikyuTbl.tblPostCode)(1)       '郵便番号（下４桁）

            End With

        Catch ex As Exception

            'エラー内容をメッセージボックスで表示

            Dim strBuf As String = String.Format("{0}({1}関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code={2}" & vbCrLf & " Reason={3}", GAMEN_ID, "NEAG04_SetDisplayData", Err.Number, Err.Description)

            ' The message names the screen through GAMEN_ID along with this method, and takes the
            ' code and reason from the VB Err object, which the Catch clause fills from the
            ' exception. The form's caption is used as the title.
            MessageBox.Show(strBuf, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' The exception is passed on after the user has seen the message, so the caller also
            ' learns of the failure. Controls already filled are not reset.
            Throw ex

        End Try

    End Sub

End Class
