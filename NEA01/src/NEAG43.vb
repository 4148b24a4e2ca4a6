' Shows the ledger rows that NEAG41 leaves in NEAG41.workDataTable in a grid, and lets the user
' pick one with the Search button or by double-clicking a data row. Both paths read that record
' again from the D5311_受給者台帳 table over ODBC, keyed by three columns of the grid's current row.
' When exactly one record comes back, every field is copied into the shared
' NEA_Comn.g_tblJikyuTbl, NEA_Comn.g_intTeiseiInfKbn is set to 2, and the form closes. Load must
' bind the grid first, because the lookup reads key columns that SetDisplayData hides but keeps
' bound. Failures at each stage are shown in message boxes rather than rethrown, and Cancel closes
' the form without touching the shared state.
Imports System.Data.Odbc
Imports System.Windows.Forms
Public Class NEAG43
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only inside the error messages of GetDataFromMDB and SetDataToTable, where it names
    ''' this screen next to the function name.
    ''' </summary>
    Const GAMEN_ID As String = "NEAG43"       ''画面ＩＤ

    '選択ボタン
    Private Sub NEAG43_cmdSearch_Click(sender As Object, e As EventArgs) Handles NEAG43_cmdSearch.Click
        ''テーブルセット
        Call NEAG43_SetDataToTable()
    End Sub

    '選択（ダブルクリック）
    Private Sub NEAG43_grdDaicho_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles NEAG43_grdDaicho.CellDoubleClick
        ' RowIndex -1 is the column header row. A double-click there has no data row behind it, so
        ' it must not start a lookup.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        ''テーブルセット
        Call NEAG43_SetDataToTable()
    End Sub

    'キャンセルボタン
    Private Sub NEAG43_cmdCancel_Click(sender As Object, e As EventArgs) Handles NEAG43_cmdCancel.Click
        ' This leaves NEA_Comn.g_intTeiseiInfKbn and NEA_Comn.g_tblJikyuTbl exactly as they were.
        ' A successful selection is the path that sets the flag to 2 before closing.
        Me.Close()
        Exit Sub
    End Sub

    ''' <summary>
    ''' The grid is filled before the Search button state is decided, because the row count tested
    ''' below exists only after SetDisplayData has bound the data source.
    ''' </summary>
    Private Sub NEAG43_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ''アイテムセット
        Call NEAG43_SetDisplayData()

        ' With no rows the grid has no current cell, and GetDataFromMDB reads
        ' CurrentCell.RowIndex. Disabling the button keeps the Search path from reaching that
        ' read.
        If NEAG43_grdDaicho.Rows.Count = 0 Then
            NEAG43_cmdSearch.Enabled = False
        Else
            NEAG43_cmdSearch.Enabled = True
        End If

    End Sub

    ''' **********************************************************************************
    '''   処理概要: 表示項目セット
    ''' ----------------------------------------------------------------------------------
    '''  @param none
    '''  @return none
    ''' ----------------------------------------------------------------------------------
    Private Sub NEAG43_SetDisplayData()

        ' When NEAG41 has provided no table, the grid stays unbound and empty. That empty grid is
        ' what makes Load disable the Search button.
        If NEAG41.workDataTable Is Nothing Then
            Exit Sub
        End If

        ' Every column named below must exist in workDataTable. Columns(name) returns Nothing for
        ' a missing column, and setting Width or Visible on it then throws. No Try surrounds this
        ' code, so the exception leaves Load unhandled. Hidden columns stay bound, so their cell
        ' values remain readable later.
        NEAG43_grdDaicho.DataSource = NEAG41.workDataTable

        '' 被保険者氏名ｶﾅ 
        NEAG43_grdDaicho.Columns("被保険者氏名ｶﾅ").Width = 300
        '' 被保険者番号
        NEAG43_grdDaicho.Columns("被保険者番号").Width = 150
        '' 異動年月日 
        NEAG43_grdDaicho.Columns("異動年月日").Width = 200
        '' 証記載保険者番号 
        NEAG43_grdDaicho.Columns("証記載保険者番号").Width = 135
        '' 保険者番号 
        NEAG43_grdDaicho.Columns("保険者番号").Visible = False
        '' 異動年月日_西暦
        NEAG43_grdDaicho.Columns("異動年月日_西暦").Visible = False


    End Sub

    ''' **********************************************************************************
    '''   処理概要: 台帳情報取得
    ''' ----------------------------------------------------------------------------------
    '''  @param none
    '''  @return DataTable　台帳情報
    ''' ----------------------------------------------------------------------------------
    Private Function NEAG43_GetDataFromMDB() As DataTable
        Dim ds As New DataSet
        Dim odapter As New OdbcDataAdapter
        Dim ocmd As OdbcCommand
        ' This starts as an empty table with no columns, and every failure path returns it.
        ' Callers therefore always get a table whose Rows.Count they can test, never Nothing.
        Dim retTable As New DataTable
        Dim strSql As System.Text.StringBuilder
        Dim strWhere As System.Text.StringBuilder

        Try
            strSql = New System.Text.StringBuilder
            strWhere = New System.Text.StringBuilder

            ' The trailing space separates the table alias A from the WHERE text appended below.
            ' Removing it would join "A" and "WHERE" into one token.
            strSql.Append(" SELECT A.*   FROM D5311_受給者台帳 A ")

            ' The lookup keys come from the grid's current row, which is the clicked row for a
            ' double-click and the selected row for the Search button. With no current cell this
            ' line throws, and the outer Catch reports it.
            Dim selectRow As Int32 = NEAG43_grdDaicho.CurrentCell.RowIndex
            ' A cell whose Value is Nothing throws on ToString and goes to the outer Catch. A
            ' DBNull value gives "" instead, which then fails to match any record.
            Dim hknNo As String = NEAG43_grdDaicho.Rows(selectRow).Cells("保険者番号").Value.ToString
            Dim hiHknNo As String = NEAG43_grdDaicho.Rows(selectRow).Cells("被保険者番号").Value.ToString
            ' The hidden 異動年月日_西暦 column is used as the key, not the visible 異動年月日. Its text must
            ' parse as a Long when the parameters are added.
            Dim idoYmd As String = NEAG43_grdDaicho.Rows(selectRow).Cells("異動年月日_西暦").Value.ToString
            ' ODBC binds "?" placeholders by position. These three conditions must therefore stay
            ' in the same order as the three parameters added inside the Using block.
            strWhere.Append("WHERE A.保険者番号 = ?")
            strWhere.Append("  AND A.被保険者番号 = ?")
            strWhere.Append("  AND A.異動年月日 = ?")
            strSql.Append(strWhere)
            ''検索
            Try
                ' Requires an ODBC data source named VALNENIXJukyuusha on the machine. If it is
                ' missing, Open fails and the inner Catch reports it as a search error.
                Using cn As New OdbcConnection("DSN=VALNENIXJukyuusha")
                    ' If the data source cannot be opened, control jumps to the inner Catch. The
                    ' user sees the search error message and this function returns the empty
                    ' retTable.
                    cn.Open()
                    ocmd = New OdbcCommand(strSql.ToString, cn)
                    ' For "?" placeholders OdbcCommand ignores the parameter names, so "@HKNNo"
                    ' and the others are only labels. Swapping two AddWithValue lines would
                    ' silently swap the key values in the WHERE clause.
                    ocmd.Parameters.AddWithValue("@HKNNo", hknNo)
                    ocmd.Parameters.AddWithValue("@HiHKNNo", hiHknNo)
                    ' Long.Parse turns the hidden column's text into a numeric key; for example
                    ' "12345" becomes 12345L. Empty text or text with non-digits throws a
                    ' FormatException, which the inner Catch reports as a search error.
                    ocmd.Parameters.AddWithValue("@IDoYMD", Long.Parse(idoYmd))
                    odapter.SelectCommand = ocmd
                    ' Fill creates ds.Tables(0) from the result's schema even when no row matches.
                    ' The Rows.Count test after this block depends on that table being present.
                    odapter.Fill(ds)
                    cn.Close()
                End Using
            Catch ex As Exception
                ' Connection, parameter and fill failures all end here. The message uses
                ' Err.Number and Err.Description, not ex.
                Dim msg = String.Format("受給者台帳検索処理でエラーが発生しました。" & vbCrLf & vbCrLf &
                                        " Code={0}" & vbCrLf &
                                        " Reason={1}",
                                        Err.Number,
                                        Err.Description)
                MessageBox.Show(msg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Returning the empty table makes SetDataToTable see zero rows. It then copies
                ' nothing and leaves the form open.
                Return retTable
            End Try
            '該当データが無いならテーブルをまっさらに
            If ds.Tables(0).Rows.Count = 0 Then
                ' A zero-row result returns the column-less retTable rather than ds.Tables(0).
                ' SetDataToTable only checks Rows.Count, so both give it the same outcome.
                Return retTable
            End If
            ' One or more rows are returned as fetched, with no check for duplicates.
            ' SetDataToTable acts only when the count is exactly one.
            retTable = ds.Tables(0)
        Catch ex As Exception
            ' This outer handler catches failures before the query runs, such as a missing current
            ' cell or a cell whose Value is Nothing. It reports them with this function's name and
            ' then returns the empty retTable.
            Dim msg = String.Format("{0}({1}関数)でエラーが発生しました。" & vbCrLf & vbCrLf &
                                    " Code={2}" & vbCrLf &
                                    " Reason={3}",
                                    GAMEN_ID, "NEAG43_GetDataFromMDB",
                                    Err.Number,
                                    Err.Description)
            MessageBox.Show(msg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' This is reached after a successful fill or after the outer Catch. In both cases the
        ' caller receives a non-Nothing DataTable.
        Return retTable
    End Function

    ''' **********************************************************************************
    '''   処理概要: データをテーブルにセット
    ''' ----------------------------------------------------------------------------------
    '''  @param none
    '''  @return none
    ''' ----------------------------------------------------------------------------------
    Private Sub NEAG43_SetDataToTable()
        ' A failure anywhere in the field copy below lands in this Try's Catch. Fields already
        ' assigned before the failure keep their new values.
        Try

            ' Every path of GetDataFromMDB returns a DataTable, so Rows.Count can be read without
            ' a Nothing check.
            Dim selectTable As DataTable = NEAG43_GetDataFromMDB()

            ' With zero rows, or more than one row, nothing is copied and the form stays open. The
            ' user can then choose another row or cancel.
            If selectTable.Rows.Count = 1 Then
                Dim dr As DataRow = selectTable.Rows(0)
                ' IsDBNull is given the result of ToString, which is a String, so the IIf yields
                ' the column text. A DBNull column's ToString is "", so "" is what gets stored.
                ' Every text field below follows this same pattern.
                NEA_Comn.g_tblJikyuTbl.tblHKNNo = IIf(IsDBNull(dr("保険者番号").ToString), "", dr("保険者番号").ToString)
                NEA_Comn.g_tblJikyuTbl.tblHiHKNNo = IIf(IsDBNull(dr("被保険者番号").ToString), "", dr("被保険者番号").ToString)
                ' Numeric fields follow a different rule. Empty text, including a DBNull column,
                ' becomes 0; otherwise Integer.Parse must succeed. For example, "" gives 0 and
                ' "1500" gives 1500.
                If String.IsNullOrEmpty(dr("異動年月日").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblIDoYMD = 0
                Else
                    ' Text such as "12.5", or a number beyond the Integer range, makes
                    ' Integer.Parse throw. The outer Catch then reports it with the earlier fields
                    ' already written.
                    NEA_Comn.g_tblJikyuTbl.tblIDoYMD = Integer.Parse(dr("異動年月日").ToString)
                End If
                If NEA_Comn.g_tblJikyuTbl.tblIDoYMD.ToString.TrimEnd("0"c).Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblIDoYMD = 0
                End If
                NEA_Comn.g_tblJikyuTbl.tblKiSaiHKNNo = IIf(IsDBNull(dr("証記載保険者番号").ToString), "", dr("証記載保険者番号").ToString)
                NEA_Comn.g_tblJikyuTbl.tblIDoKbn = IIf(IsDBNull(dr("異動区分").ToString), "", dr("異動区分").ToString)
                NEA_Comn.g_tblJikyuTbl.tblIDoJiYu = IIf(IsDBNull(dr("異動事由").ToString), "", dr("異動事由").ToString)
                NEA_Comn.g_tblJikyuTbl.tblTeiseiYMD = IIf(IsDBNull(dr("訂正日").ToString), "", dr("訂正日").ToString)
                NEA_Comn.g_tblJikyuTbl.tblTeiseiKbn = IIf(IsDBNull(dr("訂正区分").ToString), "", dr("訂正区分").ToString)
                NEA_Comn.g_tblJikyuTbl.tblHiHKNKaNa = IIf(IsDBNull(dr("氏名カナ").ToString), "", dr("氏名カナ").ToString)
                NEA_Comn.g_tblJikyuTbl.tblBirthday = IIf(IsDBNull(dr("生年月日").ToString), "", dr("生年月日").ToString)
                ' Empty dates and dates made only of zeros are blanked. For example,
                ' "00000000".TrimEnd("0") is "", so the field becomes "", while "10" trims to "1"
                ' and is passed on.
                If NEA_Comn.g_tblJikyuTbl.tblBirthday.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblBirthday = ""
                Else
                    ' A value with any nonzero digit is passed to NEAG41.ToJapaneseTime with the
                    ' field itself as the argument. What ends up stored is decided by that method.
                    ' Every date field below uses the same blank-or-pass rule.
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblBirthday)
                End If
                NEA_Comn.g_tblJikyuTbl.tblSex = IIf(IsDBNull(dr("性別").ToString), "", dr("性別").ToString)
                NEA_Comn.g_tblJikyuTbl.tblSKAKGetYMD = IIf(IsDBNull(dr("資格取得日").ToString), "", dr("資格取得日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblSKAKGetYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblSKAKGetYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblSKAKGetYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblSKAKLosYMD = IIf(IsDBNull(dr("資格喪失日").ToString), "", dr("資格喪失日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblSKAKLosYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblSKAKLosYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblSKAKLosYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblRJNSiCyoSNNo = IIf(IsDBNull(dr("老人保健市町村").ToString), "", dr("老人保健市町村").ToString)
                NEA_Comn.g_tblJikyuTbl.tblRJNJuKyuNo = IIf(IsDBNull(dr("老人保健受給者").ToString), "", dr("老人保健受給者").ToString)
                NEA_Comn.g_tblJikyuTbl.tblKHIFutanNo = IIf(IsDBNull(dr("公費負担者番号").ToString), "", dr("公費負担者番号").ToString)
                NEA_Comn.g_tblJikyuTbl.tblSNSeiSBT = IIf(IsDBNull(dr("申請種別").ToString), "", dr("申請種別").ToString)
                NEA_Comn.g_tblJikyuTbl.tblHNSNSeiKBN = IIf(IsDBNull(dr("変更申請").ToString), "", dr("変更申請").ToString)
                NEA_Comn.g_tblJikyuTbl.tblSNSeiYMD = IIf(IsDBNull(dr("申請日").ToString), "", dr("申請日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblSNSeiYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblSNSeiYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblSNSeiYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblMYoKaiGKBN = IIf(IsDBNull(dr("みなし区分").ToString), "", dr("みなし区分").ToString)
                NEA_Comn.g_tblJikyuTbl.tblYoKaiGKBN = IIf(IsDBNull(dr("要介護区分").ToString), "", dr("要介護区分").ToString)
                NEA_Comn.g_tblJikyuTbl.tblNyuKoStrYMD = IIf(IsDBNull(dr("認定開始日").ToString), "", dr("認定開始日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblNyuKoStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblNyuKoStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblNyuKoStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblNyuKoEndYMD = IIf(IsDBNull(dr("認定終了日").ToString), "", dr("認定終了日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblNyuKoEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblNyuKoEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblNyuKoEndYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblKoHiFTJGNum = IIf(IsDBNull(dr("公費負担上限").ToString), "", dr("公費負担上限").ToString)
                NEA_Comn.g_tblJikyuTbl.tblSaKuSeiKBN = IIf(IsDBNull(dr("計画作成区分").ToString), "", dr("計画作成区分").ToString)
                NEA_Comn.g_tblJikyuTbl.tblSienJGYSyoNo = IIf(IsDBNull(dr("支援事業所番号").ToString), "", dr("支援事業所番号").ToString)
                NEA_Comn.g_tblJikyuTbl.tblKTKPLNStrYMD = IIf(IsDBNull(dr("計画適用開始日").ToString), "", dr("計画適用開始日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblKTKPLNStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblKTKPLNStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblKTKPLNStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblKTKPLNEndYMD = IIf(IsDBNull(dr("計画適用終了日").ToString), "", dr("計画適用終了日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblKTKPLNEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblKTKPLNEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblKTKPLNEndYMD)
                End If

                ' This uses the empty-to-0 integer rule described above. A blank amount is stored
                ' as 0, so it cannot be told apart from a stored amount of zero.
                If String.IsNullOrEmpty(dr("訪問支給限度額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblHMNGNDGK = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblHMNGNDGK = Integer.Parse(dr("訪問支給限度額").ToString)
                End If
                NEA_Comn.g_tblJikyuTbl.tblHMNGNDStrYMD = IIf(IsDBNull(dr("訪問管理開始日").ToString), "", dr("訪問管理開始日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblHMNGNDStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblHMNGNDStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblHMNGNDStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblHMNGNDEndYMD = IIf(IsDBNull(dr("訪問管理終了日").ToString), "", dr("訪問管理終了日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblHMNGNDEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblHMNGNDEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblHMNGNDEndYMD)
                End If
                If String.IsNullOrEmpty(dr("短期支給限度額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblTNKGNDGK = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblTNKGNDGK = Integer.Parse(dr("短期支給限度額").ToString)
                End If
                NEA_Comn.g_tblJikyuTbl.tblTNKGNDStrYMD = IIf(IsDBNull(dr("短期管理開始日").ToString), "", dr("短期管理開始日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblTNKGNDStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblTNKGNDStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblTNKGNDStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblTNKGNDEndYMD = IIf(IsDBNull(dr("短期管理終了日").ToString), "", dr("短期管理終了日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblTNKGNDEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblTNKGNDEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblTNKGNDEndYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblSKNStrYMD = IIf(IsDBNull(dr("償還開始日").ToString), "", dr("償還開始日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblSKNStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblSKNStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblSKNStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblSKNEndYMD = IIf(IsDBNull(dr("償還終了日").ToString), "", dr("償還終了日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblSKNEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblSKNEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblSKNEndYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblKYFDWNStrYMD = IIf(IsDBNull(dr("給付率引下げ開始日").ToString), "", dr("給付率引下げ開始日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblKYFDWNStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblKYFDWNStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblKYFDWNStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblKYFDWNEndYMD = IIf(IsDBNull(dr("給付率引下げ終了日").ToString), "", dr("給付率引下げ終了日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblKYFDWNEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblKYFDWNEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblKYFDWNEndYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblGenSNSeiKBN = IIf(IsDBNull(dr("減免申請中区分").ToString), "", dr("減免申請中区分").ToString)
                NEA_Comn.g_tblJikyuTbl.tblRiYoKBN = IIf(IsDBNull(dr("利用負担区分").ToString), "", dr("利用負担区分").ToString)
                ' 給付率 must be whole-number text. A rate such as "90" parses to 90, while a
                ' fractional rate would throw and stop the copy at this field.
                If String.IsNullOrEmpty(dr("給付率").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblRiYoKYFRIT = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblRiYoKYFRIT = Integer.Parse(dr("給付率").ToString)
                End If
                NEA_Comn.g_tblJikyuTbl.tblRiYoStrYMD = IIf(IsDBNull(dr("給付率開始日").ToString), "", dr("給付率開始日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblRiYoStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblRiYoStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblRiYoStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblRiYoEndYMD = IIf(IsDBNull(dr("給付率終了日").ToString), "", dr("給付率終了日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblRiYoEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblRiYoEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblRiYoEndYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblHYJNKBN = IIf(IsDBNull(dr("標準負担区分").ToString), "", dr("標準負担区分").ToString)
                If String.IsNullOrEmpty(dr("標準負担額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblHYJNFTNGK = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblHYJNFTNGK = Integer.Parse(dr("標準負担額").ToString)
                End If
                NEA_Comn.g_tblJikyuTbl.tblHYJNStrYMD = IIf(IsDBNull(dr("負担額開始日").ToString), "", dr("負担額開始日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblHYJNStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblHYJNStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblHYJNStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblHYJNEndYMD = IIf(IsDBNull(dr("負担額終了日").ToString), "", dr("負担額終了日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblHYJNEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblHYJNEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblHYJNEndYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblTokSinchuKbn = IIf(IsDBNull(dr("特入申請中区分").ToString), "", dr("特入申請中区分").ToString)
                NEA_Comn.g_tblJikyuTbl.tblTokKaisaKbn = IIf(IsDBNull(dr("特入サービス区分").ToString), "", dr("特入サービス区分").ToString)
                NEA_Comn.g_tblJikyuTbl.tblTokGenTai = IIf(IsDBNull(dr("特入特定減額措置対象").ToString), "", dr("特入特定減額措置対象").ToString)
                If String.IsNullOrEmpty(dr("食費負担限度額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblTokSyokugenGak = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblTokSyokugenGak = Integer.Parse(dr("食費負担限度額").ToString)
                End If
                If String.IsNullOrEmpty(dr("居住費（ユ個）負担限度額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblTokUniKoGenGak = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblTokUniKoGenGak = Integer.Parse(dr("居住費（ユ個）負担限度額").ToString)
                End If
                If String.IsNullOrEmpty(dr("居住費（ユ多）負担限度額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblTokUniJunGenGak = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblTokUniJunGenGak = Integer.Parse(dr("居住費（ユ多）負担限度額").ToString)
                End If
                If String.IsNullOrEmpty(dr("居住費（従個（特養等））負担限度額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblTokJurTokGenGak = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblTokJurTokGenGak = Integer.Parse(dr("居住費（従個（特養等））負担限度額").ToString)
                End If
                If String.IsNullOrEmpty(dr("居住費（従個（老健・療養等））負担限度額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblTokJurRouGenGak = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblTokJurRouGenGak = Integer.Parse(dr("居住費（従個（老健・療養等））負担限度額").ToString)
                End If
                If String.IsNullOrEmpty(dr("居住費（多床室）負担限度額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblTokTatoGenGak = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblTokTatoGenGak = Integer.Parse(dr("居住費（多床室）負担限度額").ToString)
                End If
                If String.IsNullOrEmpty(dr("居住費（新１）負担限度額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblSin1GenGak = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblSin1GenGak = Integer.Parse(dr("居住費（新１）負担限度額").ToString)
                End If
                If String.IsNullOrEmpty(dr("居住費（新２）負担限度額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblSin2GenGak = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblSin2GenGak = Integer.Parse(dr("居住費（新２）負担限度額").ToString)
                End If
                If String.IsNullOrEmpty(dr("居住費（新３）負担限度額").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblSin3GenGak = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblSin3GenGak = Integer.Parse(dr("居住費（新３）負担限度額").ToString)
                End If

                ' The 住所地特例 columns are read only when the result contains them. If they are
                ' absent, tblSyozaitiTSKbn, tblSisetuHKNNo and both date fields keep whatever
                ' values they held before this call; they are not cleared.
                If dr.Table.Columns.Contains("住所地特例対象者区分コード") Then
                    NEA_Comn.g_tblJikyuTbl.tblSyozaitiTSKbn = IIf(IsDBNull(dr("住所地特例対象者区分コード").ToString), "", dr("住所地特例対象者区分コード").ToString)
                    NEA_Comn.g_tblJikyuTbl.tblSisetuHKNNo = IIf(IsDBNull(dr("施設所在保険者番号").ToString), "", dr("施設所在保険者番号").ToString)
                    NEA_Comn.g_tblJikyuTbl.tblSyozaitiStrYMD = IIf(IsDBNull(dr("住所地特例適用開始年月日").ToString), "", dr("住所地特例適用開始年月日").ToString)
                    If NEA_Comn.g_tblJikyuTbl.tblSyozaitiStrYMD.TrimEnd("0").Length = 0 Then
                        NEA_Comn.g_tblJikyuTbl.tblSyozaitiStrYMD = ""
                    Else
                        Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblSyozaitiStrYMD)
                    End If
                    NEA_Comn.g_tblJikyuTbl.tblSyozaitiEndYMD = IIf(IsDBNull(dr("住所地特例適用終了年月日").ToString), "", dr("住所地特例適用終了年月日").ToString)
                    If NEA_Comn.g_tblJikyuTbl.tblSyozaitiEndYMD.TrimEnd("0").Length = 0 Then
                        NEA_Comn.g_tblJikyuTbl.tblSyozaitiEndYMD = ""
                    Else
                        Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblSyozaitiEndYMD)
                    End If
                End If
                ' This and the other columns read without a Contains check must exist in the
                ' result. dr(name) throws for a missing column, and the outer Catch reports it.
                NEA_Comn.g_tblJikyuTbl.tblTokStrYMD = IIf(IsDBNull(dr("特入負担限度額開始日").ToString), "", dr("特入負担限度額開始日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblTokStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblTokStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblTokStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblTokEndYMD = IIf(IsDBNull(dr("特入負担限度額終了日").ToString), "", dr("特入負担限度額終了日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblTokEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblTokEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblTokEndYMD)
                End If
                ' The empty-to-0 rule applies again here, so a blank 軽減率 is stored as 0.
                If String.IsNullOrEmpty(dr("軽減率").ToString) Then
                    NEA_Comn.g_tblJikyuTbl.tblFukuKeigenRt = 0
                Else
                    NEA_Comn.g_tblJikyuTbl.tblFukuKeigenRt = Integer.Parse(dr("軽減率").ToString)
                End If
                NEA_Comn.g_tblJikyuTbl.tblFukuStrYMD = IIf(IsDBNull(dr("軽減率開始日").ToString), "", dr("軽減率開始日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblFukuStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblFukuStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblFukuStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblFukuEndYMD = IIf(IsDBNull(dr("軽減率終了日").ToString), "", dr("軽減率終了日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblFukuEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblFukuEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblFukuEndYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblSyokiboKyotakuServiceRiyo = IIf(IsDBNull(dr("小規模居宅サービス利用").ToString), "", dr("小規模居宅サービス利用").ToString)
                NEA_Comn.g_tblJikyuTbl.tblDouiUmu = IIf(IsDBNull(dr("同意書有無").ToString), "", dr("同意書有無").ToString)
                NEA_Comn.g_tblJikyuTbl.tblOKIHKNNo = IIf(IsDBNull(dr("保険者番号（後期）").ToString), "", dr("保険者番号（後期）").ToString)
                NEA_Comn.g_tblJikyuTbl.tblKOKIHIHKNNo = IIf(IsDBNull(dr("被保険者番号（後期）").ToString), "", dr("被保険者番号（後期）").ToString)
                NEA_Comn.g_tblJikyuTbl.tblKNPHKNNo = IIf(IsDBNull(dr("保険者番号（国保）").ToString), "", dr("保険者番号（国保）").ToString)
                NEA_Comn.g_tblJikyuTbl.tblKNPHIHKNNo = IIf(IsDBNull(dr("被保険者証番号（国保）").ToString), "", dr("被保険者証番号（国保）").ToString)
                NEA_Comn.g_tblJikyuTbl.tblKNPKJNNo = IIf(IsDBNull(dr("個人番号（国保）").ToString), "", dr("個人番号（国保）").ToString)

                ' The 二次予防 fields are guarded like the 住所地特例 ones. When the column is absent,
                ' tblYobouKBN, tblYobouStrYMD and tblYobouEndYMD keep their previous values.
                If dr.Table.Columns.Contains("二次予防事業区分コード") Then
                    NEA_Comn.g_tblJikyuTbl.tblYobouKBN = IIf(IsDBNull(dr("二次予防事業区分コード").ToString), "", dr("二次予防事業区分コード").ToString)
                    NEA_Comn.g_tblJikyuTbl.tblYobouStrYMD = IIf(IsDBNull(dr("二次予防事業有効期間開始年月日").ToString), "", dr("二次予防事業有効期間開始年月日").ToString)
                    If NEA_Comn.g_tblJikyuTbl.tblYobouStrYMD.TrimEnd("0").Length = 0 Then
                        NEA_Comn.g_tblJikyuTbl.tblYobouStrYMD = ""
                    Else
                        Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblYobouStrYMD)
                    End If
                    NEA_Comn.g_tblJikyuTbl.tblYobouEndYMD = IIf(IsDBNull(dr("二次予防事業有効期間終了年月日").ToString), "", dr("二次予防事業有効期間終了年月日").ToString)
                    If NEA_Comn.g_tblJikyuTbl.tblYobouEndYMD.TrimEnd("0").Length = 0 Then
                        NEA_Comn.g_tblJikyuTbl.tblYobouEndYMD = ""
                    Else
                        Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblYobouEndYMD)
                    End If
                End If

                ' This is read unconditionally, unlike the two guarded groups above. A result
                ' without this column throws and abandons the rest of the copy.
                NEA_Comn.g_tblJikyuTbl.tblNiwariStrYMD = IIf(IsDBNull(dr("二割負担適用開始年月日").ToString), "", dr("二割負担適用開始年月日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblNiwariStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblNiwariStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblNiwariStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblNiwariEndYMD = IIf(IsDBNull(dr("二割負担適用終了年月日").ToString), "", dr("二割負担適用終了年月日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblNiwariEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblNiwariEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblNiwariEndYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblSanwariStrYMD = IIf(IsDBNull(dr("三割負担適用開始年月日").ToString), "", dr("三割負担適用開始年月日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblSanwariStrYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblSanwariStrYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblSanwariStrYMD)
                End If
                NEA_Comn.g_tblJikyuTbl.tblSanwariEndYMD = IIf(IsDBNull(dr("三割負担適用終了年月日").ToString), "", dr("三割負担適用終了年月日").ToString)
                If NEA_Comn.g_tblJikyuTbl.tblSanwariEndYMD.TrimEnd("0").Length = 0 Then
                    NEA_Comn.g_tblJikyuTbl.tblSanwariEndYMD = ""
                Else
                    Call NEAG41.ToJapaneseTime(NEA_Comn.g_tblJikyuTbl.tblSanwariEndYMD)
                End If
                ' The postal code is copied as plain text, using the same ToString rule as the
                ' other text fields, with no formatting or check.
                NEA_Comn.g_tblJikyuTbl.tblPostCode = IIf(IsDBNull(dr("住所地郵便番号").ToString), "", dr("住所地郵便番号").ToString)

                ' The flag is set only after every field has been copied. An exception anywhere
                ' above skips this line and Close, so the flag keeps its previous value while
                ' g_tblJikyuTbl may already be partly overwritten.
                NEA_Comn.g_intTeiseiInfKbn = 2
                ' The form closes only on a complete single-record copy. After an error, or with a
                ' zero or multi-row result, it stays open.
                Me.Close()
            End If
        Catch ex As Exception
            ' Exceptions that reach this handler come from reading or parsing the fetched row.
            ' Query errors are already reported inside GetDataFromMDB, which then returns an empty
            ' table.
            Dim msg = String.Format("{0}({1}関数)でエラーが発生しました。" & vbCrLf & vbCrLf &
                                                   " Code={2}" & vbCrLf &
                                                   " Reason={3}",
                                                   GAMEN_ID, "NEAG43_SetDataToTable",
                                                   Err.Number,
                                                   Err.Description)
            MessageBox.Show(msg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
