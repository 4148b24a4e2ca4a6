Option Strict Off
Option Explicit On

Imports ADODB

Partial Public Class NEAG56
    Inherits System.Windows.Forms.Form

#Region "NEAG56_Load"
    ''' <summary>
    ''' Form_Load()時に実行
    ''' </summary>
    Private Sub NEAG56_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' SettingDayStr carries one date split into four parts, where index 0 goes to the era box,
        ' 1 to the year, 2 to the month and 3 to the day; each NEAG56_GetGYMD call below replaces
        ' the whole array.
        Dim strMessage As String = String.Empty, SettingDayStr() As String = Nothing
        Dim sWK As String = String.Empty
        Try
            ' ReDim with an upper bound of 3 gives four elements, 0 through 3, matching the four
            ' boxes of a date.
            ReDim SettingDayStr(3)
            '被保険者番号
            m_strHonkenId = Mid$(g_strHihknNo, 2, 10)
            ' フォームの表示位置を設定する
            Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
            ' Both coordinates centre the form on the primary screen, e.g. a 1080-pixel-high
            ' screen and a 600-pixel-high form give Top = (1080 - 600) / 2 = 240; CInt rounds any
            ' half-pixel result.
            Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)

            ' The status bar is filled in the same "yyyy/MM/dd" and "HH:mm" formats that
            ' RefreshTimeStatus compares against, so the first timer tick rewrites a panel only
            ' once the day or minute has changed.
            _NEAG56_stbInf_Panel2.Text = Date.Now.ToString("yyyy/MM/dd")
            _NEAG56_stbInf_Panel3.Text = Date.Now.ToString("HH:mm")
            ' Tab21 is put on top so its page shows first; NEAG56_ColorSet later switches pages
            ' through TabStrip1 when it marks a field.
            Tab21.BringToFront()
            ' The era list is split on "/" and kept in g_arrNengou, which NEAG56_CheckVYMD also
            ' searches; a value typed into an era box is valid only if it is one of these same
            ' entries, so this split must run before any date is checked.
            g_arrNengou = Split(g_strNengou, "/")
            ' Every era combo on the form and on both tab pages gets the same entries, so all
            ' dates share one set of eras.
            NEAG56_cboIDoYMDGG.Items.AddRange(g_arrNengou)
            Tab21.NEAG56_cboBirthdayGG.Items.AddRange(g_arrNengou)
            Tab21.NEAG56_cboSKAKGetYMDGG.Items.AddRange(g_arrNengou)
            Tab21.NEAG56_cboSKAKLosYMDGG.Items.AddRange(g_arrNengou)
            Tab21.NEAG56_cboNyuKoStrYMDGG.Items.AddRange(g_arrNengou)
            Tab21.NEAG56_cboNyuKoEndYMDGG.Items.AddRange(g_arrNengou)
            Tab21.NEAG56_cboKTKPLNStrYMDGG.Items.AddRange(g_arrNengou)
            Tab21.NEAG56_cboKTKPLNEndYMDGG.Items.AddRange(g_arrNengou)
            Tab21.NEAG56_cboSNSeiYMDGG.Items.AddRange(g_arrNengou)
            Tab22.NEAG56_cboHMNGNDStrYMDGG.Items.AddRange(g_arrNengou)
            Tab22.NEAG56_cboHMNGNDEndYMDGG.Items.AddRange(g_arrNengou)
            '日付の入力支援、日付ありさい用
            NEA_DateLoad(NEAG56_cboIDoYMDYY, NEAG56_cboIDoYMDMM, NEAG56_cboIDoYMDDD)
            ' Each NEA_DateLoad call takes the year, month and day boxes that belong with the era
            ' combo filled above; the order of the three arguments is year, month, day throughout.
            NEA_DateLoad(Tab21.NEAG56_cboBirthdayYY, Tab21.NEAG56_cboBirthdayMM, Tab21.NEAG56_cboBirthdayDD)
            NEA_DateLoad(Tab21.NEAG56_cboSKAKGetYMDYY, Tab21.NEAG56_cboSKAKGetYMDMM, Tab21.NEAG56_cboSKAKGetYMDDD)
            NEA_DateLoad(Tab21.NEAG56_cboSKAKLosYMDYY, Tab21.NEAG56_cboSKAKLosYMDMM, Tab21.NEAG56_cboSKAKLosYMDDD)
            NEA_DateLoad(Tab21.NEAG56_cboNyuKoStrYMDYY, Tab21.NEAG56_cboNyuKoStrYMDMM, Tab21.NEAG56_cboNyuKoStrYMDDD)
            NEA_DateLoad(Tab21.NEAG56_cboNyuKoEndYMDYY, Tab21.NEAG56_cboNyuKoEndYMDMM, Tab21.NEAG56_cboNyuKoEndYMDDD)
            NEA_DateLoad(Tab21.NEAG56_cboKTKPLNStrYMDYY, Tab21.NEAG56_cboKTKPLNStrYMDMM, Tab21.NEAG56_cboKTKPLNStrYMDDD)
            NEA_DateLoad(Tab21.NEAG56_cboKTKPLNEndYMDYY, Tab21.NEAG56_cboKTKPLNEndYMDMM, Tab21.NEAG56_cboKTKPLNEndYMDDD)
            NEA_DateLoad(Tab21.NEAG56_cboSNSeiYMDYY, Tab21.NEAG56_cboSNSeiYMDMM, Tab21.NEAG56_cboSNSeiYMDDD)
            NEA_DateLoad(Tab22.NEAG56_cboHMNGNDStrYMDYY, Tab22.NEAG56_cboHMNGNDStrYMDMM, Tab22.NEAG56_cboHMNGNDStrYMDDD)
            NEA_DateLoad(Tab22.NEAG56_cboHMNGNDEndYMDYY, Tab22.NEAG56_cboHMNGNDEndYMDMM, Tab22.NEAG56_cboHMNGNDEndYMDDD)

            ' 異動区分 uses code 24, the code the main screen's list joins N9011_IDOKBNCD on.
            arrIDoKbn = NEA_GetEntryDBInfo("24")
            ' The items of this combo are what NEAG56_CheckEYMD and NEAG56_CheckVYMD read back
            ' through NEA_GetValue(..., "1") and compare with "1", so the entries loaded here
            ' decide when a date becomes required.
            Tab21.NEAG56_cboIdouKBN.Items.AddRange(arrIDoKbn)
            ' Each list is kept in a field as well as loaded into its combo, because the
            ' record-loading code below searches these arrays to turn a stored code back into a
            ' full list entry.
            arrIDoJiYu = NEA_GetEntryDBInfo("25")
            Tab21.NEAG56_cboIDoJiYu.Items.AddRange(arrIDoJiYu)
            arrSex = NEA_GetEntryDBInfo("18")
            Tab21.NEAG56_cboSex.Items.AddRange(arrSex)
            arrMYoKaiGKbn = NEA_GetEntryDBInfo("27")
            Tab21.NEAG56_cboMYoKaiGKBN.Items.AddRange(arrMYoKaiGKbn)
            ' The list for code "1" feeds NEAG56_cboYoKaiGKBN, whose value NEAG56_CheckEYMD
            ' compares with NEAG56_HIGAITOU and NEAG56_JIGYOUTAISYOSYA.
            arrYoKaiGKbn = NEA_GetEntryDBInfo("1")
            Tab21.NEAG56_cboYoKaiGKBN.Items.AddRange(arrYoKaiGKbn)
            arrSaKuSeiKbn = NEA_GetEntryDBInfo("17")
            Tab21.NEAG56_cboSaKuSeiKBN.Items.AddRange(arrSaKuSeiKbn)
            arrHNSNSeiKbn = NEA_GetEntryDBInfo("30")
            Tab21.NEAG56_cboHNSNSeiKBN.Items.AddRange(arrHNSNSeiKbn)
            arrKoHiFTJGNum = NEA_GetEntryDBInfo("28")
            Tab21.NEAG56_cboKoHiFTJGNum.Items.AddRange(arrKoHiFTJGNum)
            arrSNSeiSbt = NEA_GetEntryDBInfo("29")
            Tab21.NEAG56_cboSNSeiSBT.Items.AddRange(arrSNSeiSbt)
            arrSyokiboSvKbn = NEA_GetEntryDBInfo("513")
            Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Items.AddRange(arrSyokiboSvKbn)

            ' A new Recordset is created on both branches, so m_retNEAG56info is never Nothing
            ' after loading, even when no record is read.
            m_retNEAG56info = New ADODB.Recordset
            ' A non-empty m_strTblCreateDate selects an existing record to show for editing; an
            ' empty one starts a blank entry in the Else branch.
            If Not m_strTblCreateDate = "" Then

                If m_retNEAG56info.State = ADODB.ObjectStateEnum.adStateOpen Then
                    m_retNEAG56info.Close()
                End If
                ' The record is found by two keys: the ID taken from g_strHihknNo and the creation
                ' timestamp.
                sWK = "SELECT * FROM N9011_HIHGSIDOTBL "
                ' Doubling single quotes keeps any quote inside the ID within the SQL string
                ' literal.
                sWK = sWK & "WHERE N9011_FUKUSJMSNO = '" & Replace(m_strHonkenId, "'", "''") & "' AND "
                ' The timestamp is formatted to the second and enclosed in # signs, the
                ' date-literal delimiter of the Jet SQL dialect, so it must match the stored
                ' creation time to the second.
                sWK = sWK & "N9011_CREDATE = #" & NEAG00.FormatDate(m_strTblCreateDate, "yyyy/MM/dd HH:mm:ss") & "#"

                ' Execute returns a new Recordset that replaces the empty one created above.
                m_retNEAG56info = g_objADOCn.Execute(sWK)
                ' When no row comes back, a message is shown and End stops the whole application
                ' at once, so nothing below runs and no Close or cleanup code is reached.
                If m_retNEAG56info.RecordCount = 0 Then
                    MessageBox.Show("被保護者異動連絡票情報取得でエラーが発生しました。" & ControlChars.CrLf & _
                                    "処理を終了します。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End If

                ' The stored date is handed to NEAG56_GetGYMD as read, without a DBNull check, and
                ' its four parts are spread over the four boxes of the same date.
                SettingDayStr = NEAG56_GetGYMD(m_retNEAG56info.Fields("N9011_IDOYMD").Value)
                NEAG56_cboIDoYMDGG.Text = SettingDayStr(0)
                NEAG56_cboIDoYMDYY.Text = SettingDayStr(1)
                NEAG56_cboIDoYMDMM.Text = SettingDayStr(2)
                NEAG56_cboIDoYMDDD.Text = SettingDayStr(3)
                ' Unlike the public-expense number below, these two fields are trimmed without a
                ' DBNull check; a null makes the string conversion throw, which leads to the catch
                ' at the end and ends the application.
                NEAG56_txtKiSaiHKNNo.Text = Trim(m_retNEAG56info.Fields("N9011_KISAIHKNNO").Value)
                NEAG56_txtHiHKNNo.Text = Trim(m_retNEAG56info.Fields("N9011_HIHKNNO").Value)
                ' A null public-expense number becomes an empty box, so a missing value is not an
                ' error.
                If Not IsDBNull(m_retNEAG56info.Fields("N9011_KOHIFTNNO").Value) Then
                    NEAG56_txtKouhiFutanNo.Text = Trim(m_retNEAG56info.Fields("N9011_KOHIFTNNO").Value)
                Else
                    NEAG56_txtKouhiFutanNo.Text = ""
                End If

                ' Code fields follow one pattern: null clears the combo, blank or whitespace
                ' leaves its text as it was, and any other value selects a list entry.
                If Not IsDBNull(m_retNEAG56info.Fields("N9011_IDOKBNCD").Value) Then
                    If Not Trim(m_retNEAG56info.Fields("N9011_IDOKBNCD").Value) = "" Then
                        ' The stored code is matched as a prefix, and the first entry in arrIDoKbn
                        ' that begins with it becomes the text; if no entry matches, Array.Find
                        ' returns Nothing, ToString throws, and the catch ends the application.
                        Tab21.NEAG56_cboIdouKBN.Text = Array.Find(arrIDoKbn, Function(x) x.StartsWith(Trim(m_retNEAG56info.Fields("N9011_IDOKBNCD").Value))).ToString()
                    End If
                Else
                    Tab21.NEAG56_cboIdouKBN.Text = ""
                End If

                If Not IsDBNull(m_retNEAG56info.Fields("N9011_IDOJIYU").Value) Then
                    If Not Trim(m_retNEAG56info.Fields("N9011_IDOJIYU").Value) = "" Then
                        Tab21.NEAG56_cboIDoJiYu.Text = Array.Find(arrIDoJiYu, Function(x) x.StartsWith(Trim(m_retNEAG56info.Fields("N9011_IDOJIYU").Value))).ToString()
                    End If
                Else
                    Tab21.NEAG56_cboIDoJiYu.Text = ""
                End If

                ' Free-text fields are copied trimmed, and null becomes empty.
                If Not IsDBNull(m_retNEAG56info.Fields("N9011_HIHKNKANA").Value) Then
                    Tab21.NEAG56_txtHiHKNKaNa.Text = Trim(m_retNEAG56info.Fields("N9011_HIHKNKANA").Value)
                Else
                    Tab21.NEAG56_txtHiHKNKaNa.Text = ""
                End If

                SettingDayStr = NEAG56_GetGYMD(m_retNEAG56info.Fields("N9011_BIRTHDAY").Value)
                Tab21.NEAG56_cboBirthdayGG.Text = SettingDayStr(0)
                Tab21.NEAG56_cboBirthdayYY.Text = SettingDayStr(1)
                Tab21.NEAG56_cboBirthdayMM.Text = SettingDayStr(2)
                Tab21.NEAG56_cboBirthdayDD.Text = SettingDayStr(3)

                If Not IsDBNull(m_retNEAG56info.Fields("N9011_SEX").Value) Then
                    If Not Trim(m_retNEAG56info.Fields("N9011_SEX").Value) = "" Then
                        Tab21.NEAG56_cboSex.Text = Array.Find(arrSex, Function(x) x.StartsWith(Trim(m_retNEAG56info.Fields("N9011_SEX").Value))).ToString()
                    End If
                Else
                    Tab21.NEAG56_cboSex.Text = ""
                End If

                SettingDayStr = NEAG56_GetGYMD(m_retNEAG56info.Fields("N9011_SKAKGETYMD").Value)
                Tab21.NEAG56_cboSKAKGetYMDGG.Text = SettingDayStr(0)
                Tab21.NEAG56_cboSKAKGetYMDYY.Text = SettingDayStr(1)
                Tab21.NEAG56_cboSKAKGetYMDMM.Text = SettingDayStr(2)
                Tab21.NEAG56_cboSKAKGetYMDDD.Text = SettingDayStr(3)

                SettingDayStr = NEAG56_GetGYMD(m_retNEAG56info.Fields("N9011_SKAKLOSYMD").Value)
                Tab21.NEAG56_cboSKAKLosYMDGG.Text = SettingDayStr(0)
                Tab21.NEAG56_cboSKAKLosYMDYY.Text = SettingDayStr(1)
                Tab21.NEAG56_cboSKAKLosYMDMM.Text = SettingDayStr(2)
                Tab21.NEAG56_cboSKAKLosYMDDD.Text = SettingDayStr(3)

                If Not IsDBNull(m_retNEAG56info.Fields("N9011_MYOKAIGKBN").Value) Then
                    If Not Trim(m_retNEAG56info.Fields("N9011_MYOKAIGKBN").Value) = "" Then
                        Tab21.NEAG56_cboMYoKaiGKBN.Text = Array.Find(arrMYoKaiGKbn, Function(x) x.StartsWith(Trim(m_retNEAG56info.Fields("N9011_MYOKAIGKBN").Value))).ToString()
                    End If
                Else
                    Tab21.NEAG56_cboMYoKaiGKBN.Text = ""
                End If

                If Not IsDBNull(m_retNEAG56info.Fields("N9011_YOKAIGKBN").Value) Then
                    If Not Trim(m_retNEAG56info.Fields("N9011_YOKAIGKBN").Value) = "" Then
                        Tab21.NEAG56_cboYoKaiGKBN.Text = Array.Find(arrYoKaiGKbn, Function(x) x.StartsWith(Trim(m_retNEAG56info.Fields("N9011_YOKAIGKBN").Value))).ToString()
                    End If
                Else
                    Tab21.NEAG56_cboYoKaiGKBN.Text = ""
                End If

                SettingDayStr = NEAG56_GetGYMD(m_retNEAG56info.Fields("N9011_NYUKOSTRYMD").Value)
                Tab21.NEAG56_cboNyuKoStrYMDGG.Text = SettingDayStr(0)
                Tab21.NEAG56_cboNyuKoStrYMDYY.Text = SettingDayStr(1)
                Tab21.NEAG56_cboNyuKoStrYMDMM.Text = SettingDayStr(2)
                Tab21.NEAG56_cboNyuKoStrYMDDD.Text = SettingDayStr(3)

                SettingDayStr = NEAG56_GetGYMD(m_retNEAG56info.Fields("N9011_NYUKOENDYMD").Value)
                Tab21.NEAG56_cboNyuKoEndYMDGG.Text = SettingDayStr(0)
                Tab21.NEAG56_cboNyuKoEndYMDYY.Text = SettingDayStr(1)
                Tab21.NEAG56_cboNyuKoEndYMDMM.Text = SettingDayStr(2)
                Tab21.NEAG56_cboNyuKoEndYMDDD.Text = SettingDayStr(3)

                If Not IsDBNull(m_retNEAG56info.Fields("N9011_SAKUSEIKBN").Value) Then
                    ' A stored value equal to g_strInit is written into the combo as is, with no
                    ' list lookup, so this marker can be shown without searching arrSaKuSeiKbn for
                    ' it.
                    If Trim(m_retNEAG56info.Fields("N9011_SAKUSEIKBN").Value) = g_strInit Then
                        Tab21.NEAG56_cboSaKuSeiKBN.Text = g_strInit
                    Else
                        If Not Trim(m_retNEAG56info.Fields("N9011_SAKUSEIKBN").Value) = "" Then
                            Tab21.NEAG56_cboSaKuSeiKBN.Text = Array.Find(arrSaKuSeiKbn, Function(x) x.StartsWith(Trim(m_retNEAG56info.Fields("N9011_SAKUSEIKBN").Value))).ToString()
                        End If
                    End If
                Else
                    Tab21.NEAG56_cboSaKuSeiKBN.Text = ""
                End If

                If Not IsDBNull(m_retNEAG56info.Fields("N9011_SIENJGYSYONO").Value) Then
                    Tab21.NEAG56_txtSienJGYSyoNo.Text = Trim(m_retNEAG56info.Fields("N9011_SIENJGYSYONO").Value)
                Else
                    Tab21.NEAG56_txtSienJGYSyoNo.Text = ""
                End If

                SettingDayStr = NEAG56_GetGYMD(m_retNEAG56info.Fields("N9011_KTKPLNSTRYMD").Value)
                Tab21.NEAG56_cboKTKPLNStrYMDGG.Text = SettingDayStr(0)
                Tab21.NEAG56_cboKTKPLNStrYMDYY.Text = SettingDayStr(1)
                Tab21.NEAG56_cboKTKPLNStrYMDMM.Text = SettingDayStr(2)
                Tab21.NEAG56_cboKTKPLNStrYMDDD.Text = SettingDayStr(3)

                SettingDayStr = NEAG56_GetGYMD(m_retNEAG56info.Fields("N9011_KTKPLNENDYMD").Value)
                Tab21.NEAG56_cboKTKPLNEndYMDGG.Text = SettingDayStr(0)
                Tab21.NEAG56_cboKTKPLNEndYMDYY.Text = SettingDayStr(1)
                Tab21.NEAG56_cboKTKPLNEndYMDMM.Text = SettingDayStr(2)
                Tab21.NEAG56_cboKTKPLNEndYMDDD.Text = SettingDayStr(3)

                ' The same marker pass-through is applied to HNSNSEIKBN, SNSEISBT and
                ' SKBFKIGSVCUSE; the other code fields go straight to the prefix lookup.
                If Not IsDBNull(m_retNEAG56info.Fields("N9011_HNSNSEIKBN").Value) Then
                    If Trim(m_retNEAG56info.Fields("N9011_HNSNSEIKBN").Value) = g_strInit Then
                        Tab21.NEAG56_cboHNSNSeiKBN.Text = g_strInit
                    Else
                        If Not Trim(m_retNEAG56info.Fields("N9011_HNSNSEIKBN").Value) = "" Then
                            Tab21.NEAG56_cboHNSNSeiKBN.Text = Array.Find(arrHNSNSeiKbn, Function(x) x.StartsWith(Trim(m_retNEAG56info.Fields("N9011_HNSNSEIKBN").Value))).ToString()
                        End If
                    End If
                Else
                    Tab21.NEAG56_cboHNSNSeiKBN.Text = ""
                End If

                SettingDayStr = NEAG56_GetGYMD(m_retNEAG56info.Fields("N9011_SNSEIYMD").Value)
                Tab21.NEAG56_cboSNSeiYMDGG.Text = SettingDayStr(0)
                Tab21.NEAG56_cboSNSeiYMDYY.Text = SettingDayStr(1)
                Tab21.NEAG56_cboSNSeiYMDMM.Text = SettingDayStr(2)
                Tab21.NEAG56_cboSNSeiYMDDD.Text = SettingDayStr(3)

                If Not IsDBNull(m_retNEAG56info.Fields("N9011_KOHIFTJGNUM").Value) Then
                    If Not Trim(m_retNEAG56info.Fields("N9011_KOHIFTJGNUM").Value) = "" Then
                        Tab21.NEAG56_cboKoHiFTJGNum.Text = Array.Find(arrKoHiFTJGNum, Function(x) x.StartsWith(Trim(m_retNEAG56info.Fields("N9011_KOHIFTJGNUM").Value))).ToString()
                    End If
                Else
                    Tab21.NEAG56_cboKoHiFTJGNum.Text = ""
                End If

                If Not IsDBNull(m_retNEAG56info.Fields("N9011_SNSEISBT").Value) Then
                    If Trim(m_retNEAG56info.Fields("N9011_SNSEISBT").Value) = g_strInit Then
                        Tab21.NEAG56_cboSNSeiSBT.Text = g_strInit
                    Else
                        If Not Trim(m_retNEAG56info.Fields("N9011_SNSEISBT").Value) = "" Then
                            Tab21.NEAG56_cboSNSeiSBT.Text = Array.Find(arrSNSeiSbt, Function(x) x.StartsWith(Trim(m_retNEAG56info.Fields("N9011_SNSEISBT").Value))).ToString()
                        End If
                    End If
                Else
                    Tab21.NEAG56_cboSNSeiSBT.Text = ""
                End If

                ' The amount is shown as trimmed text, and no number conversion or format is
                ' applied here.
                If Not IsDBNull(m_retNEAG56info.Fields("N9011_HMNGNDGK").Value) Then
                    Tab22.NEAG56_txtHMNGNDGK.Text = Trim(m_retNEAG56info.Fields("N9011_HMNGNDGK").Value)
                Else
                    Tab22.NEAG56_txtHMNGNDGK.Text = ""
                End If

                ' The Tab22 start and end dates are loaded the same way as those on Tab21; their
                ' order is not checked here but only when NEAG56_CheckRYMD is called.
                SettingDayStr = NEAG56_GetGYMD(m_retNEAG56info.Fields("N9011_HMNGNDSTRYMD").Value)
                Tab22.NEAG56_cboHMNGNDStrYMDGG.Text = SettingDayStr(0)
                Tab22.NEAG56_cboHMNGNDStrYMDYY.Text = SettingDayStr(1)
                Tab22.NEAG56_cboHMNGNDStrYMDMM.Text = SettingDayStr(2)
                Tab22.NEAG56_cboHMNGNDStrYMDDD.Text = SettingDayStr(3)

                SettingDayStr = NEAG56_GetGYMD(m_retNEAG56info.Fields("N9011_HMNGNDENDYMD").Value)
                Tab22.NEAG56_cboHMNGNDEndYMDGG.Text = SettingDayStr(0)
                Tab22.NEAG56_cboHMNGNDEndYMDYY.Text = SettingDayStr(1)
                Tab22.NEAG56_cboHMNGNDEndYMDMM.Text = SettingDayStr(2)
                Tab22.NEAG56_cboHMNGNDEndYMDDD.Text = SettingDayStr(3)

                If Not IsDBNull(m_retNEAG56info.Fields("N9011_KOUIKIRAHKNNO").Value) Then
                    Tab22.NEAG56_txtKouikiHIHKNNo.Text = Trim(m_retNEAG56info.Fields("N9011_KOUIKIRAHKNNO").Value)
                Else
                    Tab22.NEAG56_txtKouikiHIHKNNo.Text = ""
                End If

                If Not IsDBNull(m_retNEAG56info.Fields("N9011_SKBFKIGSVCUSE").Value) Then
                    If Trim(m_retNEAG56info.Fields("N9011_SKBFKIGSVCUSE").Value) = g_strInit Then
                        Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Text = g_strInit
                    Else
                        If Not Trim(m_retNEAG56info.Fields("N9011_SKBFKIGSVCUSE").Value) = "" Then
                            Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Text = Array.Find(arrSyokiboSvKbn, Function(x) x.StartsWith(Trim(m_retNEAG56info.Fields("N9011_SKBFKIGSVCUSE").Value))).ToString()
                        End If
                    End If
                Else
                    Tab22.NEAG56_cboSyokiboKyotakuServiceRiyo.Text = ""
                End If

                ' NEA_GetPostCodeInfo is called once per box; element 0 fills the three-digit box
                ' and element 1 the four-digit box, so the result must have at least two elements.
                Tab22.NEAG56_txtPostCode3Bit.Text = NEA_GetPostCodeInfo(m_retNEAG56info.Fields("N9011_POSTCODE").Value)(0)
                Tab22.NEAG56_txtPostCode4Bit.Text = NEA_GetPostCodeInfo(m_retNEAG56info.Fields("N9011_POSTCODE").Value)(1)

            Else
                ' For a new entry, only this number is filled in ahead, from
                ' NEAP01_KiSaiHKNNO_Get(False); every other field keeps its designer default.
                NEAG56_txtKiSaiHKNNo.Text = NEAP01_KiSaiHKNNO_Get(False)
            End If

            'フォームコントロールの使用可否の設定
            If NEAG56_AllCtrlSet(Me, ProcessType.TextUnSelect) = False Then
                End
            End If

            ' The default cursor is restored only on success; on an error the catch ends the
            ' application instead.
            Cursor = Cursors.Default
        Catch ex As Exception
            ' The message names the routine and gives Err.Number and Err.Description, which VB
            ' fills in for the exception being handled.
            strMessage = "NEAG56(NEAG56_Load関数)でエラーが発生しました。" & ControlChars.CrLf _
                                                                & ControlChars.CrLf _
                                                                & " Code=" & CStr(Err.Number) & ControlChars.CrLf _
                                                                & " Reason=" & Err.Description
            ' After the message is closed, End stops the application, so a failure anywhere in
            ' loading never leaves a half-filled form open.
            MessageBox.Show(strMessage, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

    End Sub
#End Region

End Class
