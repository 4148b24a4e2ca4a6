Imports System.Drawing
Imports System.Reflection

' The recipient correction notice (NEAG04 with tabs Tab11..Tab14), filled from the ledger search
' (NEAG41 -> NEAG42 -> NEAG43 over HCAJukyuusha and VALNENIXJukyuusha) and saved from NEAG00.
Public Class RecipientCorrectionTests
    ' A new notice on R1C5C1 filled by the ledger search of 0000000001 (NEAG41 -> NEAG43); onNotice gets NEAG04 then.
    Shared Sub LedgerNotice(onNotice As Action(Of Form))
        ' Every step runs inside Ui.Run, and the lambdas are nested: NEAG00's handler registers
        ' NEAG04's handler, which registers NEAG41's and NEAG43's handlers, each before the click
        ' that shows that form.
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Insurer, Sub(main)
                       Dim tv = DirectCast(Ui.Ctl(main, "tvTreeView"), TreeView)
                       ' The notice is made on the selected node, so R1C5C1 has to be selected
                       ' before the toolbar button is clicked.
                       tv.SelectedNode = tv.Nodes.Find("R1C5C1", True)(0)
                       Ui.OnShown("NEAG04", Sub(f)
                           Ui.OnShown("NEAG41", Sub(s)
                               ' Searches the ledger for number 0000000001 with the
                               ' NEAG41_chkSaisin box ticked.
                               Ui.Ctl(s, "NEAG41_txtHiHKNNo").Text = "0000000001"
                               DirectCast(Ui.Ctl(s, "NEAG41_chkSaisin"), CheckBox).Checked = True
                               Ui.Click(s, "NEAG41_cmdSearch")
                           End Sub)
                           ' Clicking NEAG43's search takes the result that fills NEAG04's tabs.
                           Ui.OnShown("NEAG43", Sub(l) Ui.Click(l, "NEAG43_cmdSearch"))
                           Ui.Click(f, "NEAG04_cmdSearch")
                           ' By this point the search chain has returned, so onNotice sees the
                           ' tabs already filled.
                           onNotice(f)
                       End Sub)
                       ' Opens NEAG04, and the handler above runs while it is shown; the program
                       ' moves on to close NEAG00 only after NEAG04 is gone.
                       Ui.Click(main, "_tbToolbar_Button1")
                       ' Closing NEAG00 asks a question, so the Yes answer is set before Close is
                       ' called.
                       Ui.Answer(DialogResult.Yes) : main.Close()
                   End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub LedgerSearchFillsTheTabsAndTheChangedFieldIsSaved()
        ' The values are captured inside the handler, but the asserts run after Ui.Run has
        ' returned, once every form is closed and the notice is saved.
        Dim shown As String = Nothing
        Dim colour As Color
        LedgerNotice(Sub(f)
                         ' Joins five controls with "|" so that one assert compares them all, for
                         ' example the furigana, era, care level, amount and postcode "ﾔﾏﾀﾞ
                         ' ﾀﾛｳ|4:平成|22:要介護２|19705|100".
                         shown = String.Join("|", {"NEAG04_txtHiHKNKaNa", "NEAG04_cboSKAKGetYMDGG", "NEAG04_cboYoKaiGKBN",
                                                   "NEAG04_txtHMNGNDGK", "NEAG04_txtPostCode3Bit"}.Select(Function(n) Ui.Ctl(f, n).Text))
                         Dim tato = Ui.Ctl(f, "NEAG04_txtTokTatoGenGak")
                         tato.Text = "500"
                         ' OnLostFocus is Protected, so it is invoked by reflection to act as if
                         ' the user left the field; the test then expects the changed field's text
                         ' to turn blue.
                         GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(tato, {EventArgs.Empty})
                         colour = tato.ForeColor
                         ' Choosing optSyuuSei is what produces N9004_TEISEIKBN 2 in the saved
                         ' row.
                         DirectCast(Ui.Ctl(f, "NEAG04_optSyuuSei"), RadioButton).Checked = True
                         Ui.Click(f, "NEAG04_cmdExec")
                     End Sub)
        Assert.Equal("ﾔﾏﾀﾞ ﾀﾛｳ|4:平成|22:要介護２|19705|100", shown)
        Assert.Equal(Color.Blue, colour)
        ' In SQLite, || with a NULL gives NULL, so the trailing empty part shows that the kana
        ' column holds an empty string: the unchanged kana is not saved, and only the changed 500
        ' is.
        Assert.Equal("0000131011|2|0000000001|20240901|500|", Nea.Sql("N_EntryDB",
            "SELECT N9004_HOKENSYANO||'|'||N9004_TEISEIKBN||'|'||N9004_HIHKNNO||'|'||N9004_IDOYMD||'|'||N9004_TOKTATOGENGAK||'|'||N9004_HIHKNKANA FROM N9004_TEISEITBL"))
    End Sub

    ' Without the ledger search (制度情報区分 stays 1) NEAG04 checks the typed number and saves through its own INSERT.
    <Fact>
    Public Sub TypedNoticeChecksTheNumberAndSavesTheTypedFields()
        ' Each attempt adds one line: either the last line of a new message or "(saved)", followed
        ' by the table's row count.
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Insurer, Sub(main)
                       Dim tv = DirectCast(Ui.Ctl(main, "tvTreeView"), TreeView)
                       tv.SelectedNode = tv.Nodes.Find("R1C5C1", True)(0)
                       Ui.OnShown("NEAG04", Sub(f)
                           ' 令和06/09/01 is 2024-09-01, which is saved as N9004_IDOYMD 20240901.
                           For Each p In {"NEAG04_cboIDoYMDGG=5:令和", "NEAG04_cboIDoYMDYY=06", "NEAG04_cboIDoYMDMM=09", "NEAG04_cboIDoYMDDD=01",
                                          "NEAG04_txtKiSaiHKNNo=131011", "NEAG04_txtHiHKNKaNa=ﾃｽﾄ ｼﾞﾛｳ"}
                               Ui.Ctl(f, p.Split("="c)(0)).Text = p.Split("="c)(1)
                           Next
                           ' The three numbers are empty, holding a non-digit, and valid. Only the
                           ' last should insert a row.
                           For Each number In {"", "00000X0001", "0000000002"}
                               Ui.Ctl(f, "NEAG04_txtHiHKNNo").Text = number
                               ' The message count is taken before the click, so a higher count
                               ' afterwards means the click was rejected.
                               Dim n = Ui.Messages.Count
                               Ui.Click(f, "NEAG04_cmdExec")
                               seen.Add(If(Ui.Messages.Count > n, Ui.Messages.Last().Text.Split({vbCrLf}, StringSplitOptions.None).Last(), "(saved)") &
                                        " rows=" & Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9004_TEISEITBL"))
                           Next
                       End Sub)
                       Ui.Click(main, "_tbToolbar_Button1")
                       Ui.Answer(DialogResult.Yes) : main.Close()
                   End Sub)
               End Sub)
        Assert.Equal({"被保険者番号が設定されていません。設定してください。 rows=0",
                      "被保険者番号の入力値が不正です。もう一度入力してください。 rows=0",
                      "(saved) rows=1"}, seen)
        ' N9004_TEISEIYMD is expected to be the run's own date in yyyyMMdd form.
        Assert.Equal("0000131011|2|0000000002|20240901|131011|ﾃｽﾄ ｼﾞﾛｳ|" & Date.Today.ToString("yyyyMMdd"), Nea.Sql("N_EntryDB",
            "SELECT N9004_HOKENSYANO||'|'||N9004_TEISEIKBN||'|'||N9004_HIHKNNO||'|'||N9004_IDOYMD||'|'||N9004_KISAIHKNNO||'|'||N9004_HIHKNKANA||'|'||N9004_TEISEIYMD FROM N9004_TEISEITBL"))
    End Sub

    ' A typed notice whose 被保険者氏名ｶﾅ holds an apostrophe is saved as typed.
    <Fact>
    Public Sub TypedNoticeSavesAKanaNameWithAnApostrophe()
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Insurer, Sub(main)
                       Dim tv = DirectCast(Ui.Ctl(main, "tvTreeView"), TreeView)
                       tv.SelectedNode = tv.Nodes.Find("R1C5C1", True)(0)
                       Ui.OnShown("NEAG04", Sub(f)
                           For Each p In {"NEAG04_cboIDoYMDGG=5:令和", "NEAG04_cboIDoYMDYY=06", "NEAG04_cboIDoYMDMM=09", "NEAG04_cboIDoYMDDD=01",
                                          "NEAG04_txtKiSaiHKNNo=131011", "NEAG04_txtHiHKNNo=0000000002", "NEAG04_txtHiHKNKaNa=ｵ'ﾆｰﾙ ｼﾞﾛｳ"}
                               Ui.Ctl(f, p.Split("="c)(0)).Text = p.Split("="c)(1)
                           Next
                           Ui.Click(f, "NEAG04_cmdExec")
                           ' If the form is still shown after saving, it is closed with
                           ' NEAG04_cmdEnd so that NEAG00's close can follow.
                           If Not f.IsDisposed AndAlso f.Visible Then Ui.Click(f, "NEAG04_cmdEnd")
                       End Sub)
                       Ui.Click(main, "_tbToolbar_Button1")
                       Ui.Answer(DialogResult.Yes) : main.Close()
                   End Sub)
               End Sub)
        ' The apostrophe has to come back unchanged, and there must be exactly one row, because
        ' Nea.Sql reads only the first line.
        Assert.Equal("0000000002|ｵ'ﾆｰﾙ ｼﾞﾛｳ", Nea.Sql("N_EntryDB", "SELECT N9004_HIHKNNO||'|'||N9004_HIHKNKANA FROM N9004_TEISEITBL"))
    End Sub

    ' After the ledger search (制度情報区分 3) the notice is saved through NEAG04_GetInsertSQL: a 被保険者氏名ｶﾅ
    ' changed to one with an apostrophe is saved as typed.
    <Fact>
    Public Sub LedgerSearchSavesAChangedKanaNameWithAnApostrophe()
        LedgerNotice(Sub(f)
                         ' The kana is changed after the ledger search has filled it, so the
                         ' changed value is the one that must be saved.
                         Ui.Ctl(f, "NEAG04_txtHiHKNKaNa").Text = "ｵ'ﾆｰﾙ ﾀﾛｳ"
                         DirectCast(Ui.Ctl(f, "NEAG04_optSyuuSei"), RadioButton).Checked = True
                         Ui.Click(f, "NEAG04_cmdExec")
                         ' As in the typed case, the notice is ended if it is still shown, so that
                         ' the flow in LedgerNotice can close NEAG00.
                         If Not f.IsDisposed AndAlso f.Visible Then Ui.Click(f, "NEAG04_cmdEnd")
                     End Sub)
        ' The number 0000000001 comes from the ledger search, and the kana is the changed one with
        ' its apostrophe kept.
        Assert.Equal("0000000001|ｵ'ﾆｰﾙ ﾀﾛｳ", Nea.Sql("N_EntryDB", "SELECT N9004_HIHKNNO||'|'||N9004_HIHKNKANA FROM N9004_TEISEITBL"))
    End Sub
End Class
