' 総合事業 slips (R1C6 過誤申立書 NEAG51, R1C7 サービスコード異動 NEAG52, R1C8 サービスコード訂正 NEAG53),
' entered, edited and checked through NEAG00's toolbar as a user does.
Public Class SougouTests
    Shared ReadOnly Row51 As String()() = {
        New String() {"1310100011", "131011", "0000000001", Nothing, "5:令和06年04月", "@arrNumber:0", "@arrSaisin:0"},
        New String() {"1310100029", "131011", "0000000002", Nothing, "5:令和06年05月", "@arrNumber:1", "@arrSaisin:1"}}
    ''' <summary>
    ''' Row 1 leaves columns 6 and 7 empty, and row 2 fills them. That is why Csv52's second line
    ''' has empty fields there, while its third line carries 202503 and "訪問型独自". Column 4 is the
    ''' service item code that NewThenEdit retypes as K001.
    ''' </summary>
    Shared ReadOnly Row52 As String()() = {
        New String() {"5:令和06年04月01日", "@arrIdokbn:0", "131011", "@arrSvcesr:0", "1111", "5:令和06年04月", "", "", "100", "@arrSougojgstty:0"},
        New String() {"5:令和06年05月01日", "@arrIdokbn:0", "131011", "@arrSvcesr:1", "2222", "5:令和06年05月", "5:令和07年03月", "訪問型独自", "200", "@arrSougojgstty:1"}}
    ''' <summary>
    ''' Like Row52 with a 訂正年月日 column added at index 1. Every later column moves one place right,
    ''' so the service item code is at 5, the unit count at 9, and the related checks use 16–18
    ''' instead of 15–17.
    ''' </summary>
    Shared ReadOnly Row53 As String()() = {
        New String() {"5:令和06年04月01日", "5:令和06年04月02日", "@arrTeiseikbn:0", "131011", "@arrSvcesr:0", "1111", "5:令和06年04月", "", "", "100", "@arrSougojgstty:0"},
        New String() {"5:令和06年05月01日", "5:令和06年05月02日", "@arrTeiseikbn:0", "131011", "@arrSvcesr:1", "2222", "5:令和06年05月", "", "", "200", "@arrSougojgstty:1"}}

    ' The CSV作成 files of Row52 / Row53 after NewThenEdit changed row 2's サービス項目コード to K001 (3333 in NEAG53).
    Shared ReadOnly Csv52 As String() = {
        "1,1,0,2,""5H1"",00,""131011"",""0000000000"",00,""1"",202405,0",
        "2,2,""5H11"",20240401,1,01,131011,""A1"",""1111"",202404,,"""",100,01,,,,,,,,,,,,,,,,,",
        "2,3,""5H11"",20240501,1,01,131011,""A2"",""K001"",202405,202503,""訪問型独自"",200,02,,,,,,,,,,,,,,,,,",
        "3,4"}
    ''' <summary>
    ''' The two files differ in the 5H2/5H21 record codes, the extra date fields and row 2's code
    ''' 3333 typed by NewThenEdit.
    ''' </summary>
    Shared ReadOnly Csv53 As String() = {
        "1,1,0,2,""5H2"",00,""131011"",""0000000000"",00,""1"",202405,0",
        "2,2,""5H21"",20240401,,20240402,2,131011,""A1"",""1111"",202404,,"""",100,01,,,,,,,,,,,,,,,,,",
        "2,3,""5H21"",20240501,,20240502,2,131011,""A2"",""3333"",202405,,"""",200,02,,,,,,,,,,,,,,,,,",
        "3,4"}

    ' New slip of two rows, then データ修正 on it shows row 2 as entered, and value typed into row 2's column col
    ' (clicked first) is saved with Alt+G (実行(&G)); with csv, CSV作成 then writes the entry into that file as lines.
    Shared Sub NewThenEdit(node As String, form As String, rows As String()(), col As Integer, value As String,
                           Optional csv As String = Nothing, Optional lines As String() = Nothing)
        ' entered holds row 2's values with list items resolved. shown holds what the reopened
        ' form displays in the same cells. Columns that are Nothing in rows(1) are Nothing in
        ' both, so they never differ. Both are compared only after Run has returned.
        Dim entered As String() = Nothing, shown As String() = Nothing
        Slip.OnMain(Sub(main)
                        Ui.OnShown(form, Sub(f)
                                             Slip.FillTwo(f, rows(0), rows(1))
                                             Slip.Exec(f)
                                         End Sub)
                        Slip.NewEntry(main, node)
                        Assert.Equal(1, Slip.ListCount(main))
                        ' OnShown keys handlers by form name, so this call replaces the one above.
                        ' It is registered only after the first save, so it answers the form that
                        ' データ修正 opens.
                        Ui.OnShown(form, Sub(f)
                                             entered = rows(1).Select(Function(v) If(v Is Nothing, Nothing, Slip.Item(f, v))).ToArray()
                                             ' The index overload of Select gives the column c, so
                                             ' each entry is read from the same cell that rows(1)
                                             ' filled.
                                             shown = rows(1).Select(Function(v, c) If(v Is Nothing, Nothing, Slip.Sheet(f).Cells(1, c).Text)).ToArray()
                                             ' Each character becomes its own xdotool key name,
                                             ' e.g. "K001" gives "K 0 0 1 alt+g". The keys are
                                             ' handled by the form's modal loop after this handler
                                             ' returns.
                                             Ui.Keys(Ui.Ctl(f, form & "_vaSp"), Slip.CellPoint(f, 1, col), String.Join(" ", value.Select(Function(c) c.ToString())) & " alt+g")
                                         End Sub)
                        Slip.Edit(main, 0)
                        ' Still one entry: the edit replaced the slip instead of adding a second
                        ' one.
                        Assert.Equal(1, Slip.ListCount(main))
                        ' Return leaves only the lambda. The assertions after Run still compare
                        ' entered with shown.
                        If csv Is Nothing Then Return
                        csv = IO.Path.Combine(MainScreenJobTests.CsvFolder("g_strInCsvFolder"), csv)
                        ' The earlier file is deleted so that the lines read below can only come
                        ' from this CSV作成.
                        IO.File.Delete(csv)
                        MainScreenJobTests.CsvSakusei(main, node)
                    End Sub)
        Assert.Equal(entered, shown)
        If csv Is Nothing Then Return
        ' Run clears Messages, and OnMain drops the main form's closing question. The success
        ' notice must therefore be the only message.
        Assert.Equal({"CSV作成処理が正常終了しました。"}, Ui.Messages.Select(Function(m) m.Text))
        Assert.Equal(lines, IO.File.ReadAllLines(csv))
    End Sub

    <Fact>
    Public Sub Neag51_SavesNewRequestAndEditReplacesIt()
        Ui.Run(Sub() NewThenEdit("R1C6C1", "NEAG51", Row51, 2, "0000000003"))
        Assert.Empty(Ui.Messages)
        ' Entered rows in RECSEQ order. Row 1 is kept, and row 2 now carries the typed number with
        ' no leftover 0000000002.
        Assert.Equal("0000000001,0000000003", Nea.Sql("N_EntryDB", "SELECT group_concat(N9007_HIHKNNO) FROM (SELECT N9007_HIHKNNO FROM N9007_SGKAGOTBL WHERE N9007_TRANSKBN='0' ORDER BY N9007_RECSEQ)"))
        ' RECSEQ '0002' is row 2. "5:令和06年05月" is stored as 202405, and the other two fields come
        ' from the list items that row 2 picked.
        Assert.Equal("202405|31|02", Nea.Sql("N_EntryDB", "SELECT N9007_SVCETEIKYOYM||'|'||N9007_KAGOYOSIKINO||'|'||N9007_KAGORIYUCD FROM N9007_SGKAGOTBL WHERE N9007_RECSEQ='0002'"))
    End Sub

    ' The K of K001 typed on the selected cell goes into it, not to 行削除(&K).
    <Fact>
    Public Sub Neag52_SavesNewNoticeAndEditReplacesIt()
        Ui.Run(Sub() NewThenEdit("R1C7C1", "NEAG52", Row52, 4, "K001", "SJSCIDO.csv", Csv52))
        ' Keys with "1" reads rows marked sent. After CSV作成 both rows carry TRANSKBN '1', in row
        ' order.
        Assert.Equal("01,02", Keys("N9006_SGSARVIDOTBL", "N9006_SANTEITANICD", "1"))
        ' Era dates are stored in western form: 令和06年05月01日 becomes 20240501, and 令和07年03月 becomes
        ' 202503.
        Assert.Equal("20240501|A2|202405|202503|200|訪問型独自", Nea.Sql("N_EntryDB", "SELECT N9006_IDOYMD||'|'||N9006_SVCESRCD||'|'||N9006_TEKIYOUSTRYM||'|'||N9006_TEKIYOUENDYM||'|'||N9006_TANNISU||'|'||N9006_SVCENM FROM N9006_SGSARVIDOTBL WHERE N9006_RECSEQ='0002'"))
    End Sub

    ' Code keys on a new slip: 2 then 3 in 異動区分 (column 1, clicked first) give the change category of
    ' the key just typed, 3:終了; Enter twice, then A 6 in サービス種類 (column 3) give service type A6.
    <Fact>
    Public Sub Neag52_CodeKeysFillChangeCategoryAndServiceType()
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Ui.OnShown("NEAG52", Sub(f)
                                                              ' Columns 1 and 3 become Nothing, so Fill leaves
                                                              ' them empty, and only the typed keys can fill them.
                                                              Slip.Fill(f, 0, Row52(1).Select(Function(v, c) If(c = 1 OrElse c = 3, Nothing, v)).ToArray())
                                                              Ui.Keys(Ui.Ctl(f, "NEAG52_vaSp"), Slip.CellPoint(f, 0, 1), "2 3 Return Return A 6 alt+g")
                                                          End Sub)
                                     Slip.NewEntry(main, "R1C7C1")
                                     Assert.Equal(1, Slip.ListCount(main))
                                 End Sub))
        Assert.Empty(Ui.Messages)
        ' Only the codes were typed; the names 終了 and 通所型サービス（独自） are filled in by the form from
        ' each code.
        Assert.Equal("3|終了|A6|通所型サービス（独自）", Nea.Sql("N_EntryDB", "SELECT N9006_IDOKBNCD||'|'||N9006_IDOKBNNM||'|'||N9006_SVCESRCD||'|'||N9006_SVCESRNM FROM N9006_SGSARVIDOTBL"))
    End Sub

    ' Keys 2 then 3 in 訂正区分 (column 2) give the correction kind of the key just typed, 3:削除.
    <Fact>
    Public Sub Neag53_CodeKeysFillTheCorrectionKindOfTheLastKey()
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Ui.OnShown("NEAG53", Sub(f)
                                                              ' Column 2 is left out of Fill, so the 訂正区分 saved
                                                              ' below comes only from the typed keys.
                                                              Slip.Fill(f, 0, Row53(0).Select(Function(v, c) If(c = 2, Nothing, v)).ToArray())
                                                              Ui.Keys(Ui.Ctl(f, "NEAG53_vaSp"), Slip.CellPoint(f, 0, 2), "2 3 Return alt+g")
                                                          End Sub)
                                     Slip.NewEntry(main, "R1C8C1")
                                 End Sub))
        Assert.Equal("3|削除", Nea.Sql("N_EntryDB", "SELECT N9008_TEISEIKBNCD||'|'||N9008_TEISEIKBNNM FROM N9008_SGSARVTSTBL"))
    End Sub

    <Fact>
    Public Sub Neag53_SavesNewNoticeAndEditReplacesIt()
        ' Column 5 is Row53's service item code, one place further right than in Row52.
        Ui.Run(Sub() NewThenEdit("R1C8C1", "NEAG53", Row53, 5, "3333", "SJSCTEI.csv", Csv53))
        ' After CSV作成, the rows are read back as sent (TRANSKBN '1').
        Assert.Equal("01,02", Keys("N9008_SGSARVTSTBL", "N9008_SANTEITANICD", "1"))
        Assert.Equal("20240501|20240502|A2|200", Nea.Sql("N_EntryDB", "SELECT N9008_IDOYMD||'|'||N9008_TEISEIYMD||'|'||N9008_SVCESRCD||'|'||N9008_TANNISU FROM N9008_SGSARVTSTBL WHERE N9008_RECSEQ='0002'"))
    End Sub

    ' データ修正 whose row 2 has 訂正年月日 typed with 目 for 日: the row checks read era, year, month and day
    ' by position and let it through, the insert loop's date conversion refuses it after the stored
    ' notice was deleted and row 1 written. The save ends in an error and the stored notice stays whole.
    <Fact>
    Public Sub Neag53_EditThatFailsOnALaterRowKeepsTheStoredNotice()
        ' Every stored row, including CREDATE and RECSEQ, so any delete or rewrite that changes a
        ' row shows as a difference.
        Dim stored = Function() Nea.Sql("N_EntryDB", "SELECT group_concat(v) FROM (SELECT N9008_CREDATE||'|'||N9008_RECSEQ||'|'||N9008_TEISEIYMD||'|'||N9008_SVCEKOCD AS v FROM N9008_SGSARVTSTBL ORDER BY N9008_RECSEQ)")
        Dim before As String = Nothing
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Ui.OnShown("NEAG53", Sub(f)
                                                              Slip.FillTwo(f, Row53(0), Row53(1))
                                                              Slip.Exec(f)
                                                          End Sub)
                                     Slip.NewEntry(main, "R1C8C1")
                                     ' Read after the first save, outside the form, as the
                                     ' baseline for the failed edit.
                                     before = stored()
                                     Ui.OnShown("NEAG53", Sub(f)
                                                              ' Column 1 is 訂正年月日, with 目 typed where 日 belongs.
                                                              Slip.Sheet(f).Cells(1, 1).Text = "5:令和06年05月02目"
                                                              Slip.Exec(f)
                                                              ' 終了 ends the form that the failed save leaves open,
                                                              ' so that Edit can return.
                                                              Ui.Click(f, "NEAG53_cmdEnd")
                                                          End Sub)
                                     Slip.Edit(main, 0)
                                 End Sub))
        ' Only the error is shown: the main form's closing question is removed by OnMain.
        Assert.Equal(1, Ui.Messages.Count)
        Assert.StartsWith("NEAG53(NEAG53_cmdExec_Click関数)でエラーが発生しました。", Ui.Messages(0).Text)
        ' The baseline really holds row 2 as first saved, so the equality below is not between
        ' empty results.
        Assert.Contains("|0002|20240502|2222", before)
        Assert.Equal(before, stored())
    End Sub

    ' A sent batch reopened with データ修正 and saved over the entered notice (Yes to 置き換え), its row 2's
    ' 訂正年月日 typed with 目 for 日: the insert loop refuses it after the entered notice was deleted and
    ' row 1 written. The save ends in an error and the entered notice stays whole.
    <Fact>
    Public Sub Neag53_SentBatchResaveThatFailsOnALaterRowKeepsTheEnteredNotice()
        ' No menu is given, so 新規データ作成 opens NEAG53 directly. onEdit takes the place of SentBack's
        ' default Yes and 実行.
        Ui.Run(Sub() Slip.OnMain(Sub(main) Slip.SentBack(main, "R1C8C1", Nothing, Nothing, "NEAG53", Row53, "N9008_SGSARVTSTBL", "2024-05-01 10:00:00.000",
                                                         onEdit:=Sub(f)
                                                                     Slip.Sheet(f).Cells(1, 1).Text = "5:令和06年05月02目"
                                                                     ' Yes answers the 置き換え question that 実行 asks, which
                                                                     ' is message 0 below.
                                                                     Ui.Answer(DialogResult.Yes)
                                                                     Slip.Exec(f)
                                                                     Ui.Click(f, "NEAG53_cmdEnd")
                                                                 End Sub)))
        Assert.Equal(2, Ui.Messages.Count)
        Assert.Equal(Replace, Ui.Messages(0).Text)
        Assert.StartsWith("NEAG53(NEAG53_cmdExec_Click関数)でエラーが発生しました。", Ui.Messages(1).Text)
        ' The entered notice keeps the reversed order that SentBack typed it in (rows(1) before
        ' rows(0)), so it was not touched.
        Assert.Equal("2222,1111", Keys("N9008_SGSARVTSTBL", "N9008_SVCEKOCD", "0"))
    End Sub

    <Fact>
    Public Sub Neag51_RowChecksStopTheSave()
        ' In each case, the last element is the message expected after Slip.Err, and the pairs
        ' before it are column and value. AssertChecks also requires the table to stay empty.
        Slip.AssertChecks("R1C6C1", "NEAG51", Row51, "N9007_SGKAGOTBL", {
            New Object() {0, "", "事業所番号が設定されていません。設定してください。"},
            New Object() {0, "12O1234567", "事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {1, "12a456", "証記載保険者番号に数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {1, "1310", "証記載保険者番号の桁数に誤りがあります。もう一度入力してください。"},
            New Object() {2, "12345", "被保険者番号の桁数に誤りがあります。もう一度入力してください。"},
            New Object() {4, "5:令和06年13月", "入力したサービス提供年月が日付形式ではありません。もう一度入力してください。"},
            New Object() {5, "", "様式番号が設定されていません。設定してください。"},
            New Object() {6, "", "申立理由が設定されていません。設定してください。"}})
    End Sub

    <Fact>
    Public Sub Neag52_RowChecksStopTheSave()
        ' The last case sets three columns in one pass. Only their combination triggers the
        ' relation check.
        Slip.AssertChecks("R1C7C1", "NEAG52", Row52, "N9006_SGSARVIDOTBL", {
            New Object() {0, "", "異動年月日が設定されていません。設定してください。"},
            New Object() {0, "5060401", "入力した異動年月日が日付形式ではありません。もう一度入力してください。"},
            New Object() {1, "9:不明", "異動区分に誤りがあります。もう一度入力してください。"},
            New Object() {2, "12a456", "証記載保険者番号は数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {4, "12", "サービス項目コードの桁数に誤りがあります。もう一度入力してください。"},
            New Object() {5, "", "適用開始年月が設定されていません。設定してください。"},
            New Object() {6, "5:令和05年01月", "適用開始年月と適用終了年月の前後関係に誤りがあります。もう一度入力してください。"},
            New Object() {8, "1a0", "単位数は数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {13, "101", "入力した給付率が有効範囲を超えています。もう一度入力してください。"},
            New Object() {15, "1:実施不可", 16, "1:実施不可", 17, "1:実施不可", "項目間の関連に誤りがあります。もう一度入力してください。"}})
    End Sub

    <Fact>
    Public Sub Neag53_RowChecksStopTheSave()
        ' The relation case uses 16–18 here because of the extra date column.
        Slip.AssertChecks("R1C8C1", "NEAG53", Row53, "N9008_SGSARVTSTBL", {
            New Object() {1, "", "訂正年月日が設定されていません。設定してください。"},
            New Object() {1, "5:令和06年02月30日", "入力した訂正年月日が日付形式ではありません。もう一度入力してください。"},
            New Object() {2, "", "訂正区分が設定されていません。設定してください。"},
            New Object() {3, "12a456", "証記載保険者番号は数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {9, "1a0", "単位数は数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {16, "1:実施不可", 17, "1:実施不可", 18, "1:実施不可", "項目間の関連に誤りがあります。もう一度入力してください。"}})
    End Sub

    ''' <summary>
    ''' The question asked when a save would replace an entered slip.
    ''' </summary>
    Public Const Replace As String = "既に入力データが存在します。" & vbCrLf & "このデータで置き換えますか？"

    ' Entered and sent rows of table (key column col, in row order) for insurer 0000131011.
    Public Shared Function Keys(table As String, col As String, transKbn As String, Optional where As String = "") As String
        ' The table's first five characters are its column prefix, e.g. "N9008" for
        ' N9008_SGSARVTSTBL.
        Dim p = table.Substring(0, 5)
        ' transKbn '0' selects entered rows and '1' selects sent ones. where is appended as it is,
        ' before ORDER BY.
        Return Nea.Sql("N_EntryDB", "SELECT group_concat(" & col & ") FROM (SELECT " & col & " FROM " & table & " WHERE " & p &
                       "_HOKENSYANO='0000131011' AND " & p & "_TRANSKBN='" & transKbn & "'" & where & " ORDER BY " & p & "_RECSEQ)")
    End Function

    <Fact>
    Public Sub SentBatchesComeBackAsEnteredSlips()
        ' 180 seconds instead of Run's default 60, because three full SentBack flows run in one
        ' action.
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Slip.SentBack(main, "R1C6C1", Nothing, Nothing, "NEAG51", Row51, "N9007_SGKAGOTBL", "2024-05-01 10:00:00.000")
                                     Slip.SentBack(main, "R1C7C1", Nothing, Nothing, "NEAG52", Row52, "N9006_SGSARVIDOTBL", "2024-05-01 10:00:00.000")
                                     Slip.SentBack(main, "R1C8C1", Nothing, Nothing, "NEAG53", Row53, "N9008_SGSARVTSTBL", "2024-05-01 10:00:00.000")
                                 End Sub), 180)
        ' One 置き換え question per SentBack, and no other message.
        Assert.Equal({Replace, Replace, Replace}, Ui.Messages.Select(Function(m) m.Text))
        For Each t In {New String() {"N9007_SGKAGOTBL", "N9007_HIHKNNO", "0000000001,0000000002"},
                       New String() {"N9006_SGSARVIDOTBL", "N9006_SVCEKOCD", "1111,2222"},
                       New String() {"N9008_SGSARVTSTBL", "N9008_SVCEKOCD", "1111,2222"}}
            ' Rows marked sent keep the order of the first entry.
            Assert.Equal(t(2), Keys(t(0), t(1), "1"))
            ' The entered slip, typed in reverse order, was replaced by the sent batch. It now
            ' reads in the original order too.
            Assert.Equal(t(2), Keys(t(0), t(1), "0"))
        Next
    End Sub
End Class
