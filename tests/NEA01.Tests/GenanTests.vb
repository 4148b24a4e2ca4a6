' 原案作成委託料 slips (R1CC 異動: menu NEAG60 -> NEAG61 / NEAG62 RecKbn 2, 3; R1CD 訂正: menu NEAG64 ->
' NEAG65 / NEAG66 RecKbn 2, 3), entered, edited and checked through NEAG00's toolbar as a user does.
Public Class GenanTests
    ''' <summary>
    ''' Two rows of nine cell entries in grid column order for NEAG61; the saved-row assertion below
    ''' expects list index 0 of arrSvcesr to be stored as 46 and index 1 as AF, arrItakusyurui
    ''' indexes 0 and 1 as 1 and 2, and row 2's empty last entry to come back empty.
    ''' </summary>
    Shared ReadOnly Row61 As String()() = {
        New String() {"5:令和06年04月01日", "@arrIdokbn:0", "1310100011", "@arrSvcesr:0", "131011", "@arrItakutani:0", "@arrItakuseikyu:0", "@arrItakusyurui:0", "@arrItakukeisan:0"},
        New String() {"5:令和06年05月01日", "@arrIdokbn:0", "1310100029", "@arrSvcesr:1", "131011", "@arrItakutani:0", "@arrItakuseikyu:0", "@arrItakusyurui:1", ""}}
    ''' <summary>
    ''' NEAG62 rows: column 2 is the insurer number, 4 the service item code, 5 and 6 the start and
    ''' end month, 7 the ratio and 8 the amount; row 1 sets only the ratio and row 2 only the
    ''' amount, which the checks rely on when they empty column 8 of row 2.
    ''' </summary>
    Shared ReadOnly Row62 As String()() = {
        New String() {"5:令和06年04月01日", "@arrIdokbn:0", "131011", "@arrSvcesr:0", "1111", "5:令和06年04月", "", "12.50", ""},
        New String() {"5:令和06年05月01日", "@arrIdokbn:0", "131011", "@arrSvcesr:1", "2222", "5:令和06年05月", "5:令和07年03月", "", "3000"}}
    ''' <summary>
    ''' Same data as Row61 with the 訂正年月日 entry inserted at column 1 and 訂正区分 in place of 異動区分, so
    ''' each later column sits one place further right; the saved rows keep both year-month-day
    ''' values as plain digits.
    ''' </summary>
    Shared ReadOnly Row65 As String()() = {
        New String() {"5:令和06年04月01日", "5:令和06年04月02日", "@arrTeiseikbn:0", "1310100011", "@arrSvcesr:0", "131011", "@arrItakutani:0", "@arrItakuseikyu:0", "@arrItakusyurui:0", "@arrItakukeisan:0"},
        New String() {"5:令和06年05月01日", "5:令和06年05月02日", "@arrTeiseikbn:0", "1310100029", "@arrSvcesr:1", "131011", "@arrItakutani:0", "@arrItakuseikyu:0", "@arrItakusyurui:1", ""}}
    ''' <summary>
    ''' Row62 shifted the same way by the inserted correction date, so the ratio is column 8 and the
    ''' amount column 9.
    ''' </summary>
    Shared ReadOnly Row66 As String()() = {
        New String() {"5:令和06年04月01日", "5:令和06年04月02日", "@arrTeiseikbn:0", "131011", "@arrSvcesr:0", "1111", "5:令和06年04月", "", "12.50", ""},
        New String() {"5:令和06年05月01日", "5:令和06年05月02日", "@arrTeiseikbn:0", "131011", "@arrSvcesr:1", "2222", "5:令和06年05月", "5:令和07年03月", "", "3000"}}

    ' New slip of two rows through the menu, then データ修正 on it changes row 2's column col.
    Shared Sub NewThenEdit(node As String, menu As String, opt As String, form As String, rows As String()(), col As Integer, value As String)
        Slip.OnMain(Sub(main)
                        ' NewVia opens the form through the given node, menu and option, and the
                        ' Sub fills both rows and runs 実行 in it.
                        Slip.NewVia(main, node, menu, opt, form, Sub(f)
                                                                Slip.FillTwo(f, rows(0), rows(1))
                                                                Slip.Exec(f)
                                                            End Sub)
                        ' Two rows entered together make one slip, so the main list must hold
                        ' exactly one entry.
                        Assert.Equal(1, Slip.ListCount(main))
                        ' The check for the edit is registered before Slip.Edit(main, 0), the call
                        ' that reopens the saved slip; cell (1, col) is grid row 2, and its text
                        ' must match what Slip.Item makes of the filled entry, not the raw entry
                        ' string.
                        Ui.OnShown(form, Sub(f)
                                             Assert.Equal(Slip.Item(f, rows(1)(col)), Slip.Sheet(f).Cells(1, col).Text)
                                             Slip.Sheet(f).Cells(1, col).Text = value
                                             Slip.Exec(f)
                                         End Sub)
                        Slip.Edit(main, 0)
                        ' Still one entry after the edit, so saving the edit replaces the slip's
                        ' rows instead of adding a second slip.
                        Assert.Equal(1, Slip.ListCount(main))
                    End Sub)
    End Sub

    <Fact>
    Public Sub Neag61_SavesNewBasicNoticeAndEditReplacesIt()
        ' Column 2 of row 2 is the office number, so the expected rows show 1310100029 replaced by
        ' 1310100037 while RecSeq stays 0001 and 0002 and every other value is as first entered.
        Ui.Run(Sub() NewThenEdit("R1CCC1", "NEAG60", "optGamenID_NEAG61", "NEAG61", Row61, 2, "1310100037"))
        Assert.Empty(Ui.Messages)
        Assert.Equal("1|0001|1310100011|46|1|1|1|1,1|0002|1310100037|AF|1|1|2|", Nea.Sql("N_EntryDB",
            "SELECT group_concat(r) FROM (SELECT N9014_RECKBN||'|'||N9014_RECSEQ||'|'||N9014_NO||'|'||N9014_SVCESRCD||'|'||N9014_ITAKUTANICD||'|'||N9014_ITAKUSEIKYUCD||'|'||N9014_ITAKUSYURUICD||'|'||ifnull(N9014_ITAKUKEISANCD,'') r FROM N9014_GENIDOTBL WHERE N9014_TRANSKBN='0' ORDER BY N9014_RECSEQ)"))
    End Sub

    <Fact>
    Public Sub Neag62_SavesNewInsurerNoticeAndEditReplacesIt()
        ' Column 4 is the service item code, so row 2's 2222 must come back as 3333; row 1's empty
        ' end month and row 2's empty ratio appear as empty fields between the pipes.
        Ui.Run(Sub() NewThenEdit("R1CCC1", "NEAG60", "optGamenID_NEAG62", "NEAG62", Row62, 4, "3333"))
        Assert.Empty(Ui.Messages)
        Assert.Equal("2|1111|202404||12.50|,2|3333|202405|202503||3000", Nea.Sql("N_EntryDB",
            "SELECT group_concat(r) FROM (SELECT N9014_RECKBN||'|'||N9014_SVCEKOCD||'|'||N9014_TEKISTRYM||'|'||ifnull(N9014_TEKIENDYM,'')||'|'||ifnull(N9014_ITAKUWARIAI,'')||'|'||ifnull(N9014_ITAKUKINGAKU,'') r FROM N9014_GENIDOTBL WHERE N9014_TRANSKBN='0' ORDER BY N9014_RECSEQ)"))
    End Sub

    <Fact>
    Public Sub Neag65_SavesNewBasicCorrectionAndEditReplacesIt()
        ' Here the office number is column 3 because of the inserted correction date.
        Ui.Run(Sub() NewThenEdit("R1CDC1", "NEAG64", "optGamenID_NEAG65", "NEAG65", Row65, 3, "1310100037"))
        Assert.Empty(Ui.Messages)
        Assert.Equal("1|20240401|20240402|1310100011|46,1|20240501|20240502|1310100037|AF", Nea.Sql("N_EntryDB",
            "SELECT group_concat(r) FROM (SELECT N9015_RECKBN||'|'||N9015_IDOYMD||'|'||N9015_TEISEIYMD||'|'||N9015_NO||'|'||N9015_SVCESRCD r FROM N9015_GENTEITBL WHERE N9015_TRANSKBN='0' ORDER BY N9015_RECSEQ)"))
    End Sub

    <Fact>
    Public Sub Neag66_SavesNewOfficeCorrectionAndEditReplacesIt()
        ' ToArray copies each row, so setting the office numbers does not alter the shared Row66
        ' that other tests also use.
        Dim rows = {Row66(0).ToArray(), Row66(1).ToArray()}
        rows(0)(3) = "1310100011" : rows(1)(3) = "1310100029"
        ' optGamenID_NEAG67 opens form NEAG66 with column 3 as the office number, saved with
        ' RecKbn 3; column 5, the service item code, is edited to 3333.
        Ui.Run(Sub() NewThenEdit("R1CDC1", "NEAG64", "optGamenID_NEAG67", "NEAG66", rows, 5, "3333"))
        Assert.Empty(Ui.Messages)
        Assert.Equal("3|1310100011|1111|12.50|,3|1310100029|3333||3000", Nea.Sql("N_EntryDB",
            "SELECT group_concat(r) FROM (SELECT N9015_RECKBN||'|'||N9015_NO||'|'||N9015_SVCEKOCD||'|'||ifnull(N9015_ITAKUWARIAI,'')||'|'||ifnull(N9015_ITAKUKINGAKU,'') r FROM N9015_GENTEITBL WHERE N9015_TRANSKBN='0' ORDER BY N9015_RECSEQ)"))
    End Sub

    <Fact>
    Public Sub MenusRefuseNewWhenThatKindIsAlreadyEntered()
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     ' For each menu one kind is entered first; the second NewVia
                                     ' for the same kind must be refused with the message, and its
                                     ' Sub only clicks cmdEnd so nothing more is entered.
                                     For Each m In {New String() {"R1CCC1", "NEAG60", "optGamenID_NEAG62", "NEAG62"},
                                                    New String() {"R1CDC1", "NEAG64", "optGamenID_NEAG65", "NEAG65"}}
                                         Dim rows = If(m(3) = "NEAG62", Row62, Row65)
                                         Slip.NewVia(main, m(0), m(1), m(2), m(3), Sub(f)
                                                                                  Slip.FillTwo(f, rows(0), rows(1))
                                                                                  Slip.Exec(f)
                                                                              End Sub)
                                         Slip.NewVia(main, m(0), m(1), m(2), m(3), Sub(f) Ui.Click(f, f.Name & "_cmdEnd"))
                                     Next
                                 End Sub))
        ' One refusal per menu gives exactly two messages, and each table keeps only the two rows
        ' of the first slip.
        Assert.Equal(2, Ui.Messages.Count)
        Assert.All(Ui.Messages, Sub(x) Assert.Equal("選択された情報は既に入力データが存在するため" & vbCrLf & "新規に作成できません。" & vbCrLf & vbCrLf & "入力データを修正してください。", x.Text))
        Assert.Equal("2", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9014_GENIDOTBL"))
        Assert.Equal("2", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9015_GENTEITBL"))
    End Sub

    ' Each case: (column, value...) on row 2 and the message 実行 gives; nothing is saved.
    Shared Sub AssertChecks(node As String, menu As String, opt As String, form As String, rows As String()(), table As String, cases As Object()())
        ' seen is filled inside the form callback because Ui.Run takes a Sub; if the callback
        ' never runs it stays Nothing and the comparison below fails.
        Dim seen As List(Of String) = Nothing
        ' Each case loses its last element, the expected message, before going to Slip.Checks: {1,
        ' "", msg} becomes {1, ""}, column 1 of row 2 set empty.
        Ui.Run(Sub() Slip.OnMain(Sub(main) Slip.NewVia(main, node, menu, opt, form, Sub(f) seen = Slip.Checks(f, rows(0), rows(1), cases.Select(Function(c) c.Take(c.Length - 1).ToArray()).ToArray()))))
        ' Order and count must match: one message per case, in case order, each prefixed with
        ' Slip.Err.
        Assert.Equal(cases.Select(Function(c) Slip.Err & CStr(c.Last())), seen)
        ' No case may leave a saved row, so the table stays empty.
        Assert.Equal("0", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM " & table))
    End Sub

    <Fact>
    Public Sub Neag61_RowChecksStopTheSave()
        ' Cases include month 13 in column 0, a letter O in place of a zero in the office number
        ' of column 2 and a letter in the insurer number of column 4.
        AssertChecks("R1CCC1", "NEAG60", "optGamenID_NEAG61", "NEAG61", Row61, "N9014_GENIDOTBL", {
            New Object() {0, "5:令和06年13月01日", "入力した異動年月日が日付形式ではありません。もう一度入力してください。"},
            New Object() {1, "", "異動区分が設定されていません。設定してください。"},
            New Object() {2, "12O4567890", "事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {3, "", "サービス種類が設定されていません。設定してください。"},
            New Object() {4, "12a456", "施設所在保険者番号は数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {5, "", "委託料設定単位が設定されていません。設定してください。"},
            New Object() {7, "", "委託料種類が設定されていません。設定してください。"}})
    End Sub

    <Fact>
    Public Sub Neag62_RowChecksStopTheSave()
        ' An end month a year before row 2's start month fails the order check; 12.5 fails where
        ' row 1's 12.50 is saved, 1234567 fails where 3000 is saved, and emptying column 8 leaves
        ' row 2 with neither ratio nor amount.
        AssertChecks("R1CCC1", "NEAG60", "optGamenID_NEAG62", "NEAG62", Row62, "N9014_GENIDOTBL", {
            New Object() {2, "12a456", "証記載保険者番号は数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {4, "", "サービス項目コードが設定されていません。設定してください。"},
            New Object() {6, "5:令和05年01月", "適用開始年月と適用終了年月の前後関係に誤りがあります。もう一度入力してください。"},
            New Object() {7, "12.5", "委託割合に誤りがあります。もう一度入力してください。"},
            New Object() {8, "12a", "委託金額は数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {8, "1234567", "委託金額に誤りがあります。もう一度入力してください。"},
            New Object() {8, "", "委託割合または委託金額のどちらかを設定してください。"}})
        ' 事業所単位 (NEAG62 with RecKbn 3, titled NEAG63): column 3 is the office number.
        Dim rows63 = {Row62(0).ToArray(), Row62(1).ToArray()}
        ' Copied as above; column 2 now holds ten-digit office numbers, and the six-digit 131011
        ' is refused for its length.
        rows63(0)(2) = "1310100011" : rows63(1)(2) = "1310100029"
        AssertChecks("R1CCC1", "NEAG60", "optGamenID_NEAG63", "NEAG62", rows63, "N9014_GENIDOTBL", {
            New Object() {2, "", "事業所番号が設定されていません。設定してください。"},
            New Object() {2, "131011", "事業所番号の桁数に誤りがあります。もう一度入力してください。"}})
    End Sub

    <Fact>
    Public Sub Neag65And66_RowChecksStopTheSave()
        ' Row65 cases: an empty or impossible correction date (day 30 in month 02) in column 1,
        ' and a five-digit office number in column 3.
        AssertChecks("R1CDC1", "NEAG64", "optGamenID_NEAG65", "NEAG65", Row65, "N9015_GENTEITBL", {
            New Object() {1, "", "訂正年月日が設定されていません。設定してください。"},
            New Object() {1, "5:令和06年02月30日", "入力した訂正年月日が日付形式ではありません。もう一度入力してください。"},
            New Object() {2, "", "訂正区分が設定されていません。設定してください。"},
            New Object() {3, "12345", "事業所番号の桁数に誤りがあります。もう一度入力してください。"},
            New Object() {5, "12a456", "施設所在保険者番号は数字以外の値が入力されています。もう一度入力してください。"}})
        ' Row66 cases use the shifted columns: ratio 12.5 in column 8 and a seven-digit amount in
        ' column 9.
        AssertChecks("R1CDC1", "NEAG64", "optGamenID_NEAG66", "NEAG66", Row66, "N9015_GENTEITBL", {
            New Object() {2, "", "訂正区分が設定されていません。設定してください。"},
            New Object() {3, "12a456", "証記載保険者番号は数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {8, "12.5", "委託割合に誤りがあります。もう一度入力してください。"},
            New Object() {9, "1234567", "委託金額に誤りがあります。もう一度入力してください。"}})
    End Sub

    <Fact>
    Public Sub SentBatchesComeBackAsEnteredSlips()
        ' Copied and given office numbers as in Neag66, so optGamenID_NEAG67 can save RecKbn 3
        ' rows.
        Dim rows67 = {Row66(0).ToArray(), Row66(1).ToArray()}
        rows67(0)(3) = "1310100011" : rows67(1)(3) = "1310100029"
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     ' Each call names the kind, its rows, its table, a timestamp
                                     ' and the RecKbn the loop below filters on; two kinds share
                                     ' each table with different timestamps.
                                     Slip.SentBack(main, "R1CCC1", "NEAG60", "optGamenID_NEAG61", "NEAG61", Row61, "N9014_GENIDOTBL", "2024-05-01 10:00:00.000", "1")
                                     Slip.SentBack(main, "R1CCC1", "NEAG60", "optGamenID_NEAG62", "NEAG62", Row62, "N9014_GENIDOTBL", "2024-05-02 10:00:00.000", "2")
                                     Slip.SentBack(main, "R1CDC1", "NEAG64", "optGamenID_NEAG65", "NEAG65", Row65, "N9015_GENTEITBL", "2024-05-01 10:00:00.000", "1")
                                     Slip.SentBack(main, "R1CDC1", "NEAG64", "optGamenID_NEAG67", "NEAG66", rows67, "N9015_GENTEITBL", "2024-05-02 10:00:00.000", "3")
                                 End Sub), 180)
        ' Each of the four kinds must end with the one message SougouTests.Replace and nothing
        ' else.
        Assert.Equal({SougouTests.Replace, SougouTests.Replace, SougouTests.Replace, SougouTests.Replace}, Ui.Messages.Select(Function(m) m.Text))
        For Each t In {New String() {"N9014_GENIDOTBL", "N9014_NO", "1", "1310100011,1310100029"},
                       New String() {"N9014_GENIDOTBL", "N9014_SVCEKOCD", "2", "1111,2222"},
                       New String() {"N9015_GENTEITBL", "N9015_NO", "1", "1310100011,1310100029"},
                       New String() {"N9015_GENTEITBL", "N9015_NO", "3", "1310100011,1310100029"}}
            ' For t(0) = N9015_GENTEITBL and t(2) = 3 the filter is " AND N9015_RECKBN='3'", since
            ' the first five characters of the table name are its column prefix.
            Dim kind = " AND " & t(0).Substring(0, 5) & "_RECKBN='" & t(2) & "'"
            ' The key column of each kind must list both rows, in order, under both the value "1"
            ' and the value "0" of the third argument.
            Assert.Equal(t(3), SougouTests.Keys(t(0), t(1), "1", kind))
            Assert.Equal(t(3), SougouTests.Keys(t(0), t(1), "0", kind))
        Next
    End Sub
End Class
