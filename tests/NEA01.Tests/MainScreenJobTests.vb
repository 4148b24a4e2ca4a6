' The jobs NEAG00's toolbar runs across slip types (CSV作成, 帳票印刷, データ削除, CSV取込),
' each started through tbToolbar_ButtonClick on rows put into N_EntryDB as the input forms leave them.
Imports System.IO

''' <summary>
''' Each test seeds N_EntryDB inside Slip.OnMain and presses a toolbar button. Handlers for every
''' form a job opens are registered before that press.
''' </summary>
Public Class MainScreenJobTests
    ' An entered 介護給付費過誤申立書 batch of two lines.
    Const Kago As String = "INSERT INTO N9003_KAGOTBL (N9003_HOKENSYANO,N9003_CREDATE,N9003_RECSEQ,N9003_MOUSITATEYMD,N9003_MOUSITATEKBN," &
        "N9003_JIGYOSYONO,N9003_KISAIHKNNO,N9003_HIHKNNO,N9003_SVCETEIKYOYM,N9003_KAGOYOSIKINO,N9003_KAGORIYUCD,N9003_TRANSKBN,N9003_SYSUSERID) VALUES " &
        "('0000131011','2024-05-01 10:00:00.000','0001','20240501','2','1310100011','131011','0000000001','202404','11','02','0','NEA01')," &
        "('0000131011','2024-05-01 10:00:00.000','0002','20240501','2','1310100029','131011','0000000002','202403','12','01','0','NEA01');"
    ' An entered 給付管理票: one service line and its totals line 0099.
    Const Kyufu As String = "INSERT INTO N9001_KYUFUTBL (N9001_HOKENSYANO,N9001_CREDATE,N9001_RECSEQ,N9001_SYORIYM,N9001_KISAIHKNNO,N9001_HIHKNNO," &
        "N9001_HIHKNNAME,N9001_SAKUSEIKBN,N9001_BIRTHDAY,N9001_SEX,N9001_YOKAIGOKBNNM,N9001_GENDOSTRYMD,N9001_GENDOENDYMD,N9001_SIKYUGAKU," &
        "N9001_KEIKAKUKBN,N9001_SVCJGYSYONO,N9001_JGYKBN,N9001_SVCESRCD,N9001_SVCESRCDNM,N9001_TANISU,N9001_TRANSKBN,N9001_SYSUSERID) VALUES " &
        "('0000131011','2024-05-02 09:00:00.000','0001','202404','131011','0000000001','ﾔﾏﾀﾞ ﾀﾛｳ','1','19400101','1','要介護１','202404','202503','16765','1','1310100011','1','11','訪問介護','1200','0','NEA01')," &
        "('0000131011','2024-05-02 09:00:00.000','0099','202404','131011','0000000001','ﾔﾏﾀﾞ ﾀﾛｳ','1','19400101','1','要介護１','202404','202503','16765','1',NULL,NULL,NULL,NULL,NULL,'0','NEA01');"

    ' The transmission software's folder (N_Denso.ini UseInCsvFolder / UseOutCsvFolder, default <exe>\Csv\入力 / 出力);
    ' its install (here scripts/setup.sh) makes it.
    Shared Function CsvFolder(name As String) As String
        ' The global folder setting is read as text, with backslashes turned into forward slashes.
        Return CStr(Nea.Comn(name)).Replace("\", "/")
    End Function

    ' Mono's file dialog form (it has no Name): types fileName when given, then presses Save / Open.
    Shared Sub OnFileDialog(Optional fileName As String = Nothing)
        ' The handler is registered under an empty name because the dialog form has none.
        Ui.OnShown("", Sub(f)
                           ' The second combo box on the dialog is where the file name is typed.
                           If fileName IsNot Nothing Then f.Controls.OfType(Of ComboBox)().ElementAt(1).Text = fileName
                           ' First throws if the dialog has neither a Save nor an Open button.
                           f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                       End Sub)
    End Sub

    Shared Sub Press(main As Form, node As String, row As Integer, button As String)
        Slip.Node(main, node)
        ' A row of -1 selects nothing, for jobs that work on the node rather than on a listed
        ' entry.
        If row >= 0 Then DirectCast(Ui.Ctl(main, "lstListView"), ListView).Items(row).Selected = True
        Ui.Click(main, button)
    End Sub

    ' CSV作成 on the batch of node with 処理対象年月 202405 (Save keeps the proposed file name).
    Shared Sub CsvSakusei(main As Form, node As String)
        ' The NEAG05 handler also registers the file dialog handler before pressing OK, because OK
        ' is what opens the dialog.
        Ui.OnShown("NEAG05", Sub(f)
                                 Ui.Ctl(f, "NEAG05_SINSAYM").Text = "202405"
                                 OnFileDialog()
                                 Ui.Click(f, "NEAG05_cmdOK")
                             End Sub)
        ' Button5 is pressed on the batch's first listed entry.
        Press(main, node, 0, "_tbToolbar_Button5")
    End Sub

    <Fact>
    Public Sub CsvSakusei_WritesTheTransmissionCsvAndMovesTheBatchToSent()
        Dim csv = "", entered = -1, sent = -1
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Nea.Sql("N_EntryDB", Kago)
                                     csv = Path.Combine(CsvFolder("g_strInCsvFolder"), "KAGO.csv")
                                     ' Any file from an earlier run is removed first, so the lines
                                     ' read back come from this job.
                                     File.Delete(csv)
                                     CsvSakusei(main, "R1C3C1")
                                     ' Reads the entered list, then the sent node's list.
                                     entered = Slip.ListCount(main)
                                     Slip.Node(main, "R1C3C2")
                                     sent = Slip.ListCount(main)
                                 End Sub))
        Assert.Equal({"CSV作成処理が正常終了しました。"}, Ui.Messages.Select(Function(m) m.Text))
        ' The second field counts 1 to 4 over all lines, the last line being the "3,4" trailer.
        ' Each data line joins 様式番号 and 理由 into one field: '11'+'02' gives "1102" and '12'+'01'
        ' gives "1201".
        Assert.Equal({"1,1,0,2,""173"",00,""131011"",0000000000,00,""1"",202405,0",
                      "2,2,""1731"",20240501,""2"",1310100011,131011,""0000000001"",202404,""1102""",
                      "2,3,""1731"",20240501,""2"",1310100029,131011,""0000000002"",202403,""1201""",
                      "3,4"}, File.ReadAllLines(csv))
        ' Both rows are sent with 処理対象年月 202405 and share a single sent time.
        Assert.Equal("2|1|202405|1|1", Nea.Sql("N_EntryDB", "SELECT COUNT(*), MIN(N9003_TRANSKBN), MIN(N9003_SINSAYM), MIN(N9003_MEDIAKBN), " &
                                                 "COUNT(DISTINCT N9003_TRANSDATE) FROM N9003_KAGOTBL WHERE N9003_TRANSKBN='1'"))
        ' The batch leaves the entered list and appears once under the sent node.
        Assert.Equal(0, entered)
        Assert.Equal(1, sent)
    End Sub

    <Fact>
    Public Sub CsvSakusei_WrongShoriYmGivesItsMessageAndChangesNothing()
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Nea.Sql("N_EntryDB", Kago)
                                     Ui.OnShown("NEAG05", Sub(f)
                                                              ' An empty value, 5 digits, a letter, and month 13
                                                              ' each give their own message.
                                                              For Each v In {"", "20245", "2024a5", "202413"}
                                                                  Ui.Ctl(f, "NEAG05_SINSAYM").Text = v
                                                                  Ui.Click(f, "NEAG05_cmdOK")
                                                              Next
                                                              ' The form is left with 終了 after the four refusals.
                                                              Ui.Click(f, "NEAG05_cmdEnd")
                                                          End Sub)
                                     Press(main, "R1C3C1", 0, "_tbToolbar_Button5")
                                 End Sub))
        Assert.Equal({"処理対象年月が設定されていません。入力してください。",
                      "処理対象年月の桁数に誤りがあります。もう一度入力してください。",
                      "処理対象年月に非数字が入力されています。もう一度入力してください。",
                      "日付に誤りがあります。もう一度入力してください。"}, Ui.Messages.Select(Function(m) m.Text))
        ' Both rows remain entered, with no sent time.
        Assert.Equal("2", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9003_KAGOTBL WHERE N9003_TRANSKBN='0' AND N9003_TRANSDATE IS NULL"))
    End Sub

    <Fact>
    Public Sub ChouhyouInsatsu_HandsThePrintCsvAndItsLayoutToTheEngine()
        Dim printDir = Environment.GetEnvironmentVariable("NEA01_PRINTDIR")
        ' A missing print folder counts as zero files.
        Dim before = If(Directory.Exists(printDir), Directory.GetFiles(printDir).Length, 0)
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Nea.Sql("N_EntryDB", Kyufu)
                                     Press(main, "R1C1C1", 0, "_tbToolbar_Button3")
                                 End Sub))
        Assert.Empty(Ui.Messages)
        ' The job file whose name sorts last is taken.
        Dim job = Directory.GetFiles(printDir, "XML_8222_*.txt").OrderBy(Function(f) f).Last()
        ' This print added exactly one file.
        Assert.Equal(before + 1, Directory.GetFiles(printDir).Length)
        Dim lines = File.ReadAllLines(job)
        Assert.Equal("layout=XML_8222.xml", lines(0))
        ' H1 holds 新規, 2024/04/01 from 処理年月 202404, and today's date.
        Assert.Equal(",""H1"",""新規"",""2024/04/01""," & Today.ToString("yyyy/MM/dd"), lines(4))
        ' Birthday 19400101 prints as 1940/01/01, and sex '1' as 男.
        Assert.Equal(",""H2"",""131011"",""0000000001"",""ﾔﾏﾀﾞ ﾀﾛｳ"",1940/01/01,""男"",""要介護１""", lines(5))
        Assert.Equal(",""D1"",""1310100011"",""1 指定事業所"",""訪問介護"",11,1200", lines(7))
        Assert.Equal(",""T1"",0,0,0", lines(8))
        Assert.Equal(lines.Skip(4), File.ReadAllLines(Path.Combine(Nea.Dir, "List", "NEAWK", "XML_8222.csv")))
    End Sub

    <Fact>
    Public Sub ChouhyouInsatsu_EngineErrorGivesTheProgramsMessage()
        Dim layout = Path.Combine(Nea.Dir, "System", "ConvListForm", "ListForm", "XML_8222.xml")
        ' Moving the layout away makes the engine fail; Finally puts it back even when the run
        ' throws.
        File.Move(layout, layout & ".off")
        Try
            Ui.Run(Sub() Slip.OnMain(Sub(main)
                                         Nea.Sql("N_EntryDB", Kyufu)
                                         Press(main, "R1C1C1", 0, "_tbToolbar_Button3")
                                     End Sub))
        Finally
            File.Move(layout & ".off", layout)
        End Try
        Assert.StartsWith("印刷エンジンでエラーが発生しました。", Ui.Messages(0).Text)
        ' The program's message names the layout file that caused the failure.
        Assert.Contains("XML_8222.xml", Ui.Messages(0).Text)
    End Sub

    <Fact>
    Public Sub DataSakujo_DeletesTheEntryOnYesOnly()
        Dim afterNo = -1, afterYes = -1
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Nea.Sql("N_EntryDB", Kyufu)
                                     Ui.Answer(DialogResult.No)
                                     ' No leaves the slip listed; the same press answered Yes then
                                     ' removes it.
                                     Press(main, "R1C1C1", 0, "_tbToolbar_Button6")
                                     afterNo = Slip.ListCount(main)
                                     Ui.Answer(DialogResult.Yes)
                                     Press(main, "R1C1C1", 0, "_tbToolbar_Button6")
                                     afterYes = Slip.ListCount(main)
                                 End Sub))
        Assert.Equal({"選択されたデータを削除します。" & vbCrLf & "よろしいですか?", "選択されたデータを削除します。" & vbCrLf & "よろしいですか?"},
                     Ui.Messages.Select(Function(m) m.Text))
        Assert.Equal(1, afterNo)
        Assert.Equal(0, afterYes)
        Assert.Equal("0", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9001_KYUFUTBL"))
    End Sub

    <Fact>
    Public Sub DataSakujo_DeletesASentBatch()
        Dim left = -1
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Nea.Sql("N_EntryDB", Kago)
                                     File.Delete(Path.Combine(CsvFolder("g_strInCsvFolder"), "KAGO.csv"))
                                     ' CSV作成 first moves the batch to the sent node R1C3C2, where
                                     ' it is then deleted.
                                     CsvSakusei(main, "R1C3C1")
                                     Ui.Answer(DialogResult.Yes)
                                     Press(main, "R1C3C2", 0, "_tbToolbar_Button6")
                                     left = Slip.ListCount(main)
                                 End Sub))
        Assert.Equal(0, left)
        ' Deleting the sent entry removes both of its rows.
        Assert.Equal("0", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9003_KAGOTBL"))
    End Sub

    <Fact>
    Public Sub CsvTorikomi_ImportsTheLinesAndRemovesTheFile()
        Dim file1 = "", listed = -1
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     file1 = Path.Combine(CsvFolder("g_strOutCsvFolder"), "KAGOIN.csv")
                                     ' Two lines of nine quoted fields, each with an empty last
                                     ' field; "1102" carries 様式番号 11 and 理由 02.
                                     File.WriteAllText(file1, """1731"",""20240501"",""2"",""1310100011"",""131011"",""0000000001"",""202404"",""1102"",""""" & vbCrLf &
                                                              """1731"",""20240502"",""2"",""1310100029"",""131011"",""0000000002"",""202403"",""1201"",""""" & vbCrLf)
                                     OnFileDialog(file1)
                                     ' Row -1: the import needs only the node, not a selected
                                     ' entry.
                                     Press(main, "R1C3C1", -1, "_tbToolbar_Button8")
                                     listed = Slip.ListCount(main)
                                 End Sub))
        Assert.Empty(Ui.Messages)
        ' Both imported lines form one listed batch.
        Assert.Equal(1, listed)
        Assert.False(File.Exists(file1))
        ' Record numbers start at 0000, "1102" is stored split into 11 and 02, each row is entered
        ' (0), and the user is NEA01.
        Assert.Equal("0000|20240501|2|1310100011|131011|0000000001|202404|11|02|0|NEA01,0001|20240502|2|1310100029|131011|0000000002|202403|12|01|0|NEA01",
                     Nea.Sql("N_EntryDB", "SELECT group_concat(r) FROM (SELECT N9003_RECSEQ||'|'||N9003_MOUSITATEYMD||'|'||N9003_MOUSITATEKBN||'|'||N9003_JIGYOSYONO||'|'||" &
                                         "N9003_KISAIHKNNO||'|'||N9003_HIHKNNO||'|'||N9003_SVCETEIKYOYM||'|'||N9003_KAGOYOSIKINO||'|'||N9003_KAGORIYUCD||'|'||" &
                                         "N9003_TRANSKBN||'|'||N9003_SYSUSERID AS r FROM N9003_KAGOTBL ORDER BY N9003_RECSEQ)"))
    End Sub

    <Fact>
    Public Sub CsvTorikomi_MalformedLineImportsNothing()
        Dim file1 = ""
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     file1 = Path.Combine(CsvFolder("g_strOutCsvFolder"), "KAGOBAD.csv")
                                     ' The second line stops after seven fields.
                                     File.WriteAllText(file1, """1731"",""20240501"",""2"",""1310100011"",""131011"",""0000000001"",""202404"",""1102"",""""" & vbCrLf &
                                                              """1731"",""20240502"",""2"",""1310100029"",""131011"",""0000000002"",""202403""" & vbCrLf)
                                     OnFileDialog(file1)
                                     Press(main, "R1C3C1", -1, "_tbToolbar_Button8")
                                 End Sub))
        ' One malformed line rejects the whole file: even the valid first line is not imported.
        Assert.Single(Ui.Messages)
        Assert.StartsWith("[CSV取込]対象ファイルのデータ形式が誤っています。", Ui.Messages(0).Text)
        Assert.Contains("Reason=CSVファイルのデータ形式が誤っています。", Ui.Messages(0).Text)
        ' The file is kept after a failed import.
        Assert.True(File.Exists(file1))
        Assert.Equal("0", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9003_KAGOTBL"))
    End Sub

    ' The import is committed and then the file cannot be removed (here made immutable, as a locked file):
    ' the lines stay imported, so the job reports no failure and the list shows them.
    <Fact>
    Public Sub CsvTorikomi_FileThatCannotBeRemovedAfterTheCommitStillImports()
        Dim file1 = Path.Combine(Nea.Dir, "KAGOKEEP.csv"), listed = -1
        File.WriteAllText(file1, """1731"",""20240501"",""2"",""1310100011"",""131011"",""0000000001"",""202404"",""1102"",""""" & vbCrLf)
        ' WaitForExit makes sure the immutable flag is set before the import starts.
        Process.Start("chattr", "+i """ & file1 & """").WaitForExit()
        Try
            Ui.Run(Sub() Slip.OnMain(Sub(main)
                                         OnFileDialog(file1)
                                         Press(main, "R1C3C1", -1, "_tbToolbar_Button8")
                                         listed = Slip.ListCount(main)
                                     End Sub))
        Finally
            ' The flag is cleared first, because the file cannot be deleted while it is set.
            Process.Start("chattr", "-i """ & file1 & """").WaitForExit()
            File.Delete(file1)
        End Try
        Assert.Empty(Ui.Messages)
        Assert.Equal(1, listed)
        ' The single line is stored even though its file stayed in place.
        Assert.Equal("1", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9003_KAGOTBL"))
    End Sub

    ' 帳票印刷 of a 受給者訂正連絡票 (R1C5) on a machine whose culture is not Japanese: the H1 line keeps today as yyyy/MM/dd.
    <Fact>
    Public Sub ChouhyouInsatsu_H1DateKeepsItsFormatInAnyCulture()
        Dim printDir = Environment.GetEnvironmentVariable("NEA01_PRINTDIR")
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Nea.Sql("N_EntryDB", "INSERT INTO N9004_TEISEITBL (N9004_HOKENSYANO,N9004_CREDATE,N9004_RECSEQ,N9004_HIHKNNO,N9004_TEISEIYMD," &
                                             "N9004_TEISEIKBN,N9004_SEX,N9004_KOHIFTJGNUM,N9004_POSTCODE,N9004_TRANSKBN,N9004_SYSUSERID) VALUES " &
                                             "('0000131011','2024-05-01 10:00:00.000','0001','0000000001','20240501','2','1','1','1000001','0','NEA01');")
                                     Dim culture = System.Threading.Thread.CurrentThread.CurrentCulture
                                     ' en-US is set only around the press, and Finally restores
                                     ' the previous culture even if the job throws.
                                     System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                                     Try
                                         Press(main, "R1C5C1", 0, "_tbToolbar_Button3")
                                     Finally
                                         System.Threading.Thread.CurrentThread.CurrentCulture = culture
                                     End Try
                                 End Sub))
        Assert.Empty(Ui.Messages)
        Dim job = Directory.GetFiles(printDir, "XML_5321_*.txt").OrderBy(Function(f) f).Last()
        ' H1 still holds today as yyyy/MM/dd, with slashes.
        Assert.Equal(",""H1""," & Today.ToString("yyyy/MM/dd"), File.ReadAllLines(job)(4))
    End Sub

    ' A 総合事業費過誤申立書 line without 証記載保険者番号 (NULL) is written with that field empty.
    <Fact>
    Public Sub CsvSakusei_NullKisaiHokenshaNoGivesAnEmptyField()
        Dim csv = ""
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Nea.Sql("N_EntryDB", "INSERT INTO N9007_SGKAGOTBL (N9007_HOKENSYANO,N9007_CREDATE,N9007_RECSEQ,N9007_MOUSITATEYMD,N9007_MOUSITATEKBN," &
                                         "N9007_JIGYOSYONO,N9007_KISAIHKNNO,N9007_HIHKNNO,N9007_SVCETEIKYOYM,N9007_KAGOYOSIKINO,N9007_KAGORIYUCD,N9007_TRANSKBN,N9007_SYSUSERID) VALUES " &
                                         "('0000131011','2024-05-01 10:00:00.000','0001','20240501','2','1310100011','131011','0000000001','202404','11','02','0','NEA01')," &
                                         "('0000131011','2024-05-01 10:00:00.000','0002','20240501','2','1310100029',NULL,'0000000002','202403','12','01','0','NEA01');")
                                     csv = Path.Combine(CsvFolder("g_strInCsvFolder"), "SJKAGO.csv")
                                     File.Delete(csv)
                                     ' R1C6C1 is this slip's entered node, and SJKAGO.csv its
                                     ' output file.
                                     CsvSakusei(main, "R1C6C1")
                                 End Sub))
        Assert.Equal({"CSV作成処理が正常終了しました。"}, Ui.Messages.Select(Function(m) m.Text))
        ' The NULL number leaves an empty field (",,") in the third line. The first uses 様式番号 11
        ' and 理由 02 to give "1102", the second 12 and 01 to give "1201".
        Assert.Equal({"1,1,0,2,""179"",00,""131011"",""0000000000"",00,""1"",202405,0",
                      "2,2,""1791"",20240501,""2"",""1310100011"",131011,""0000000001"",202404,""1102""",
                      "2,3,""1791"",20240501,""2"",""1310100029"",,""0000000002"",202403,""1201""",
                      "3,4"}, File.ReadAllLines(csv))
        Assert.Equal("2", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9007_SGKAGOTBL WHERE N9007_TRANSKBN='1'"))
    End Sub

    ' A 給付管理票 whose name and sex are null: its print writes 女 and an empty name, its sent batch lists the row.
    <Fact>
    Public Sub NullNameAndSex_PrintAndSentBatchList()
        Dim printDir = Environment.GetEnvironmentVariable("NEA01_PRINTDIR")
        Dim listed = -1, name = "?"
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     ' String.Replace changes both rows, since the pattern occurs
                                     ' in each: name and sex become NULL.
                                     Nea.Sql("N_EntryDB", Kyufu.Replace("'ﾔﾏﾀﾞ ﾀﾛｳ','1','19400101','1'", "NULL,'1','19400101',NULL"))
                                     ' Printing runs before CSV作成 so that the job read below comes
                                     ' from this entered batch.
                                     Press(main, "R1C1C1", 0, "_tbToolbar_Button3")
                                     File.Delete(Path.Combine(CsvFolder("g_strInCsvFolder"), "KFKANRI.csv"))
                                     CsvSakusei(main, "R1C1C1")
                                     Slip.Node(main, "R1C1C2C1")
                                     Dim lv = DirectCast(Ui.Ctl(main, "lstListView"), ListView)
                                     listed = lv.Items.Count
                                     ' If the entry has no fifth column, name stays "?" and the
                                     ' assertion below fails.
                                     If listed = 1 AndAlso lv.Items(0).SubItems.Count > 4 Then name = lv.Items(0).SubItems(4).Text
                                 End Sub))
        Assert.Equal({"CSV作成処理が正常終了しました。"}, Ui.Messages.Select(Function(m) m.Text))
        Dim job = Directory.GetFiles(printDir, "XML_8222_*.txt").OrderBy(Function(f) f).Last()
        ' A NULL name prints as "" and a NULL sex as 女.
        Assert.Equal(",""H2"",""131011"",""0000000001"","""",1940/01/01,""女"",""要介護１""", File.ReadAllLines(job)(5))
        Assert.Equal(1, listed)
        Assert.Equal("", name)
    End Sub
End Class
