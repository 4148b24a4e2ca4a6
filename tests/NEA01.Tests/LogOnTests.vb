<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Start, version check, log-on and main screen of NEA01, through the program's own forms.
Public Class LogOnTests
    ''' <summary>
    ''' The end question; its text is compared in several tests.
    ''' </summary>
    Private Const AskEnd As String = "処理を終了します。よろしいですか？"

    ' Child process: Sub Main as NEA01.exe runs it; on NEAG99 prints the users and ends with 処理終了 (VB End).
    Public Shared Sub RunMain()
        Nea.ResetDb()
        ' The handler is registered before the entry point runs, so the log-on form reports its
        ' user list and selection, and then ends through 終了 with Yes.
        Ui.OnShown("NEAG99", Sub(f)
                                 Dim cob = DirectCast(Ui.Ctl(f, "cobUserId"), ComboBox)
                                 ' Output takes the form "USERS a,b SHOWN c", which the parent
                                 ' test searches for.
                                 Ui.Say("USERS " & String.Join(",", cob.Items.Cast(Of Object)) & " SHOWN " & cob.Text)
                                 Ui.Answer(DialogResult.Yes)
                                 Ui.Click(f, "cmdEnd")
                             End Sub)
        ' The assembly's entry point is invoked with no target and no arguments.
        Nea.Asm.EntryPoint.Invoke(Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub MainChecksVersionAndOffersBothUsersThenEnds()
        ' RunMain runs in a separate process, because the program's End finishes the whole
        ' process.
        Dim r = Ui.Child("LogOnTests.RunMain")
        ' The child's output doubles as the failure text.
        Assert.True(r.ExitCode = 0, r.Output)
        ' The list offers the welfare user first and the insurer second, and the welfare user is
        ' the one shown.
        Assert.Contains("USERS " & Nea.Welfare & "," & Nea.Insurer & " SHOWN " & Nea.Welfare, r.Output)
        ' The only message is the end question, recorded as "title|text".
        Assert.Equal({"保険者エントリー機能（ログオン）|" & AskEnd}, r.Messages())
        Assert.DoesNotContain("RETURNED", r.Output)
    End Sub

    ' Child process: NEAGWT with a registry Version that differs from N_ValderiaDB's (run with such a registry).
    Public Shared Sub RunVersionCheck()
        Nea.ResetDb()
        ' The form opens modally, so the version check and the update path run before the child
        ' ends.
        Nea.Form("NEAGWT").ShowDialog()
    End Sub

    <Fact>
    Public Sub VersionMismatchTakesTheUpdatePathAndEnds()
        ' A copy of the run's registry whose Version is 1.0.1 (0x01000001) while N9010_VERSIONTBL has 1.0.0.
        Dim reg = IO.Path.Combine(IO.Path.GetTempPath(), "nea01-reg-" & Guid.NewGuid().ToString("N"))
        Dim src = Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH")
        ' Every values.xml below the registry root is copied, at any depth.
        For Each f In IO.Directory.GetFiles(src, "values.xml", IO.SearchOption.AllDirectories)
            ' The path below the source root is kept, so the copy has the same folder layout under
            ' reg.
            Dim copy = reg & f.Substring(src.Length)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(copy))
            ' The regex keeps the opening tag of any element with name="Version" and replaces its
            ' text up to the next "<" with 16777217, which is 0x01000001, or 16777216 + 1.
            IO.File.WriteAllText(copy, Text.RegularExpressions.Regex.Replace(IO.File.ReadAllText(f),
                "(name=""Version""[^>]*>)[^<]*", "${1}16777217"))
        Next
        Try
            ' Only the child sees the copy, through its own MONO_REGISTRY_PATH.
            Dim r = Ui.Child("LogOnTests.RunVersionCheck", New Dictionary(Of String, String) From {{"MONO_REGISTRY_PATH", reg}})
            Assert.True(r.ExitCode = 0, r.Output)
            ' There must be exactly two messages: the missing UpDate.dat and the failed MDB
            ' update.
            Assert.True(r.Messages().Count = 2, r.Output)
            Assert.Equal("保険者エントリー機能|UpDate.datファイルが存在しません。", r.Messages()(0))
            Assert.StartsWith("保険者エントリー機能|MDBの更新処理が失敗しました。", r.Messages()(1))
            Assert.DoesNotContain("RETURNED", r.Output)
        Finally
            ' The copy is removed even when an assertion fails.
            IO.Directory.Delete(reg, True)
        End Try
    End Sub

    <Fact>
    Public Sub LogOnRefusesEmptyAndUnknownIdsAndOpensTheMainScreen()
        Dim shownFor As String = Nothing
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Insurer,
                             Sub(main)
                                 ' Records the caption together with the global user ID, to show
                                 ' which user reached the main screen.
                                 shownFor = main.Text & "/" & CStr(Nea.Comn("g_strUserID"))
                                 Nea.CloseMain(main)
                             End Sub,
                             Sub(f)
                                 ' The list only offers the table's IDs: no selection, and an item the table
                                 ' does not hold, are the two ways to reach the checks.
                                 Dim cob = DirectCast(Ui.Ctl(f, "cobUserId"), ComboBox)
                                 ' With no selection, OK must give the "not set" message.
                                 cob.SelectedIndex = -1
                                 Ui.Click(f, "cmdOk")
                                 ' An added ID that the user table does not hold must give the
                                 ' "incorrect" message.
                                 cob.SelectedIndex = cob.Items.Add("H9999999999")
                                 Ui.Click(f, "cmdOk")
                                 ' Both refusals keep the log-on form open.
                                 Assert.True(f.Visible)
                                 ' Answering No to 終了 keeps the form open as well.
                                 Ui.Answer(DialogResult.No)
                                 Ui.Click(f, "cmdEnd")
                                 ' The known insurer ID is set last, after which LogOn can proceed
                                 ' to the main screen.
                                 cob.Text = Nea.Insurer
                             End Sub)
               End Sub)
        ' Four messages: the two ID checks, the end question answered No, and the end question
        ' that closing the main screen asks.
        Assert.Equal({"ユーザＩＤが設定されていません。設定してください。",
                      "ユーザＩＤが正しくありません。もう一度入力してください。",
                      AskEnd, AskEnd}, Ui.Messages.Select(Function(m) m.Text))
        Assert.NotNull(shownFor)
        ' The global user ID must be the insurer's.
        Assert.EndsWith("/" & Nea.Insurer, shownFor)
    End Sub

    Private Shared Function Branches(main As Form) As String
        Dim tv = DirectCast(Ui.Ctl(main, "tvTreeView"), TreeView)
        ' Find searches every level; if no node named R1 exists, indexing the empty result throws.
        Dim root = tv.Nodes.Find("R1", True)(0)
        ' Returns the root caption plus its child node names, such as "保険者：0000131011 R1C1,…".
        Return root.Text & " " & String.Join(",", root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name))
    End Function

    <Fact>
    Public Sub MainScreenShowsTheBranchesOfTheUserAndTheIni()
        Dim seen As New List(Of String)
        Dim see = Sub(main As Form)
                      ' Also records whether the option menu is available to this user.
                      seen.Add(Branches(main) & " opt=" & CStr(DirectCast(Ui.Value(main, "mnuOpt"), ToolStripItem).Available))
                      Nea.CloseMain(main)
                  End Sub
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Insurer, see)
                   Nea.LogOn(Nea.Welfare, see)
                   ' The ini edit is in force only during this third log-on.
                   Nea.WithFileEdited("N_Entry.ini", "Disp_1742=1", "Disp_1742=0", Sub() Nea.LogOn(Nea.Insurer, see))
               End Sub)
        ' The welfare user gets R1CA and R1CB with options. Setting Disp_1742 to 0 removes R1C2
        ' from the insurer's eleven branches, leaving ten.
        Assert.Equal({"保険者：0000131011 R1C1,R1C2,R1C3,R1C4,R1C5,R1C6,R1C7,R1C8,R1C9,R1CC,R1CD opt=False",
                      "福祉事務所：0000131029 R1CA,R1CB opt=True",
                      "保険者：0000131011 R1C1,R1C3,R1C4,R1C5,R1C6,R1C7,R1C8,R1C9,R1CC,R1CD opt=False"}, seen)
    End Sub

    <Fact>
    Public Sub CompactionKeepsABackupAndAWorkingDatabase()
        ' The backup that compaction is expected to leave next to the database.
        Dim backup = IO.Path.Combine(Nea.Dir, "N_EntryDB_Befor_0.mdb")
        Dim results As New List(Of String)
        Dim check = Sub(answer As DialogResult)
                        Nea.LogOn(Nea.Insurer,
                                  Sub(main)
                                      ' The main screen's tree was built from the (re)connected database.
                                      results.Add(answer.ToString() & " backup=" & IO.File.Exists(backup) & " " & Branches(main).Split(" "c)(1).Split(","c).Length)
                                      Nea.CloseMain(main)
                                  End Sub,
                                  Sub(f)
                                      ' Compaction is ticked and the question answered before
                                      ' log-on continues.
                                      DirectCast(Ui.Ctl(f, "chkCompact"), CheckBox).Checked = True
                                      Ui.Answer(answer)
                                  End Sub)
                    End Sub
        Ui.Run(Sub()
                   check(DialogResult.Cancel)
                   check(DialogResult.OK)
               End Sub)
        ' Cancel leaves no backup and OK makes one; the insurer sees all 11 branches both times.
        Assert.Equal({"Cancel backup=False 11", "OK backup=True 11"}, results)
        Assert.Equal("データベースの最適化・保存を実行していいですか？", Ui.Messages(0).Text)
        Assert.Equal("ok", Nea.Sql("N_EntryDB", "PRAGMA integrity_check"))
        ' Backup and database hold the same number of code rows.
        Assert.Equal(Nea.Sql("N_EntryDB_Befor_0", "SELECT COUNT(*) FROM N9010_CODETBL"), Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9010_CODETBL"))
        ' A non-zero count keeps the equality above from passing as 0 = 0.
        Assert.NotEqual("0", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9010_CODETBL"))
    End Sub

    <Fact>
    Public Sub OptionSettingSavesASixDigitNumberOnly()
        Dim loaded As New List(Of String)
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Welfare,
                             Sub(main)
                                 ' Two rounds: the second reopen must show what the first one
                                 ' saved.
                                 For Each number In {"131045", "131052"}
                                     Ui.OnShown("NEAG90", Sub(f)
                                                              Dim txt = Ui.Ctl(f, "NEAG90_txtKiSaiHKNNo")
                                                              loaded.Add(txt.Text)
                                                              ' "13104A" contains a letter and "13104" has 5
                                                              ' digits; each must be refused with its own message.
                                                              For Each wrong In {"13104A", "13104"}
                                                                  txt.Text = wrong
                                                                  Ui.Click(f, "NEAG90_cmdExec")
                                                              Next
                                                              txt.Text = number
                                                              Ui.Click(f, "NEAG90_cmdExec")
                                                          End Sub)
                                     Ui.Click(main, "mnuOptSet")
                                 Next
                                 Nea.CloseMain(main)
                             End Sub)
               End Sub)
        ' The first opening shows nothing saved yet; the second shows 131045.
        Assert.Equal({"", "131045"}, loaded)
        ' The last saved number is stored for the welfare office 0000131029.
        Assert.Equal("131052", Nea.Sql("N_EntryDB", "SELECT N9013_KISAIHKNNO FROM N9013_KANKSTTBL WHERE N9013_FUKUSJMSNO='0000131029'"))
        Dim msgs = Ui.Messages.Select(Function(m) m.Text).ToList()
        ' Five messages: two refusals in each of the two rounds, plus the end question from
        ' closing the main screen.
        Assert.Equal(5, msgs.Count)
        Assert.Contains("証記載保険者番号に数字以外の値が入力されています。", msgs(0))
        Assert.Contains("証記載保険者番号の桁数に誤りがあります。", msgs(1))
    End Sub

    <Fact>
    Public Sub CloseAsksAndKeepsTheScreenOnNo()
        Dim afterNo As String = Nothing
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Insurer,
                             Sub(main)
                                 ' With No, closing the menu must leave both the screen and the
                                 ' connection open.
                                 Ui.Answer(DialogResult.No)
                                 Ui.Click(main, "mnuFileClose")
                                 afterNo = main.Visible & " " & CStr(Nea.Comn("g_objADOCn").State)
                                 Nea.CloseMain(main)
                             End Sub)
               End Sub)
        ' Yes closed NEAG00 (LogOn returned) and its database connection.
        Assert.Equal("True 1", afterNo)
        Assert.Equal(0, CInt(Nea.Comn("g_objADOCn").State))
        ' The first question is answered No; the second comes from closing the main screen.
        Assert.Equal({AskEnd, AskEnd}, Ui.Messages.Select(Function(m) m.Text))
    End Sub

    <Fact>
    Public Sub HelpAboutShowsNameAndVersionAndClosesOnOk()
        Dim shown As String = Nothing
        Dim box As Form = Nothing
        Dim afterOk As String = Nothing
        Ui.Run(Sub()
                   Nea.LogOn(Nea.Insurer,
                             Sub(main)
                                 ' The about box handler records both labels and presses OK before
                                 ' the menu call returns.
                                 Ui.OnShown("NEAGHP", Sub(f)
                                                          box = f
                                                          shown = Ui.Ctl(f, "NEAGHP_lblName").Text & "|" & Ui.Ctl(f, "NEAGHP_lblVersion").Text
                                                          Ui.Click(f, "NEAGHP_cmdOK")
                                                      End Sub)
                                 Ui.Click(main, "mnuHelpAbout")
                                 afterOk = box.Visible & " " & main.Visible
                                 Nea.CloseMain(main)
                             End Sub)
               End Sub)
        ' The version label shows the program assembly's version.
        Assert.Equal("保険者エントリー機能（NEA01）|バージョン " & Nea.Asm.GetName().Version.ToString(), shown)
        ' OK hides the about box and leaves the main screen shown.
        Assert.Equal("False True", afterOk)
        Assert.Equal({AskEnd}, Ui.Messages.Select(Function(m) m.Text))
    End Sub
End Class
