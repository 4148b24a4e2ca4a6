Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Friend Class NEAG04
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"
    ''' <summary>
    ''' Builds dtRef, the table that pairs each database field name with the name of the form
    ''' control showing it, plus a control flag and a change flag. A field name repeats wherever one
    ''' value is spread over several controls. The pairing is held only as strings, so a control
    ''' renamed on the form keeps its old name here until its row is edited to match.
    ''' </summary>
    Private Sub NEAG04_InitReflection()

        ' An error while building the table is reported to the user and then passed on. No attempt
        ' is made to finish or undo a partly built table.
        Try
            'フォーム・コンポーネント連想配列作成
            dtRef = New DataTable
            ' Columns.Add with only a name creates a String column. Every value in this table, the
            ' flags included, is text, so write and compare the flags as the strings "0" and "1".
            dtRef.Columns.Add("フィールド名")
            ' The control name column holds each control's full name as a string, and every row
            ' below writes one that begins with "NEAG04_". Columns are added in this order, so
            ' ItemArray returns field name at position 0, control name at 1, control flag at 2 and
            ' change flag at 3.
            dtRef.Columns.Add("コントロール名")
            ' Control flag is "1" for single text boxes and combos and for the two postal code
            ' boxes. It is "0" for each of the four combos that make up a date.
            dtRef.Columns.Add("コントロールフラグ")
            ' No primary key or unique constraint is set. The table accepts the repeated field
            ' names used for dates and the postal code, and it would accept a repeated control
            ' name just as quietly.
            dtRef.Columns.Add("変更フラグ")

            ' The same variable is reused for every row. NewRow returns a new detached row each
            ' time, and that row becomes part of the table only when Rows.Add is called.
            Dim rowTmp As DataRow

            ' Rows keeps the order in which rows are added, so any loop over dtRef visits the
            ' fields in the sequence written here.
            rowTmp = dtRef.NewRow
            ' This first row lands at index 0. dtRef was just replaced by a new table, so calling
            ' the method again rebuilds from zero rows rather than appending. A column name
            ' misspelled in any of these indexers throws ArgumentException. The Catch below
            ' reports and rethrows it, and dtRef then holds only the rows added before that point.
            rowTmp("フィールド名") = "tblHiHKNNo"
            rowTmp("コントロール名") = "NEAG04_txtHiHKNNo"
            rowTmp("コントロールフラグ") = "1"
            ' Rows.Add attaches the row in the Added state. Nothing in this method calls
            ' AcceptChanges, so every row is still Added when the method returns, and GetChanges
            ' on dtRef would return all of them. Adding one DataRow object to a table twice
            ' throws, which is why each block starts with its own NewRow call.
            dtRef.Rows.Add(rowTmp)
            ' Each date field gets four rows, one for each of its GG, YY, MM and DD combos. All
            ' four share the same field name and carry control flag "0". A lookup by field name
            ' therefore returns four rows for a date, and each combo keeps its own change flag.
            ' Every date field in this table is added in GG, YY, MM, DD order.
            rowTmp = dtRef.NewRow
            ' The four IDoYMD rows take indexes 1 to 4. A date's parts therefore sit in
            ' consecutive rows, so a scan by index meets GG first and DD three rows later. For
            ' this field, GG is row 1 and DD is row 4.
            rowTmp("フィールド名") = "tblIDoYMD"
            rowTmp("コントロール名") = "NEAG04_cboIDoYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblIDoYMD"
            rowTmp("コントロール名") = "NEAG04_cboIDoYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblIDoYMD"
            rowTmp("コントロール名") = "NEAG04_cboIDoYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblIDoYMD"
            rowTmp("コントロール名") = "NEAG04_cboIDoYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            ' tblKiSaiHKNNo at index 5 has one text box and flag "1". Its field name occurs
            ' nowhere else, so a lookup by it returns exactly one row.
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKiSaiHKNNo"
            rowTmp("コントロール名") = "NEAG04_txtKiSaiHKNNo"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblIDoJiYu is a single combo, yet it carries flag "1" like the text boxes. The flag
            ' separates date parts from single controls, not combos from text boxes, so the cbo
            ' prefix alone does not tell which flag a row has.
            rowTmp("フィールド名") = "tblIDoJiYu"
            rowTmp("コントロール名") = "NEAG04_cboIDoJiYu"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHiHKNKaNa"
            rowTmp("コントロール名") = "NEAG04_txtHiHKNKaNa"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblBirthday occupies indexes 8 to 11. Its control names replace tbl with NEAG04_cbo
            ' and append GG, YY, MM or DD, so tblBirthday gives NEAG04_cboBirthdayGG through
            ' NEAG04_cboBirthdayDD. The tblSyozaiti dates further down are the date fields that do
            ' not follow this pattern.
            rowTmp("フィールド名") = "tblBirthday"
            rowTmp("コントロール名") = "NEAG04_cboBirthdayGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblBirthday"
            rowTmp("コントロール名") = "NEAG04_cboBirthdayYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblBirthday"
            rowTmp("コントロール名") = "NEAG04_cboBirthdayMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblBirthday"
            rowTmp("コントロール名") = "NEAG04_cboBirthdayDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblSex at index 12 is a single combo placed between the Birthday block and the SKAK
            ' dates. A lookup by this field name returns one row.
            rowTmp("フィールド名") = "tblSex"
            rowTmp("コントロール名") = "NEAG04_cboSex"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblSKAKGetYMD (indexes 13 to 16) and tblSKAKLosYMD (17 to 20) are two separate date
            ' fields added back to back. Their rows differ only in the Get or Los part of each
            ' name, so a prefix test on "tblSKAK" would match all eight rows; compare whole
            ' strings.
            rowTmp("フィールド名") = "tblSKAKGetYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKAKGetYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKAKGetYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKAKGetYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKAKGetYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKAKGetYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKAKGetYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKAKGetYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKAKLosYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKAKLosYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKAKLosYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKAKLosYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKAKLosYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKAKLosYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKAKLosYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKAKLosYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblRJNSiCyoSNNo at index 21 and tblRJNJuKyuNo at 22 are text boxes with flag "1".
            ' Each field name occurs once in the table.
            rowTmp("フィールド名") = "tblRJNSiCyoSNNo"
            rowTmp("コントロール名") = "NEAG04_txtRJNSiCyoSNNo"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblRJNJuKyuNo"
            rowTmp("コントロール名") = "NEAG04_txtRJNJuKyuNo"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblSNSeiSBT (23) and tblHNSNSeiKBN (24) are combos with flag "1". tblHNSNSeiKBN ends
            ' in SNSeiKBN, as does tblGenSNSeiKBN at 84, so a suffix match on SNSeiKBN would
            ' return both rows.
            rowTmp("フィールド名") = "tblSNSeiSBT"
            rowTmp("コントロール名") = "NEAG04_cboSNSeiSBT"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHNSNSeiKBN"
            rowTmp("コントロール名") = "NEAG04_cboHNSNSeiKBN"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblSNSeiYMD fills indexes 25 to 28. It shares the SNSei stem with tblSNSeiSBT at 23,
            ' so only the full field name tells the single combo apart from these four date parts.
            rowTmp("フィールド名") = "tblSNSeiYMD"
            rowTmp("コントロール名") = "NEAG04_cboSNSeiYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSNSeiYMD"
            rowTmp("コントロール名") = "NEAG04_cboSNSeiYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSNSeiYMD"
            rowTmp("コントロール名") = "NEAG04_cboSNSeiYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSNSeiYMD"
            rowTmp("コントロール名") = "NEAG04_cboSNSeiYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblMYoKaiGKBN at 29 and tblYoKaiGKBN at 30 differ only by the leading M after tbl. A
            ' Contains or EndsWith test on "YoKaiGKBN" would match both rows, so compare the whole
            ' field name.
            rowTmp("フィールド名") = "tblMYoKaiGKBN"
            rowTmp("コントロール名") = "NEAG04_cboMYoKaiGKBN"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblYoKaiGKBN"
            rowTmp("コントロール名") = "NEAG04_cboYoKaiGKBN"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' Start and end dates come as pairs of blocks, start first: tblNyuKoStrYMD at 31 to
            ' 34, then tblNyuKoEndYMD at 35 to 38. Every Str and End pair below keeps the same
            ' Str-then-End order.
            rowTmp("フィールド名") = "tblNyuKoStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboNyuKoStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNyuKoStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboNyuKoStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNyuKoStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboNyuKoStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNyuKoStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboNyuKoStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNyuKoEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboNyuKoEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNyuKoEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboNyuKoEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNyuKoEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboNyuKoEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNyuKoEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboNyuKoEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblKoHiFTJGNum (39) is a combo with flag "1". tblSaKuSeiKBN (40) and tblSienJGYSyoNo
            ' (41) follow as single controls with one row each.
            rowTmp("フィールド名") = "tblKoHiFTJGNum"
            rowTmp("コントロール名") = "NEAG04_cboKoHiFTJGNum"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSaKuSeiKBN"
            rowTmp("コントロール名") = "NEAG04_cboSaKuSeiKBN"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSienJGYSyoNo"
            rowTmp("コントロール名") = "NEAG04_txtSienJGYSyoNo"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblKTKPLNStrYMD takes indexes 42 to 45 and its end date 46 to 49, so eight
            ' consecutive rows belong to this one period.
            rowTmp("フィールド名") = "tblKTKPLNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboKTKPLNStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKTKPLNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboKTKPLNStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKTKPLNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboKTKPLNStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKTKPLNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboKTKPLNStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKTKPLNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboKTKPLNEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKTKPLNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboKTKPLNEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKTKPLNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboKTKPLNEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKTKPLNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboKTKPLNEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' An amount and its period are written as one group: the text box tblHMNGNDGK at 50,
            ' the start date at 51 to 54 and the end date at 55 to 58. tblTNKGNDGK repeats this
            ' shape at 59 to 67. With one row for the amount and four for each date, a group spans
            ' nine rows.
            rowTmp("フィールド名") = "tblHMNGNDGK"
            rowTmp("コントロール名") = "NEAG04_txtHMNGNDGK"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHMNGNDStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboHMNGNDStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHMNGNDStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboHMNGNDStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHMNGNDStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboHMNGNDStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHMNGNDStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboHMNGNDStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHMNGNDEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboHMNGNDEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHMNGNDEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboHMNGNDEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHMNGNDEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboHMNGNDEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHMNGNDEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboHMNGNDEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTNKGNDGK"
            rowTmp("コントロール名") = "NEAG04_txtTNKGNDGK"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTNKGNDStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTNKGNDStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTNKGNDStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTNKGNDStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTNKGNDStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTNKGNDStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTNKGNDStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTNKGNDStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTNKGNDEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTNKGNDEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTNKGNDEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTNKGNDEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTNKGNDEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTNKGNDEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTNKGNDEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTNKGNDEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblSKNStrYMD and tblSKNEndYMD (68 to 75) and the two tblKYFDWN dates after them (76
            ' to 83) have no single-control row between them, so sixteen date-part rows run
            ' together here.
            rowTmp("フィールド名") = "tblSKNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKNStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKNStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKNStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKNStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKNEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKNEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKNEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSKNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboSKNEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKYFDWNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboKYFDWNStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKYFDWNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboKYFDWNStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKYFDWNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboKYFDWNStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKYFDWNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboKYFDWNStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKYFDWNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboKYFDWNEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKYFDWNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboKYFDWNEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKYFDWNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboKYFDWNEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKYFDWNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboKYFDWNEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblGenSNSeiKBN (84), tblRiYoKBN (85) and tblRiYoKYFRIT (86) are single controls with
            ' flag "1". The last is a text box, and the two tblRiYo dates follow it directly at 87
            ' to 94.
            rowTmp("フィールド名") = "tblGenSNSeiKBN"
            rowTmp("コントロール名") = "NEAG04_cboGenSNSeiKBN"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblRiYoKBN"
            rowTmp("コントロール名") = "NEAG04_cboRiYoKBN"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblRiYoKYFRIT"
            rowTmp("コントロール名") = "NEAG04_txtRiYoKYFRIT"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblRiYoStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboRiYoStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblRiYoStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboRiYoStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblRiYoStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboRiYoStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblRiYoStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboRiYoStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblRiYoEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboRiYoEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblRiYoEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboRiYoEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblRiYoEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboRiYoEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblRiYoEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboRiYoEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblHYJNKBN (95) is a combo and tblHYJNFTNGK (96) is a text box, both with flag "1".
            ' The two HYJN dates follow at 97 to 104.
            rowTmp("フィールド名") = "tblHYJNKBN"
            rowTmp("コントロール名") = "NEAG04_cboHYJNKBN"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHYJNFTNGK"
            rowTmp("コントロール名") = "NEAG04_txtHYJNFTNGK"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHYJNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboHYJNStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHYJNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboHYJNStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHYJNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboHYJNStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHYJNStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboHYJNStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHYJNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboHYJNEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHYJNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboHYJNEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHYJNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboHYJNEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblHYJNEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboHYJNEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' Twelve single controls run from index 105 to 116: three Tok combos, six Tok amount
            ' text boxes and the three Sin amounts. None of these field names repeats, so a lookup
            ' by any of them returns one row.
            rowTmp("フィールド名") = "tblTokSinchuKbn"
            rowTmp("コントロール名") = "NEAG04_cboTokSinchuKbn"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokKaisaKbn"
            rowTmp("コントロール名") = "NEAG04_cboTokKaisaKbn"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokGenTai"
            rowTmp("コントロール名") = "NEAG04_cboTokGenTai"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' The Tok amount controls carry the field stem unchanged, so tblTokSyokugenGak maps to
            ' NEAG04_txtTokSyokugenGak. NEAG04_txtTokSyokugenGakTan further down is a different
            ' control with its own field, and a prefix match on NEAG04_txtTokSyokugenGak would
            ' catch both rows.
            rowTmp("フィールド名") = "tblTokSyokugenGak"
            rowTmp("コントロール名") = "NEAG04_txtTokSyokugenGak"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokUniKoGenGak"
            rowTmp("コントロール名") = "NEAG04_txtTokUniKoGenGak"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokUniJunGenGak"
            rowTmp("コントロール名") = "NEAG04_txtTokUniJunGenGak"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokJurTokGenGak"
            rowTmp("コントロール名") = "NEAG04_txtTokJurTokGenGak"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokJurRouGenGak"
            rowTmp("コントロール名") = "NEAG04_txtTokJurRouGenGak"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokTatoGenGak"
            rowTmp("コントロール名") = "NEAG04_txtTokTatoGenGak"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            ' Here the control name does not follow the field name: tblSin1GenGak pairs with
            ' NEAG04_txtTokSyokugenGakTan, while Sin2 and Sin3 use matching names. Match rows by
            ' the exact stored strings. Building a control name from a field name would miss this
            ' row.
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSin1GenGak"
            rowTmp("コントロール名") = "NEAG04_txtTokSyokugenGakTan"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            ' tblSin2GenGak at 115 and tblSin3GenGak at 116 keep the field stem but put Tok in
            ' front of it in the control name. Replacing tbl with NEAG04_txt alone would not
            ' produce either stored control name.
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSin2GenGak"
            rowTmp("コントロール名") = "NEAG04_txtTokSin2GenGak"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSin3GenGak"
            rowTmp("コントロール名") = "NEAG04_txtTokSin3GenGak"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' These Tok dates share the tblTok prefix with nine of the single rows above, since
            ' the Sin rows start with tblSin. A prefix search on "tblTok" therefore returns 17
            ' rows: those nine plus the eight rows at 117 to 124.
            rowTmp("フィールド名") = "tblTokStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblTokEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblFukuKeigenRt (125) is a text box with flag "1". Its start and end dates follow at
            ' 126 to 133.
            rowTmp("フィールド名") = "tblFukuKeigenRt"
            rowTmp("コントロール名") = "NEAG04_txtFukuKeigenRt"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblFukuStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboFukuStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblFukuStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboFukuStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblFukuStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboFukuStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblFukuStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboFukuStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblFukuEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboFukuEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblFukuEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboFukuEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblFukuEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboFukuEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblFukuEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboFukuEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblSyokiboKyotakuServiceRiyo at 134 is a single combo. Its control name is the field
            ' stem with NEAG04_cbo in place of tbl, the usual single-control pattern.
            rowTmp("フィールド名") = "tblSyokiboKyotakuServiceRiyo"
            rowTmp("コントロール名") = "NEAG04_cboSyokiboKyotakuServiceRiyo"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' Here field and control names differ by more than their prefixes: tblOKIHKNNo pairs
            ' with NEAG04_txtKOKIHKNNo. Replacing tbl with NEAG04_txt gives NEAG04_txtOKIHKNNo,
            ' which no row holds, so only the stored control name finds this row.
            rowTmp("フィールド名") = "tblOKIHKNNo"
            rowTmp("コントロール名") = "NEAG04_txtKOKIHKNNo"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKOKIHIHKNNo"
            rowTmp("コントロール名") = "NEAG04_txtKOKIHIHKNNo"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' Rows 135 to 140 are six text boxes, each added once with flag "1". tblKNPHKNNo and
            ' tblKNPHIHKNNo differ only by HI, as do the two KOKI control names above, so a
            ' partial match would mix up the pairs.
            rowTmp("フィールド名") = "tblKNPHKNNo"
            rowTmp("コントロール名") = "NEAG04_txtKNPHKNNo"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKNPHIHKNNo"
            rowTmp("コントロール名") = "NEAG04_txtKNPHIHKNNo"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSisetuHKNNo"
            rowTmp("コントロール名") = "NEAG04_txtSisetuHKNNo"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblKNPKJNNo"
            rowTmp("コントロール名") = "NEAG04_txtKNPKJNNo"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblYobouKBN (141) is a combo followed by its start date at 142 to 145 and its end
            ' date at 146 to 149, the same code-then-period layout used for the RiYo and HYJN
            ' groups.
            rowTmp("フィールド名") = "tblYobouKBN"
            rowTmp("コントロール名") = "NEAG04_cboYobouKBN"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblYobouStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboYobouStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblYobouStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboYobouStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblYobouStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboYobouStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblYobouStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboYobouStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblYobouEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboYobouEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblYobouEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboYobouEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblYobouEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboYobouEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblYobouEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboYobouEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            ' The tblSyozaiti fields pair with NEAG04_cboTokurei controls, so this code field and
            ' its start and end dates share no stem between field and control names. Any search by
            ' either name has to use the exact strings in this block.
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSyozaitiTSKbn"
            rowTmp("コントロール名") = "NEAG04_cboTokureiKBN"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblSyozaitiStrYMD takes rows 151 to 154 and its end date 155 to 158. A lookup by the
            ' control name NEAG04_cboTokureiStrYMDGG returns a row whose field name is
            ' tblSyozaitiStrYMD.
            rowTmp("フィールド名") = "tblSyozaitiStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokureiStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSyozaitiStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokureiStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSyozaitiStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokureiStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSyozaitiStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokureiStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSyozaitiEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokureiEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSyozaitiEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokureiEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSyozaitiEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokureiEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSyozaitiEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboTokureiEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' tblNiwariStrYMD through tblSanwariEndYMD fill rows 159 to 174: four date fields with
            ' no single-control row between them. Their control names follow the usual date
            ' pattern again.
            rowTmp("フィールド名") = "tblNiwariStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboNiwariStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNiwariStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboNiwariStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNiwariStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboNiwariStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNiwariStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboNiwariStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNiwariEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboNiwariEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNiwariEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboNiwariEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNiwariEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboNiwariEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblNiwariEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboNiwariEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSanwariStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboSanwariStrYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSanwariStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboSanwariStrYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSanwariStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboSanwariStrYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSanwariStrYMD"
            rowTmp("コントロール名") = "NEAG04_cboSanwariStrYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSanwariEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboSanwariEndYMDGG"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSanwariEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboSanwariEndYMDYY"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSanwariEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboSanwariEndYMDMM"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblSanwariEndYMD"
            rowTmp("コントロール名") = "NEAG04_cboSanwariEndYMDDD"
            rowTmp("コントロールフラグ") = "0"
            dtRef.Rows.Add(rowTmp)
            ' The postal code is split over two controls, as the dates are, but both of its rows
            ' carry control flag "1" while every date part carries "0". So the flag does not
            ' simply mean "one control per field". Both rows map to tblPostCode, with 3Bit added
            ' before 4Bit.
            rowTmp = dtRef.NewRow
            rowTmp("フィールド名") = "tblPostCode"
            rowTmp("コントロール名") = "NEAG04_txtPostCode3Bit"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)
            rowTmp = dtRef.NewRow
            ' The 4Bit row at index 176 is the last row added, so the table holds 177 rows. That
            ' is 33 date fields at four rows each, making 132, plus 45 single-control rows, the
            ' two postal code rows among them.
            rowTmp("フィールド名") = "tblPostCode"
            rowTmp("コントロール名") = "NEAG04_txtPostCode4Bit"
            rowTmp("コントロールフラグ") = "1"
            dtRef.Rows.Add(rowTmp)


            ' 変更フラグ is filled only here, after every row exists. NewRow leaves it DBNull, so a row
            ' added below this loop would hold DBNull instead of "0" and would not compare equal
            ' to the string "0". Every entry starts as unchanged, including both postal code rows
            ' and all four parts of each date.
            For idx As Integer = 0 To dtRef.Rows.Count - 1
                ' For the rows above, the loop runs from 0 to 176. Setting a column on a row still
                ' in the Added state leaves it Added, so this pass does not mark any row as
                ' Modified.
                dtRef.Rows(idx)("変更フラグ") = "0"
            Next idx

        Catch ex As Exception
            ' msg holds the whole dialog text. In the format string, {0} is GAMEN_ID, {1} the
            ' method name, {2} Err.Number and {3} Err.Description. The first two vbNewLine values
            ' leave a blank line between the heading and the Code line, and the third puts Reason
            ' on its own line.
            Dim msg As String
            ' VB fills Err on entry to the Catch block, so Err.Number and Err.Description describe
            ' the exception held in ex. The method name is written as plain text, so renaming this
            ' method needs this string changed as well.
            msg = String.Format("{0}({1}関数)でエラーが発生しました。" & vbNewLine & vbNewLine & " Code={2}" & vbNewLine & " Reason={3}",
                                GAMEN_ID, "NEAG04_InitReflection", Err.Number, Err.Description)
            ' The form's Text serves as the dialog caption. The box is modal, so the exception is
            ' not passed on until the user closes it.
            MessageBox.Show(msg, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' The exception is raised again after the message, so the caller still sees the
            ' failure. Every exception is caught and thrown again here, so this method never ends
            ' normally after an error.
            Throw ex
        End Try
    End Sub
#End Region

End Class
