' Turns the background of the NEAG04 form's input controls back to white and replaces whatever
' colour each one had before. Ten controls near the top are set directly as form fields with a
' Color built by ColorTranslator.FromOle. The rest are looked up by name through Controls_Renamed
' on the four containers Tab11 to Tab14 and are given the raw value &HFFFFFF. The assignments run
' strictly top to bottom under one On Error handler. An error at any control stops the pass there,
' leaves every later control with its old colour, and reports the error in a message box instead
' of passing it to the caller.
Partial Class NEAG04
    Inherits System.Windows.Forms.Form

    ''=====================================================================
    ''　処理概要：入力項目の背景色を白にする
    ''  引数　　：（なし）
    ''  戻り値　：（なし）
    ''---------------------------------------------------------------------
    Private Function NEAG04_ColorReset()

        ' The handler covers every statement below, including each name lookup on the Tab
        ' containers. The function has no As clause and never assigns a result, so it returns
        ' Nothing on both the normal path and the error path; callers can only use it for its
        ' effect on the controls.
        On Error GoTo NEAG04_ColorReset_Err

        ' FromOle reads the integer as an OLE colour, with red in the low byte, green in the
        ' middle byte and blue in the high byte. &HFFFFFF has 255 in all three bytes, so the
        ' result is R=255, G=255, B=255, which is white whichever byte order applies. A value such
        ' as &HFF would instead give pure red.
        NEAG04_cboTeiSeiYMDGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)                  '定時月額変更年月の年号
        NEAG04_cboTeiSeiYMDYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)                  '定時月額変更年月の年
        NEAG04_cboTeiSeiYMDMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)                  '定時月額変更年月の月
        NEAG04_cboTeiSeiYMDDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)                  '定時月額変更年月の日
        ' Text boxes and combo boxes in this first block are reached as form members rather than
        ' by name. A renamed or deleted control here shows up when the code is built, not as a
        ' runtime error caught by the handler.
        NEAG04_txtHiHKNNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)                      '被保険者番号
        ' This date follows the pattern used throughout the function: it is split into four combos
        ' for era, year, month and day (GG, YY, MM, DD), and all four are reset together. A new
        ' date field should be added here as a full set of four.
        NEAG04_cboIDoYMDGG.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)                     '異動年月の年号
        NEAG04_cboIDoYMDYY.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)                     '異動年月の年
        NEAG04_cboIDoYMDMM.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)                     '異動年月の月
        NEAG04_cboIDoYMDDD.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)                     '異動年月の日
        ' This is the last control reached as a form field. Everything after it goes through a Tab
        ' container's Controls_Renamed lookup by string name.
        NEAG04_txtKiSaiHKNNo.BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFFFF)                   '記載被保険者番号

        ' From here on, each control is found by its exact name string. A typo, or a control moved
        ' to another container, is only found at run time, when control passes to
        ' NEAG04_ColorReset_Err and all remaining resets are skipped.
        With Tab11
            ' &HFFFFFF is 16777215 in decimal, the same white value passed to FromOle above. Here
            ' it is written straight to whatever Controls_Renamed returns, with no conversion to
            ' Color in this code.
            .Controls_Renamed("NEAG04_txtHiHKNKaNa").BackColor = &HFFFFFF                                           '被保険者カナ氏名
            .Controls_Renamed("NEAG04_cboIDoJiYu").BackColor = &HFFFFFF                                             '異動事由
            .Controls_Renamed("NEAG04_cboBirthdayGG").BackColor = &HFFFFFF                                          '生年月日年号
            .Controls_Renamed("NEAG04_cboBirthdayYY").BackColor = &HFFFFFF                                          '生年月日年
            .Controls_Renamed("NEAG04_cboBirthdayMM").BackColor = &HFFFFFF                                          '生年月日月
            .Controls_Renamed("NEAG04_cboBirthdayDD").BackColor = &HFFFFFF                                          '生年月日日
            ' The qualification acquisition date (SKAKGet) and the loss date (SKAKLos) that
            ' follows are two separate four-part dates. Both are reset in full, so neither is left
            ' partly coloured.
            .Controls_Renamed("NEAG04_cboSKAKGetYMDGG").BackColor = &HFFFFFF                                        '取得年月年号（資格）
            .Controls_Renamed("NEAG04_cboSKAKGetYMDYY").BackColor = &HFFFFFF                                        '取得年月年（資格）
            .Controls_Renamed("NEAG04_cboSKAKGetYMDMM").BackColor = &HFFFFFF                                        '取得年月月（資格）
            .Controls_Renamed("NEAG04_cboSKAKGetYMDDD").BackColor = &HFFFFFF                                        '取得年月日（資格）
            .Controls_Renamed("NEAG04_cboSKAKLosYMDGG").BackColor = &HFFFFFF                                        '喪失年月日年号（資格）
            .Controls_Renamed("NEAG04_cboSKAKLosYMDYY").BackColor = &HFFFFFF                                        '喪失年月日年（資格）
            .Controls_Renamed("NEAG04_cboSKAKLosYMDMM").BackColor = &HFFFFFF                                        '喪失年月日月（資格）
            .Controls_Renamed("NEAG04_cboSKAKLosYMDDD").BackColor = &HFFFFFF                                        '喪失年月日日（資格）
            ' Single-value combos such as this one sit between the date groups. They are reset the
            ' same way, one lookup each.
            .Controls_Renamed("NEAG04_cboSex").BackColor = &HFFFFFF                                                 '性別
            .Controls_Renamed("NEAG04_cboMYoKaiGKBN").BackColor = &HFFFFFF                                          '前期高齢期該当
            .Controls_Renamed("NEAG04_cboYoKaiGKBN").BackColor = &HFFFFFF                                           '要介護・要支援該当
            ' The admission date (NyuKoStr) and discharge date (NyuKoEnd) run one after the other
            ' as a start/end pair. That Str/End pairing is repeated for most of the period fields
            ' in the later containers.
            .Controls_Renamed("NEAG04_cboNyuKoStrYMDGG").BackColor = &HFFFFFF                                       '入院年月日年号
            .Controls_Renamed("NEAG04_cboNyuKoStrYMDYY").BackColor = &HFFFFFF                                       '入院年月日年
            .Controls_Renamed("NEAG04_cboNyuKoStrYMDMM").BackColor = &HFFFFFF                                       '入院年月日月
            .Controls_Renamed("NEAG04_cboNyuKoStrYMDDD").BackColor = &HFFFFFF                                       '入院年月日日
            .Controls_Renamed("NEAG04_cboNyuKoEndYMDGG").BackColor = &HFFFFFF                                       '退院年月日年号
            .Controls_Renamed("NEAG04_cboNyuKoEndYMDYY").BackColor = &HFFFFFF                                       '退院年月日年
            .Controls_Renamed("NEAG04_cboNyuKoEndYMDMM").BackColor = &HFFFFFF                                       '退院年月日月
            .Controls_Renamed("NEAG04_cboNyuKoEndYMDDD").BackColor = &HFFFFFF                                       '退院年月日日
            .Controls_Renamed("NEAG04_cboSaKuSeiKBN").BackColor = &HFFFFFF                                          '作成区分
            ' This text box is looked up by name like the combos around it. Text and combo
            ' controls are treated alike here, and only BackColor is touched, never the value
            ' entered.
            .Controls_Renamed("NEAG04_txtSienJGYSyoNo").BackColor = &HFFFFFF                                        '資格喪失後の資格取得に係る支援措置事業所記号番号等
            .Controls_Renamed("NEAG04_cboKTKPLNStrYMDGG").BackColor = &HFFFFFF                                      '認定計画適用開始年月日年号
            .Controls_Renamed("NEAG04_cboKTKPLNStrYMDYY").BackColor = &HFFFFFF                                      '認定計画適用開始年月日年
            .Controls_Renamed("NEAG04_cboKTKPLNStrYMDMM").BackColor = &HFFFFFF                                      '認定計画適用開始年月日月
            .Controls_Renamed("NEAG04_cboKTKPLNStrYMDDD").BackColor = &HFFFFFF                                      '認定計画適用開始年月日日
            .Controls_Renamed("NEAG04_cboKTKPLNEndYMDGG").BackColor = &HFFFFFF                                      '認定計画適用終了年月日年号
            .Controls_Renamed("NEAG04_cboKTKPLNEndYMDYY").BackColor = &HFFFFFF                                      '認定計画適用終了年月日年
            .Controls_Renamed("NEAG04_cboKTKPLNEndYMDMM").BackColor = &HFFFFFF                                      '認定計画適用終了年月日月
            .Controls_Renamed("NEAG04_cboKTKPLNEndYMDDD").BackColor = &HFFFFFF                                      '認定計画適用終了年月日日
            ' The yes/no combo and the application date that follows it are reset without regard
            ' to each other's contents. Every listed control is whitened on every call, whatever
            ' has been entered.
            .Controls_Renamed("NEAG04_cboHNSNSeiKBN").BackColor = &HFFFFFF                                          '法第三十条第1項の申請の有無
            .Controls_Renamed("NEAG04_cboSNSeiYMDGG").BackColor = &HFFFFFF                                          '法第三十条第1項の申請年月日年号
            .Controls_Renamed("NEAG04_cboSNSeiYMDYY").BackColor = &HFFFFFF                                          '法第三十条第1項の申請年月日年
            .Controls_Renamed("NEAG04_cboSNSeiYMDMM").BackColor = &HFFFFFF                                          '法第三十条第1項の申請年月日月
            .Controls_Renamed("NEAG04_cboSNSeiYMDDD").BackColor = &HFFFFFF                                          '法第三十条第1項の申請年月日日
            .Controls_Renamed("NEAG04_cboKoHiFTJGNum").BackColor = &HFFFFFF                                         '後期高齢者負担区分
            ' This is the last Tab11 control. If any lookup in the Tab11 block fails, none of the
            ' Tab12, Tab13 or Tab14 controls below are reset.
            .Controls_Renamed("NEAG04_cboSNSeiSBT").BackColor = &HFFFFFF                                            '給付の種類
        End With

        ' Tab12 holds several amount-plus-period groups. Each one is a text box for the amount
        ' followed by a four-part start date and a four-part end date, nine controls in all.
        With Tab12
            ' Amount box for the first group (HMNGND). Its start and end dates follow in the order
            ' GG, YY, MM, DD.
            .Controls_Renamed("NEAG04_txtHMNGNDGK").BackColor = &HFFFFFF                                            '標準報酬月額変更繰り上げ・繰り下げの額
            .Controls_Renamed("NEAG04_cboHMNGNDStrYMDGG").BackColor = &HFFFFFF                                      '標準報酬月額変更繰り上げ・繰り下げの額適用開始年月日年号
            .Controls_Renamed("NEAG04_cboHMNGNDStrYMDYY").BackColor = &HFFFFFF                                      '標準報酬月額変更繰り上げ・繰り下げの額適用開始年月日年
            .Controls_Renamed("NEAG04_cboHMNGNDStrYMDMM").BackColor = &HFFFFFF                                      '標準報酬月額変更繰り上げ・繰り下げの額適用開始年月日月
            .Controls_Renamed("NEAG04_cboHMNGNDStrYMDDD").BackColor = &HFFFFFF                                      '標準報酬月額変更繰り上げ・繰り下げの額適用開始年月日日
            .Controls_Renamed("NEAG04_cboHMNGNDEndYMDGG").BackColor = &HFFFFFF                                      '標準報酬月額変更繰り上げ・繰り下げの額適用終了年月日年号
            .Controls_Renamed("NEAG04_cboHMNGNDEndYMDYY").BackColor = &HFFFFFF                                      '標準報酬月額変更繰り上げ・繰り下げの額適用終了年月日年
            .Controls_Renamed("NEAG04_cboHMNGNDEndYMDMM").BackColor = &HFFFFFF                                      '標準報酬月額変更繰り上げ・繰り下げの額適用終了年月日月
            .Controls_Renamed("NEAG04_cboHMNGNDEndYMDDD").BackColor = &HFFFFFF                                      '標準報酬月額変更繰り上げ・繰り下げの額適用終了年月日日
            ' The second amount group (TNKGND) has the same layout as the one above: one amount
            ' box, then eight date combos.
            .Controls_Renamed("NEAG04_txtTNKGNDGK").BackColor = &HFFFFFF                                            '添付短期給付の額
            .Controls_Renamed("NEAG04_cboTNKGNDStrYMDGG").BackColor = &HFFFFFF                                      '添付短期給付の額適用開始年月日年号
            .Controls_Renamed("NEAG04_cboTNKGNDStrYMDYY").BackColor = &HFFFFFF                                      '添付短期給付の額適用開始年月日年
            .Controls_Renamed("NEAG04_cboTNKGNDStrYMDMM").BackColor = &HFFFFFF                                      '添付短期給付の額適用開始年月日月
            .Controls_Renamed("NEAG04_cboTNKGNDStrYMDDD").BackColor = &HFFFFFF                                      '添付短期給付の額適用開始年月日日
            .Controls_Renamed("NEAG04_cboTNKGNDEndYMDGG").BackColor = &HFFFFFF                                      '添付短期給付の額適用終了年月日年号
            .Controls_Renamed("NEAG04_cboTNKGNDEndYMDYY").BackColor = &HFFFFFF                                      '添付短期給付の額適用終了年月日年
            .Controls_Renamed("NEAG04_cboTNKGNDEndYMDMM").BackColor = &HFFFFFF                                      '添付短期給付の額適用終了年月日月
            .Controls_Renamed("NEAG04_cboTNKGNDEndYMDDD").BackColor = &HFFFFFF                                      '添付短期給付の額適用終了年月日日
            ' The HYJN group begins with a combo, then the amount text box on the next line, then
            ' its start and end dates. Unlike the groups above, it has two controls ahead of the
            ' dates.
            .Controls_Renamed("NEAG04_cboHYJNKBN").BackColor = &HFFFFFF                                             '付加保険料納付
            .Controls_Renamed("NEAG04_txtHYJNFTNGK").BackColor = &HFFFFFF                                           '付加保険料の額
            .Controls_Renamed("NEAG04_cboHYJNStrYMDGG").BackColor = &HFFFFFF                                        '付加保険料納付適用開始年月日年号
            .Controls_Renamed("NEAG04_cboHYJNStrYMDYY").BackColor = &HFFFFFF                                        '付加保険料納付適用開始年月日年
            .Controls_Renamed("NEAG04_cboHYJNStrYMDMM").BackColor = &HFFFFFF                                        '付加保険料納付適用開始年月日月
            .Controls_Renamed("NEAG04_cboHYJNStrYMDDD").BackColor = &HFFFFFF                                        '付加保険料納付適用開始年月日日
            .Controls_Renamed("NEAG04_cboHYJNEndYMDGG").BackColor = &HFFFFFF                                        '付加保険料納付適用終了年月日年号
            .Controls_Renamed("NEAG04_cboHYJNEndYMDYY").BackColor = &HFFFFFF                                        '付加保険料納付適用終了年月日年
            .Controls_Renamed("NEAG04_cboHYJNEndYMDMM").BackColor = &HFFFFFF                                        '付加保険料納付適用終了年月日月
            .Controls_Renamed("NEAG04_cboHYJNEndYMDDD").BackColor = &HFFFFFF                                        '付加保険料納付適用終了年月日日
            ' A single combo with no dates attached.
            .Controls_Renamed("NEAG04_cboGenSNSeiKBN").BackColor = &HFFFFFF                                         '減額申請免除
            .Controls_Renamed("NEAG04_cboRiYoKBN").BackColor = &HFFFFFF                                             '利用区分
            ' The RiYo group is a combo on the line above, this text box, and then the start and
            ' end date combos below.
            .Controls_Renamed("NEAG04_txtRiYoKYFRIT").BackColor = &HFFFFFF                                          '利用者負担割合
            .Controls_Renamed("NEAG04_cboRiYoStrYMDGG").BackColor = &HFFFFFF                                        '適用開始年月日年号
            .Controls_Renamed("NEAG04_cboRiYoStrYMDYY").BackColor = &HFFFFFF                                        '適用開始年月日年
            .Controls_Renamed("NEAG04_cboRiYoStrYMDMM").BackColor = &HFFFFFF                                        '適用開始年月日月
            .Controls_Renamed("NEAG04_cboRiYoStrYMDDD").BackColor = &HFFFFFF                                        '適用開始年月日日
            .Controls_Renamed("NEAG04_cboRiYoEndYMDGG").BackColor = &HFFFFFF                                        '適用終了年月日年号
            .Controls_Renamed("NEAG04_cboRiYoEndYMDYY").BackColor = &HFFFFFF                                        '適用終了年月日年
            .Controls_Renamed("NEAG04_cboRiYoEndYMDMM").BackColor = &HFFFFFF                                        '適用終了年月日月
            .Controls_Renamed("NEAG04_cboRiYoEndYMDDD").BackColor = &HFFFFFF                                        '適用終了年月日日
            ' The SKN start/end date pair has no amount or flag control of its own listed here.
            .Controls_Renamed("NEAG04_cboSKNStrYMDGG").BackColor = &HFFFFFF                                         '生産期間開始年月日年号
            .Controls_Renamed("NEAG04_cboSKNStrYMDYY").BackColor = &HFFFFFF                                         '生産期間開始年月日年
            .Controls_Renamed("NEAG04_cboSKNStrYMDMM").BackColor = &HFFFFFF                                         '生産期間開始年月日月
            .Controls_Renamed("NEAG04_cboSKNStrYMDDD").BackColor = &HFFFFFF                                         '生産期間開始年月日日
            .Controls_Renamed("NEAG04_cboSKNEndYMDGG").BackColor = &HFFFFFF                                         '生産期間終了年月日年号
            .Controls_Renamed("NEAG04_cboSKNEndYMDYY").BackColor = &HFFFFFF                                         '生産期間終了年月日年
            .Controls_Renamed("NEAG04_cboSKNEndYMDMM").BackColor = &HFFFFFF                                         '生産期間終了年月日月
            .Controls_Renamed("NEAG04_cboSKNEndYMDDD").BackColor = &HFFFFFF                                         '生産期間終了年月日日
            ' The KYFDWN start/end pair is the last date group in the Tab12 block.
            .Controls_Renamed("NEAG04_cboKYFDWNStrYMDGG").BackColor = &HFFFFFF                                      '負担短期開始年月日年号
            .Controls_Renamed("NEAG04_cboKYFDWNStrYMDYY").BackColor = &HFFFFFF                                      '負担短期開始年月日年
            .Controls_Renamed("NEAG04_cboKYFDWNStrYMDMM").BackColor = &HFFFFFF                                      '負担短期開始年月日月
            .Controls_Renamed("NEAG04_cboKYFDWNStrYMDDD").BackColor = &HFFFFFF                                      '負担短期開始年月日日
            .Controls_Renamed("NEAG04_cboKYFDWNEndYMDGG").BackColor = &HFFFFFF                                      '負担短期終了年月日年号
            .Controls_Renamed("NEAG04_cboKYFDWNEndYMDYY").BackColor = &HFFFFFF                                      '負担短期終了年月日年
            .Controls_Renamed("NEAG04_cboKYFDWNEndYMDMM").BackColor = &HFFFFFF                                      '負担短期終了年月日月
            .Controls_Renamed("NEAG04_cboKYFDWNEndYMDDD").BackColor = &HFFFFFF                                      '負担短期終了年月日日
            ' These two text boxes close the Tab12 block. The second one has no descriptive
            ' comment but is reset like the rest.
            .Controls_Renamed("NEAG04_txtRJNSiCyoSNNo").BackColor = &HFFFFFF                                        '旧措置入所者の特例に該当する場合の記号及び番号
            .Controls_Renamed("NEAG04_txtRJNJuKyuNo").BackColor = &HFFFFFF
        End With

        ' Tab13 is processed only after all of Tab11 and Tab12 succeed, because any earlier failed
        ' lookup has already jumped to the handler.
        With Tab13
            ' Three flag combos come first, then the amount text boxes, then the Tok start and end
            ' dates.
            .Controls_Renamed("NEAG04_cboTokSinchuKbn").BackColor = &HFFFFFF                                        '特記事項 新町区分
            .Controls_Renamed("NEAG04_cboTokKaisaKbn").BackColor = &HFFFFFF                                         '特記事項 解散・廃業区分
            .Controls_Renamed("NEAG04_cboTokGenTai").BackColor = &HFFFFFF                                           '特記事項 減額対象
            ' This run of amount boxes (134 to 140) is reset one by one. None depends on another,
            ' so their order within the block does not matter.
            .Controls_Renamed("NEAG04_txtTokSyokugenGak").BackColor = &HFFFFFF                                      '特記事項 傷病手当減額金額
            .Controls_Renamed("NEAG04_txtTokSyokugenGakTan").BackColor = &HFFFFFF                                   '特記事項 傷病手当減額金額単位
            .Controls_Renamed("NEAG04_txtTokUniKoGenGak").BackColor = &HFFFFFF                                      '特記事項 船員任意継続組合員期間中の減額金額
            .Controls_Renamed("NEAG04_txtTokUniJunGenGak").BackColor = &HFFFFFF                                     '特記事項 特定純船員任意継続組合員期間中の減額金額
            .Controls_Renamed("NEAG04_txtTokJurTokGenGak").BackColor = &HFFFFFF                                     '特記事項 重度者支援適用基準等に該当する場合の減額金額
            .Controls_Renamed("NEAG04_txtTokJurRouGenGak").BackColor = &HFFFFFF                                     '特記事項 船員任意継続組合員である被扶養者の重度者支援適用基準等に該当する場合の減額金額
            .Controls_Renamed("NEAG04_txtTokTatoGenGak").BackColor = &HFFFFFF                                       '特記事項 他職種に係る短期給付に関する減額金額
            ' This Tok start/end pair follows every amount box in the block, and no separate date
            ' is listed for any single amount.
            .Controls_Renamed("NEAG04_cboTokStrYMDGG").BackColor = &HFFFFFF                                         '特記事項 減額開始年月日年号
            .Controls_Renamed("NEAG04_cboTokStrYMDYY").BackColor = &HFFFFFF                                         '特記事項 減額開始年月日年
            .Controls_Renamed("NEAG04_cboTokStrYMDMM").BackColor = &HFFFFFF                                         '特記事項 減額開始年月日月
            .Controls_Renamed("NEAG04_cboTokStrYMDDD").BackColor = &HFFFFFF                                         '特記事項 減額開始年月日日
            .Controls_Renamed("NEAG04_cboTokEndYMDGG").BackColor = &HFFFFFF                                         '特記事項 減額終了年月日年号
            .Controls_Renamed("NEAG04_cboTokEndYMDYY").BackColor = &HFFFFFF                                         '特記事項 減額終了年月日年
            .Controls_Renamed("NEAG04_cboTokEndYMDMM").BackColor = &HFFFFFF                                         '特記事項 減額終了年月日月
            .Controls_Renamed("NEAG04_cboTokEndYMDDD").BackColor = &HFFFFFF                                         '特記事項 減額終了年月日日
            ' The rate box and the Fuku start and end dates below form the last group in Tab13.
            .Controls_Renamed("NEAG04_txtFukuKeigenRt").BackColor = &HFFFFFF                                        '福祉手当減額率
            .Controls_Renamed("NEAG04_cboFukuStrYMDGG").BackColor = &HFFFFFF                                        '福祉手当減額開始年月日年号
            .Controls_Renamed("NEAG04_cboFukuStrYMDYY").BackColor = &HFFFFFF                                        '福祉手当減額開始年月日年
            .Controls_Renamed("NEAG04_cboFukuStrYMDMM").BackColor = &HFFFFFF                                        '福祉手当減額開始年月日月
            .Controls_Renamed("NEAG04_cboFukuStrYMDDD").BackColor = &HFFFFFF                                        '福祉手当減額開始年月日日
            .Controls_Renamed("NEAG04_cboFukuEndYMDGG").BackColor = &HFFFFFF                                        '福祉手当減額終了年月日年号
            .Controls_Renamed("NEAG04_cboFukuEndYMDYY").BackColor = &HFFFFFF                                        '福祉手当減額終了年月日年
            .Controls_Renamed("NEAG04_cboFukuEndYMDMM").BackColor = &HFFFFFF                                        '福祉手当減額終了年月日月
            .Controls_Renamed("NEAG04_cboFukuEndYMDDD").BackColor = &HFFFFFF                                        '福祉手当減額終了年月日日
        End With

        ' This is a lone Tab12 control, reset only after the whole Tab13 block has run. A failure
        ' in Tab13 therefore also leaves this Tab12 control uncoloured, even though the rest of
        ' Tab12 was already reset.
        Tab12.Controls_Renamed("NEAG04_cboSyokiboKyotakuServiceRiyo").BackColor = &HFFFFFF                          '小規模多機能型居宅介護等の利用の有無

        ' Tab14 is the last container, and its block is the last group of assignments before the
        ' normal exit.
        With Tab14
            .Controls_Renamed("NEAG04_txtKOKIHKNNo").BackColor = &HFFFFFF                           '組合員被保険者番号
            .Controls_Renamed("NEAG04_txtKOKIHIHKNNo").BackColor = &HFFFFFF                         '組合員被扶養者記載番号
            .Controls_Renamed("NEAG04_txtKNPHKNNo").BackColor = &HFFFFFF                            '特定純組合員被保険者番号
            .Controls_Renamed("NEAG04_txtKNPHIHKNNo").BackColor = &HFFFFFF                          '特定純組合員被扶養者記載番号
            .Controls_Renamed("NEAG04_txtKNPKJNNo").BackColor = &HFFFFFF                            '国民健康保険番号等
            ' The Yobou flag combo is followed by its start and end dates, the same
            ' flag-then-period layout used in Tab12.
            .Controls_Renamed("NEAG04_cboYobouKBN").BackColor = &HFFFFFF                            '予防接種暫定任意給付
            .Controls_Renamed("NEAG04_cboYobouStrYMDGG").BackColor = &HFFFFFF                       '予防接種暫定任意給付開始年月日年号
            .Controls_Renamed("NEAG04_cboYobouStrYMDYY").BackColor = &HFFFFFF                       '予防接種暫定任意給付開始年月日年
            .Controls_Renamed("NEAG04_cboYobouStrYMDMM").BackColor = &HFFFFFF                       '予防接種暫定任意給付開始年月日月
            .Controls_Renamed("NEAG04_cboYobouStrYMDDD").BackColor = &HFFFFFF                       '予防接種暫定任意給付開始年月日日
            .Controls_Renamed("NEAG04_cboYobouEndYMDGG").BackColor = &HFFFFFF                       '予防接種暫定任意給付終了年月日年号
            .Controls_Renamed("NEAG04_cboYobouEndYMDYY").BackColor = &HFFFFFF                       '予防接種暫定任意給付終了年月日年
            .Controls_Renamed("NEAG04_cboYobouEndYMDMM").BackColor = &HFFFFFF                       '予防接種暫定任意給付終了年月日月
            .Controls_Renamed("NEAG04_cboYobouEndYMDDD").BackColor = &HFFFFFF                       '予防接種暫定任意給付終了年月日日
            ' The Tokurei start/end pair has no flag combo before it. The TokureiKBN combo further
            ' down comes after the SisetuHKNNo text box, not next to these dates.
            .Controls_Renamed("NEAG04_cboTokureiStrYMDGG").BackColor = &HFFFFFF                     '特例退職被保険者適用開始年月日年号
            .Controls_Renamed("NEAG04_cboTokureiStrYMDYY").BackColor = &HFFFFFF                     '特例退職被保険者適用開始年月日年
            .Controls_Renamed("NEAG04_cboTokureiStrYMDMM").BackColor = &HFFFFFF                     '特例退職被保険者適用開始年月日月
            .Controls_Renamed("NEAG04_cboTokureiStrYMDDD").BackColor = &HFFFFFF                     '特例退職被保険者適用開始年月日日
            .Controls_Renamed("NEAG04_cboTokureiEndYMDGG").BackColor = &HFFFFFF                     '特例退職被保険者適用終了年月日年号
            .Controls_Renamed("NEAG04_cboTokureiEndYMDYY").BackColor = &HFFFFFF                     '特例退職被保険者適用終了年月日年
            .Controls_Renamed("NEAG04_cboTokureiEndYMDMM").BackColor = &HFFFFFF                     '特例退職被保険者適用終了年月日月
            .Controls_Renamed("NEAG04_cboTokureiEndYMDDD").BackColor = &HFFFFFF                     '特例退職被保険者適用終了年月日日
            ' A text box placed between two date groups, reset like the rest.
            .Controls_Renamed("NEAG04_txtSisetuHKNNo").BackColor = &HFFFFFF                         '他施設入所被保険者番号
            ' This combo is followed by two separate start/end periods, Niwari and then Sanwari.
            ' Each is a full four-part date pair.
            .Controls_Renamed("NEAG04_cboTokureiKBN").BackColor = &HFFFFFF                          '特措法二割二分二厘
            ' The Niwari start and end dates are reset as eight combos.
            .Controls_Renamed("NEAG04_cboNiwariStrYMDGG").BackColor = &HFFFFFF                      '二割の開始年月日年号
            .Controls_Renamed("NEAG04_cboNiwariStrYMDYY").BackColor = &HFFFFFF                      '二割の開始年月日年
            .Controls_Renamed("NEAG04_cboNiwariStrYMDMM").BackColor = &HFFFFFF                      '二割の開始年月日月
            .Controls_Renamed("NEAG04_cboNiwariStrYMDDD").BackColor = &HFFFFFF                      '二割の開始年月日日
            .Controls_Renamed("NEAG04_cboNiwariEndYMDGG").BackColor = &HFFFFFF                      '二割の終了年月日年号
            .Controls_Renamed("NEAG04_cboNiwariEndYMDYY").BackColor = &HFFFFFF                      '二割の終了年月日年
            .Controls_Renamed("NEAG04_cboNiwariEndYMDMM").BackColor = &HFFFFFF                      '二割の終了年月日月
            .Controls_Renamed("NEAG04_cboNiwariEndYMDDD").BackColor = &HFFFFFF                      '二割の終了年月日日
            ' The Sanwari start and end dates are another eight combos, matching the Niwari layout
            ' above.
            .Controls_Renamed("NEAG04_cboSanwariStrYMDGG").BackColor = &HFFFFFF                     '三割の開始年月日年号
            .Controls_Renamed("NEAG04_cboSanwariStrYMDYY").BackColor = &HFFFFFF                     '三割の開始年月日年
            .Controls_Renamed("NEAG04_cboSanwariStrYMDMM").BackColor = &HFFFFFF                     '三割の開始年月日月
            .Controls_Renamed("NEAG04_cboSanwariStrYMDDD").BackColor = &HFFFFFF                     '三割の開始年月日日
            .Controls_Renamed("NEAG04_cboSanwariEndYMDGG").BackColor = &HFFFFFF                     '三割の終了年月日年号
            .Controls_Renamed("NEAG04_cboSanwariEndYMDYY").BackColor = &HFFFFFF                     '三割の終了年月日年
            .Controls_Renamed("NEAG04_cboSanwariEndYMDMM").BackColor = &HFFFFFF                     '三割の終了年月日月
            .Controls_Renamed("NEAG04_cboSanwariEndYMDDD").BackColor = &HFFFFFF                     '三割の終了年月日日
            ' The postcode is split across two text boxes, the first three digits and the last
            ' four. Both are reset.
            .Controls_Renamed("NEAG04_txtPostCode3Bit").BackColor = &HFFFFFF                        '郵便番号（上３桁）
            ' This is the last reset in the function. Reaching the next statement means every
            ' lookup and assignment above succeeded.
            .Controls_Renamed("NEAG04_txtPostCode4Bit").BackColor = &HFFFFFF                        '郵便番号（下４桁）
        End With

        ' Without this exit, a successful pass would fall straight into the handler label and show
        ' the error box with no error raised.
        Exit Function

' Reached only through the On Error jump. Controls reset before the failing statement stay white,
' and the ones after it keep their earlier colour, because there is no Resume.
NEAG04_ColorReset_Err:
        ' Err.Number and Err.Description hold the error that caused the jump, and the form's
        ' caption (Me.Text) is the dialog title. After the user closes the box, the function ends
        ' normally, so the caller gets no exception and cannot tell that the reset stopped
        ' partway.
        MsgBox("NEAG04(NEAG04_ColorReset関数)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & Err.Number & vbCrLf & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)

    End Function

End Class
