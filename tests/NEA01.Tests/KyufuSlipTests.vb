' 給付管理票 (R1C1 NEAG01), 介護給付費再審査申立書 (R1C2 NEAG03), 介護給付費過誤申立書 (R1C3 NEAG02) and
' 地域密着型サービスコード異動連絡票 (R1C4 NEAG11), entered, edited and checked through NEAG00's toolbar.
Public Class KyufuSlipTests
    ''' <summary>
    ''' Grid values for the two 給付管理票 lines, one per column. Column 0 is the 事業所番号 and column 4 the
    ''' units, 100 and 250; the edit test reads back the 250 and changes it.
    ''' </summary>
    Shared ReadOnly Row01 As String()() = {
        New String() {"1310100011", Nothing, "@arrJGYK:0", "@arrSvcesr:0", "100"},
        New String() {"1310100029", Nothing, "@arrJGYK:1", "@arrSvcesr:1", "250"}}
    ''' <summary>
    ''' 再審査申立書 rows: column 3 is the 被保険者番号, column 5 the service month (令和06年04月 saves as 202404)
    ''' and column 10 the units. The edit test replaces the second row's -200 with 300 before
    ''' anything is checked.
    ''' </summary>
    Shared ReadOnly Row03 As String()() = {
        New String() {"1310100011", Nothing, "131011", "0000000001", Nothing, "5:令和06年04月", "@arrSvcesr:0", "", "@arrSvcekocd:0", "@arrSaisin:0", "100"},
        New String() {"1310100029", Nothing, "131011", "0000000002", Nothing, "5:令和06年05月", "@arrSvcesr:1", "", "@arrSvcekocd:1", "@arrSaisin:1", "-200"}}
    ''' <summary>
    ''' 過誤申立書 rows start with the same six values as Row03; column 3, 0000000002 in the second row,
    ''' is the field the edit test overwrites.
    ''' </summary>
    Shared ReadOnly Row02 As String()() = {
        New String() {"1310100011", Nothing, "131011", "0000000001", Nothing, "5:令和06年04月", "@arrNumber:0", "@arrSaisin:0"},
        New String() {"1310100029", Nothing, "131011", "0000000002", Nothing, "5:令和06年05月", "@arrNumber:1", "@arrSaisin:1"}}
    ''' <summary>
    ''' 異動連絡票 rows: dates in columns 0, 4 and 5, the サービス項目 code in column 2, units in column 6. The
    ''' first row has no end date and the second no units, so both save as empty fields.
    ''' </summary>
    Shared ReadOnly Row11 As String()() = {
        New String() {"5:令和06年04月01日", "@arrSvcesr:0", "1111", "@arrIdokbn:0", "5:令和06年04月01日", "", "100"},
        New String() {"5:令和06年05月01日", "@arrSvcesr:1", "2222", "@arrIdokbn:2", "5:令和06年05月01日", "5:令和07年03月31日", ""}}

    ' 給付管理票's header as a user enters it for 被保険者番号 hihokenNo, then the two grid rows.
    Shared Sub Fill01(f As Form, hihokenNo As String)
        ' This is set again on every call because Neag01_ChecksStopTheSave refills the same open
        ' form once per case.
        DirectCast(Ui.Ctl(f, "_NEAG01_optMode_0"), RadioButton).Checked = True
        ' Each entry is control=value. The 昭和20年01月15日 fields save as 19450115, the 対象年月 令和6年04月
        ' as 202404, and the 限度額 period 令和6年04月 to 令和7年03月 as 202404 to 202503.
        For Each c In {"SYOGG=5:令和", "SYOYY=6", "SYOMM=04", "txtHokenNo=131011", "txtHihokenNo=" & hihokenNo, "cboSex=1:男",
                       "StartGG=3:昭和", "StartYY=20", "StartMM=01", "StartDD=15", "StartFGG=5:令和", "StartFYY=6", "StartFMM=04",
                       "EndGG=5:令和", "EndYY=7", "EndMM=03", "txtMoney=10000", "txtSenmoninNo=12345678", "txtItakuJigyosyoNo="}
            ' Splitting "txtItakuJigyosyoNo=" still gives an empty second part, so that field is
            ' cleared rather than skipped.
            Dim p = c.Split("="c)
            ' Each name gets the NEAG01_ prefix, plus "cbo" unless it already starts with txt or
            ' cbo: "SYOGG" becomes NEAG01_cboSYOGG, while "txtMoney" stays NEAG01_txtMoney.
            Ui.Ctl(f, "NEAG01_" & If(p(0).StartsWith("txt") OrElse p(0).StartsWith("cbo"), "", "cbo") & p(0)).Text = p(1)
        Next
        Dim situation = DirectCast(Ui.Ctl(f, "NEAG01_cboSituation"), ComboBox)
        ' The situation is chosen by the third list item's own text, so the test never types a
        ' value the list might not hold.
        situation.Text = CStr(situation.Items(2))
        ' The second grid line is added only when it is missing, so refilling the same form does
        ' not keep growing the grid.
        If Slip.Sheet(f).RowCount < 2 Then Ui.Click(f, "NEAG01_cmdAddLine")
        Slip.Fill(f, 0, Row01(0))
        Slip.Fill(f, 1, Row01(1))
    End Sub

    Shared Function Rows(table As String, cols As String) As String
        ' The table's first five characters prefix its column names: "N9001_KYUFUTBL" gives
        ' N9001_TRANSKBN and N9001_RECSEQ to order by.
        Dim p = table.Substring(0, 5)
        ' The rows come back as a single comma-joined string, each row's fields joined by the '|'
        ' that the caller's cols expression builds.
        Return Nea.Sql("N_EntryDB", "SELECT group_concat(v) FROM (SELECT " & cols & " AS v FROM " & table & " ORDER BY " & p & "_TRANSKBN, " & p & "_RECSEQ)")
    End Function

    <Fact>
    Public Sub Neag01_SavesSlipWithTotalsRowAndEditReplacesIt()
        ' The NEAG01 handler is registered before NewEntry opens the form, so it fills the new
        ' slip and presses 実行.
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Ui.OnShown("NEAG01", Sub(f)
                                                              Fill01(f, "0000000001")
                                                              Slip.Exec(f)
                                                          End Sub)
                                     Slip.NewEntry(main, "R1C1C1")
                                     ' The saved slip shows as one entry in the main list.
                                     Assert.Equal(1, Slip.ListCount(main))
                                     ' A second handler handles the slip that Edit reopens.
                                     Ui.OnShown("NEAG01", Sub(f)
                                                              ' Cells(1, 4) is grid row 2, column 4, which shows
                                                              ' the 250 saved by the first pass.
                                                              Assert.Equal("250", Slip.Sheet(f).Cells(1, 4).Text)
                                                              Assert.Equal("10000", Ui.Ctl(f, "NEAG01_txtMoney").Text)
                                                              Ui.Ctl(f, "NEAG01_txtMoney").Text = "20000"
                                                              Slip.Sheet(f).Cells(1, 4).Text = "300"
                                                              Slip.Exec(f)
                                                          End Sub)
                                     Slip.Edit(main, 0)
                                     ' The count stays at 1, so the edit replaced the slip instead
                                     ' of adding a second one.
                                     Assert.Equal(1, Slip.ListCount(main))
                                 End Sub))
        ' Neither save produced a check message or a question.
        Assert.Empty(Ui.Messages)
        Assert.Equal("0001|1310100011|100|,0002|1310100029|300|,0099|||400",
                     Rows("N9001_KYUFUTBL", "N9001_RECSEQ||'|'||ifnull(N9001_SVCJGYSYONO,'')||'|'||ifnull(N9001_TANISU,'')||'|'||ifnull(N9001_GOKEITANISU,'')"))
        ' The totals line repeats the header: 202404 from 令和6年04月, 19450115 from 昭和20年01月15日,
        ' 202503 from 令和7年03月, and 20000, the edited amount rather than the first 10000.
        Assert.Equal("202404|0000000001|19450115|1|13|202404|202503|20000",
                     Nea.Sql("N_EntryDB", "SELECT N9001_SYORIYM||'|'||N9001_HIHKNNO||'|'||N9001_BIRTHDAY||'|'||N9001_SEX||'|'||N9001_YOKAIGOKBN||'|'||N9001_GENDOSTRYMD||'|'||N9001_GENDOENDYMD||'|'||N9001_SIKYUGAKU FROM N9001_KYUFUTBL WHERE N9001_RECSEQ='0099'"))
    End Sub

    ' New batch of two rows (the main screen comes back), then データ修正 on it sets row 2's column col to value.
    Shared Sub NewThenEdit(node As String, form As String, rows As String()(), col As Integer, value As String)
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Ui.OnShown(form, Sub(f)
                                                          Slip.FillTwo(f, rows(0), rows(1))
                                                          Slip.Exec(f)
                                                      End Sub)
                                     Slip.NewEntry(main, node)
                                     ' After 実行 closes the input form, the main screen must be
                                     ' visible again before the list is read.
                                     Assert.True(main.Visible, "the main screen is shown again")
                                     Assert.Equal(1, Slip.ListCount(main))
                                     Ui.OnShown(form, Sub(f)
                                                          ' Row index 1 is the batch's second line, so only
                                                          ' that line is changed.
                                                          Slip.Sheet(f).Cells(1, col).Text = value
                                                          Slip.Exec(f)
                                                      End Sub)
                                     Slip.Edit(main, 0)
                                     ' A count of 1 after the reopen means the edited batch
                                     ' replaced the first one.
                                     Assert.Equal(1, Slip.ListCount(main))
                                 End Sub))
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub Neag03_SavesRequestAndEditReplacesIt()
        ' Column 10 is the units of the second row: -200 becomes 300.
        NewThenEdit("R1C2C1", "NEAG03", Row03, 10, "300")
        ' Expected rows: 令和06年04月 and 05月 become 202404 and 202405, the units are 100 and the
        ' edited 300, and both rows stay at N9002_TRANSKBN 0.
        Assert.Equal("0001|1310100011|202404|11|10|01|100|0,0002|1310100029|202405|13|11|02|300|0",
                     Rows("N9002_SAISINTBL", "N9002_RECSEQ||'|'||N9002_JIGYOSYONO||'|'||N9002_SVCETEIKYOYM||'|'||N9002_SVCESRCD||'|'||N9002_SAISINTAISYOU||'|'||N9002_SAISINRIYUCD||'|'||N9002_TANNISU||'|'||N9002_TRANSKBN"))
    End Sub

    <Fact>
    Public Sub Neag02_SavesRequestAndEditReplacesIt()
        ' Column 3 of the second row, its 被保険者番号, changes from 0000000002 to 0000000003.
        NewThenEdit("R1C3C1", "NEAG02", Row02, 3, "0000000003")
        ' The second saved row carries 0000000003, and both rows keep MOUSITATEKBN 2.
        Assert.Equal("0001|0000000001|202404|21|01|2,0002|0000000003|202405|31|02|2",
                     Rows("N9003_KAGOTBL", "N9003_RECSEQ||'|'||N9003_HIHKNNO||'|'||N9003_SVCETEIKYOYM||'|'||N9003_KAGOYOSIKINO||'|'||N9003_KAGORIYUCD||'|'||N9003_MOUSITATEKBN"))
    End Sub

    ' The reopened batch shows サービス項目 as the code that was saved, so it saves again.
    <Fact>
    Public Sub Neag11_SavesNoticeAndEditReplacesIt()
        ' Column 2 of the second row, its サービス項目 code, changes from 2222 to 3333.
        NewThenEdit("R1C4C1", "NEAG11", Row11, 2, "3333")
        ' The date fields save as yyyyMMdd: 令和06年04月01日 gives 20240401 and 令和07年03月31日 gives
        ' 20250331. The first row's missing end date and the second row's missing units come out
        ' empty through ifnull.
        Assert.Equal("0001|20240401|71|1111|1|20240401||100,0002|20240501|72|3333|3|20240501|20250331|",
                     Rows("N9005_CMSARVTBL", "N9005_RECSEQ||'|'||N9005_IDOYMD||'|'||N9005_SVCESRCD||'|'||N9005_SVCEKOCD||'|'||N9005_IDOKBNCD||'|'||N9005_IDOSTRYMD||'|'||ifnull(N9005_IDOENDYMD,'')||'|'||ifnull(N9005_TANNISU,'')"))
    End Sub

    ' Keys 2 then 3 in 異動区分 (column 3) give the change kind of the key just typed, 3:終了.
    <Fact>
    Public Sub Neag11_CodeKeysFillTheChangeKindOfTheLastKey()
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Ui.OnShown("NEAG11", Sub(f)
                                                              ' The indexed Select swaps column 3 of the second
                                                              ' sample row for Nothing, so 異動区分 starts unset and
                                                              ' only the typed keys set it. The row goes into grid
                                                              ' row 0.
                                                              Slip.Fill(f, 0, Row11(1).Select(Function(v, c) If(c = 3, Nothing, v)).ToArray())
                                                              ' The keys go to the grid control itself, at the
                                                              ' screen point of cell (0, 3).
                                                              Ui.Keys(Ui.Ctl(f, "NEAG11_vaSp"), Slip.CellPoint(f, 0, 3), "2 3 alt+g")
                                                          End Sub)
                                     Slip.NewEntry(main, "R1C4C1")
                                 End Sub))
        ' The saved code is 3 with the name 終了, from the last key typed, not the 2 typed before
        ' it.
        Assert.Equal("3|終了", Rows("N9005_CMSARVTBL", "N9005_IDOKBNCD||'|'||N9005_IDOKBNNM"))
    End Sub

    ' A sent batch comes back as entered data: the batch slips replace the entered batch after asking,
    ' 給付管理票 (one slip per person) adds a slip without asking.
    <Fact>
    Public Sub SentDataComesBackAsEnteredData()
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     ' All three sent batches carry the same sent time.
                                     Slip.SentBack(main, "R1C2C1", Nothing, Nothing, "NEAG03", Row03, "N9002_SAISINTBL", "2024-05-01 10:00:00.000")
                                     Slip.SentBack(main, "R1C3C1", Nothing, Nothing, "NEAG02", Row02, "N9003_KAGOTBL", "2024-05-01 10:00:00.000")
                                     Slip.SentBack(main, "R1C4C1", Nothing, Nothing, "NEAG11", Row11, "N9005_CMSARVTBL", "2024-05-01 10:00:00.000")
                                     Ui.OnShown("NEAG01", Sub(f)
                                                              Fill01(f, "0000000001")
                                                              Slip.Exec(f)
                                                          End Sub)
                                     Slip.NewEntry(main, "R1C1C1")
                                     ' With no WHERE clause, every N9001 row present at this
                                     ' point, which is only slip 0000000001, is marked sent with
                                     ' that time and N9001_SINSAYM 202405.
                                     Nea.Sql("N_EntryDB", "UPDATE N9001_KYUFUTBL SET N9001_TRANSKBN='1',N9001_TRANSDATE='2024-05-01 10:00:00.000',N9001_SINSAYM='202405'")
                                     Ui.OnShown("NEAG01", Sub(f)
                                                              Fill01(f, "0000000002")
                                                              ' Waiting for the next second gives this slip a save
                                                              ' time one second or more after the first slip's.
                                                              NextSecond()
                                                              Slip.Exec(f)
                                                          End Sub)
                                     Slip.NewEntry(main, "R1C1C1")
                                     ' The sent 給付管理票 list is opened, and its first entry is
                                     ' reopened and saved through 実行.
                                     Slip.Node(main, "R1C1C2C1")
                                     Ui.OnShown("NEAG01", Sub(f)
                                                              NextSecond()
                                                              Slip.Exec(f)
                                                          End Sub)
                                     Slip.Edit(main, 0)
                                 End Sub), 240)
        ' Exactly three Replace questions appear, one per SentBack batch; the 給付管理票 saves ask
        ' nothing.
        Assert.Equal({SougouTests.Replace, SougouTests.Replace, SougouTests.Replace}, Ui.Messages.Select(Function(m) m.Text))
        For Each t In {New String() {"N9002_SAISINTBL", "N9002_HIHKNNO", "0000000001,0000000002"},
                       New String() {"N9003_KAGOTBL", "N9003_HIHKNNO", "0000000001,0000000002"},
                       New String() {"N9005_CMSARVTBL", "N9005_SVCEKOCD", "1111,2222"}}
            ' Each table must give the same keys for the "1" and the "0" arguments, for example
            ' 0000000001,0000000002 from the two sample rows.
            Assert.Equal(t(2), SougouTests.Keys(t(0), t(1), "1"))
            Assert.Equal(t(2), SougouTests.Keys(t(0), t(1), "0"))
        Next
        ' Totals lines sorted by N9001_TRANSKBN descending: slip 0000000001 is both sent (1) and
        ' entered again (0) after the reopen. Slip 0000000002 is only entered, because it was
        ' saved after the UPDATE.
        Assert.Equal("0000000001:1,0000000001:0,0000000002:0",
                     Nea.Sql("N_EntryDB", "SELECT group_concat(v) FROM (SELECT N9001_HIHKNNO||':'||N9001_TRANSKBN AS v FROM N9001_KYUFUTBL WHERE N9001_RECSEQ='0099' ORDER BY N9001_TRANSKBN DESC, N9001_HIHKNNO)"))
    End Sub

    ' A slip's key is its save time to the second: a user never saves two slips within one.
    Shared Sub NextSecond()
        ' The clock is compared as HH:mm:ss text, so the loop ends as soon as the displayed second
        ' changes.
        Dim now = DateTime.Now.ToString("HH:mm:ss")
        While DateTime.Now.ToString("HH:mm:ss") = now
            ' Polling every 50 ms keeps the wait under about one second plus 50 ms.
            Threading.Thread.Sleep(50)
        End While
    End Sub

    ' 給付管理票: each case changes one field of a filled slip; 実行 shows the form's message, nothing is saved.
    <Fact>
    Public Sub Neag01_ChecksStopTheSave()
        ' Collects, for each case in order, the last message shown, or "(saved)" when none
        ' appeared.
        Dim seen As New List(Of String)
        Dim cases As New List(Of KeyValuePair(Of String, Action(Of Form))) From {
            Pair("NEAG01_txtHokenNo", "", "証記載保険者番号が設定されていません。設定してください。"),
            Pair("NEAG01_txtHihokenNo", "12345", "被保険者番号の桁数に誤りがあります。もう一度入力してください。"),
            Pair("NEAG01_cboSYOGG", "4:平成", "対象年月の入力に誤りがあります。平成18年4月以降の年月を入力してください。"),
            Pair("NEAG01_cboEndYY", "5", "限度額適用期間日付の前後関係に誤りがあります。訂正してください。"),
            Pair("NEAG01_txtMoney", "12a", "訪問通所/短期入所支給限度額に数字以外の値が入力されています。もう一度入力してください。"),
            Pair("NEAG01_txtItakuJigyosyoNo", "12O4567890", "委託先居宅介護支援事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"),
            Pair("4", "1x", "給付計画単位数／日数に数字以外の値が入力されています。もう一度入力してください。"),
            Pair("0", "", "事業所番号が設定されていません。設定してください。")}
        Ui.Run(Sub() Slip.OnMain(Sub(main)
                                     Ui.OnShown("NEAG01", Sub(f)
                                                              For Each c In cases
                                                                  Fill01(f, "0000000001")
                                                                  ' Each case changes exactly one field of a freshly
                                                                  ' refilled slip, so only that field's check can
                                                                  ' fire.
                                                                  c.Value.Invoke(f)
                                                                  ' Only messages added by this 実行 count, because
                                                                  ' Ui.Messages keeps those of earlier cases.
                                                                  Dim n = Ui.Messages.Count
                                                                  Slip.Exec(f)
                                                                  seen.Add(If(Ui.Messages.Count > n, Ui.Messages.Last().Text, "(saved)"))
                                                                  ' A save closes or hides the form. The loop then
                                                                  ' stops, the remaining cases never run, and seen
                                                                  ' comes out shorter than cases.
                                                                  If f.IsDisposed OrElse Not f.Visible Then Exit For
                                                              Next
                                                              ' The form is closed with 終了 only if it is still
                                                              ' open.
                                                              If Not f.IsDisposed Then Ui.Click(f, "NEAG01_cmdEnd")
                                                          End Sub)
                                     Slip.NewEntry(main, "R1C1C1")
                                 End Sub))
        ' Each Pair's key is the exact text expected, so this compares every case's message in
        ' order.
        Assert.Equal(cases.Select(Function(c) c.Key), seen)
        ' No case may leave a row behind.
        Assert.Equal("0", Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9001_KYUFUTBL"))
    End Sub

    ' target: a control name, or a column number of grid row 2; message: what 実行 shows.
    Shared Function Pair(target As String, value As String, message As String) As KeyValuePair(Of String, Action(Of Form))
        ' A 対象年月 message ends with two line breaks only; every other message also gets the closing
        ' line "入力された項目にエラーがあります。".
        Dim text = If(message.StartsWith("対象年月"), message & vbCrLf & vbCrLf, message & vbCrLf & vbCrLf & "入力された項目にエラーがあります。")
        Return New KeyValuePair(Of String, Action(Of Form))(text, Sub(f)
                                                                      ' IsNumeric separates grid columns such as "0" or
                                                                      ' "4" from control names such as
                                                                      ' "NEAG01_txtHokenNo".
                                                                      If IsNumeric(target) Then
                                                                          ' Row index 1 is the slip's second grid line.
                                                                          Slip.Sheet(f).Cells(1, CInt(target)).Text = value
                                                                      Else
                                                                          Ui.Ctl(f, target).Text = value
                                                                      End If
                                                                  End Sub)
    End Function

    <Fact>
    Public Sub Neag03_RowChecksStopTheSave()
        ' Each entry holds column/value pairs followed by the message text. 令和06年13月 has month 13,
        ' and "12345" has 5 digits where the samples have 10.
        Slip.AssertChecks("R1C2C1", "NEAG03", Row03, "N9002_SAISINTBL", {
            New Object() {0, "", "事業所番号が設定されていません。設定してください。"},
            New Object() {2, "12a456", "証記載保険者番号に数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {3, "12345", "被保険者番号の桁数に誤りがあります。もう一度入力してください。"},
            New Object() {5, "5:令和06年13月", "入力したサービス提供年月が日付形式ではありません。もう一度入力してください。"},
            New Object() {10, "1a0", "申立単位数に数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {5, "4:平成20年04月", 8, "17:対象項目１７", "選択した申立対象項目が対象範囲外です。もう一度入力してください。"},
            New Object() {8, "20:対象項目２０", 7, "0100", "入力したサービス項目コードが対象範囲以外です。もう一度入力してください。"},
            New Object() {9, "", "申立理由が設定されていません。設定してください。"}})
    End Sub

    <Fact>
    Public Sub Neag02_RowChecksStopTheSave()
        ' "12O1234567" holds a letter O in place of a zero, and an empty column 6 leaves 様式番号
        ' unset.
        Slip.AssertChecks("R1C3C1", "NEAG02", Row02, "N9003_KAGOTBL", {
            New Object() {0, "12O1234567", "事業所番号に規定英数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {2, "", "証記載保険者番号が設定されていません。設定してください。"},
            New Object() {3, "12345", "被保険者番号の桁数に誤りがあります。もう一度入力してください。"},
            New Object() {5, "5:令和06年13月", "入力したサービス提供年月が日付形式ではありません。もう一度入力してください。"},
            New Object() {6, "", "様式番号が設定されていません。設定してください。"}})
    End Sub

    <Fact>
    Public Sub Neag11_RowChecksStopTheSave()
        ' "5060501" is not in the 元号年月日 form the samples use. Column 5 at 令和06年04月01日 puts the
        ' second row's end before its 令和06年05月01日 start, and column 6 at "0" gives a zero unit
        ' count.
        Slip.AssertChecks("R1C4C1", "NEAG11", Row11, "N9005_CMSARVTBL", {
            New Object() {0, "5060501", "入力した異動年月日が日付形式ではありません。もう一度入力してください。"},
            New Object() {2, "12O4", "サービス項目は規定英数字以外の値が入力されています。もう一度入力してください。"},
            New Object() {3, "1:新規", 6, "100", "終了年月日が設定できません。設定しないでください。"},
            New Object() {5, "5:令和06年04月01日", "終了年月日は開始年月日以降を設定してください。もう一度入力してください。"},
            New Object() {3, "1:新規", 5, "", 6, "", "単位数が設定されていません。設定してください。"},
            New Object() {6, "0", "単位数に0の値が入力されています。もう一度入力してください。"}})
    End Sub
End Class
