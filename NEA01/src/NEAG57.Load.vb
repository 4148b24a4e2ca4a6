' Loads the data-entry form for a correction notice about an insured person. It centres the
' window, stamps the status bar with the current date and time, and fills every era combo and code
' combo from shared lists. When m_strTblCreateDate is set, it reads the one saved N9012_HIHGSTSTBL
' row for m_strHonkenId and that creation time, and copies each column into its control; otherwise
' it only fills the KiSaiHKNNo box for a new entry. Any failure shows a message and ends the whole
' program with End. Option Strict Off is needed because recordset Field values are compared,
' trimmed and assigned through late binding throughout.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Public Class NEAG57
    Inherits System.Windows.Forms.Form

#Region "NEAG57_Load"
    ''' <summary>
    ''' Form_Load()時に実行
    ''' </summary>
    Private Sub NEAG57_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' SettingDayStr is reused for every date: each NEAG57_GetGYMD result replaces it, and its
        ' four slots are written into the GG, YY, MM and DD combos of one date, in that order.
        Dim strMessage As String = String.Empty, SettingDayStr() As String = Nothing
        Dim iRet As Integer = 0                 '関数戻り値
        Dim sWK As String = String.Empty
        Try
            ' ReDim with upper bound 3 gives indices 0 to 3, the four slots that every date block
            ' below reads.
            ReDim SettingDayStr(3)
            '被保険者番号
            m_strHonkenId = Mid$(g_strHihknNo, 2, 10)
            ' フォームの表示位置を設定する
            Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
            ' Centres the form on the primary screen, and the line above does the same
            ' horizontally; for example, a 1080-pixel-high screen and a 600-pixel form give Top =
            ' (1080 - 600) / 2 = 240.
            Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)

            ' Both panels take the clock once, at load time, and nothing in this handler refreshes
            ' them afterwards.
            _NEAG57_stbInf_Panel2.Text = Date.Now.ToString("yyyy/MM/dd")
            ' Time is shown as 24-hour HH:mm, so 3:05 PM appears as 15:05.
            _NEAG57_stbInf_Panel3.Text = Date.Now.ToString("HH:mm")
            ' Brings Tab31 to the front of the z-order, so it is the page the user sees first when
            ' the form opens.
            Tab31.BringToFront()
            '2020/11/27 ☆☆☆ Gp1) Addition Start
            g_arrNengou = Split(g_strNengou, "/")
            ' Every era combo gets the same g_arrNengou list, split at "/" from g_strNengou just
            ' above, so all date pickers offer identical era choices.
            NEAG57_cboTeiSeiYMDGG.Items.AddRange(g_arrNengou)
            NEAG57_cboIDoYMDGG.Items.AddRange(g_arrNengou)
            Tab31.NEAG57_cboBirthdayGG.Items.AddRange(g_arrNengou)
            Tab31.NEAG57_cboSKAKGetYMDGG.Items.AddRange(g_arrNengou)
            Tab31.NEAG57_cboSKAKLosYMDGG.Items.AddRange(g_arrNengou)
            Tab31.NEAG57_cboNyuKoStrYMDGG.Items.AddRange(g_arrNengou)
            Tab31.NEAG57_cboNyuKoEndYMDGG.Items.AddRange(g_arrNengou)
            Tab31.NEAG57_cboKTKPLNStrYMDGG.Items.AddRange(g_arrNengou)
            Tab31.NEAG57_cboKTKPLNEndYMDGG.Items.AddRange(g_arrNengou)
            Tab31.NEAG57_cboSNSeiYMDGG.Items.AddRange(g_arrNengou)
            Tab32.NEAG57_cboHMNGNDStrYMDGG.Items.AddRange(g_arrNengou)
            Tab32.NEAG57_cboHMNGNDEndYMDGG.Items.AddRange(g_arrNengou)
            '2020/11/27 ☆☆☆ Gp1) Addition End
            '日付の入力支援、日付ありさい用
            NEA_DateLoad(NEAG57_cboTeiSeiYMDYY, NEAG57_cboTeiSeiYMDMM, NEAG57_cboTeiSeiYMDDD)
            ' Each date on the form gets the same NEA_DateLoad call on its YY, MM and DD combos,
            ' pairing one-for-one with the GG combos filled above; a new date field needs both
            ' steps.
            NEA_DateLoad(NEAG57_cboIDoYMDYY, NEAG57_cboIDoYMDMM, NEAG57_cboIDoYMDDD)
            NEA_DateLoad(Tab31.NEAG57_cboBirthdayYY, Tab31.NEAG57_cboBirthdayMM, Tab31.NEAG57_cboBirthdayDD)
            NEA_DateLoad(Tab31.NEAG57_cboSKAKGetYMDYY, Tab31.NEAG57_cboSKAKGetYMDMM, Tab31.NEAG57_cboSKAKGetYMDDD)
            NEA_DateLoad(Tab31.NEAG57_cboSKAKLosYMDYY, Tab31.NEAG57_cboSKAKLosYMDMM, Tab31.NEAG57_cboSKAKLosYMDDD)
            NEA_DateLoad(Tab31.NEAG57_cboNyuKoStrYMDYY, Tab31.NEAG57_cboNyuKoStrYMDMM, Tab31.NEAG57_cboNyuKoStrYMDDD)
            NEA_DateLoad(Tab31.NEAG57_cboNyuKoEndYMDYY, Tab31.NEAG57_cboNyuKoEndYMDMM, Tab31.NEAG57_cboNyuKoEndYMDDD)
            NEA_DateLoad(Tab31.NEAG57_cboKTKPLNStrYMDYY, Tab31.NEAG57_cboKTKPLNStrYMDMM, Tab31.NEAG57_cboKTKPLNStrYMDDD)
            NEA_DateLoad(Tab31.NEAG57_cboKTKPLNEndYMDYY, Tab31.NEAG57_cboKTKPLNEndYMDMM, Tab31.NEAG57_cboKTKPLNEndYMDDD)
            NEA_DateLoad(Tab31.NEAG57_cboSNSeiYMDYY, Tab31.NEAG57_cboSNSeiYMDMM, Tab31.NEAG57_cboSNSeiYMDDD)
            NEA_DateLoad(Tab32.NEAG57_cboHMNGNDStrYMDYY, Tab32.NEAG57_cboHMNGNDStrYMDMM, Tab32.NEAG57_cboHMNGNDStrYMDDD)
            NEA_DateLoad(Tab32.NEAG57_cboHMNGNDEndYMDYY, Tab32.NEAG57_cboHMNGNDEndYMDMM, Tab32.NEAG57_cboHMNGNDEndYMDDD)

            ' Code list "25" fills the change-reason combo.
            arrIDoJiYu = NEA_GetEntryDBInfo("25")
            ' Copies the array reference before arrIDoJiYu is reassigned, so arrIDoJiYuAll keeps
            ' the unfiltered list.
            Dim arrIDoJiYuAll() As String = arrIDoJiYu
            ' Puts the entries into an ArrayList so one of them can be removed before the dropdown
            ' is filled.
            Dim NEAG57IDOJIYU_list As ArrayList = New ArrayList(arrIDoJiYu)
            ' Removes only the first entry starting with "04". If none matches, Array.Find returns
            ' Nothing and ArrayList.Remove finds nothing to remove, so the list stays unchanged.
            NEAG57IDOJIYU_list.Remove(Array.Find(arrIDoJiYu, Function(x) x.StartsWith("04")))
            ' arrIDoJiYu is turned back into a string array. The saved-notice lookup below
            ' searches the full code table, not this filtered array.
            arrIDoJiYu = NEAG57IDOJIYU_list.ToArray(GetType(String))

            ' The dropdown offers the filtered list. A saved value can still show an "04" reason
            ' as text, because the lookup below uses the full list.
            Tab31.NEAG57_cboIDoJiYu.Items.AddRange(arrIDoJiYu)
            ' Each code list is stored in a field as well as added to its combo, because the
            ' saved-record branch searches these arrays by prefix to turn a stored code into the
            ' full display entry.
            arrSex = NEA_GetEntryDBInfo("18")
            Tab31.NEAG57_cboSex.Items.AddRange(arrSex)
            arrMYoKaiGKbn = NEA_GetEntryDBInfo("27")
            Tab31.NEAG57_cboMYoKaiGKBN.Items.AddRange(arrMYoKaiGKbn)
            arrYoKaiGKbn = NEA_GetEntryDBInfo("1")
            Tab31.NEAG57_cboYoKaiGKBN.Items.AddRange(arrYoKaiGKbn)
            arrSaKuSeiKbn = NEA_GetEntryDBInfo("17")
            Tab31.NEAG57_cboSaKuSeiKBN.Items.AddRange(arrSaKuSeiKbn)
            arrHNSNSeiKbn = NEA_GetEntryDBInfo("30")
            Tab31.NEAG57_cboHNSNSeiKBN.Items.AddRange(arrHNSNSeiKbn)
            arrKoHiFTJGNum = NEA_GetEntryDBInfo("28")
            Tab31.NEAG57_cboKoHiFTJGNum.Items.AddRange(arrKoHiFTJGNum)
            arrSNSeiSbt = NEA_GetEntryDBInfo("29")
            Tab31.NEAG57_cboSNSeiSBT.Items.AddRange(arrSNSeiSbt)
            ' Code list "513" belongs to Tab32, not Tab31, like the other Tab32 controls below.
            arrSyokiboSvKbn = NEA_GetEntryDBInfo("513")
            Tab32.NEAG57_cboSyokiboKyotakuServiceRiyo.Items.AddRange(arrSyokiboSvKbn)

            ' A fresh Recordset exists on both paths, so later code can test m_retNEAG57info even
            ' when no saved record is loaded.
            m_retNEAG57info = New ADODB.Recordset
            ' A non-empty creation timestamp means an existing notice is being reopened; an empty
            ' one means a new entry and goes to the Else branch.
            If Not m_strTblCreateDate = "" Then

                ' ADO raises an error when Close is called on a recordset that is not open, so the
                ' state is checked first.
                If m_retNEAG57info.State = ADODB.ObjectStateEnum.adStateOpen Then
                    m_retNEAG57info.Close()
                End If
                sWK = "SELECT * FROM N9012_HIHGSTSTBL "
                ' Single quotes in the ID are doubled so that the value stays inside the SQL
                ' string literal.
                sWK = sWK & "WHERE N9012_FUKUSJMSNO = '" & Replace(m_strHonkenId, "'", "''") & "' AND "
                ' The creation time is wrapped in # delimiters as a date literal, formatted down
                ' to the second, so the match is against the exact stored timestamp.
                sWK = sWK & "N9012_CREDATE = #" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"


                ' Execute returns a new recordset object, which replaces the one created above.
                m_retNEAG57info = g_objADOCn.Execute(sWK)
                ' Zero rows means the saved notice could not be found. End then stops the whole
                ' application at once, without returning to the caller.
                If m_retNEAG57info.RecordCount = 0 Then
                    MessageBox.Show("被保護者訂正連絡票情報取得でエラーが発生しました。" & ControlChars.CrLf & _
                                    "処理を終了します。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End If


                ' Correction type "2" selects the SyuuSei option and "3" selects SaKuJyo; any
                ' other value leaves both options in their designer state.
                If m_retNEAG57info.Fields("N9012_TEISEIKBN").Value = "2" Then
                    NEAG57_optSyuuSei.Checked = True
                ElseIf m_retNEAG57info.Fields("N9012_TEISEIKBN").Value = "3" Then
                    NEAG57_optSaKuJyo.Checked = True
                End If

                ' NEAG57_GetGYMD receives the raw field value and returns the four parts consumed
                ' at indices 0 to 3.
                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_TEISEIYMD").Value)
                NEAG57_cboTeiSeiYMDGG.Text = SettingDayStr(0)
                NEAG57_cboTeiSeiYMDYY.Text = SettingDayStr(1)
                NEAG57_cboTeiSeiYMDMM.Text = SettingDayStr(2)
                NEAG57_cboTeiSeiYMDDD.Text = SettingDayStr(3)
                ' Trim removes padding from the fixed-width column before display.
                NEAG57_txtHiHKNNo.Text = Trim(m_retNEAG57info.Fields("N9012_HIHKNNO").Value)

                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_IDOYMD").Value)
                NEAG57_cboIDoYMDGG.Text = SettingDayStr(0)
                NEAG57_cboIDoYMDYY.Text = SettingDayStr(1)
                NEAG57_cboIDoYMDMM.Text = SettingDayStr(2)
                NEAG57_cboIDoYMDDD.Text = SettingDayStr(3)
                NEAG57_txtKiSaiHKNNo.Text = Trim(m_retNEAG57info.Fields("N9012_KISAIHKNNO").Value)

                ' Code fields follow one pattern: DBNull clears the combo, a blank string leaves
                ' it untouched, and anything else is looked up in the code list.
                If Not IsDBNull(m_retNEAG57info.Fields("N9012_IDOJIYU").Value) Then
                    If Not Trim(m_retNEAG57info.Fields("N9012_IDOJIYU").Value) = "" Then
                        ' Array.Find returns the first entry that starts with the stored code, so
                        ' stored "1" would match an entry "10…" if that entry comes first. If no
                        ' entry matches, Nothing.ToString() throws, and the Catch below ends the
                        ' program.
                        Tab31.NEAG57_cboIDoJiYu.Text = Array.Find(arrIDoJiYuAll, Function(x) x.StartsWith(Trim(m_retNEAG57info.Fields("N9012_IDOJIYU").Value))).ToString()
                    End If
                Else
                    Tab31.NEAG57_cboIDoJiYu.Text = ""
                End If

                ' Text fields need no lookup: DBNull becomes an empty box, and any other value is
                ' shown trimmed.
                If Not IsDBNull(m_retNEAG57info.Fields("N9012_HIHKNKANA").Value) Then
                    Tab31.NEAG57_txtHiHKNKaNa.Text = Trim(m_retNEAG57info.Fields("N9012_HIHKNKANA").Value)
                Else
                    Tab31.NEAG57_txtHiHKNKaNa.Text = ""
                End If

                ' Birthday goes to Tab31 with the same four-slot split.
                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_BIRTHDAY").Value)
                Tab31.NEAG57_cboBirthdayGG.Text = SettingDayStr(0)
                Tab31.NEAG57_cboBirthdayYY.Text = SettingDayStr(1)
                Tab31.NEAG57_cboBirthdayMM.Text = SettingDayStr(2)
                Tab31.NEAG57_cboBirthdayDD.Text = SettingDayStr(3)

                If Not IsDBNull(m_retNEAG57info.Fields("N9012_SEX").Value) Then
                    If Not Trim(m_retNEAG57info.Fields("N9012_SEX").Value) = "" Then
                        ' Sex uses arrSex with the same first-prefix-match rule.
                        Tab31.NEAG57_cboSex.Text = Array.Find(arrSex, Function(x) x.StartsWith(Trim(m_retNEAG57info.Fields("N9012_SEX").Value))).ToString()
                    End If
                Else
                    Tab31.NEAG57_cboSex.Text = ""
                End If

                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_SKAKGETYMD").Value)
                Tab31.NEAG57_cboSKAKGetYMDGG.Text = SettingDayStr(0)
                Tab31.NEAG57_cboSKAKGetYMDYY.Text = SettingDayStr(1)
                Tab31.NEAG57_cboSKAKGetYMDMM.Text = SettingDayStr(2)
                Tab31.NEAG57_cboSKAKGetYMDDD.Text = SettingDayStr(3)

                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_SKAKLOSYMD").Value)
                Tab31.NEAG57_cboSKAKLosYMDGG.Text = SettingDayStr(0)
                Tab31.NEAG57_cboSKAKLosYMDYY.Text = SettingDayStr(1)
                Tab31.NEAG57_cboSKAKLosYMDMM.Text = SettingDayStr(2)
                Tab31.NEAG57_cboSKAKLosYMDDD.Text = SettingDayStr(3)

                If Not IsDBNull(m_retNEAG57info.Fields("N9012_MYOKAIGKBN").Value) Then
                    If Not Trim(m_retNEAG57info.Fields("N9012_MYOKAIGKBN").Value) = "" Then
                        ' MYoKaiGKBN and YoKaiGKBN each search their own list, loaded from codes
                        ' "27" and "1".
                        Tab31.NEAG57_cboMYoKaiGKBN.Text = Array.Find(arrMYoKaiGKbn, Function(x) x.StartsWith(Trim(m_retNEAG57info.Fields("N9012_MYOKAIGKBN").Value))).ToString()
                    End If
                Else
                    Tab31.NEAG57_cboMYoKaiGKBN.Text = ""
                End If

                If Not IsDBNull(m_retNEAG57info.Fields("N9012_YOKAIGKBN").Value) Then
                    If Not Trim(m_retNEAG57info.Fields("N9012_YOKAIGKBN").Value) = "" Then
                        Tab31.NEAG57_cboYoKaiGKBN.Text = Array.Find(arrYoKaiGKbn, Function(x) x.StartsWith(Trim(m_retNEAG57info.Fields("N9012_YOKAIGKBN").Value))).ToString()
                    End If
                Else
                    Tab31.NEAG57_cboYoKaiGKBN.Text = ""
                End If

                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_NYUKOSTRYMD").Value)
                Tab31.NEAG57_cboNyuKoStrYMDGG.Text = SettingDayStr(0)
                Tab31.NEAG57_cboNyuKoStrYMDYY.Text = SettingDayStr(1)
                Tab31.NEAG57_cboNyuKoStrYMDMM.Text = SettingDayStr(2)
                Tab31.NEAG57_cboNyuKoStrYMDDD.Text = SettingDayStr(3)

                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_NYUKOENDYMD").Value)
                Tab31.NEAG57_cboNyuKoEndYMDGG.Text = SettingDayStr(0)
                Tab31.NEAG57_cboNyuKoEndYMDYY.Text = SettingDayStr(1)
                Tab31.NEAG57_cboNyuKoEndYMDMM.Text = SettingDayStr(2)
                Tab31.NEAG57_cboNyuKoEndYMDDD.Text = SettingDayStr(3)

                If Not IsDBNull(m_retNEAG57info.Fields("N9012_SAKUSEIKBN").Value) Then
                    ' A value equal to g_strInit is written straight into Text without a search,
                    ' because the code list is searched only for other values.
                    If Trim(m_retNEAG57info.Fields("N9012_SAKUSEIKBN").Value) = g_strInit Then
                        'コンボボックスの指定に"*"を追加しなさいとCS部隊からのこと　2010/03/09 CHG
                        Tab31.NEAG57_cboSaKuSeiKBN.Text = g_strInit
                    Else
                        If Not Trim(m_retNEAG57info.Fields("N9012_SAKUSEIKBN").Value) = "" Then
                            Tab31.NEAG57_cboSaKuSeiKBN.Text = Array.Find(arrSaKuSeiKbn, Function(x) x.StartsWith(Trim(m_retNEAG57info.Fields("N9012_SAKUSEIKBN").Value))).ToString()
                        End If
                    End If
                Else
                    Tab31.NEAG57_cboSaKuSeiKBN.Text = ""
                End If

                ' A support office number is copied as trimmed text.
                If Not IsDBNull(m_retNEAG57info.Fields("N9012_SIENJGYSYONO").Value) Then
                    Tab31.NEAG57_txtSienJGYSyoNo.Text = Trim(m_retNEAG57info.Fields("N9012_SIENJGYSYONO").Value)
                Else
                    Tab31.NEAG57_txtSienJGYSyoNo.Text = ""
                End If

                ' The next two blocks fill the plan start and end dates.
                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_KTKPLNSTRYMD").Value)
                Tab31.NEAG57_cboKTKPLNStrYMDGG.Text = SettingDayStr(0)
                Tab31.NEAG57_cboKTKPLNStrYMDYY.Text = SettingDayStr(1)
                Tab31.NEAG57_cboKTKPLNStrYMDMM.Text = SettingDayStr(2)
                Tab31.NEAG57_cboKTKPLNStrYMDDD.Text = SettingDayStr(3)


                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_KTKPLNENDYMD").Value)
                Tab31.NEAG57_cboKTKPLNEndYMDGG.Text = SettingDayStr(0)
                Tab31.NEAG57_cboKTKPLNEndYMDYY.Text = SettingDayStr(1)
                Tab31.NEAG57_cboKTKPLNEndYMDMM.Text = SettingDayStr(2)
                Tab31.NEAG57_cboKTKPLNEndYMDDD.Text = SettingDayStr(3)

                If Not IsDBNull(m_retNEAG57info.Fields("N9012_HNSNSEIKBN").Value) Then
                    ' Same g_strInit shortcut as the SaKuSeiKBN block, applied to HNSNSeiKBN.
                    If Trim(m_retNEAG57info.Fields("N9012_HNSNSEIKBN").Value) = g_strInit Then
                        'コンボボックスの指定に"*"を追加しなさいとCS部隊からのこと　2010/03/09 CHG
                        Tab31.NEAG57_cboHNSNSeiKBN.Text = g_strInit
                    Else
                        If Not Trim(m_retNEAG57info.Fields("N9012_HNSNSEIKBN").Value) = "" Then
                            Tab31.NEAG57_cboHNSNSeiKBN.Text = Array.Find(arrHNSNSeiKbn, Function(x) x.StartsWith(Trim(m_retNEAG57info.Fields("N9012_HNSNSEIKBN").Value))).ToString()
                        End If
                    End If
                Else
                    Tab31.NEAG57_cboHNSNSeiKBN.Text = ""
                End If

                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_SNSEIYMD").Value)
                Tab31.NEAG57_cboSNSeiYMDGG.Text = SettingDayStr(0)
                Tab31.NEAG57_cboSNSeiYMDYY.Text = SettingDayStr(1)
                Tab31.NEAG57_cboSNSeiYMDMM.Text = SettingDayStr(2)
                Tab31.NEAG57_cboSNSeiYMDDD.Text = SettingDayStr(3)

                If Not IsDBNull(m_retNEAG57info.Fields("N9012_KOHIFTJGNUM").Value) Then
                    If Not Trim(m_retNEAG57info.Fields("N9012_KOHIFTJGNUM").Value) = "" Then
                        ' KoHiFTJGNum is looked up in the code "28" list with no g_strInit case.
                        Tab31.NEAG57_cboKoHiFTJGNum.Text = Array.Find(arrKoHiFTJGNum, Function(x) x.StartsWith(Trim(m_retNEAG57info.Fields("N9012_KOHIFTJGNUM").Value))).ToString()
                    End If
                Else
                    Tab31.NEAG57_cboKoHiFTJGNum.Text = ""
                End If

                If Not IsDBNull(m_retNEAG57info.Fields("N9012_SNSEISBT").Value) Then
                    ' SNSeiSBT also passes g_strInit through as literal text before any prefix
                    ' lookup.
                    If Trim(m_retNEAG57info.Fields("N9012_SNSEISBT").Value) = g_strInit Then
                        'コンボボックスの指定に"*"を追加しなさいとCS部隊からのこと　2010/03/09 CHG
                        Tab31.NEAG57_cboSNSeiSBT.Text = g_strInit
                    Else
                        If Not Trim(m_retNEAG57info.Fields("N9012_SNSEISBT").Value) = "" Then
                            Tab31.NEAG57_cboSNSeiSBT.Text = Array.Find(arrSNSeiSbt, Function(x) x.StartsWith(Trim(m_retNEAG57info.Fields("N9012_SNSEISBT").Value))).ToString()
                        End If
                    End If
                Else
                    Tab31.NEAG57_cboSNSeiSBT.Text = ""
                End If

                ' The amount is shown as trimmed text, not parsed as a number.
                If Not IsDBNull(m_retNEAG57info.Fields("N9012_HMNGNDGK").Value) Then
                    Tab32.NEAG57_txtHMNGNDGK.Text = Trim(m_retNEAG57info.Fields("N9012_HMNGNDGK").Value)
                Else
                    Tab32.NEAG57_txtHMNGNDGK.Text = ""
                End If

                ' The remaining dates and fields belong to Tab32.
                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_HMNGNDSTRYMD").Value)
                Tab32.NEAG57_cboHMNGNDStrYMDGG.Text = SettingDayStr(0)
                Tab32.NEAG57_cboHMNGNDStrYMDYY.Text = SettingDayStr(1)
                Tab32.NEAG57_cboHMNGNDStrYMDMM.Text = SettingDayStr(2)
                Tab32.NEAG57_cboHMNGNDStrYMDDD.Text = SettingDayStr(3)

                SettingDayStr = NEAG57_GetGYMD(m_retNEAG57info.Fields("N9012_HMNGNDENDYMD").Value)
                Tab32.NEAG57_cboHMNGNDEndYMDGG.Text = SettingDayStr(0)
                Tab32.NEAG57_cboHMNGNDEndYMDYY.Text = SettingDayStr(1)
                Tab32.NEAG57_cboHMNGNDEndYMDMM.Text = SettingDayStr(2)
                Tab32.NEAG57_cboHMNGNDEndYMDDD.Text = SettingDayStr(3)

                If Not IsDBNull(m_retNEAG57info.Fields("N9012_SKBFKIGSVCUSE").Value) Then
                    ' The g_strInit shortcut also applies to the service-use combo, using the code
                    ' "513" list.
                    If Trim(m_retNEAG57info.Fields("N9012_SKBFKIGSVCUSE").Value) = g_strInit Then
                        'コンボボックスの指定に"*"を追加しなさいとCS部隊からのこと　2010/03/09 CHG
                        Tab32.NEAG57_cboSyokiboKyotakuServiceRiyo.Text = g_strInit
                    Else
                        If Not Trim(m_retNEAG57info.Fields("N9012_SKBFKIGSVCUSE").Value) = "" Then
                            Tab32.NEAG57_cboSyokiboKyotakuServiceRiyo.Text = Array.Find(arrSyokiboSvKbn, Function(x) x.StartsWith(Trim(m_retNEAG57info.Fields("N9012_SKBFKIGSVCUSE").Value))).ToString()
                        End If
                    End If
                Else
                    Tab32.NEAG57_cboSyokiboKyotakuServiceRiyo.Text = ""
                End If

                ' NEA_GetPostCodeInfo is called once per box on the same stored value: element 0
                ' fills the 3-digit box and element 1 fills the 4-digit box.
                Tab32.NEAG57_txtPostCode3Bit.Text = NEA_GetPostCodeInfo(m_retNEAG57info.Fields("N9012_POSTCODE").Value)(0)
                Tab32.NEAG57_txtPostCode4Bit.Text = NEA_GetPostCodeInfo(m_retNEAG57info.Fields("N9012_POSTCODE").Value)(1)

            Else
                ' For a new entry only this number is prefilled, from
                ' NEAP01_KiSaiHKNNO_Get(False); every other control keeps its state from the
                ' list-filling steps above.
                NEAG57_txtKiSaiHKNNo.Text = NEAP01_KiSaiHKNNO_Get(False)
            End If

            'フォームコントロールの使用可否の設定
            If NEAG57_AllCtrlSet(Me, ProcessType.TextUnSelect) = False Then
                End
            End If

            ' The default cursor is restored only when loading succeeds; the Catch path ends the
            ' program instead.
            Cursor = Cursors.Default
        Catch ex As Exception
            ' In a VB Catch block the Err object reflects the caught exception, so its number and
            ' description go into the message shown before End terminates the application.
            strMessage = "NEAG57(NEAG57_Load関数)でエラーが発生しました。" & ControlChars.CrLf _
                                                                & ControlChars.CrLf _
                                                                & " Code=" & CStr(Err.Number) & ControlChars.CrLf _
                                                                & " Reason=" & Err.Description
            MessageBox.Show(strMessage, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

    End Sub
#End Region

End Class
