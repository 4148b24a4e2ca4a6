' The welfare office's two per-person notices (NEAG56 異動, NEAG57 訂正), entered from NEAG00.
' Also their 帳票印刷.
Imports System.IO

''' <summary>
''' Drives the welfare office's NEAG56 and NEAG57 forms from the logged-on main window. Each test
''' selects a tree node, registers a handler for the next time a form is shown, and then clicks a
''' toolbar button. It checks the captured message texts, the list view rows, the N_EntryDB rows
''' read through Nea.Sql and the print files in NEA01_PRINTDIR. Values read inside a handler go into
''' outer locals and are asserted only after Ui.Run returns. Each session ends by setting a Yes
''' answer and closing main. The reason-04 case runs in a child process and is judged by the text it
''' writes with Ui.Say.
''' </summary>
Public Class WelfareNoticeTests
    ''' <summary>
    ''' Each pair is "control=value", split at the first '=' so the value may itself contain '=';
    ''' e.g. "NEAG56_cboSex=2:女" sets that combo's Text to "2:女", and a pair with no '=' makes
    ''' Substring(0, -1) throw.
    ''' </summary>
    Private Shared Sub Fill(f As Form, ParamArray pairs As String())
        For Each p In pairs
            Dim i = p.IndexOf("="c)
            Ui.Ctl(f, p.Substring(0, i)).Text = p.Substring(i + 1)
        Next
    End Sub

    ' A 被保護者異動 entry as typed into NEAG56.
    Private Shared ReadOnly ChangeEntry As String() = {"NEAG56_txtHiHKNNo=H000000011", "NEAG56_txtKiSaiHKNNo=131011", "NEAG56_txtKouhiFutanNo=12131029",
        "NEAG56_cboIDoYMDGG=5:令和", "NEAG56_cboIDoYMDYY=06", "NEAG56_cboIDoYMDMM=06", "NEAG56_cboIDoYMDDD=01",
        "NEAG56_cboIdouKBN=3:終了", "NEAG56_cboIDoJiYu=04:資格喪失", "NEAG56_txtHiHKNKaNa=ﾃｽﾄ ﾊﾅｺ",
        "NEAG56_cboBirthdayGG=3:昭和", "NEAG56_cboBirthdayYY=22", "NEAG56_cboBirthdayMM=02",
        "NEAG56_cboBirthdayDD=03", "NEAG56_cboSex=2:女"}

    ''' <summary>
    ''' Searches every tree level for the node key, and Find(...)(0) throws if none matches; the
    ''' list view is returned after selecting so the caller can read it after later toolbar clicks
    ''' refresh it.
    ''' </summary>
    Private Shared Function List(main As Form, node As String) As ListView
        Dim tv = DirectCast(Ui.Ctl(main, "tvTreeView"), TreeView)
        tv.SelectedNode = tv.Nodes.Find(node, True)(0)
        Return DirectCast(Ui.Ctl(main, "lstListView"), ListView)
    End Function

    <Fact>
    Public Sub ChangeNoticeIsCheckedSavedListedAndEdited()
        ' Set inside the second NEAG56 handler and asserted after Ui.Run, once the window loop has
        ' ended.
        Dim kana As String = Nothing
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Welfare, Sub(main)
                       Dim lv = List(main, "R1CAC1")
                       ' Three saves on one form: an empty number gives the first expected
                       ' message, the malformed H00000001X gives the second, and only the full
                       ' entry is accepted.
                       Ui.OnShown("NEAG56", Sub(f)
                           Ui.Click(f, "NEAG56_cmdExec")
                           Fill(f, "NEAG56_txtHiHKNNo=H00000001X")
                           Ui.Click(f, "NEAG56_cmdExec")
                           Fill(f, ChangeEntry)
                           Ui.Click(f, "NEAG56_cmdExec")
                       End Sub)
                       ' The handler above is already registered when this click shows NEAG56;
                       ' after it saves, the list must hold the one new row.
                       Ui.Click(main, "_tbToolbar_Button1")
                       Assert.Equal(1, lv.Items.Count)
                       lv.Items(0).Selected = True
                       Ui.OnShown("NEAG56", Sub(f)
                           ' Read before overwriting it, which proves the reopened form was loaded
                           ' from the saved row.
                           kana = Ui.Ctl(f, "NEAG56_txtHiHKNKaNa").Text
                           Fill(f, "NEAG56_txtHiHKNKaNa=ﾃｽﾄ ｲﾁﾛｳ")
                           Ui.Click(f, "NEAG56_cmdExec")
                       End Sub)
                       ' Button2 opens the selected row for editing.
                       Ui.Click(main, "_tbToolbar_Button2")
                       Ui.Answer(DialogResult.Yes) : main.Close()
                   End Sub)
               End Sub)
        ' Only the last CRLF-separated line of each of the first two messages is compared, so any
        ' lines before it are ignored.
        Assert.Equal({"被保険者番号が設定されていません。設定してください。", "被保険者番号に誤りがあります。訂正してください。"},
                     Ui.Messages.Take(2).Select(Function(m) m.Text.Split({vbCrLf}, StringSplitOptions.None).Last()))
        Assert.Equal("ﾃｽﾄ ﾊﾅｺ", kana)
        ' 令和06/06/01 is stored as 20240601, "3:終了" keeps only its code 3, and the kana is the
        ' edited one; COUNT(*) = 1 shows the edit updated the row instead of adding a second.
        ' 0000131029 is not typed on the form.
        Assert.Equal("0000131029|ﾃｽﾄ ｲﾁﾛｳ|20240601|3|131011|1", Nea.Sql("N_EntryDB",
            "SELECT N9011_FUKUSJMSNO||'|'||N9011_HIHKNKANA||'|'||N9011_IDOYMD||'|'||N9011_IDOKBNCD||'|'||N9011_KISAIHKNNO||'|'||COUNT(*) FROM N9011_HIHGSIDOTBL"))
    End Sub

    <Fact>
    Public Sub ChangeNoticePrintsTheEnteredValues()
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Welfare, Sub(main)
                       Dim lv = List(main, "R1CAC1")
                       Ui.OnShown("NEAG56", Sub(f)
                           Fill(f, ChangeEntry)
                           Ui.Click(f, "NEAG56_cmdExec")
                       End Sub)
                       Ui.Click(main, "_tbToolbar_Button1")
                       lv.Items(0).Selected = True
                       Ui.Click(main, "_tbToolbar_Button3")
                       Ui.Answer(DialogResult.Yes) : main.Close()
                   End Sub)
               End Sub)
        ' Exactly one message may appear in the whole run, so neither the save nor the print may
        ' raise any other.
        Assert.Single(Ui.Messages)
        ' Takes the newest XML_5311 job by file-name order.
        Dim lines = IO.File.ReadAllLines(IO.Directory.GetFiles(Environment.GetEnvironmentVariable("NEA01_PRINTDIR"), "XML_5311_*.txt").OrderBy(Function(f) f).Last())
        Assert.Equal("layout=XML_5311.xml", lines(0))
        ' Skipping five lines reaches the H2, H3 and T1 records; combo values are split into code
        ' and label fields ("3","終了"), and 昭和22/02/03 becomes 19470203.
        Assert.Equal({",""H2"",""0000131029"",""12131029"",""H000000011"",20240601,""131011"",", ",""H3"",""3"",""終了"",""04"",""資格喪失"",",
                      ",""T1"",""ﾃｽﾄ ﾊﾅｺ"",19470203,""2"",""女"","}, lines.Skip(5).Take(3))
    End Sub

    <Fact>
    Public Sub CorrectionNoticeIsListedAndReopenedWithItsDates()
        Dim era As String = Nothing
        Dim row As String = Nothing
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Welfare, Sub(main)
                       Dim lv = List(main, "R1CBC1")
                       Ui.OnShown("NEAG57", Sub(f)
                           ' Selects the delete option, which the list shows as 削除 and the table
                           ' stores as TEISEIKBN 3.
                           DirectCast(Ui.Ctl(f, "NEAG57_optSaKuJyo"), RadioButton).Checked = True
                           Fill(f, "NEAG57_cboTeiSeiYMDGG=5:令和", "NEAG57_cboTeiSeiYMDYY=06", "NEAG57_cboTeiSeiYMDMM=07",
                                "NEAG57_cboTeiSeiYMDDD=01", "NEAG57_txtHiHKNNo=H000000022", "NEAG57_txtKiSaiHKNNo=131011", "NEAG57_cboIDoYMDGG=5:令和",
                                "NEAG57_cboIDoYMDYY=06", "NEAG57_cboIDoYMDMM=06", "NEAG57_cboIDoYMDDD=01")
                           Ui.Click(f, "NEAG57_cmdExec")
                       End Sub)
                       Ui.Click(main, "_tbToolbar_Button1")
                       ' Sub-item 0 is the item's own text, so Skip(1).Take(4) yields the four
                       ' columns asserted below.
                       row = String.Join("|", lv.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(1).Take(4).Select(Function(s) s.Text))
                       lv.Items(0).Selected = True
                       Ui.OnShown("NEAG57", Sub(f)
                           era = Ui.Ctl(f, "NEAG57_cboTeiSeiYMDGG").Text
                           ' Saving the reopened form a second time must still leave a count of 1
                           ' in the table.
                           Ui.Click(f, "NEAG57_cmdExec")
                       End Sub)
                       Ui.Click(main, "_tbToolbar_Button2")
                       Ui.Answer(DialogResult.Yes) : main.Close()
                   End Sub)
               End Sub)
        ' This list shows dates as 2024年07月01日, not in the stored yyyyMMdd form.
        Assert.Equal("2024年07月01日|削除|2024年06月01日|H000000022", row)
        Assert.Equal("5:令和", era)
        Assert.Equal("20240701|3|1", Nea.Sql("N_EntryDB",
            "SELECT N9012_TEISEIYMD||'|'||N9012_TEISEIKBN||'|'||COUNT(*) FROM N9012_HIHGSTSTBL"))
    End Sub

    <Fact>
    Public Sub CorrectionNoticeOpensEmptyAndRefusesMissingRequiredFields()
        Dim opened As String = Nothing
        Dim stays As Boolean
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Welfare, Sub(main)
                       Dim lv = List(main, "R1CBC1")
                       Ui.OnShown("NEAG57", Sub(f)
                           ' A Boolean joined with & gives "True" or "False", so the expected
                           ' "True|False|||" means 修正 is checked by default and the three fields
                           ' are empty.
                           opened = DirectCast(Ui.Ctl(f, "NEAG57_optSyuuSei"), RadioButton).Checked & "|" &
                                    DirectCast(Ui.Ctl(f, "NEAG57_optSaKuJyo"), RadioButton).Checked & "|" &
                                    String.Join("|", {"NEAG57_cboTeiSeiYMDGG", "NEAG57_txtHiHKNNo", "NEAG57_cboIDoYMDGG"}.Select(Function(n) Ui.Ctl(f, n).Text))
                           ' Nothing is filled in yet, so this gives the 訂正年月日 message.
                           Ui.Click(f, "NEAG57_cmdExec")
                           ' Everything except 被保険者番号 is filled in, so the second refusal names
                           ' that field.
                           Fill(f, "NEAG57_cboTeiSeiYMDGG=5:令和", "NEAG57_cboTeiSeiYMDYY=06", "NEAG57_cboTeiSeiYMDMM=07",
                                "NEAG57_cboTeiSeiYMDDD=01", "NEAG57_txtKiSaiHKNNo=131011", "NEAG57_cboIDoYMDGG=5:令和",
                                "NEAG57_cboIDoYMDYY=06", "NEAG57_cboIDoYMDMM=06", "NEAG57_cboIDoYMDDD=01")
                           Ui.Click(f, "NEAG57_cmdExec")
                           ' Captured while the handler still runs: a refused save must leave the
                           ' form open.
                           stays = f.Visible
                           ' Closes without saving, so the list below stays empty and the table
                           ' count stays 0.
                           Ui.Click(f, "NEAG57_cmdEnd")
                       End Sub)
                       Ui.Click(main, "_tbToolbar_Button1")
                       Assert.Equal(0, lv.Items.Count)
                       Ui.Answer(DialogResult.Yes) : main.Close()
                   End Sub)
               End Sub)
        Assert.Equal("True|False|||", opened)
        Assert.True(stays)
        Assert.Equal({"訂正年月日が設定されていません。設定してください。", "被保険者番号が設定されていません。設定してください。"},
                     Ui.Messages.Take(2).Select(Function(m) m.Text.Split({vbCrLf}, StringSplitOptions.None).Last()))
        Assert.Equal("0", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9012_HIHGSTSTBL"))
    End Sub

    <Fact>
    Public Sub SentCorrectionNoticePrintsTheEnteredValues()
        Dim printDir = Environment.GetEnvironmentVariable("NEA01_PRINTDIR")
        ' Returns an empty array while the folder does not exist yet, so the first run counts 0
        ' jobs before printing.
        Dim jobs = Function() If(Directory.Exists(printDir), Directory.GetFiles(printDir, "XML_5322_*.txt").OrderBy(Function(f) f).ToArray(), {})
        Dim before = jobs().Length
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Welfare, Sub(main)
                       List(main, "R1CBC1")
                       Ui.OnShown("NEAG57", Sub(f)
                           Fill(f, "NEAG57_cboTeiSeiYMDGG=5:令和", "NEAG57_cboTeiSeiYMDYY=06", "NEAG57_cboTeiSeiYMDMM=07",
                                "NEAG57_cboTeiSeiYMDDD=01", "NEAG57_txtHiHKNNo=H000000022", "NEAG57_txtKiSaiHKNNo=131011", "NEAG57_cboIDoYMDGG=5:令和",
                                "NEAG57_cboIDoYMDYY=06", "NEAG57_cboIDoYMDMM=06", "NEAG57_cboIDoYMDDD=01", "NEAG57_txtHiHKNKaNa=ﾃｽﾄ ｼﾞﾛｳ",
                                "NEAG57_cboBirthdayGG=3:昭和", "NEAG57_cboBirthdayYY=22", "NEAG57_cboBirthdayMM=02", "NEAG57_cboBirthdayDD=03",
                                "NEAG57_cboSex=1:男")
                           Ui.Click(f, "NEAG57_cmdExec")
                       End Sub)
                       Ui.Click(main, "_tbToolbar_Button1")
                       ' The CSV step on R1CBC1 comes before printing row 0 of the R1CBC2C1 node.
                       MainScreenJobTests.CsvSakusei(main, "R1CBC1")
                       MainScreenJobTests.Press(main, "R1CBC2C1", 0, "_tbToolbar_Button3")
                       Ui.Answer(DialogResult.Yes) : main.Close()
                   End Sub)
               End Sub)
        ' Exactly one new XML_5322 file must appear.
        Assert.Equal(before + 1, jobs().Length)
        ' The H1 line holds today's date, and this layout writes dates with slashes (2024/06/01),
        ' unlike XML_5311. The H3 line shows "2","修正" because the default option was left as it
        ' was.
        Assert.Equal({",""H1""," & Today.ToString("yyyy/MM/dd"),
                      ",""H2"",""0000131029"",""131011"",""H000000022"",2024/06/01,",
                      ",""H3"","""","""",2024/07/01,""2"",""修正"",",
                      ",""T1"",""ﾃｽﾄ ｼﾞﾛｳ"",1947/02/03,""1"",""男"","}, File.ReadAllLines(jobs().Last()).Skip(4).Take(4))
    End Sub

    ' A postal code typed with a decimal point joins to seven characters, but not to seven digits.
    <Fact>
    Public Sub NoticesRefuseAPostalCodeThatIsNotSevenDigits()
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Welfare, Sub(main)
                       List(main, "R1CAC1")
                       Ui.OnShown("NEAG56", Sub(f)
                           Fill(f, ChangeEntry)
                           ' Applied after ChangeEntry so the rest of the entry is valid and only
                           ' the postal code can refuse the save.
                           Fill(f, "NEAG56_txtPostCode3Bit=100", "NEAG56_txtPostCode4Bit=0.01")
                           Ui.Click(f, "NEAG56_cmdExec")
                           ' Closing after the refusal lets the run move on to NEAG57; the final
                           ' assertion shows neither table got a row.
                           Ui.Click(f, "NEAG56_cmdEnd")
                       End Sub)
                       Ui.Click(main, "_tbToolbar_Button1")
                       List(main, "R1CBC1")
                       Ui.OnShown("NEAG57", Sub(f)
                           Fill(f, "NEAG57_cboTeiSeiYMDGG=5:令和", "NEAG57_cboTeiSeiYMDYY=06", "NEAG57_cboTeiSeiYMDMM=07",
                                "NEAG57_cboTeiSeiYMDDD=01", "NEAG57_txtHiHKNNo=H000000022", "NEAG57_txtKiSaiHKNNo=131011", "NEAG57_cboIDoYMDGG=5:令和",
                                "NEAG57_cboIDoYMDYY=06", "NEAG57_cboIDoYMDMM=06", "NEAG57_cboIDoYMDDD=01",
                                "NEAG57_txtPostCode3Bit=100", "NEAG57_txtPostCode4Bit=0.01")
                           Ui.Click(f, "NEAG57_cmdExec")
                           Ui.Click(f, "NEAG57_cmdEnd")
                       End Sub)
                       Ui.Click(main, "_tbToolbar_Button1")
                       Ui.Answer(DialogResult.Yes) : main.Close()
                   End Sub)
               End Sub)
        Assert.Equal({"住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。",
                      "住所地郵便番号に数字以外の値が入力されています。もう一度入力してください。"},
                     Ui.Messages.Take(2).Select(Function(m) m.Text.Split({vbCrLf}, StringSplitOptions.None).Last()))
        Assert.Equal("0|0", Nea.Sql("N_EntryDB", "SELECT (SELECT COUNT(*) FROM N9011_HIHGSIDOTBL)||'|'||(SELECT COUNT(*) FROM N9012_HIHGSTSTBL)"))
    End Sub

    ' Child process: a saved correction notice whose 異動事由 is 04, the reason NEAG57 leaves off its list, is reopened.
    Public Shared Sub ReopenCorrectionWithReason04()
        Nea.LogOn(Nea.Welfare, Sub(main)
            Dim lv = List(main, "R1CBC1")
            Ui.OnShown("NEAG57", Sub(f)
                Fill(f, "NEAG57_cboTeiSeiYMDGG=5:令和", "NEAG57_cboTeiSeiYMDYY=06", "NEAG57_cboTeiSeiYMDMM=07",
                     "NEAG57_cboTeiSeiYMDDD=01", "NEAG57_txtHiHKNNo=H000000022", "NEAG57_txtKiSaiHKNNo=131011", "NEAG57_cboIDoYMDGG=5:令和",
                     "NEAG57_cboIDoYMDYY=06", "NEAG57_cboIDoYMDMM=06", "NEAG57_cboIDoYMDDD=01")
                Ui.Click(f, "NEAG57_cmdExec")
            End Sub)
            Ui.Click(main, "_tbToolbar_Button1")
            ' Every row is updated, here only the one just saved, so the reopened form must show a
            ' reason that its own list leaves out.
            Nea.Sql("N_EntryDB", "UPDATE N9012_HIHGSTSTBL SET N9012_IDOJIYU = '04'")
            lv.Items(0).Selected = True
            Ui.OnShown("NEAG57", Sub(f)
                ' The parent test reads this line from the child's output.
                Ui.Say("REASON " & Ui.Ctl(f, "NEAG57_cboIDoJiYu").Text)
                ' Closes without saving, so the altered reason is only read.
                Ui.Click(f, "NEAG57_cmdEnd")
            End Sub)
            Ui.Click(main, "_tbToolbar_Button2")
            Ui.Answer(DialogResult.Yes) : main.Close()
        End Sub)
    End Sub

    <Fact>
    Public Sub CorrectionNoticeWithAReasonLeftOffTheListReopens()
        ' Runs the shared sub above by name in a separate process. Its exit code and output are
        ' checked here.
        Dim r = Ui.Child("WelfareNoticeTests.ReopenCorrectionWithReason04")
        ' The child's output is the failure message, so a crash shows what the child printed.
        Assert.True(r.ExitCode = 0, r.Output)
        Assert.Contains("REASON 04:資格喪失", r.Output)
        Assert.Contains("RETURNED", r.Output)
    End Sub
End Class
