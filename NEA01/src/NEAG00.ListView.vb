' Fills the form's list view lstListView with rows read through ADODB, choosing the columns, the
' SQL and the row layout from the tree node key passed in, then sets which toolbar buttons and
' menu items are enabled. A six-character key is handled by the first Select Case, which lists
' either unsent rows (TRANSKBN '0') or sent batches grouped by transfer date (TRANSKBN '1') for
' the number held in strHihknNo. A longer key matches nothing there and is handled by the second
' Select Case, which uses the key's first six characters and takes strNode as the TRANSDATE of one
' sent batch, then calls FirstRowSelectedInListView. Each branch closes and replaces a shared
' recordset field such as g_retNEAG01 or g_retNEAG01_S, and that recordset stays assigned after
' the call. Any runtime error jumps to one handler that returns False and shows a message box.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns True unless a runtime error occurs. strNodeKey selects the branch: an exact
    ''' six-character key such as "R1C1C1" is matched by the first Select Case, and a longer key
    ''' whose first six characters match is handled by the second one. strNode is read only in the
    ''' second Select, where it becomes the TRANSDATE filter. Neither ByRef argument is assigned
    ''' here, and the number used to filter rows comes from the field strHihknNo, not from the
    ''' arguments.
    ''' </summary>
    Public Function NEAG00_List_View(ByRef strNodeKey As String, ByRef strNode As String) As Boolean
        ' Any error raised after this point jumps to NEAG00_List_View_Err, including a database
        ' error from NEA_GetMdbRcd and a failed conversion of a field value. Rows already added to
        ' lstListView and toolbar states already set are left as they are when that happens.
        On Error GoTo NEAG00_List_View_Err
        ' One variable serves every row in every branch: each branch points it at the row just
        ' added, fills that row and sets it to Nothing at the end, which drops the reference
        ' without removing the row.
        Dim listViewItem1 As System.Windows.Forms.ListViewItem
        Dim g_SQL As String
        ' Holds the display label for a code on the current row: the creation kind in the R1C1
        ' branches and the correction kind in the R1C5 branches. It is reassigned before each use,
        ' so no label carries over from one row to the next.
        Dim strSakuseiKbn As String
        ' Loop counter only; the loops move through the recordset with MoveNext and never read
        ' fields by intCount.
        Dim intCount As Integer = 0
        ' Scratch strings used only by the R1C9C1 branch and the second-pass R1C9C2 branch, which
        ' build every cell value before the row is added.
        Dim strKokuhoHncNo As String = String.Empty
        Dim strSinryoYM_S As String = String.Empty
        Dim strSinryoYM_E As String = String.Empty
        Dim strSAKUSEIYMD As String = String.Empty
        Dim strCREDATE As String = String.Empty           '作成日付
        ' Scratch strings used only by the first-pass R1C9C2 branch, for the transfer date-time
        ' and the target year-month of each row.
        Dim strWork As String = String.Empty
        Dim strWork_S As String = String.Empty
        ' Preset to success; only the error handler sets the result to False.
        NEAG00_List_View = True


        ' Rows are removed before any branch runs, but columns are not; each branch replaces the
        ' columns itself. For a key that matches no branch in either Select the list ends up empty
        ' under the previous headers, and the toolbar and menus keep their earlier state.
        lstListView.Items.Clear()

        ' First dispatch: keys ending in C1 list unsent rows (TRANSKBN '0') and keys ending in C2
        ' list sent batches (TRANSKBN '1'). Matching is exact, so a key longer than six characters
        ' falls to Case Else here and is handled by the second Select Case below.
        Select Case strNodeKey
            Case "R1C1C1"   'CSV

                With lstListView
                    .Columns.Clear()
                    ' Column 0 has zero width, so the item's own text (always empty here) is
                    ' hidden and the visible data starts at subitem 1; every subitem index written
                    ' below depends on this hidden first column.
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "対象年月", 96)
                    .Columns.Add("", "作成区分", 80)
                    .Columns.Add("", "被保険者番号", 112)
                    .Columns.Add("", "被保険者氏名", 152)
                    .Columns.Add("", "入力日時", 240)
                End With

                ' Closes the recordset left in the shared field by an earlier call before the
                ' field is reused; the Nothing check covers the first call, when no recordset has
                ' been assigned yet.
                If g_retNEAG01 IsNot Nothing AndAlso g_retNEAG01.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG01.Close()
                g_retNEAG01 = New ADODB.Recordset

                ' Lists the unsent rows (TRANSKBN '0') of N9001_KYUFUTBL for the number in
                ' strHihknNo.
                g_SQL = "SELECT N9001_SYORIYM,"
                g_SQL = g_SQL & "N9001_SAKUSEIKBN,"
                g_SQL = g_SQL & "N9001_HIHKNNO,"
                g_SQL = g_SQL & "N9001_HIHKNNAME,"
                g_SQL = g_SQL & "N9001_CREDATE "
                g_SQL = g_SQL & "FROM N9001_KYUFUTBL  "
                g_SQL = g_SQL & "WHERE N9001_TRANSKBN='0' "

                ' Single quotes in strHihknNo are doubled so the value stays inside its quoted
                ' literal; O'X becomes O''X. The literal for RECSEQ is opened here and closed by
                ' the leading quote of the next line, so rows whose RECSEQ is '0099' are left out.
                g_SQL = g_SQL & " AND N9001_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' AND N9001_RECSEQ<>'0099"

                ' Grouping on all five selected columns collapses repeated detail rows, so each
                ' distinct combination of year-month, kind, number, name and creation time gives
                ' exactly one list row.
                g_SQL = g_SQL & "' GROUP BY N9001_SYORIYM,"
                g_SQL = g_SQL & "N9001_SAKUSEIKBN,"
                g_SQL = g_SQL & "N9001_HIHKNNO,"
                g_SQL = g_SQL & "N9001_HIHKNNAME,"
                g_SQL = g_SQL & "N9001_CREDATE  "
                ' Rows come out by processing year-month, then number, then creation time, and the
                ' list shows them in that order.
                g_SQL = g_SQL & "ORDER BY N9001_SYORIYM,"
                g_SQL = g_SQL & "N9001_HIHKNNO,"
                g_SQL = g_SQL & "N9001_CREDATE"

                ' The recordset returned by NEA_GetMdbRcd replaces the one created just above and
                ' stays in g_retNEAG01 after this method ends.
                g_retNEAG01 = NEA_GetMdbRcd(g_SQL)

                ' Rows are listed only when RecordCount is positive; a count of 0, or -1 when the
                ' cursor cannot report a count, takes the Else branch and leaves the list empty.
                If g_retNEAG01.RecordCount > 0 Then

                    ' Runs exactly RecordCount times starting from the current record, so it
                    ' relies on the returned recordset being positioned on its first row.
                    For intCount = 1 To g_retNEAG01.RecordCount
                        ' A new item added with empty text has exactly one subitem, the item text
                        ' itself, so on a fresh row the Count checks below fail and the Insert
                        ' branches run, appending subitems 1 to 5 in order.
                        listViewItem1 = lstListView.Items.Add("")

                        ' Maps the stored creation-kind code to its label: "1", "2" and "3" become
                        ' 新規, 修正 and 取消, and any other value, blank included, shows an empty cell.
                        Select Case g_retNEAG01.Fields("N9001_SAKUSEIKBN").Value
                            Case "1" : strSakuseiKbn = "新規"
                            Case "2" : strSakuseiKbn = "修正"
                            Case "3" : strSakuseiKbn = "取消"
                            Case Else : strSakuseiKbn = ""
                        End Select

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                ' Splits the year-month by position: a six-character value
                                ' "ABCDEF" shows as "ABCD年EF月". Right always takes the last two
                                ' characters, so a five-character "ABCDE" would show "ABCD年DE月".
                                .SubItems(1).Text = Strings.Left(g_retNEAG01.Fields("N9001_SYORIYM").Value, 4) & "年" & Strings.Right(g_retNEAG01.Fields("N9001_SYORIYM").Value, 2) & "月"
                            Else
                                ' Inserting at index 1 works because the fresh item has exactly
                                ' one subitem; inserting at an index greater than Count raises an
                                ' error.
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Strings.Left(g_retNEAG01.Fields("N9001_SYORIYM").Value, 4) & "年" & Strings.Right(g_retNEAG01.Fields("N9001_SYORIYM").Value, 2) & "月"))
                            End If
                            'subitem:2
                            If .SubItems.Count > 2 Then
                                .SubItems(2).Text = strSakuseiKbn
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strSakuseiKbn))
                            End If
                            'subitem:3
                            If .SubItems.Count > 3 Then
                                ' The number is written with no DBNull check, so listed rows must
                                ' carry a value here; a null would raise a conversion error and
                                ' end in the handler.
                                .SubItems(3).Text = g_retNEAG01.Fields("N9001_HIHKNNO").Value
                            Else
                                .SubItems.Insert(3, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, g_retNEAG01.Fields("N9001_HIHKNNO").Value))
                            End If
                            'subitem:4
                            If .SubItems.Count > 4 Then
                                ' IIf evaluates both arguments, but only the chosen one reaches
                                ' the cell, so a DBNull name shows as an empty string instead of
                                ' raising a conversion error.
                                .SubItems(4).Text = IIf(IsDBNull(g_retNEAG01.Fields("N9001_HIHKNNAME").Value) = True, "", g_retNEAG01.Fields("N9001_HIHKNNAME").Value)
                            Else
                                .SubItems.Insert(4, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, IIf(IsDBNull(g_retNEAG01.Fields("N9001_HIHKNNAME").Value) = True, "", g_retNEAG01.Fields("N9001_HIHKNNAME").Value)))
                            End If

                            'subitem:5
                            If .SubItems.Count > 5 Then
                                ' The creation time is passed to FormatDate with a pattern of
                                ' year, month, day, 24-hour hour, minute and second, each followed
                                ' by its kanji unit.
                                .SubItems(5).Text = FormatDate(g_retNEAG01.Fields("N9001_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(5, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG01.Fields("N9001_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If

                        End With

                        ' Advancing must stay the last step of each pass; without it every list
                        ' row would repeat the first record.
                        g_retNEAG01.MoveNext()
                    Next

                    ' With unsent rows present, toolbar indexes 0, 4, 1, 2 and 5 are enabled and
                    ' index 7 is disabled; indexes 3 and 6 are never touched anywhere in this
                    ' method.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = True  '削除
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み


                    ' The menu items follow the toolbar: every action on existing rows is enabled
                    ' and CSV reading is disabled.
                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = True '取消訂正処理
                    mnuExlPrint.Enabled = True       'Excel作成処理
                    mnuDataSend.Enabled = True       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False        ' CSV読込
                Else

                    ' With no unsent rows only creation stays available: toolbar item 0 and the
                    ' general data creation menu are enabled, and every action that needs existing
                    ' rows is disabled.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False        ' CSV読込
                End If

                ' Drops the last row reference; the rows themselves stay in lstListView.
                listViewItem1 = Nothing
            ' Lists the sent batches of N9001_KYUFUTBL, one row per transfer date and target
            ' year-month, newest transfer first.
            Case "R1C1C2"   'CSV送信

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                    ' A trailing zero-width column is declared, but no subitem 3 is written for
                    ' it, so it stays blank on every row.
                    .Columns.Add("", "", 0)
                End With

                ' Same close-before-reuse step as in R1C1C1, on the field that holds sent batches.
                If g_retNEAG01_S IsNot Nothing AndAlso g_retNEAG01_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG01_S.Close()
                g_retNEAG01_S = New ADODB.Recordset

                ' Only TRANSDATE and SINSAYM are read; the grouping below turns many sent detail
                ' rows into one row per batch.
                g_SQL = "SELECT N9001_SINSAYM,"
                g_SQL = g_SQL & "N9001_TRANSDATE "
                g_SQL = g_SQL & "FROM N9001_KYUFUTBL  "
                g_SQL = g_SQL & "WHERE N9001_TRANSKBN='1' "

                g_SQL = g_SQL & " AND N9001_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' AND N9001_RECSEQ<>'0099"

                ' Grouping by transfer date and target year-month gives one row per distinct pair,
                ' so two batches sharing a transfer date but not a year-month appear as two rows.
                g_SQL = g_SQL & "' GROUP BY N9001_TRANSDATE,"
                g_SQL = g_SQL & "N9001_SINSAYM "
                ' Newest transfer first, so the most recent batch is the top row.
                g_SQL = g_SQL & "ORDER BY N9001_TRANSDATE DESC"

                g_retNEAG01_S = NEA_GetMdbRcd(g_SQL)

                ' A count of 0 or -1 takes the Else branch, which disables every action handled
                ' here.
                If g_retNEAG01_S.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG01_S.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                ' The transfer date-time is formatted with the same
                                ' second-precision pattern used for creation times elsewhere.
                                .SubItems(1).Text = FormatDate(g_retNEAG01_S.Fields("N9001_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG01_S.Fields("N9001_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If
                            'subitem:2
                            If .SubItems.Count > 2 Then
                                ' SINSAYM is rebuilt as year/month before formatting: "ABCDEF"
                                ' becomes "ABCD/EF", which FormatDate receives with a
                                ' year-and-month pattern.
                                .SubItems(2).Text = FormatDate(Strings.Left(g_retNEAG01_S.Fields("N9001_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG01_S.Fields("N9001_SINSAYM").Value, 2), "yyyy年MM月")
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(Strings.Left(g_retNEAG01_S.Fields("N9001_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG01_S.Fields("N9001_SINSAYM").Value, 2), "yyyy年MM月")))
                            End If
                        End With

                        g_retNEAG01_S.MoveNext()
                    Next

                    ' For sent batches only toolbar item 5 stays usable; creation, deletion, CSV
                    ' creation, printing and CSV import are all disabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み


                    mnuFileDataCreate.Enabled = False  '汎用データ作成
                    mnuDeleteRevision.Enabled = False  '取消訂正処理
                    mnuExlPrint.Enabled = False        'Excel作成処理
                    mnuDataSend.Enabled = False        'データ送信
                    ' Data deletion is the only menu action left enabled while sent batches exist.
                    mnuDataDelete.Enabled = True       'データ削除
                    mnuCSVRead.Enabled = False         ' CSV読込
                Else

                    ' No sent batches: every toolbar and menu item handled here is disabled.
                    tbToolbar.Items(0).Enabled = False '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み


                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the unsent rows of N9003_KAGOTBL, one row per distinct creation time.
            Case "R1C3C1"   '設定簿用出力
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    ' One visible column, wide enough for the full date-time text, sits between
                    ' two zero-width columns.
                    .Columns.Add("", "入力日時", 400)
                    .Columns.Add("", "", 0)
                End With

                ' Closes any open recordset left in g_retNEAG02 by an earlier call before the
                ' field is replaced.
                If g_retNEAG02 IsNot Nothing AndAlso g_retNEAG02.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG02.Close()
                g_retNEAG02 = New ADODB.Recordset

                g_SQL = "SELECT N9003_CREDATE "
                g_SQL = g_SQL & "FROM N9003_KAGOTBL WHERE N9003_TRANSKBN='0' "
                ' Grouping by CREDATE alone gives one row per creation time; with no ORDER BY the
                ' row order is whatever the database returns.
                g_SQL = g_SQL & " AND N9003_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9003_CREDATE "

                g_retNEAG02 = NEA_GetMdbRcd(g_SQL)

                ' Here the toolbar and menus are set before the rows are listed; the order is
                ' harmless because the loop reads neither.
                If g_retNEAG02.RecordCount > 0 Then

                    ' Creation is disabled while unsent rows exist, unlike the R1C1C1 branch,
                    ' which keeps it enabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = True  '削除
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み


                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = True  '取消訂正処理
                    mnuExlPrint.Enabled = True        'Excel作成処理
                    mnuDataSend.Enabled = True        'データ送信
                    mnuDataDelete.Enabled = True      'データ削除
                    mnuCSVRead.Enabled = False        ' CSV読込

                    ' Each record becomes one row whose only visible cell is its formatted
                    ' creation time at subitem 1.
                    For intCount = 1 To g_retNEAG02.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG02.Fields("N9003_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG02.Fields("N9003_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If

                        End With

                        g_retNEAG02.MoveNext()
                    Next
                Else

                    ' With no unsent rows this branch also enables CSV import through toolbar item
                    ' 7 and mnuCSVRead; it is the only first-pass branch that turns them on.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = True  'CSV取り込み


                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = True        ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the sent batches of N9003_KAGOTBL, newest transfer first.
            Case "R1C3C2"   '設定簿用出力 CSV送信
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                    .Columns.Add("", "", 0)
                End With
                ' There is no Nothing check and no new recordset before State is read, so
                ' g_retNEAG02_S must already hold a recordset object; if it is Nothing, reading
                ' State raises an error that reaches the handler.
                If g_retNEAG02_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG02_S.Close()

                g_SQL = "SELECT N9003_CREDATE,"
                g_SQL = g_SQL & "N9003_TRANSDATE,"
                g_SQL = g_SQL & "N9003_SINSAYM "
                g_SQL = g_SQL & "FROM N9003_KAGOTBL WHERE N9003_TRANSKBN='1' "
                ' Grouping includes CREDATE, so each distinct combination of transfer date,
                ' year-month and creation time gives its own row even though the creation time is
                ' not shown.
                g_SQL = g_SQL & " AND N9003_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9003_CREDATE,N9003_TRANSDATE,N9003_SINSAYM "
                g_SQL = g_SQL & "ORDER BY N9003_TRANSDATE DESC"

                g_retNEAG02_S = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG02_S.RecordCount > 0 Then
                    ' Moves to the first record explicitly, so the loop always starts from the top
                    ' whatever position the returned recordset had.
                    g_retNEAG02_S.MoveFirst()

                    For intCount = 1 To g_retNEAG02_S.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG02_S.Fields("N9003_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG02_S.Fields("N9003_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If
                            'subitem:2
                            If .SubItems.Count > 2 Then
                                .SubItems(2).Text = FormatDate(Strings.Left(g_retNEAG02_S.Fields("N9003_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG02_S.Fields("N9003_SINSAYM").Value, 2), "yyyy年MM月")
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(Strings.Left(g_retNEAG02_S.Fields("N9003_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG02_S.Fields("N9003_SINSAYM").Value, 2), "yyyy年MM月")))
                            End If
                        End With

                        g_retNEAG02_S.MoveNext()
                    Next

                    ' Same state as the other sent-batch branches: only toolbar item 5 and data
                    ' deletion stay enabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False    '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込

                Else

                    tbToolbar.Items(0).Enabled = False '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If
            ' Lists the unsent rows of N9002_SAISINTBL, one row per distinct creation time.
            Case "R1C2C1"   '再審査等連絡表
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "入力日時", 400)
                    .Columns.Add("", "", 0)
                End With

                ' Closes the previous recordset in g_retNEAG03, when one exists and is open,
                ' before replacing it.
                If g_retNEAG03 IsNot Nothing AndAlso g_retNEAG03.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG03.Close()
                g_retNEAG03 = New ADODB.Recordset

                g_SQL = "SELECT N9002_CREDATE "
                g_SQL = g_SQL & "FROM N9002_SAISINTBL WHERE N9002_TRANSKBN='0' "
                ' Rows are filtered on HOKENSYANO with the doubled-quote value of strHihknNo;
                ' grouping by CREDATE alone makes one row per creation time, in no set order.
                g_SQL = g_SQL & " AND N9002_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9002_CREDATE "

                g_retNEAG03 = NEA_GetMdbRcd(g_SQL)

                ' Toolbar and menus are set before listing, as in R1C3C1; with rows present
                ' creation is disabled and the actions on existing rows are enabled.
                If g_retNEAG03.RecordCount > 0 Then

                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = True  '削除
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = True '取消訂正処理
                    mnuExlPrint.Enabled = True       'Excel作成処理
                    mnuDataSend.Enabled = True       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込

                    ' Each record yields one row with the creation time in subitem 1.
                    For intCount = 1 To g_retNEAG03.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG03.Fields("N9002_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG03.Fields("N9002_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If

                        End With

                        g_retNEAG03.MoveNext()
                    Next
                Else

                    ' No unsent rows: only creation, toolbar item 0 and mnuFileDataCreate, stays
                    ' enabled, and CSV import stays disabled.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the sent batches of N9002_SAISINTBL, newest transfer first.
            Case "R1C2C2"   '再審査等連絡表 'CSV送信
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                    .Columns.Add("", "", 0)
                End With

                ' Assumes g_retNEAG03_S already holds a recordset object, since State is read with
                ' no Nothing check.
                If g_retNEAG03_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG03_S.Close()

                g_SQL = "SELECT N9002_TRANSDATE, "
                g_SQL = g_SQL & "N9002_SINSAYM,"
                g_SQL = g_SQL & "N9002_CREDATE  "
                g_SQL = g_SQL & "FROM N9002_SAISINTBL WHERE N9002_TRANSKBN='1' "
                ' Grouping on transfer date, year-month and creation time yields one row per
                ' distinct triple; only the first two are displayed.
                g_SQL = g_SQL & " AND N9002_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9002_TRANSDATE,N9002_SINSAYM,N9002_CREDATE "
                g_SQL = g_SQL & "ORDER BY N9002_TRANSDATE DESC"

                g_retNEAG03_S = NEA_GetMdbRcd(g_SQL)

                ' MoveFirst makes the loop start from the first record.
                If g_retNEAG03_S.RecordCount > 0 Then
                    g_retNEAG03_S.MoveFirst()

                    For intCount = 1 To g_retNEAG03_S.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG03_S.Fields("N9002_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG03_S.Fields("N9002_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If
                            'subitem:2
                            If .SubItems.Count > 2 Then
                                .SubItems(2).Text = FormatDate(Strings.Left(g_retNEAG03_S.Fields("N9002_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG03_S.Fields("N9002_SINSAYM").Value, 2), "yyyy年MM月")
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(Strings.Left(g_retNEAG03_S.Fields("N9002_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG03_S.Fields("N9002_SINSAYM").Value, 2), "yyyy年MM月")))
                            End If
                        End With

                        g_retNEAG03_S.MoveNext()
                    Next

                    ' Sent batches exist: only toolbar item 5 and data deletion are enabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = True      'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else

                    tbToolbar.Items(0).Enabled = False '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If
            ' Lists the unsent rows of N9005_CMSARVTBL, one row per distinct creation time.
            Case "R1C4C1"   'CM作成依頼書
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "入力日時", 400)
                    .Columns.Add("", "", 0)
                End With

                ' Closes any open recordset left in g_retNEAG11 before the field is reused.
                If g_retNEAG11 IsNot Nothing AndAlso g_retNEAG11.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG11.Close()
                g_retNEAG11 = New ADODB.Recordset

                g_SQL = "SELECT N9005_CREDATE "
                g_SQL = g_SQL & "FROM N9005_CMSARVTBL WHERE N9005_TRANSKBN='0' "
                ' Grouped by CREDATE only, with no ORDER BY, so row order is left to the database.
                g_SQL = g_SQL & " AND N9005_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9005_CREDATE "

                g_retNEAG11 = NEA_GetMdbRcd(g_SQL)

                ' With rows present creation is disabled and deletion, CSV creation, printing and
                ' item 5 are enabled, all set before the rows are listed.
                If g_retNEAG11.RecordCount > 0 Then

                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = True  '削除
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = True '取消訂正処理
                    mnuExlPrint.Enabled = True       'Excel作成処理
                    mnuDataSend.Enabled = True       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込

                    For intCount = 1 To g_retNEAG11.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1

                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG11.Fields("N9005_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG11.Fields("N9005_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If
                        End With

                        g_retNEAG11.MoveNext()
                    Next
                Else

                    ' No unsent rows: only creation remains enabled.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the sent batches of N9005_CMSARVTBL, newest transfer first.
            Case "R1C4C2"   'CM作成依頼書 'CSV送信
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                    .Columns.Add("", "", 0)
                End With

                ' Relies on g_retNEAG11_S already holding a recordset object, because State is
                ' read without a Nothing check.
                If g_retNEAG11_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG11_S.Close()

                g_SQL = "SELECT N9005_TRANSDATE, "
                g_SQL = g_SQL & "N9005_SINSAYM,"
                g_SQL = g_SQL & "N9005_CREDATE  "
                g_SQL = g_SQL & "FROM N9005_CMSARVTBL WHERE N9005_TRANSKBN='1' "
                ' Including CREDATE in the grouping gives a separate row for each creation time
                ' within one transfer date and year-month.
                g_SQL = g_SQL & " AND N9005_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9005_TRANSDATE,N9005_SINSAYM,N9005_CREDATE "
                g_SQL = g_SQL & "ORDER BY N9005_TRANSDATE DESC"

                g_retNEAG11_S = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG11_S.RecordCount > 0 Then
                    g_retNEAG11_S.MoveFirst()

                    For intCount = 1 To g_retNEAG11_S.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG11_S.Fields("N9005_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG11_S.Fields("N9005_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If
                            'subitem:2
                            If .SubItems.Count > 2 Then
                                .SubItems(2).Text = FormatDate(Strings.Left(g_retNEAG11_S.Fields("N9005_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG11_S.Fields("N9005_SINSAYM").Value, 2), "yyyy年MM月")
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(Strings.Left(g_retNEAG11_S.Fields("N9005_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG11_S.Fields("N9005_SINSAYM").Value, 2), "yyyy年MM月")))
                            End If
                        End With

                        g_retNEAG11_S.MoveNext()
                    Next

                    ' Sent batches present: toolbar item 5 and data deletion only.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = True      'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else

                    tbToolbar.Items(0).Enabled = False '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If
            ' Lists the unsent rows of N9004_TEISEITBL with correction date, correction kind,
            ' number, kana name and creation time.
            Case "R1C5C1"   '訂正連絡票
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    ' Five visible columns follow the hidden column 0, matching the subitems 1 to
                    ' 5 written for each row.
                    .Columns.Add("", "訂正日付", 128)
                    .Columns.Add("", "訂正区分", 80)
                    .Columns.Add("", "被保険者番号", 112)
                    .Columns.Add("", "被保険者氏名", 120)
                    .Columns.Add("", "入力日時", 240)
                End With

                ' Closes the open recordset in g_retNEAG04 from a previous call; the second-pass
                ' R1C5C2 branch reuses this same field.
                If g_retNEAG04 IsNot Nothing AndAlso g_retNEAG04.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG04.Close()
                g_retNEAG04 = New ADODB.Recordset

                g_SQL = "SELECT N9004_TEISEIYMD,"
                g_SQL = g_SQL & "N9004_TEISEIKBN,"
                g_SQL = g_SQL & "N9004_HIHKNNO,"
                g_SQL = g_SQL & "N9004_HIHKNKANA,"
                g_SQL = g_SQL & "N9004_CREDATE "
                g_SQL = g_SQL & "FROM N9004_TEISEITBL  "
                g_SQL = g_SQL & "WHERE N9004_TRANSKBN='0' "

                ' Unlike N9001 there is no RECSEQ condition here; all five columns are grouped, so
                ' each distinct combination yields one row.
                g_SQL = g_SQL & " AND N9004_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9004_TEISEIYMD,"
                g_SQL = g_SQL & "N9004_TEISEIKBN,"
                g_SQL = g_SQL & "N9004_HIHKNNO,"
                g_SQL = g_SQL & "N9004_HIHKNKANA,"
                g_SQL = g_SQL & "N9004_CREDATE  "
                ' Ordered by correction date, then number, then creation time.
                g_SQL = g_SQL & "ORDER BY N9004_TEISEIYMD,"
                g_SQL = g_SQL & "N9004_HIHKNNO,"
                g_SQL = g_SQL & "N9004_CREDATE"

                g_retNEAG04 = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG04.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG04.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        ' Correction kind codes "2" and "3" map to 修正 and 削除; any other value, "1"
                        ' included, leaves the cell empty.
                        Select Case g_retNEAG04.Fields("N9004_TEISEIKBN").Value
                            Case "2" : strSakuseiKbn = "修正"
                            Case "3" : strSakuseiKbn = "削除"
                            Case Else : strSakuseiKbn = ""
                        End Select

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                ' An eight-character date is split by Left 4, Mid from 5 for 2 and
                                ' Right 2, so "ABCDEFGH" shows as "ABCD年EF月GH日". Unlike the
                                ' creation time columns, this text does not pass through
                                ' FormatDate.
                                .SubItems(1).Text = Strings.Left(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 4) & "年" & Mid(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 5, 2) & "月" & Strings.Right(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 2) & "日"
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Strings.Left(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 4) & "年" & Mid(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 5, 2) & "月" & Strings.Right(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 2) & "日"))
                            End If
                            'subitem:2
                            If .SubItems.Count > 2 Then
                                .SubItems(2).Text = strSakuseiKbn
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strSakuseiKbn))
                            End If
                            'subitem:3
                            If .SubItems.Count > 3 Then
                                .SubItems(3).Text = g_retNEAG04.Fields("N9004_HIHKNNO").Value
                            Else
                                .SubItems.Insert(3, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, g_retNEAG04.Fields("N9004_HIHKNNO").Value))
                            End If
                            'subitem:4
                            If .SubItems.Count > 4 Then
                                ' The kana name fills the name column here; a DBNull kana shows as
                                ' an empty cell.
                                .SubItems(4).Text = IIf(IsDBNull(g_retNEAG04.Fields("N9004_HIHKNKANA").Value) = True, "", g_retNEAG04.Fields("N9004_HIHKNKANA").Value)
                            Else
                                .SubItems.Insert(4, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, IIf(IsDBNull(g_retNEAG04.Fields("N9004_HIHKNKANA").Value) = True, "", g_retNEAG04.Fields("N9004_HIHKNKANA").Value)))
                            End If

                            'subitem:5
                            If .SubItems.Count > 5 Then
                                .SubItems(5).Text = FormatDate(g_retNEAG04.Fields("N9004_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(5, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG04.Fields("N9004_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If

                        End With

                        g_retNEAG04.MoveNext()
                    Next

                    ' With rows present every action except CSV import is enabled, creation
                    ' included, as in R1C1C1.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = True  '削除
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = True '取消訂正処理
                    mnuExlPrint.Enabled = True       'Excel作成処理
                    mnuDataSend.Enabled = True       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else

                    ' No rows: only creation is enabled.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the sent batches of N9004_TEISEITBL, one row per year-month and transfer date,
            ' newest first.
            Case "R1C5C2"   '訂正連絡票  'CSV送信

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                    .Columns.Add("", "", 0)
                End With

                ' Closes and replaces g_retNEAG04_S, guarded against Nothing.
                If g_retNEAG04_S IsNot Nothing AndAlso g_retNEAG04_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG04_S.Close()
                g_retNEAG04_S = New ADODB.Recordset

                g_SQL = "SELECT N9004_SINSAYM,"
                g_SQL = g_SQL & "N9004_TRANSDATE "
                g_SQL = g_SQL & "FROM N9004_TEISEITBL  "
                g_SQL = g_SQL & "WHERE N9004_TRANSKBN='1' "

                ' Grouped by year-month and transfer date only, so each batch appears once per
                ' year-month.
                g_SQL = g_SQL & " AND N9004_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9004_SINSAYM,"
                g_SQL = g_SQL & "N9004_TRANSDATE "
                g_SQL = g_SQL & "ORDER BY N9004_TRANSDATE DESC"

                g_retNEAG04_S = NEA_GetMdbRcd(g_SQL)

                ' No MoveFirst here; the loop starts from the position of the returned recordset.
                If g_retNEAG04_S.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG04_S.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG04_S.Fields("N9004_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG04_S.Fields("N9004_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If
                            'subitem:2
                            If .SubItems.Count > 2 Then
                                .SubItems(2).Text = FormatDate(Strings.Left(g_retNEAG04_S.Fields("N9004_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG04_S.Fields("N9004_SINSAYM").Value, 2), "yyyy年MM月")
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(Strings.Left(g_retNEAG04_S.Fields("N9004_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG04_S.Fields("N9004_SINSAYM").Value, 2), "yyyy年MM月")))
                            End If
                        End With

                        g_retNEAG04_S.MoveNext()
                    Next

                    ' Sent batches present: only toolbar item 5 and data deletion are enabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = True      'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else

                    tbToolbar.Items(0).Enabled = False '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the unsent rows of N9006_SGSARVIDOTBL, one row per distinct creation time.
            Case "R1C7C1"   '公費請求書兼支払明細書

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "入力日時", 400)
                    .Columns.Add("", "", 0)
                End With

                ' Closes any open recordset in g_retNEAG52 before the field is replaced.
                If g_retNEAG52 IsNot Nothing AndAlso g_retNEAG52.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG52.Close()
                g_retNEAG52 = New ADODB.Recordset

                g_SQL = "SELECT N9006_CREDATE "
                g_SQL = g_SQL & "FROM N9006_SGSARVIDOTBL WHERE N9006_TRANSKBN='0' "
                ' Grouped by CREDATE with no ORDER BY.
                g_SQL = g_SQL & " AND N9006_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9006_CREDATE "

                g_retNEAG52 = NEA_GetMdbRcd(g_SQL)

                ' In this branch the rows are listed first and the toolbar is set afterwards.
                If g_retNEAG52.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG52.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG52.Fields("N9006_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG52.Fields("N9006_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If
                        End With

                        g_retNEAG52.MoveNext()
                    Next

                    ' Rows present: creation disabled, actions on existing rows enabled, CSV
                    ' import disabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = True  '削除
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = True  '取消訂正処理
                    mnuExlPrint.Enabled = True        'Excel作成処理
                    mnuDataSend.Enabled = True        'データ送信
                    mnuDataDelete.Enabled = True      'データ削除
                    mnuCSVRead.Enabled = False        ' CSV読込
                Else

                    ' No rows: only creation enabled.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the sent batches of N9006_SGSARVIDOTBL, newest transfer first.
            Case "R1C7C2"   '公費請求書兼支払明細書 'CSV送信

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                    .Columns.Add("", "", 0)
                End With

                ' Guarded close and replacement of g_retNEAG52_S.
                If g_retNEAG52_S IsNot Nothing AndAlso g_retNEAG52_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG52_S.Close()
                g_retNEAG52_S = New ADODB.Recordset

                g_SQL = "SELECT N9006_TRANSDATE, "
                g_SQL = g_SQL & "N9006_SINSAYM,"
                g_SQL = g_SQL & "N9006_CREDATE  "
                g_SQL = g_SQL & "FROM N9006_SGSARVIDOTBL WHERE N9006_TRANSKBN='1' "
                ' Grouped by transfer date, year-month and creation time, one row per distinct
                ' triple.
                g_SQL = g_SQL & " AND N9006_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9006_TRANSDATE,N9006_SINSAYM,N9006_CREDATE "
                g_SQL = g_SQL & "ORDER BY N9006_TRANSDATE DESC"

                g_retNEAG52_S = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG52_S.RecordCount > 0 Then
                    g_retNEAG52_S.MoveFirst()

                    For intCount = 1 To g_retNEAG52_S.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG52_S.Fields("N9006_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG52_S.Fields("N9006_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If
                            'subitem:2
                            If .SubItems.Count > 2 Then
                                .SubItems(2).Text = FormatDate(Strings.Left(g_retNEAG52_S.Fields("N9006_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG52_S.Fields("N9006_SINSAYM").Value, 2), "yyyy年MM月")
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(Strings.Left(g_retNEAG52_S.Fields("N9006_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG52_S.Fields("N9006_SINSAYM").Value, 2), "yyyy年MM月")))
                            End If
                        End With

                        g_retNEAG52_S.MoveNext()
                    Next

                    ' Sent batches present: toolbar item 5 and data deletion only.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = True      'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else

                    tbToolbar.Items(0).Enabled = False '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the unsent rows of N9007_SGKAGOTBL, one row per distinct creation time.
            Case "R1C6C1"   '提供情報資格異動・取得連絡

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "入力日時", 400)
                    .Columns.Add("", "", 0)
                End With

                ' Closes any open recordset in g_retNEAG51 before it is replaced.
                If g_retNEAG51 IsNot Nothing AndAlso g_retNEAG51.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG51.Close()
                g_retNEAG51 = New ADODB.Recordset

                g_SQL = "SELECT N9007_CREDATE "
                g_SQL = g_SQL & "FROM N9007_SGKAGOTBL WHERE N9007_TRANSKBN='0' "
                ' Grouped by CREDATE alone with no ORDER BY.
                g_SQL = g_SQL & " AND N9007_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9007_CREDATE "

                g_retNEAG51 = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG51.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG51.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG51.Fields("N9007_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG51.Fields("N9007_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If
                        End With

                        g_retNEAG51.MoveNext()
                    Next

                    ' Rows present: creation disabled, deletion, CSV creation, printing and item 5
                    ' enabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = True  '削除
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = True '取消訂正処理
                    mnuExlPrint.Enabled = True       'Excel作成処理
                    mnuDataSend.Enabled = True       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else

                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the sent batches of N9007_SGKAGOTBL, newest transfer first.
            Case "R1C6C2"   '提供情報資格異動・取得連絡  'CSV送信
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                    .Columns.Add("", "", 0)
                End With

                ' Reads State on g_retNEAG51_S without a Nothing check, so the field must already
                ' hold a recordset.
                If g_retNEAG51_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG51_S.Close()

                g_SQL = "SELECT N9007_CREDATE,"
                g_SQL = g_SQL & "N9007_TRANSDATE,"
                g_SQL = g_SQL & "N9007_SINSAYM "
                g_SQL = g_SQL & "FROM N9007_SGKAGOTBL WHERE N9007_TRANSKBN='1' "
                ' Grouping on creation date, transfer date and year-month gives one row per
                ' distinct triple.
                g_SQL = g_SQL & " AND N9007_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9007_CREDATE,N9007_TRANSDATE,N9007_SINSAYM "
                g_SQL = g_SQL & "ORDER BY N9007_TRANSDATE DESC"

                g_retNEAG51_S = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG51_S.RecordCount > 0 Then
                    g_retNEAG51_S.MoveFirst()

                    For intCount = 1 To g_retNEAG51_S.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG51_S.Fields("N9007_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG51_S.Fields("N9007_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If
                            'subitem:2
                            If .SubItems.Count > 2 Then
                                .SubItems(2).Text = FormatDate(Strings.Left(g_retNEAG51_S.Fields("N9007_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG51_S.Fields("N9007_SINSAYM").Value, 2), "yyyy年MM月")
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(Strings.Left(g_retNEAG51_S.Fields("N9007_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG51_S.Fields("N9007_SINSAYM").Value, 2), "yyyy年MM月")))
                            End If
                        End With

                        g_retNEAG51_S.MoveNext()
                    Next

                    ' Sent batches present: only toolbar item 5 and data deletion enabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = True      'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else

                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If
            ' Lists the unsent rows of N9008_SGSARVTSTBL, one row per distinct creation time.
            Case "R1C8C1"   '公費請求書兼支払明細書（照合用）

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "入力日時", 400)
                    .Columns.Add("", "", 0)
                End With

                ' Closes any open recordset in g_retNEAG53 before the field is replaced.
                If g_retNEAG53 IsNot Nothing AndAlso g_retNEAG53.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG53.Close()
                g_retNEAG53 = New ADODB.Recordset

                g_SQL = "SELECT N9008_CREDATE "
                g_SQL = g_SQL & "FROM N9008_SGSARVTSTBL WHERE N9008_TRANSKBN='0' "
                ' Grouped by CREDATE with no ORDER BY.
                g_SQL = g_SQL & " AND N9008_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9008_CREDATE "

                g_retNEAG53 = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG53.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG53.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG53.Fields("N9008_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG53.Fields("N9008_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If

                        End With

                        g_retNEAG53.MoveNext()
                    Next

                    ' Rows present: creation disabled and the actions on existing rows enabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = True  '削除
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = True '取消訂正処理
                    mnuExlPrint.Enabled = True       'Excel作成処理
                    mnuDataSend.Enabled = True       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else

                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the sent batches of N9008_SGSARVTSTBL, newest transfer first.
            Case "R1C8C2"   '公費請求書兼支払明細書（照合用） 'CSV送信
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                    .Columns.Add("", "", 0)
                End With

                ' Guarded close and replacement of g_retNEAG53_S.
                If g_retNEAG53_S IsNot Nothing AndAlso g_retNEAG53_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG53_S.Close()
                g_retNEAG53_S = New ADODB.Recordset

                g_SQL = "SELECT N9008_TRANSDATE, "
                g_SQL = g_SQL & "N9008_SINSAYM,"
                g_SQL = g_SQL & "N9008_CREDATE  "
                g_SQL = g_SQL & "FROM N9008_SGSARVTSTBL WHERE N9008_TRANSKBN='1' "
                ' Grouped by transfer date, year-month and creation time.
                g_SQL = g_SQL & " AND N9008_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9008_TRANSDATE,N9008_SINSAYM,N9008_CREDATE "
                g_SQL = g_SQL & "ORDER BY N9008_TRANSDATE DESC"

                g_retNEAG53_S = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG53_S.RecordCount > 0 Then
                    g_retNEAG53_S.MoveFirst()

                    For intCount = 1 To g_retNEAG53_S.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG53_S.Fields("N9008_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG53_S.Fields("N9008_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If
                            'subitem:2
                            If .SubItems.Count > 2 Then
                                .SubItems(2).Text = FormatDate(Strings.Left(g_retNEAG53_S.Fields("N9008_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG53_S.Fields("N9008_SINSAYM").Value, 2), "yyyy年MM月")
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(Strings.Left(g_retNEAG53_S.Fields("N9008_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG53_S.Fields("N9008_SINSAYM").Value, 2), "yyyy年MM月")))
                            End If
                        End With

                        g_retNEAG53_S.MoveNext()
                    Next

                    ' Sent batches present: toolbar item 5 and data deletion only.
                    tbToolbar.Items(0).Enabled = False '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = True      'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込

                Else

                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the unsent rows of N9009_CMFUTANTBL with facility number, start and end
            ' year-month, creation date and input time.
            Case "R1C9C1"   'CM負担金請求

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    ' Five visible columns after the hidden column 0, matching subitems 1 to 5.
                    .Columns.Add("", "施設所在保険者番号", 168)
                    .Columns.Add("", "開始年月", 96)
                    .Columns.Add("", "終了年月", 96)
                    .Columns.Add("", "作成日付", 136)
                    .Columns.Add("", "入力日時", 240)
                End With

                If g_retNEAG54 IsNot Nothing AndAlso g_retNEAG54.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG54.Close()
                g_retNEAG54 = New ADODB.Recordset

                ' Reads the H1 columns of N9009_CMFUTANTBL together with the creation time.
                g_SQL = "SELECT N9009_H1_SISETUHKNNO, "
                g_SQL = g_SQL & "N9009_H1_STRYM, "
                g_SQL = g_SQL & "N9009_H1_ENDYM, "
                g_SQL = g_SQL & "N9009_H1_SAKUSEIYMD, "
                g_SQL = g_SQL & "N9009_CREDATE "
                g_SQL = g_SQL & "FROM N9009_CMFUTANTBL WHERE N9009_TRANSKBN='0' "

                ' Grouped on all five selected columns, so each distinct combination appears once.
                g_SQL = g_SQL & " AND N9009_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9009_H1_SISETUHKNNO, "
                g_SQL = g_SQL & " N9009_H1_STRYM, "
                g_SQL = g_SQL & " N9009_H1_ENDYM, "
                g_SQL = g_SQL & " N9009_H1_SAKUSEIYMD, "
                g_SQL = g_SQL & " N9009_CREDATE "
                ' Ordered by facility number, then creation time.
                g_SQL = g_SQL & " ORDER BY N9009_H1_SISETUHKNNO,N9009_CREDATE "

                g_retNEAG54 = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG54.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG54.RecordCount
                        ' Every cell value is prepared before the row is added, so a conversion
                        ' error on one record reaches the handler without leaving a half-filled
                        ' row.
                        strKokuhoHncNo = g_retNEAG54.Fields("N9009_H1_SISETUHKNNO").Value
                        ' Start year-month "ABCDEF" becomes "ABCD/EF" and is then passed to
                        ' FormatDate with the year-month pattern.
                        strSinryoYM_S = Strings.Left(g_retNEAG54.Fields("N9009_H1_STRYM").Value, 4) & "/" & Strings.Right(g_retNEAG54.Fields("N9009_H1_STRYM").Value, 2)
                        strSinryoYM_S = FormatDate(strSinryoYM_S, "yyyy年MM月")
                        ' The end year-month goes through the same two steps as the start
                        ' year-month.
                        strSinryoYM_E = Strings.Left(g_retNEAG54.Fields("N9009_H1_ENDYM").Value, 4) & "/" & Strings.Right(g_retNEAG54.Fields("N9009_H1_ENDYM").Value, 2)
                        strSinryoYM_E = FormatDate(strSinryoYM_E, "yyyy年MM月")
                        ' An eight-character creation date "ABCDEFGH" becomes "ABCD/EF/GH" before
                        ' FormatDate applies the year-month-day pattern.
                        strSAKUSEIYMD = Strings.Left(g_retNEAG54.Fields("N9009_H1_SAKUSEIYMD").Value, 4) & "/" & Mid(g_retNEAG54.Fields("N9009_H1_SAKUSEIYMD").Value, 5, 2) & "/" & Strings.Right(g_retNEAG54.Fields("N9009_H1_SAKUSEIYMD").Value, 2)
                        strSAKUSEIYMD = FormatDate(strSAKUSEIYMD, "yyyy年MM月dd日")
                        ' The input time uses the second-precision pattern shared with the other
                        ' lists.
                        strCREDATE = FormatDate(g_retNEAG54.Fields("N9009_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")

                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'subitem:1
                            If .SubItems.Count > 1 Then
                                ' Subitems 1 to 5 receive the five prepared strings in column
                                ' order.
                                .SubItems(1).Text = strKokuhoHncNo
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strKokuhoHncNo))
                            End If
                            'subitem:2
                            If .SubItems.Count > 2 Then
                                .SubItems(2).Text = strSinryoYM_S
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strSinryoYM_S))
                            End If

                            'subitem:3
                            If .SubItems.Count > 3 Then
                                .SubItems(3).Text = strSinryoYM_E
                            Else
                                .SubItems.Insert(3, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strSinryoYM_E))
                            End If

                            'subitem:4
                            If .SubItems.Count > 4 Then
                                .SubItems(4).Text = strSAKUSEIYMD
                            Else
                                .SubItems.Insert(4, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strSAKUSEIYMD))
                            End If
                            'subitem:5
                            If .SubItems.Count > 5 Then
                                .SubItems(5).Text = strCREDATE
                            Else
                                .SubItems.Insert(5, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strCREDATE))
                            End If
                        End With

                        g_retNEAG54.MoveNext()
                    Next

                    ' Rows present: everything except CSV import is enabled, creation included.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = True  '削除
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = True '取消訂正処理
                    mnuExlPrint.Enabled = True       'Excel作成処理
                    mnuDataSend.Enabled = True       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else

                    ' No rows: only creation enabled.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the sent batches of N9009_CMFUTANTBL; only three columns are declared here,
            ' with no trailing zero-width column.
            Case "R1C9C2"   'CM負担金請求 'CSV送信

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                End With

                ' Guarded close and replacement of g_retNEAG54_S.
                If g_retNEAG54_S IsNot Nothing AndAlso g_retNEAG54_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG54_S.Close()
                g_retNEAG54_S = New ADODB.Recordset

                g_SQL = "SELECT N9009_TRANSDATE, "
                g_SQL = g_SQL & "N9009_SINSAYM "
                g_SQL = g_SQL & "FROM N9009_CMFUTANTBL WHERE N9009_TRANSKBN='1' "

                ' Grouped by transfer date and year-month, with no creation time involved.
                g_SQL = g_SQL & " AND N9009_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9009_TRANSDATE, "
                g_SQL = g_SQL & " N9009_SINSAYM "
                g_SQL = g_SQL & " ORDER BY N9009_TRANSDATE DESC "

                g_retNEAG54_S = NEA_GetMdbRcd(g_SQL)

                ' No MoveFirst here; the loop starts from the position of the returned recordset.
                If g_retNEAG54_S.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG54_S.RecordCount
                        ' Both cell values are computed before the row is added, as in R1C9C1.
                        strWork = g_retNEAG54_S.Fields("N9009_TRANSDATE").Value
                        strWork = FormatDate(strWork, "yyyy年MM月dd日 HH時mm分ss秒")
                        ' Year-month "ABCDEF" becomes "ABCD/EF" before FormatDate receives it with
                        ' the year-month pattern.
                        strWork_S = Strings.Left(g_retNEAG54_S.Fields("N9009_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG54_S.Fields("N9009_SINSAYM").Value, 2)
                        strWork_S = FormatDate(strWork_S, "yyyy年MM月")


                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1

                            'subitem:1
                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = strWork
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strWork))
                            End If

                            'subitem:2
                            If .SubItems.Count > 2 Then
                                .SubItems(2).Text = strWork_S
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strWork_S))
                            End If


                        End With

                        g_retNEAG54_S.MoveNext()
                    Next

                    ' Sent batches present: only toolbar item 5 and data deletion enabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False  '汎用データ作成
                    mnuDeleteRevision.Enabled = False  '取消訂正処理
                    mnuExlPrint.Enabled = False        'Excel作成処理
                    mnuDataSend.Enabled = False        'データ送信
                    mnuDataDelete.Enabled = True       'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else

                    ' No sent batches: every item handled here is disabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False  'CSV取り込み

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the unsent rows of N9011_HIHGSIDOTBL with change date, change kind name,
            ' number, kana name and creation time.
            Case "R1CAC1"   '変更連絡票
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "異動日付", 128)
                    .Columns.Add("", "異動区分", 80)
                    .Columns.Add("", "被保険者番号", 112)
                    .Columns.Add("", "被保険者氏名", 120)
                    .Columns.Add("", "入力日時", 240)
                End With

                If g_retNEAG56 IsNot Nothing AndAlso g_retNEAG56.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG56.Close()
                g_retNEAG56 = New ADODB.Recordset

                ' The change kind name comes from N9010_CODETBL through a comma join: code rows
                ' with CODEKBN 24 whose CODEDATA equals the row's IDOKBNCD. A row whose code has
                ' no match in that table is left out of the list.
                g_SQL = "SELECT A.N9011_IDOYMD, "
                g_SQL = g_SQL & "A.N9011_IDOKBNCD,"
                g_SQL = g_SQL & "B.N9010_CODEITEMNM,"
                g_SQL = g_SQL & "A.N9011_HIHKNNO, "
                g_SQL = g_SQL & "A.N9011_HIHKNKANA, "
                g_SQL = g_SQL & "A.N9011_CREDATE "
                g_SQL = g_SQL & "FROM N9011_HIHGSIDOTBL A,N9010_CODETBL B "
                g_SQL = g_SQL & "WHERE A.N9011_TRANSKBN='0' "

                ' This table is filtered on FUKUSJMSNO instead of HOKENSYANO, still with the
                ' doubled-quote value of strHihknNo.
                g_SQL = g_SQL & " AND A.N9011_FUKUSJMSNO='" & Replace(strHihknNo, "'", "''") & "'"
                g_SQL = g_SQL & "AND B.N9010_CODEKBN=24"
                g_SQL = g_SQL & " AND B.N9010_CODEDATA="
                g_SQL = g_SQL & "  A.N9011_IDOKBNCD"
                g_SQL = g_SQL & " GROUP BY A.N9011_IDOYMD, "
                g_SQL = g_SQL & " A.N9011_IDOKBNCD, "
                g_SQL = g_SQL & " B.N9010_CODEITEMNM,"
                g_SQL = g_SQL & " A.N9011_HIHKNNO, "
                g_SQL = g_SQL & " A.N9011_HIHKNKANA, "
                g_SQL = g_SQL & " A.N9011_CREDATE "
                ' Ordered by change date, number and creation time.
                g_SQL = g_SQL & " ORDER BY A.N9011_IDOYMD,A.N9011_HIHKNNO, A.N9011_CREDATE"

                ' The query result replaces the recordset created above and stays in g_retNEAG56.
                g_retNEAG56 = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG56.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG56.RecordCount
                        ' Here cells are appended with SubItems.Add in column order instead of the
                        ' Count checks; on a fresh item both ways give subitems 1 to 5.
                        listViewItem1 = lstListView.Items.Add("")

                        '異動日付 
                        listViewItem1.SubItems.Add(FormatDate(Strings.Left(g_retNEAG56.Fields("N9011_IDOYMD").Value, 4) & "/" & Mid(g_retNEAG56.Fields("N9011_IDOYMD").Value, 5, 2) & "/" & Strings.Right(g_retNEAG56.Fields("N9011_IDOYMD").Value, 2), "yyyy年MM月dd日"))

                        '異動区分 
                        listViewItem1.SubItems.Add(g_retNEAG56.Fields("N9010_CODEITEMNM").Value)

                        '被保険者番号 
                        listViewItem1.SubItems.Add(g_retNEAG56.Fields("N9011_HIHKNNO").Value)

                        '被保険者氏名 
                        listViewItem1.SubItems.Add(IIf(IsDBNull(g_retNEAG56.Fields("N9011_HIHKNKANA").Value) = True, "", g_retNEAG56.Fields("N9011_HIHKNKANA").Value))

                        '入力日時  
                        listViewItem1.SubItems.Add(FormatDate(g_retNEAG56.Fields("N9011_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒"))

                        ' Advances to the next record after all five cells are appended.
                        g_retNEAG56.MoveNext()
                    Next

                    ' Toolbar item 7 and mnuCSVRead are not set in this branch, so they keep
                    ' whatever state an earlier call left.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = True  '削除
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = True '取消訂正処理
                    mnuExlPrint.Enabled = True       'Excel作成処理
                    mnuDataSend.Enabled = True       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除

                Else

                    ' No rows: only creation enabled, with item 7 and CSV reading again left
                    ' unchanged.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                End If

                listViewItem1 = Nothing
            ' Lists the sent batches of N9011_HIHGSIDOTBL, newest transfer first.
            Case "R1CAC2"   '変更連絡票 'CSV送信

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "CSV作成日時　", 280)
                    .Columns.Add("", "処理対象年月", 200)
                    .Columns.Add("", "", 0)
                End With

                ' Guarded close and replacement of g_retNEAG56_S.
                If g_retNEAG56_S IsNot Nothing AndAlso g_retNEAG56_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG56_S.Close()
                g_retNEAG56_S = New ADODB.Recordset

                g_SQL = "SELECT N9011_TRANSDATE,"
                g_SQL = g_SQL & "N9011_SINSAYM "
                g_SQL = g_SQL & "FROM N9011_HIHGSIDOTBL  "
                g_SQL = g_SQL & "WHERE N9011_TRANSKBN='1' "
                ' Filtered on FUKUSJMSNO and grouped by transfer date and year-month.
                g_SQL = g_SQL & " AND N9011_FUKUSJMSNO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9011_TRANSDATE,"
                g_SQL = g_SQL & "N9011_SINSAYM "
                g_SQL = g_SQL & "ORDER BY N9011_TRANSDATE DESC"

                g_retNEAG56_S = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG56_S.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG56_S.RecordCount
                        ' Two subitems are appended, the formatted transfer time at 1 and the
                        ' year-month at 2; the declared trailing column stays empty.
                        listViewItem1 = lstListView.Items.Add("")

                        'CSV作成日時
                        listViewItem1.SubItems.Add(FormatDate(g_retNEAG56_S.Fields("N9011_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒"))

                        '処理対象年月
                        listViewItem1.SubItems.Add(FormatDate(Strings.Left(g_retNEAG56_S.Fields("N9011_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG56_S.Fields("N9011_SINSAYM").Value, 2), "yyyy年MM月"))

                        g_retNEAG56_S.MoveNext()
                    Next

                    ' Sent batches present: only toolbar item 5 and data deletion enabled; item 7
                    ' and CSV reading are untouched.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力

                    mnuFileDataCreate.Enabled = False  '汎用データ作成
                    mnuDeleteRevision.Enabled = False  '取消訂正処理
                    mnuExlPrint.Enabled = False        'Excel作成処理
                    mnuDataSend.Enabled = False        'データ送信
                    mnuDataDelete.Enabled = True       'データ削除

                Else

                    ' No sent batches: the items handled here are disabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                End If

                listViewItem1 = Nothing
            ' Lists the unsent rows of N9012_HIHGSTSTBL with correction date, correction kind
            ' name, change date, number, kana name and creation time.
            Case "R1CBC1"   '変更訂正連絡票

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "訂正日付", 128)
                    .Columns.Add("", "訂正区分", 80)
                    .Columns.Add("", "異動日付", 128)
                    .Columns.Add("", "被保険者番号", 112)
                    .Columns.Add("", "被保険者氏名", 120)
                    ' Six visible columns follow the hidden column 0, so each row carries subitems
                    ' 1 to 6.
                    .Columns.Add("", "入力日時", 240)
                End With

                If g_retNEAG57 IsNot Nothing AndAlso g_retNEAG57.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG57.Close()
                g_retNEAG57 = New ADODB.Recordset

                ' The correction kind is read both as the raw TEISEIKBN and as its name from the
                ' code table.
                g_SQL = "SELECT A.N9012_TEISEIYMD,"
                g_SQL = g_SQL & "A.N9012_TEISEIKBN,"
                g_SQL = g_SQL & "B.N9010_CODEITEMNM,"
                g_SQL = g_SQL & "A.N9012_IDOYMD,"
                g_SQL = g_SQL & "A.N9012_HIHKNNO,"
                g_SQL = g_SQL & "A.N9012_HIHKNKANA,"
                g_SQL = g_SQL & "A.N9012_CREDATE "
                g_SQL = g_SQL & "FROM N9012_HIHGSTSTBL A,N9010_CODETBL B  "

                g_SQL = g_SQL & "WHERE A.N9012_TRANSKBN='0' "

                ' The kind name is joined from N9010_CODETBL rows with CODEKBN 26 whose CODEDATA
                ' equals TEISEIKBN, and a row with no matching code is dropped.
                g_SQL = g_SQL & " AND A.N9012_FUKUSJMSNO='" & Replace(strHihknNo, "'", "''") & "' AND B.N9010_CODEKBN=26"
                g_SQL = g_SQL & " AND B.N9010_CODEDATA="
                g_SQL = g_SQL & "  A.N9012_TEISEIKBN "
                g_SQL = g_SQL & "GROUP BY A.N9012_TEISEIYMD,"
                g_SQL = g_SQL & "A.N9012_TEISEIKBN,"
                g_SQL = g_SQL & "B.N9010_CODEITEMNM,"
                g_SQL = g_SQL & "A.N9012_IDOYMD,"
                g_SQL = g_SQL & "A.N9012_HIHKNNO,"
                g_SQL = g_SQL & "A.N9012_HIHKNKANA,"
                g_SQL = g_SQL & "A.N9012_CREDATE  "
                ' Ordered by correction date, number and creation time.
                g_SQL = g_SQL & " ORDER BY A.N9012_TEISEIYMD,"
                g_SQL = g_SQL & "A.N9012_HIHKNNO,"
                g_SQL = g_SQL & "A.N9012_CREDATE"

                g_retNEAG57 = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG57.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG57.RecordCount
                        ' Six subitems are appended in column order; both dates are split by
                        ' position, so "ABCDEFGH" gives "ABCD年EF月GH日", without FormatDate.
                        listViewItem1 = lstListView.Items.Add("")

                        '訂正日付
                        listViewItem1.SubItems.Add(Strings.Left(g_retNEAG57.Fields("N9012_TEISEIYMD").Value, 4) & "年" & Mid(g_retNEAG57.Fields("N9012_TEISEIYMD").Value, 5, 2) & "月" & Strings.Right(g_retNEAG57.Fields("N9012_TEISEIYMD").Value, 2) & "日")
                        '訂正区分
                        listViewItem1.SubItems.Add(g_retNEAG57.Fields("N9010_CODEITEMNM").Value)

                        '異動日付
                        listViewItem1.SubItems.Add(Strings.Left(g_retNEAG57.Fields("N9012_IDOYMD").Value, 4) & "年" & Mid(g_retNEAG57.Fields("N9012_IDOYMD").Value, 5, 2) & "月" & Strings.Right(g_retNEAG57.Fields("N9012_IDOYMD").Value, 2) & "日")
                        '被保険者番号
                        listViewItem1.SubItems.Add(g_retNEAG57.Fields("N9012_HIHKNNO").Value)

                        '被保険者氏名
                        listViewItem1.SubItems.Add(IIf(IsDBNull(g_retNEAG57.Fields("N9012_HIHKNKANA").Value) = True, "", g_retNEAG57.Fields("N9012_HIHKNKANA").Value))

                        '入力日時
                        listViewItem1.SubItems.Add(FormatDate(g_retNEAG57.Fields("N9012_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒"))

                        ' Advances to the next record after all six cells are appended.
                        g_retNEAG57.MoveNext()
                    Next

                    ' Rows present: everything enabled; item 7 and mnuCSVRead are not touched
                    ' here.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = True  '削除
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = True '取消訂正処理
                    mnuExlPrint.Enabled = True       'Excel作成処理
                    mnuDataSend.Enabled = True       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除

                Else

                    ' No rows: only creation enabled.
                    tbToolbar.Items(0).Enabled = True  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                End If

                listViewItem1 = Nothing
            ' Lists the sent batches of N9012_HIHGSTSTBL, newest transfer first.
            Case "R1CBC2"   '変更訂正連絡票 'CSV送信

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "", 0)
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                    .Columns.Add("", "", 0)
                End With

                ' Guarded close and replacement of g_retNEAG57_S.
                If g_retNEAG57_S IsNot Nothing AndAlso g_retNEAG57_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG57_S.Close()
                g_retNEAG57_S = New ADODB.Recordset

                g_SQL = "SELECT N9012_TRANSDATE,"
                g_SQL = g_SQL & "N9012_SINSAYM "
                g_SQL = g_SQL & "FROM N9012_HIHGSTSTBL  "
                g_SQL = g_SQL & "WHERE N9012_TRANSKBN='1' "
                ' Filtered on FUKUSJMSNO and grouped by transfer date and year-month.
                g_SQL = g_SQL & " AND N9012_FUKUSJMSNO='" & Replace(strHihknNo, "'", "''") & "' GROUP BY N9012_TRANSDATE,"
                g_SQL = g_SQL & "N9012_SINSAYM "
                g_SQL = g_SQL & "ORDER BY N9012_TRANSDATE DESC"

                g_retNEAG57_S = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG57_S.RecordCount > 0 Then

                    For intCount = 1 To g_retNEAG57_S.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        'CSV作成日時
                        listViewItem1.SubItems.Add(FormatDate(g_retNEAG57_S.Fields("N9012_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒"))

                        '処理対象年月
                        listViewItem1.SubItems.Add(FormatDate(Strings.Left(g_retNEAG57_S.Fields("N9012_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG57_S.Fields("N9012_SINSAYM").Value, 2), "yyyy年MM月"))

                        g_retNEAG57_S.MoveNext()
                    Next

                    ' Sent batches present: only toolbar item 5 and data deletion enabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = True   '設定簿用出力

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除

                Else

                    ' No sent batches: the items handled here are disabled.
                    tbToolbar.Items(0).Enabled = False  '作成
                    tbToolbar.Items(4).Enabled = False  '削除
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(5).Enabled = False  '設定簿用出力

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                End If

                listViewItem1 = Nothing
            ' Lists the unsent rows of N9014_GENIDOTBL, one row per record kind and creation time,
            ' oldest first.
            Case "R1CCC1"   '現物給付

                With lstListView
                    .Columns.Clear()
                    ' Unlike most branches the first column is visible and shows the item's own
                    ' text, the name produced from the record kind.
                    .Columns.Add("", "情報名", 240)
                    .Columns.Add("", "入力日時", 390)
                    .Columns.Add("", "", 0)
                End With

                ' Reads State on g_retNEAG60 with no Nothing check, so the field must already hold
                ' a recordset object.
                If g_retNEAG60.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG60.Close()

                g_SQL = "SELECT N9014_RECKBN ,"
                g_SQL = g_SQL & "N9014_CREDATE "
                g_SQL = g_SQL & "FROM N9014_GENIDOTBL WHERE N9014_TRANSKBN='0'"

                g_SQL = g_SQL & " AND N9014_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'"

                ' Grouping by record kind and creation time gives one row per distinct pair.
                g_SQL = g_SQL & " GROUP BY N9014_RECKBN, N9014_CREDATE"
                ' Ascending creation time, so the oldest entry is the top row.
                g_SQL = g_SQL & " ORDER BY N9014_CREDATE ASC"

                g_retNEAG60 = New ADODB.Recordset
                g_retNEAG60 = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG60.RecordCount > 0 Then
                    ' MoveFirst makes the loop start from the first record.
                    g_retNEAG60.MoveFirst()
                    For intCount = 1 To g_retNEAG60.RecordCount
                        listViewItem1 = lstListView.Items.Add("")
                        With listViewItem1
                            ' A fresh item always has subitem 0, so this condition holds and the
                            ' item's own text is replaced.
                            If .SubItems.Count > 0 Then
                                ' RecKbnNm receives the stored record kind, and its result is
                                ' shown as the row's visible name.
                                .SubItems(0).Text = RecKbnNm(g_retNEAG60.Fields("N9014_RECKBN").Value)
                            Else
                                .SubItems.Insert(0, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, RecKbnNm(g_retNEAG60.Fields("N9014_RECKBN").Value)))
                            End If

                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG60.Fields("N9014_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG60.Fields("N9014_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If

                            If .SubItems.Count > 2 Then
                                ' The raw record kind is also kept in subitem 2, under the
                                ' zero-width third column, so it is on the row without being
                                ' visible.
                                .SubItems(2).Text = g_retNEAG60.Fields("N9014_RECKBN").Value
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, g_retNEAG60.Fields("N9014_RECKBN").Value))
                            End If
                        End With

                        g_retNEAG60.MoveNext()
                    Next

                    ' Rows present: creation, CSV creation, printing, deletion and item 5 enabled,
                    ' CSV import disabled.
                    tbToolbar.Items(0).Enabled = True '作成
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(4).Enabled = True '削除
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False '取込

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = True '取消訂正処理
                    mnuExlPrint.Enabled = True       'Excel作成処理
                    mnuDataSend.Enabled = True       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else
                    ' No rows: only creation enabled.
                    tbToolbar.Items(0).Enabled = True '作成
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(4).Enabled = False '削除
                    tbToolbar.Items(5).Enabled = False '設定簿用出力
                    tbToolbar.Items(7).Enabled = False '取込

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Two visible columns and no hidden column 0: the transfer time goes into the item
            ' text and the year-month into subitem 1.
            Case "R1CCC2"   '現物給付 CSV送信
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                End With

                ' Reads State on g_retNEAG60_S with no Nothing check, so the field must already
                ' hold a recordset.
                If g_retNEAG60_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG60_S.Close()

                g_SQL = "SELECT N9014_TRANSDATE,"
                g_SQL = g_SQL & "N9014_SINSAYM "
                g_SQL = g_SQL & "FROM N9014_GENIDOTBL WHERE N9014_TRANSKBN='1' "

                g_SQL = g_SQL & " AND N9014_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'"

                ' Grouped by transfer date and year-month, one row per distinct pair.
                g_SQL = g_SQL & " GROUP BY N9014_TRANSDATE,N9014_SINSAYM "
                g_SQL = g_SQL & "ORDER BY N9014_TRANSDATE DESC"

                g_retNEAG60_S = New ADODB.Recordset
                g_retNEAG60_S = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG60_S.RecordCount > 0 Then
                    g_retNEAG60_S.MoveFirst()
                    For intCount = 1 To g_retNEAG60_S.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'CSV操作日時
                            If .SubItems.Count > 0 Then
                                ' The transfer time overwrites the item's empty text at subitem 0.
                                .SubItems(0).Text = FormatDate(g_retNEAG60_S.Fields("N9014_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(0, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG60_S.Fields("N9014_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If

                            '処理対象年月
                            If .SubItems.Count > 1 Then
                                ' The fresh item has one subitem, so the Insert branch adds the
                                ' year-month at index 1.
                                .SubItems(1).Text = FormatDate(Strings.Left(g_retNEAG60_S.Fields("N9014_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG60_S.Fields("N9014_SINSAYM").Value, 2), "yyyy年MM月")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(Strings.Left(g_retNEAG60_S.Fields("N9014_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG60_S.Fields("N9014_SINSAYM").Value, 2), "yyyy年MM月")))
                            End If
                        End With

                        g_retNEAG60_S.MoveNext()
                    Next

                    ' Sent batches present: only item 5 and data deletion enabled.
                    tbToolbar.Items(0).Enabled = False '作成
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(4).Enabled = False '削除
                    tbToolbar.Items(5).Enabled = True '設定簿用出力
                    tbToolbar.Items(7).Enabled = False '取込

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else
                    ' No sent batches: everything handled here is disabled.
                    tbToolbar.Items(0).Enabled = False '作成
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(4).Enabled = False '削除
                    tbToolbar.Items(5).Enabled = False '設定簿用出力
                    tbToolbar.Items(7).Enabled = False '取込

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the unsent rows of N9015_GENTEITBL with the same layout as R1CCC1, oldest
            ' first.
            Case "R1CDC1"   '現物給付訂正

                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "情報名", 240)
                    .Columns.Add("", "入力日時", 390)
                    .Columns.Add("", "", 0)
                End With

                ' Reads State on g_retNEAG64 with no Nothing check, so the field must already hold
                ' a recordset.
                If g_retNEAG64.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG64.Close()

                g_SQL = "SELECT N9015_RECKBN ,"
                g_SQL = g_SQL & "N9015_CREDATE "
                g_SQL = g_SQL & "FROM N9015_GENTEITBL WHERE N9015_TRANSKBN='0'"

                g_SQL = g_SQL & " AND N9015_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'"

                ' Grouping by record kind and creation time, then ascending by creation time.
                g_SQL = g_SQL & " GROUP BY N9015_RECKBN, N9015_CREDATE"
                g_SQL = g_SQL & " ORDER BY N9015_CREDATE ASC"

                g_retNEAG64 = New ADODB.Recordset
                g_retNEAG64 = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG64.RecordCount > 0 Then
                    g_retNEAG64.MoveFirst()
                    For intCount = 1 To g_retNEAG64.RecordCount
                        listViewItem1 = lstListView.Items.Add("")
                        With listViewItem1
                            If .SubItems.Count > 0 Then
                                ' Subitem 0 always exists, so the visible item text becomes the
                                ' name RecKbnNm returns.
                                .SubItems(0).Text = RecKbnNm(g_retNEAG64.Fields("N9015_RECKBN").Value)
                            Else
                                .SubItems.Insert(0, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, RecKbnNm(g_retNEAG64.Fields("N9015_RECKBN").Value)))
                            End If

                            If .SubItems.Count > 1 Then
                                .SubItems(1).Text = FormatDate(g_retNEAG64.Fields("N9015_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG64.Fields("N9015_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If

                            If .SubItems.Count > 2 Then
                                ' The raw record kind sits in the hidden third column.
                                .SubItems(2).Text = g_retNEAG64.Fields("N9015_RECKBN").Value
                            Else
                                .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, g_retNEAG64.Fields("N9015_RECKBN").Value))
                            End If
                        End With
                        g_retNEAG64.MoveNext()
                    Next

                    ' Rows present: every action except CSV import enabled.
                    tbToolbar.Items(0).Enabled = True '作成
                    tbToolbar.Items(1).Enabled = True  'CSV作成
                    tbToolbar.Items(2).Enabled = True  '帳票出力
                    tbToolbar.Items(4).Enabled = True '削除
                    tbToolbar.Items(5).Enabled = True  '設定簿用出力
                    tbToolbar.Items(7).Enabled = False '取込

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = True '取消訂正処理
                    mnuExlPrint.Enabled = True       'Excel作成処理
                    mnuDataSend.Enabled = True       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else
                    ' No rows: only creation enabled.
                    tbToolbar.Items(0).Enabled = True '作成
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(4).Enabled = False '削除
                    tbToolbar.Items(5).Enabled = False '設定簿用出力
                    tbToolbar.Items(7).Enabled = False '取込

                    mnuFileDataCreate.Enabled = True '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing
            ' Lists the sent batches of N9015_GENTEITBL with the two-column layout of R1CCC2.
            Case "R1CDC2"   '現物給付訂正 CSV送信
                With lstListView
                    .Columns.Clear()
                    .Columns.Add("", "CSV作成日時", 280)
                    .Columns.Add("", "処理対象年月", 200)
                End With

                ' Reads State on g_retNEAG64_S with no Nothing check, so the field must already
                ' hold a recordset.
                If g_retNEAG64_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG64_S.Close()

                g_SQL = "SELECT N9015_TRANSDATE,"
                g_SQL = g_SQL & "N9015_SINSAYM "
                g_SQL = g_SQL & "FROM N9015_GENTEITBL WHERE N9015_TRANSKBN='1' "

                g_SQL = g_SQL & " AND N9015_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'"

                ' Grouped by transfer date and year-month, newest transfer first.
                g_SQL = g_SQL & " GROUP BY N9015_TRANSDATE,N9015_SINSAYM "
                g_SQL = g_SQL & "ORDER BY N9015_TRANSDATE DESC"

                g_retNEAG64_S = New ADODB.Recordset
                g_retNEAG64_S = NEA_GetMdbRcd(g_SQL)

                If g_retNEAG64_S.RecordCount > 0 Then
                    g_retNEAG64_S.MoveFirst()
                    For intCount = 1 To g_retNEAG64_S.RecordCount
                        listViewItem1 = lstListView.Items.Add("")

                        With listViewItem1
                            'CSV操作日時
                            If .SubItems.Count > 0 Then
                                ' The transfer time replaces the item's empty text at subitem 0.
                                .SubItems(0).Text = FormatDate(g_retNEAG64_S.Fields("N9015_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                            Else
                                .SubItems.Insert(0, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG64_S.Fields("N9015_TRANSDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                            End If

                            '処理対象年月
                            If .SubItems.Count > 1 Then
                                ' Year-month "ABCDEF" becomes "ABCD/EF" before FormatDate receives
                                ' it.
                                .SubItems(1).Text = FormatDate(Strings.Left(g_retNEAG64_S.Fields("N9015_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG64_S.Fields("N9015_SINSAYM").Value, 2), "yyyy年MM月")
                            Else
                                .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(Strings.Left(g_retNEAG64_S.Fields("N9015_SINSAYM").Value, 4) & "/" & Strings.Right(g_retNEAG64_S.Fields("N9015_SINSAYM").Value, 2), "yyyy年MM月")))
                            End If

                        End With

                        g_retNEAG64_S.MoveNext()
                    Next

                    ' Sent batches present: only item 5 and data deletion enabled.
                    tbToolbar.Items(0).Enabled = False '作成
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(4).Enabled = False '削除
                    tbToolbar.Items(5).Enabled = True '設定簿用出力
                    tbToolbar.Items(7).Enabled = False '取込

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = True     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                Else
                    ' No sent batches: everything handled here is disabled.
                    tbToolbar.Items(0).Enabled = False '作成
                    tbToolbar.Items(1).Enabled = False  'CSV作成
                    tbToolbar.Items(2).Enabled = False  '帳票出力
                    tbToolbar.Items(4).Enabled = False '削除
                    tbToolbar.Items(5).Enabled = False '設定簿用出力
                    tbToolbar.Items(7).Enabled = False '取込

                    mnuFileDataCreate.Enabled = False '汎用データ作成
                    mnuDeleteRevision.Enabled = False '取消訂正処理
                    mnuExlPrint.Enabled = False       'Excel作成処理
                    mnuDataSend.Enabled = False       'データ送信
                    mnuDataDelete.Enabled = False     'データ削除
                    mnuCSVRead.Enabled = False       ' CSV読込
                End If

                listViewItem1 = Nothing

            ' Keys longer than six characters and unknown keys arrive here and do nothing in this
            ' pass.
            Case Else
        End Select

        ' Second pass, only for keys longer than six characters: the first six select the document
        ' type and strNode gives the transfer date of one sent batch whose rows are listed. The
        ' toolbar and menus keep the previous call's state except in the R1CAC2 and R1CBC2
        ' branches when rows are found.
        If Len(strNodeKey) > 6 Then
            ' Matching on the prefix means any characters after the first six do not affect the
            ' branch chosen.
            Select Case Strings.Left(strNodeKey, 6)
                ' Detail rows of one sent N9001 batch, shown with the same six-column layout as
                ' the unsent R1C1C1 list.
                Case "R1C1C2"   'CSV送信
                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "", 0)
                        .Columns.Add("", "対象年月", 96)
                        .Columns.Add("", "作成区分", 80)
                        .Columns.Add("", "被保険者番号", 112)
                        .Columns.Add("", "被保険者氏名", 152)
                        .Columns.Add("", "入力日時", 240)
                    End With

                    ' Rows were already cleared at the start; clearing again guarantees an empty
                    ' list before this branch fills it.
                    lstListView.Items.Clear()

                    '帳票種別、転送区分、登録日時でグループ化
                    'データベース検索
                    If g_retNEAG01_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG01_S.Close()

                    ' A new recordset object is assigned before the query result replaces it.
                    g_retNEAG01_S = New ADODB.Recordset
                    If g_retNEAG01_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG01_S.Close()

                    g_SQL = "SELECT N9001_SYORIYM,"
                    g_SQL = g_SQL & "N9001_SAKUSEIKBN,"
                    g_SQL = g_SQL & "N9001_HIHKNNO,"
                    g_SQL = g_SQL & "N9001_HIHKNNAME,"
                    g_SQL = g_SQL & "N9001_CREDATE "
                    g_SQL = g_SQL & "FROM N9001_KYUFUTBL  "
                    ' TRANSKBN '1' selects sent rows, narrowed to one batch by TRANSDATE.
                    g_SQL = g_SQL & "WHERE N9001_TRANSKBN='1' "
                    ' The batch is matched against an exact date literal delimited by #.
                    g_SQL = g_SQL & "AND N9001_TRANSDATE=#"
                    ' Any # in strNode is removed so the value cannot end the date literal early;
                    ' "#X#" becomes "X".
                    g_SQL = g_SQL & Replace(strNode, "#", "")
                    g_SQL = g_SQL & "#"
                    ' Same number filter and RECSEQ exclusion as in R1C1C1, with the RECSEQ
                    ' literal closed by the quote on the next line.
                    g_SQL = g_SQL & " AND N9001_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' AND N9001_RECSEQ<>'0099"

                    g_SQL = g_SQL & "' GROUP BY N9001_SYORIYM,"
                    g_SQL = g_SQL & "N9001_SAKUSEIKBN,"
                    g_SQL = g_SQL & "N9001_HIHKNNO,"
                    g_SQL = g_SQL & "N9001_HIHKNNAME,"
                    g_SQL = g_SQL & "N9001_CREDATE "
                    g_SQL = g_SQL & "ORDER BY N9001_SYORIYM,"
                    g_SQL = g_SQL & "N9001_HIHKNNO,"
                    g_SQL = g_SQL & "N9001_CREDATE"


                    ' The result stays in g_retNEAG01_S after the method ends.
                    g_retNEAG01_S = NEA_GetMdbRcd(g_SQL)

                    ' When the batch has no rows the list stays empty, and this branch sets no
                    ' toolbar or menu state either way.
                    If g_retNEAG01_S.RecordCount > 0 Then

                        For intCount = 1 To g_retNEAG01_S.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            ' Same code-to-label mapping as in R1C1C1.
                            Select Case g_retNEAG01_S.Fields("N9001_SAKUSEIKBN").Value
                                Case "1" : strSakuseiKbn = "新規"
                                Case "2" : strSakuseiKbn = "修正"
                                Case "3" : strSakuseiKbn = "取消"
                                Case Else : strSakuseiKbn = ""
                            End Select

                            With listViewItem1
                                '対象年月
                                If .SubItems.Count > 1 Then
                                    .SubItems(1).Text = Strings.Left(g_retNEAG01_S.Fields("N9001_SYORIYM").Value, 4) & "年" & Strings.Right(g_retNEAG01_S.Fields("N9001_SYORIYM").Value, 2) & "月"
                                Else
                                    .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Strings.Left(g_retNEAG01_S.Fields("N9001_SYORIYM").Value, 4) & "年" & Strings.Right(g_retNEAG01_S.Fields("N9001_SYORIYM").Value, 2) & "月"))
                                End If
                                '作成区分
                                If .SubItems.Count > 2 Then
                                    .SubItems(2).Text = strSakuseiKbn
                                Else
                                    .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strSakuseiKbn))
                                End If
                                '被保険者番号
                                If .SubItems.Count > 3 Then
                                    .SubItems(3).Text = g_retNEAG01_S.Fields("N9001_HIHKNNO").Value
                                Else
                                    .SubItems.Insert(3, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, g_retNEAG01_S.Fields("N9001_HIHKNNO").Value))
                                End If

                                '被保険者氏名 
                                If .SubItems.Count > 4 Then
                                    .SubItems(4).Text = IIf(IsDBNull(g_retNEAG01_S.Fields("N9001_HIHKNNAME").Value) = True, "", g_retNEAG01_S.Fields("N9001_HIHKNNAME").Value)
                                Else
                                    .SubItems.Insert(4, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, IIf(IsDBNull(g_retNEAG01_S.Fields("N9001_HIHKNNAME").Value) = True, "", g_retNEAG01_S.Fields("N9001_HIHKNNAME").Value)))
                                End If

                                '入力日時 
                                If .SubItems.Count > 5 Then
                                    .SubItems(5).Text = FormatDate(g_retNEAG01_S.Fields("N9001_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                                Else
                                    .SubItems.Insert(5, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG01_S.Fields("N9001_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                                End If

                            End With
                            g_retNEAG01_S.MoveNext()
                        Next
                    End If
                    ' Drops the last row reference; the rows stay in the list.
                    listViewItem1 = Nothing
                ' Creation times of one sent N9002 batch, one row per distinct creation time.
                Case "R1C2C2"  '再審査等連絡表
                    '帳票種別、転送区分、登録日時でグループ化
                    'データベース検索
                    lstListView.Items.Clear()

                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "", 0)
                        .Columns.Add("", "入力日時", 400)
                        .Columns.Add("", "", 0)
                    End With

                    ' No Nothing check on g_retNEAG03_S here, so it must already hold a recordset
                    ' object.
                    If g_retNEAG03_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG03_S.Close()

                    g_SQL = "SELECT N9002_CREDATE "
                    g_SQL = g_SQL & "FROM N9002_SAISINTBL WHERE N9002_TRANSKBN='1' "

                    ' The number literal is closed before the TRANSDATE condition is appended.
                    g_SQL = g_SQL & " AND N9002_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'" & " AND N9002_TRANSDATE=#"
                    g_SQL = g_SQL & Replace(strNode, "#", "")
                    g_SQL = g_SQL & "#"

                    ' Grouped by CREDATE alone, with no ORDER BY.
                    g_SQL = g_SQL & " GROUP BY N9002_CREDATE "

                    g_retNEAG03_S = NEA_GetMdbRcd(g_SQL)

                    If g_retNEAG03_S.RecordCount > 0 Then


                        ' MoveFirst makes the loop start from the first record.
                        g_retNEAG03_S.MoveFirst()

                        For intCount = 1 To g_retNEAG03_S.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            With listViewItem1
                                '入力日時
                                If .SubItems.Count > 1 Then
                                    .SubItems(1).Text = FormatDate(g_retNEAG03_S.Fields("N9002_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                                Else
                                    .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG03_S.Fields("N9002_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                                End If
                            End With
                            g_retNEAG03_S.MoveNext()
                        Next
                    End If
                ' Creation times of one sent N9005 batch, one row per distinct creation time.
                Case "R1C4C2"  'CM作成依頼書
                    '帳票種別、転送区分、登録日時でグループ化
                    'データベース検索
                    lstListView.Items.Clear()

                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "", 0)
                        .Columns.Add("", "入力日時", 400)
                        .Columns.Add("", "", 0)
                    End With

                    ' No Nothing check on g_retNEAG11_S, so it must already hold a recordset
                    ' object.
                    If g_retNEAG11_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG11_S.Close()

                    g_SQL = "SELECT N9005_CREDATE "
                    g_SQL = g_SQL & "FROM N9005_CMSARVTBL WHERE N9005_TRANSKBN='1' "

                    ' The batch is selected by TRANSDATE with the # characters of strNode removed.
                    g_SQL = g_SQL & " AND N9005_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'" & " AND N9005_TRANSDATE=#"
                    g_SQL = g_SQL & Replace(strNode, "#", "")
                    g_SQL = g_SQL & "#"

                    g_SQL = g_SQL & " GROUP BY N9005_CREDATE "

                    g_retNEAG11_S = NEA_GetMdbRcd(g_SQL)

                    If g_retNEAG11_S.RecordCount > 0 Then

                        g_retNEAG11_S.MoveFirst()

                        For intCount = 1 To g_retNEAG11_S.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            With listViewItem1
                                '入力日時
                                If .SubItems.Count > 1 Then
                                    .SubItems(1).Text = FormatDate(g_retNEAG11_S.Fields("N9005_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                                Else
                                    .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG11_S.Fields("N9005_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                                End If
                            End With
                            g_retNEAG11_S.MoveNext()
                        Next
                    End If
                ' Creation times of one sent N9006 batch, one row per distinct creation time.
                Case "R1C7C2"  '公費請求書兼支払明細書
                    '帳票種別、転送区分、登録日時でグループ化
                    'データベース検索
                    lstListView.Items.Clear()

                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "", 0)
                        .Columns.Add("", "入力日時", 400)
                        .Columns.Add("", "", 0)
                    End With

                    ' Guarded close and replacement of g_retNEAG52_S.
                    If g_retNEAG52_S IsNot Nothing AndAlso g_retNEAG52_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG52_S.Close()
                    g_retNEAG52_S = New ADODB.Recordset

                    g_SQL = "SELECT N9006_CREDATE "
                    g_SQL = g_SQL & "FROM N9006_SGSARVIDOTBL WHERE N9006_TRANSKBN='1' "

                    ' The batch is selected by TRANSDATE with the # characters of strNode removed.
                    g_SQL = g_SQL & " AND N9006_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'" & " AND N9006_TRANSDATE=#"
                    g_SQL = g_SQL & Replace(strNode, "#", "")
                    g_SQL = g_SQL & "#"

                    g_SQL = g_SQL & " GROUP BY N9006_CREDATE "

                    g_retNEAG52_S = NEA_GetMdbRcd(g_SQL)

                    If g_retNEAG52_S.RecordCount > 0 Then
                        g_retNEAG52_S.MoveFirst()

                        For intCount = 1 To g_retNEAG52_S.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            With listViewItem1
                                '入力日時
                                If .SubItems.Count > 1 Then
                                    .SubItems(1).Text = FormatDate(g_retNEAG52_S.Fields("N9006_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                                Else
                                    .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG52_S.Fields("N9006_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                                End If
                            End With
                            g_retNEAG52_S.MoveNext()
                        Next
                    End If
                ' Creation times of one sent N9008 batch, one row per distinct creation time.
                Case "R1C8C2" '公費請求書兼支払明細書（照合用）
                    '帳票種別、転送区分、登録日時でグループ化
                    'データベース検索
                    lstListView.Items.Clear()

                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "", 0)
                        .Columns.Add("", "入力日時", 400)
                        .Columns.Add("", "", 0)
                    End With

                    ' Guarded close and replacement of g_retNEAG53_S.
                    If g_retNEAG53_S IsNot Nothing AndAlso g_retNEAG53_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG53_S.Close()
                    g_retNEAG53_S = New ADODB.Recordset

                    g_SQL = "SELECT N9008_CREDATE "
                    g_SQL = g_SQL & "FROM N9008_SGSARVTSTBL WHERE N9008_TRANSKBN='1' "

                    ' The batch is selected by TRANSDATE with the # characters of strNode removed.
                    g_SQL = g_SQL & " AND N9008_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'" & " AND N9008_TRANSDATE=#"
                    g_SQL = g_SQL & Replace(strNode, "#", "")
                    g_SQL = g_SQL & "#"

                    g_SQL = g_SQL & " GROUP BY N9008_CREDATE "

                    g_retNEAG53_S = NEA_GetMdbRcd(g_SQL)

                    If g_retNEAG53_S.RecordCount > 0 Then
                        g_retNEAG53_S.MoveFirst()

                        For intCount = 1 To g_retNEAG53_S.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            With listViewItem1
                                '入力日時
                                If .SubItems.Count > 1 Then
                                    .SubItems(1).Text = FormatDate(g_retNEAG53_S.Fields("N9008_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                                Else
                                    .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG53_S.Fields("N9008_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                                End If

                            End With
                            g_retNEAG53_S.MoveNext()
                        Next

                    End If
                ' Creation times of one sent N9003 batch, one row per distinct creation time.
                Case "R1C3C2"  '設定簿用出力
                    lstListView.Items.Clear()
                    '帳票種別、転送区分、登録日時でグループ化

                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "", 0)
                        .Columns.Add("", "入力日時", 400)
                        .Columns.Add("", "", 0)
                    End With

                    ' No Nothing check on g_retNEAG02_S, so it must already hold a recordset
                    ' object.
                    If g_retNEAG02_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG02_S.Close()

                    g_SQL = "SELECT N9003_CREDATE "
                    g_SQL = g_SQL & "FROM N9003_KAGOTBL WHERE N9003_TRANSKBN='1' "

                    ' The batch is selected by TRANSDATE with the # characters of strNode removed.
                    g_SQL = g_SQL & " AND N9003_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'" & " AND N9003_TRANSDATE=#"
                    g_SQL = g_SQL & Replace(strNode, "#", "")
                    g_SQL = g_SQL & "#"

                    g_SQL = g_SQL & " GROUP BY N9003_CREDATE "

                    g_retNEAG02_S = NEA_GetMdbRcd(g_SQL)

                    If g_retNEAG02_S.RecordCount > 0 Then
                        g_retNEAG02_S.MoveFirst()

                        For intCount = 1 To g_retNEAG02_S.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            With listViewItem1
                                '入力日時
                                If .SubItems.Count > 1 Then
                                    .SubItems(1).Text = FormatDate(g_retNEAG02_S.Fields("N9003_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                                Else
                                    .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG02_S.Fields("N9003_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                                End If
                            End With
                            g_retNEAG02_S.MoveNext()
                        Next
                    End If
                ' Creation times of one sent N9007 batch, one row per distinct creation time.
                Case "R1C6C2"  '提供情報資格異動・取得連絡
                    '帳票種別、転送区分、登録日時でグループ化
                    'データベース検索
                    lstListView.Items.Clear()

                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "", 0)
                        .Columns.Add("", "入力日時", 400)
                        .Columns.Add("", "", 0)
                    End With

                    ' No Nothing check on g_retNEAG51_S, so it must already hold a recordset
                    ' object.
                    If g_retNEAG51_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG51_S.Close()

                    g_SQL = "SELECT N9007_CREDATE "
                    g_SQL = g_SQL & "FROM N9007_SGKAGOTBL WHERE N9007_TRANSKBN='1' "

                    ' The batch is selected by TRANSDATE with the # characters of strNode removed.
                    g_SQL = g_SQL & " AND N9007_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'" & " AND N9007_TRANSDATE=#"
                    g_SQL = g_SQL & Replace(strNode, "#", "")
                    g_SQL = g_SQL & "#"

                    g_SQL = g_SQL & " GROUP BY N9007_CREDATE "

                    g_retNEAG51_S = NEA_GetMdbRcd(g_SQL)

                    If g_retNEAG51_S.RecordCount > 0 Then
                        g_retNEAG51_S.MoveFirst()

                        For intCount = 1 To g_retNEAG51_S.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            With listViewItem1
                                '入力日時
                                If .SubItems.Count > 1 Then
                                    .SubItems(1).Text = FormatDate(g_retNEAG51_S.Fields("N9007_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                                Else
                                    .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG51_S.Fields("N9007_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                                End If

                            End With
                            g_retNEAG51_S.MoveNext()
                        Next
                    End If
                ' Detail rows of one sent N9004 batch, with the R1C5C1 column layout.
                Case "R1C5C2"  '訂正連絡票
                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "", 0)
                        .Columns.Add("", "訂正日付", 128)
                        .Columns.Add("", "訂正区分", 80)
                        .Columns.Add("", "被保険者番号", 112)
                        .Columns.Add("", "被保険者氏名", 120)
                        .Columns.Add("", "入力日時", 240)
                    End With

                    ' Columns are replaced before the rows are cleared here, the reverse of most
                    ' branches; either order leaves an empty list under the new headers.
                    lstListView.Items.Clear()

                    ' This branch reuses g_retNEAG04, the field of the unsent list, not
                    ' g_retNEAG04_S.
                    If g_retNEAG04 IsNot Nothing AndAlso g_retNEAG04.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG04.Close()
                    g_retNEAG04 = New ADODB.Recordset

                    g_SQL = "SELECT N9004_TEISEIYMD,"
                    g_SQL = g_SQL & "N9004_TEISEIKBN,"
                    g_SQL = g_SQL & "N9004_HIHKNNO,"
                    g_SQL = g_SQL & "N9004_HIHKNKANA,"
                    g_SQL = g_SQL & "N9004_CREDATE "
                    g_SQL = g_SQL & "FROM N9004_TEISEITBL  "
                    ' TRANSKBN '1' and the TRANSDATE literal below pick the rows of one sent
                    ' batch.
                    g_SQL = g_SQL & "WHERE N9004_TRANSKBN='1' "
                    g_SQL = g_SQL & "AND N9004_TRANSDATE=#"
                    g_SQL = g_SQL & Replace(strNode, "#", "") & "#"
                    ' The number literal is opened here and closed by the quote at the start of
                    ' the GROUP BY line.
                    g_SQL = g_SQL & " AND N9004_HOKENSYANO='" & Replace(strHihknNo, "'", "''")
                    g_SQL = g_SQL & "' GROUP BY N9004_TEISEIYMD,"
                    g_SQL = g_SQL & "N9004_TEISEIKBN,"
                    g_SQL = g_SQL & "N9004_HIHKNNO,"
                    g_SQL = g_SQL & "N9004_HIHKNKANA,"
                    g_SQL = g_SQL & "N9004_CREDATE  "
                    g_SQL = g_SQL & "ORDER BY N9004_TEISEIYMD,"
                    g_SQL = g_SQL & "N9004_HIHKNNO,"
                    g_SQL = g_SQL & "N9004_CREDATE"

                    g_retNEAG04 = NEA_GetMdbRcd(g_SQL)

                    If g_retNEAG04.RecordCount > 0 Then

                        For intCount = 1 To g_retNEAG04.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            ' Same correction kind mapping as in R1C5C1; codes other than "2" and
                            ' "3" give an empty cell.
                            Select Case g_retNEAG04.Fields("N9004_TEISEIKBN").Value
                                Case "2" : strSakuseiKbn = "修正"
                                Case "3" : strSakuseiKbn = "削除"
                                Case Else : strSakuseiKbn = ""
                            End Select

                            With listViewItem1
                                '訂正日付
                                If .SubItems.Count > 1 Then
                                    ' The correction date is split by position, "ABCDEFGH" giving
                                    ' "ABCD年EF月GH日".
                                    .SubItems(1).Text = Strings.Left(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 4) & "年" & Mid(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 5, 2) & "月" & Strings.Right(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 2) & "日"
                                Else
                                    .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Strings.Left(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 4) & "年" & Mid(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 5, 2) & "月" & Strings.Right(g_retNEAG04.Fields("N9004_TEISEIYMD").Value, 2) & "日"))
                                End If
                                '訂正区分
                                If .SubItems.Count > 2 Then
                                    .SubItems(2).Text = strSakuseiKbn
                                Else
                                    .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strSakuseiKbn))
                                End If
                                '被保険者番号
                                If .SubItems.Count > 3 Then
                                    .SubItems(3).Text = g_retNEAG04.Fields("N9004_HIHKNNO").Value
                                Else
                                    .SubItems.Insert(3, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, g_retNEAG04.Fields("N9004_HIHKNNO").Value))
                                End If
                                '被保険者氏名
                                If .SubItems.Count > 4 Then
                                    .SubItems(4).Text = IIf(IsDBNull(g_retNEAG04.Fields("N9004_HIHKNKANA").Value) = True, "", g_retNEAG04.Fields("N9004_HIHKNKANA").Value)
                                Else
                                    .SubItems.Insert(4, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, IIf(IsDBNull(g_retNEAG04.Fields("N9004_HIHKNKANA").Value) = True, "", g_retNEAG04.Fields("N9004_HIHKNKANA").Value)))
                                End If
                                '入力日時
                                If .SubItems.Count > 5 Then
                                    .SubItems(5).Text = FormatDate(g_retNEAG04.Fields("N9004_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                                Else
                                    .SubItems.Insert(5, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG04.Fields("N9004_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                                End If
                            End With
                            g_retNEAG04.MoveNext()
                        Next
                    End If
                    ' Drops the last row reference; the rows stay in the list.
                    listViewItem1 = Nothing
                ' Detail rows of one sent N9009 batch with the six-column R1C9C1 layout; it relies
                ' on the rows cleared at the start of the method.
                Case "R1C9C2"  'CM負担金請求
                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "", 0)
                        .Columns.Add("", "施設所在保険者番号", 168)
                        .Columns.Add("", "開始年月", 96)
                        .Columns.Add("", "終了年月", 96)
                        .Columns.Add("", "作成日付", 136)
                        .Columns.Add("", "入力日時", 240)
                    End With

                    ' Guarded close and replacement of g_retNEAG54_S.
                    If g_retNEAG54_S IsNot Nothing AndAlso g_retNEAG54_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG54_S.Close()
                    g_retNEAG54_S = New ADODB.Recordset

                    g_SQL = "SELECT N9009_H1_SISETUHKNNO, "
                    g_SQL = g_SQL & "N9009_H1_STRYM, "
                    g_SQL = g_SQL & "N9009_H1_ENDYM, "
                    g_SQL = g_SQL & "N9009_H1_SAKUSEIYMD, "
                    g_SQL = g_SQL & "N9009_CREDATE "
                    g_SQL = g_SQL & "FROM N9009_CMFUTANTBL WHERE N9009_TRANSKBN='1' "
                    ' The number literal is closed before the TRANSDATE condition, whose value
                    ' comes from strNode with its # characters removed.
                    g_SQL = g_SQL & " AND N9009_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "' AND N9009_TRANSDATE=#"
                    g_SQL = g_SQL & Replace(strNode, "#", "") & "#"
                    g_SQL = g_SQL & " GROUP BY N9009_H1_SISETUHKNNO, "
                    g_SQL = g_SQL & " N9009_H1_STRYM, "
                    g_SQL = g_SQL & " N9009_H1_ENDYM, "
                    g_SQL = g_SQL & " N9009_H1_SAKUSEIYMD, "
                    g_SQL = g_SQL & " N9009_CREDATE "
                    g_SQL = g_SQL & " ORDER BY N9009_H1_SISETUHKNNO,N9009_CREDATE "

                    g_retNEAG54_S = NEA_GetMdbRcd(g_SQL)

                    If g_retNEAG54_S.RecordCount > 0 Then

                        For intCount = 1 To g_retNEAG54_S.RecordCount
                            strKokuhoHncNo = g_retNEAG54_S.Fields("N9009_H1_SISETUHKNNO").Value
                            ' Each value is built and formatted in one expression here, giving the
                            ' same text as the two-step form in R1C9C1.
                            strSinryoYM_S = FormatDate(Strings.Left(g_retNEAG54_S.Fields("N9009_H1_STRYM").Value, 4) & "/" & Strings.Right(g_retNEAG54_S.Fields("N9009_H1_STRYM").Value, 2), "yyyy年MM月")
                            strSinryoYM_E = FormatDate(Strings.Left(g_retNEAG54_S.Fields("N9009_H1_ENDYM").Value, 4) & "/" & Strings.Right(g_retNEAG54_S.Fields("N9009_H1_ENDYM").Value, 2), "yyyy年MM月")
                            ' An eight-character creation date "ABCDEFGH" is passed to FormatDate
                            ' as "ABCD/EF/GH".
                            strSAKUSEIYMD = FormatDate(Strings.Left(g_retNEAG54_S.Fields("N9009_H1_SAKUSEIYMD").Value, 4) & "/" & Mid(g_retNEAG54_S.Fields("N9009_H1_SAKUSEIYMD").Value, 5, 2) & "/" & Strings.Right(g_retNEAG54_S.Fields("N9009_H1_SAKUSEIYMD").Value, 2), "yyyy年MM月dd日")
                            strCREDATE = FormatDate(g_retNEAG54_S.Fields("N9009_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")

                            listViewItem1 = lstListView.Items.Add("")

                            With listViewItem1
                                'subitem:1
                                If .SubItems.Count > 1 Then
                                    .SubItems(1).Text = strKokuhoHncNo
                                Else
                                    .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strKokuhoHncNo))
                                End If
                                'subitem:2
                                If .SubItems.Count > 2 Then
                                    .SubItems(2).Text = strSinryoYM_S
                                Else
                                    .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strSinryoYM_S))
                                End If
                                'subitem:3
                                If .SubItems.Count > 3 Then
                                    .SubItems(3).Text = strSinryoYM_E
                                Else
                                    .SubItems.Insert(3, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strSinryoYM_E))
                                End If
                                'subitem:4
                                If .SubItems.Count > 4 Then
                                    .SubItems(4).Text = strSAKUSEIYMD
                                Else
                                    .SubItems.Insert(4, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strSAKUSEIYMD))
                                End If
                                'subitem:5
                                If .SubItems.Count > 5 Then
                                    .SubItems(5).Text = strCREDATE
                                Else
                                    .SubItems.Insert(5, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, strCREDATE))
                                End If
                            End With

                            g_retNEAG54_S.MoveNext()
                        Next
                    End If
                    ' Drops the last row reference; the rows stay in the list.
                    listViewItem1 = Nothing
                ' Detail rows of one sent N9011 batch, with the code-table join and columns of
                ' R1CAC1.
                Case "R1CAC2"  '変更連絡票
                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "", 0)
                        .Columns.Add("", "異動日付", 128)
                        .Columns.Add("", "異動区分", 80)
                        .Columns.Add("", "被保険者番号", 112)
                        .Columns.Add("", "被保険者氏名", 120)
                        .Columns.Add("", "入力日時", 240)
                    End With

                    ' Guarded close and replacement of g_retNEAG56_S.
                    If g_retNEAG56_S IsNot Nothing AndAlso g_retNEAG56_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG56_S.Close()
                    g_retNEAG56_S = New ADODB.Recordset

                    g_SQL = "SELECT A.N9011_IDOYMD, "
                    g_SQL = g_SQL & "A.N9011_IDOKBNCD,"
                    g_SQL = g_SQL & "B.N9010_CODEITEMNM,"
                    g_SQL = g_SQL & "A.N9011_HIHKNNO, "
                    g_SQL = g_SQL & "A.N9011_HIHKNKANA, "
                    g_SQL = g_SQL & "A.N9011_CREDATE "
                    g_SQL = g_SQL & "FROM N9011_HIHGSIDOTBL A,N9010_CODETBL B "
                    g_SQL = g_SQL & "WHERE A.N9011_TRANSKBN='1' "
                    ' The batch date literal comes first, then the FUKUSJMSNO number filter.
                    g_SQL = g_SQL & " AND A.N9011_TRANSDATE=#" & Replace(strNode, "#", "")
                    g_SQL = g_SQL & "# AND A.N9011_FUKUSJMSNO='" & Replace(strHihknNo, "'", "''")
                    ' Change kind names come from code table rows with CODEKBN 24 matched on
                    ' IDOKBNCD.
                    g_SQL = g_SQL & "' AND B.N9010_CODEKBN=24"
                    g_SQL = g_SQL & " AND B.N9010_CODEDATA="
                    g_SQL = g_SQL & "  A.N9011_IDOKBNCD"
                    g_SQL = g_SQL & " GROUP BY A.N9011_IDOYMD, "
                    g_SQL = g_SQL & " A.N9011_IDOKBNCD, "
                    g_SQL = g_SQL & " B.N9010_CODEITEMNM,"
                    g_SQL = g_SQL & " A.N9011_HIHKNNO, "
                    g_SQL = g_SQL & " A.N9011_HIHKNKANA, "
                    g_SQL = g_SQL & " A.N9011_CREDATE "
                    g_SQL = g_SQL & " ORDER BY A.N9011_IDOYMD,A.N9011_HIHKNNO, A.N9011_CREDATE"

                    g_retNEAG56_S = NEA_GetMdbRcd(g_SQL)

                    ' The toolbar and menus change only when the batch has rows; with none, the
                    ' previous state stays.
                    If g_retNEAG56_S.RecordCount > 0 Then

                        For intCount = 1 To g_retNEAG56_S.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            '異動日付
                            listViewItem1.SubItems.Add(FormatDate(Strings.Left(g_retNEAG56_S.Fields("N9011_IDOYMD").Value, 4) & "/" & Mid(g_retNEAG56_S.Fields("N9011_IDOYMD").Value, 5, 2) & "/" & Strings.Right(g_retNEAG56_S.Fields("N9011_IDOYMD").Value, 2), "yyyy年MM月dd日"))

                            '異動区分
                            listViewItem1.SubItems.Add(g_retNEAG56_S.Fields("N9010_CODEITEMNM").Value)

                            '被保険者番号
                            listViewItem1.SubItems.Add(g_retNEAG56_S.Fields("N9011_HIHKNNO").Value)

                            '被保険者氏名
                            listViewItem1.SubItems.Add(IIf(IsDBNull(g_retNEAG56_S.Fields("N9011_HIHKNKANA").Value) = True, "", g_retNEAG56_S.Fields("N9011_HIHKNKANA").Value))

                            '入力日時
                            listViewItem1.SubItems.Add(FormatDate(g_retNEAG56_S.Fields("N9011_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒"))

                            g_retNEAG56_S.MoveNext()
                        Next

                        ' With rows present, creation and deletion are disabled and CSV creation,
                        ' printing and item 5 are enabled.
                        tbToolbar.Items(0).Enabled = False  '作成
                        tbToolbar.Items(4).Enabled = False  '削除
                        tbToolbar.Items(1).Enabled = True  'CSV作成
                        tbToolbar.Items(2).Enabled = True  '帳票出力
                        tbToolbar.Items(5).Enabled = True  '設定簿用出力

                        mnuFileDataCreate.Enabled = False '汎用データ作成
                        mnuDeleteRevision.Enabled = True '取消訂正処理
                        mnuExlPrint.Enabled = True       'Excel作成処理
                        ' Data sending is disabled while correction processing, Excel creation and
                        ' data deletion are enabled.
                        mnuDataSend.Enabled = False      'データ送信
                        mnuDataDelete.Enabled = True     'データ削除
                    End If
                    listViewItem1 = Nothing
                ' Detail rows of one sent N9012 batch, with the six-column layout of R1CBC1.
                Case "R1CBC2"  '変更訂正連絡票
                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "", 0)
                        .Columns.Add("", "訂正日付", 128)
                        .Columns.Add("", "訂正区分", 80)
                        .Columns.Add("", "異動日付", 128)
                        .Columns.Add("", "被保険者番号", 112)
                        .Columns.Add("", "被保険者氏名", 120)
                        .Columns.Add("", "入力日時", 240)
                    End With

                    ' Guarded close and replacement of g_retNEAG57_S.
                    If g_retNEAG57_S IsNot Nothing AndAlso g_retNEAG57_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG57_S.Close()
                    g_retNEAG57_S = New ADODB.Recordset

                    g_SQL = "SELECT A.N9012_TEISEIYMD,"
                    g_SQL = g_SQL & "A.N9012_TEISEIKBN,"
                    g_SQL = g_SQL & "B.N9010_CODEITEMNM,"
                    g_SQL = g_SQL & "A.N9012_IDOYMD,"
                    g_SQL = g_SQL & "A.N9012_HIHKNNO,"
                    g_SQL = g_SQL & "A.N9012_HIHKNKANA,"
                    g_SQL = g_SQL & "A.N9012_CREDATE "
                    g_SQL = g_SQL & "FROM N9012_HIHGSTSTBL A,N9010_CODETBL B  "
                    g_SQL = g_SQL & "WHERE A.N9012_TRANSKBN='1' "
                    ' The batch date literal precedes the FUKUSJMSNO number filter, whose quote is
                    ' closed on the CODEKBN line.
                    g_SQL = g_SQL & " AND N9012_TRANSDATE =#" & Replace(strNode, "#", "")
                    g_SQL = g_SQL & " # AND A.N9012_FUKUSJMSNO='" & Replace(strHihknNo, "'", "''")
                    ' Correction kind names come from code table rows with CODEKBN 26 matched on
                    ' TEISEIKBN.
                    g_SQL = g_SQL & "' AND B.N9010_CODEKBN=26"
                    g_SQL = g_SQL & " AND B.N9010_CODEDATA="
                    g_SQL = g_SQL & "  A.N9012_TEISEIKBN "
                    g_SQL = g_SQL & "GROUP BY A.N9012_TEISEIYMD,"
                    g_SQL = g_SQL & "A.N9012_TEISEIKBN,"
                    g_SQL = g_SQL & "B.N9010_CODEITEMNM,"
                    g_SQL = g_SQL & "A.N9012_IDOYMD,"
                    g_SQL = g_SQL & "A.N9012_HIHKNNO,"
                    g_SQL = g_SQL & "A.N9012_HIHKNKANA,"
                    g_SQL = g_SQL & "A.N9012_CREDATE  "
                    g_SQL = g_SQL & " ORDER BY A.N9012_TEISEIYMD,"
                    g_SQL = g_SQL & "A.N9012_HIHKNNO,"
                    g_SQL = g_SQL & "A.N9012_CREDATE"

                    g_retNEAG57_S = NEA_GetMdbRcd(g_SQL)

                    If g_retNEAG57_S.RecordCount > 0 Then

                        For intCount = 1 To g_retNEAG57_S.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            '訂正日付
                            listViewItem1.SubItems.Add(Strings.Left(g_retNEAG57_S.Fields("N9012_TEISEIYMD").Value, 4) & "年" & Mid(g_retNEAG57_S.Fields("N9012_TEISEIYMD").Value, 5, 2) & "月" & Strings.Right(g_retNEAG57_S.Fields("N9012_TEISEIYMD").Value, 2) & "日")
                            '訂正区分
                            listViewItem1.SubItems.Add(g_retNEAG57_S.Fields("N9010_CODEITEMNM").Value)

                            '異動日付
                            listViewItem1.SubItems.Add(Strings.Left(g_retNEAG57_S.Fields("N9012_IDOYMD").Value, 4) & "年" & Mid(g_retNEAG57_S.Fields("N9012_IDOYMD").Value, 5, 2) & "月" & Strings.Right(g_retNEAG57_S.Fields("N9012_IDOYMD").Value, 2) & "日")
                            '被保険者番号
                            listViewItem1.SubItems.Add(g_retNEAG57_S.Fields("N9012_HIHKNNO").Value)

                            '被保険者氏名
                            listViewItem1.SubItems.Add(IIf(IsDBNull(g_retNEAG57_S.Fields("N9012_HIHKNKANA").Value) = True, "", g_retNEAG57_S.Fields("N9012_HIHKNKANA").Value))

                            '入力日時
                            listViewItem1.SubItems.Add(FormatDate(g_retNEAG57_S.Fields("N9012_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒"))

                            g_retNEAG57_S.MoveNext()
                        Next

                        ' Same toolbar and menu state as the R1CAC2 detail branch, again set only
                        ' when rows exist.
                        tbToolbar.Items(0).Enabled = False  '作成
                        tbToolbar.Items(4).Enabled = False  '削除
                        tbToolbar.Items(1).Enabled = True  'CSV作成
                        tbToolbar.Items(2).Enabled = True  '帳票出力
                        tbToolbar.Items(5).Enabled = True  '設定簿用出力

                        mnuFileDataCreate.Enabled = False '汎用データ作成
                        mnuDeleteRevision.Enabled = True '取消訂正処理
                        mnuExlPrint.Enabled = True       'Excel作成処理
                        mnuDataSend.Enabled = False      'データ送信
                        mnuDataDelete.Enabled = True     'データ削除
                    End If
                    listViewItem1 = Nothing
                ' Record kinds and creation times of one sent N9014 batch, with the three-column
                ' layout of R1CCC1.
                Case "R1CCC2"  '現物給付
                    '帳票種別、転送区分、登録日時でグループ化
                    'データベース検索
                    lstListView.Items.Clear()
                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "情報名", 240)
                        .Columns.Add("", "入力日時", 390)
                        .Columns.Add("", "", 0)
                    End With
                    ' No Nothing check on g_retNEAG60_S, so it must already hold a recordset
                    ' object.
                    If g_retNEAG60_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG60_S.Close()

                    g_SQL = "SELECT N9014_RECKBN, "
                    g_SQL = g_SQL & "N9014_CREDATE "
                    g_SQL = g_SQL & "FROM N9014_GENIDOTBL WHERE N9014_TRANSKBN='1' "

                    ' The batch is selected by TRANSDATE with the # characters of strNode removed.
                    g_SQL = g_SQL & " AND N9014_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'" & " AND N9014_TRANSDATE=#"
                    g_SQL = g_SQL & Replace(strNode, "#", "")
                    g_SQL = g_SQL & "#"

                    g_SQL = g_SQL & " GROUP BY N9014_RECKBN,N9014_CREDATE "
                    ' Oldest creation time first.
                    g_SQL = g_SQL & " ORDER BY N9014_CREDATE ASC"
                    g_retNEAG60_S = New ADODB.Recordset
                    g_retNEAG60_S = NEA_GetMdbRcd(g_SQL)
                    If g_retNEAG60_S.RecordCount > 0 Then

                        g_retNEAG60_S.MoveFirst()

                        For intCount = 1 To g_retNEAG60_S.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            With listViewItem1
                                If .SubItems.Count > 0 Then
                                    ' Subitem 0 always exists, so the visible item text becomes
                                    ' the name from RecKbnNm.
                                    .SubItems(0).Text = RecKbnNm(g_retNEAG60_S.Fields("N9014_RECKBN").Value)
                                Else
                                    .SubItems.Insert(0, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, RecKbnNm(g_retNEAG60_S.Fields("N9014_RECKBN").Value)))
                                End If

                                '入力日時 
                                If .SubItems.Count > 1 Then
                                    .SubItems(1).Text = FormatDate(g_retNEAG60_S.Fields("N9014_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                                Else
                                    .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG60_S.Fields("N9014_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                                End If

                                If .SubItems.Count > 2 Then
                                    ' The raw record kind goes into the hidden third column.
                                    .SubItems(2).Text = g_retNEAG60_S.Fields("N9014_RECKBN").Value
                                Else
                                    .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, g_retNEAG60_S.Fields("N9014_RECKBN").Value))
                                End If
                            End With

                            g_retNEAG60_S.MoveNext()
                        Next

                    End If
                    listViewItem1 = Nothing
                ' Record kinds and creation times of one sent N9015 batch, with the same layout as
                ' R1CCC2's detail branch.
                Case "R1CDC2"  '現物給付訂正
                    '帳票種別、転送区分、登録日時でグループ化
                    'データベース検索
                    lstListView.Items.Clear()
                    With lstListView
                        .Columns.Clear()
                        .Columns.Add("", "情報名", 240)
                        .Columns.Add("", "入力日時", 390)
                        .Columns.Add("", "", 0)
                    End With
                    ' No Nothing check on g_retNEAG64_S, so it must already hold a recordset
                    ' object.
                    If g_retNEAG64_S.State = ADODB.ObjectStateEnum.adStateOpen Then g_retNEAG64_S.Close()

                    g_SQL = "SELECT N9015_RECKBN, "
                    g_SQL = g_SQL & "N9015_CREDATE "
                    g_SQL = g_SQL & "FROM N9015_GENTEITBL WHERE N9015_TRANSKBN='1' "

                    ' The batch is selected by TRANSDATE with the # characters of strNode removed.
                    g_SQL = g_SQL & " AND N9015_HOKENSYANO='" & Replace(strHihknNo, "'", "''") & "'" & " AND N9015_TRANSDATE=#"
                    g_SQL = g_SQL & Replace(strNode, "#", "")
                    g_SQL = g_SQL & "#"

                    g_SQL = g_SQL & " GROUP BY N9015_RECKBN,N9015_CREDATE "
                    g_SQL = g_SQL & " ORDER BY N9015_CREDATE ASC"
                    g_retNEAG64_S = New ADODB.Recordset
                    g_retNEAG64_S = NEA_GetMdbRcd(g_SQL)
                    If g_retNEAG64_S.RecordCount > 0 Then

                        g_retNEAG64_S.MoveFirst()

                        For intCount = 1 To g_retNEAG64_S.RecordCount
                            listViewItem1 = lstListView.Items.Add("")

                            With listViewItem1
                                If .SubItems.Count > 0 Then
                                    ' The visible item text becomes the name from RecKbnNm.
                                    .SubItems(0).Text = RecKbnNm(g_retNEAG64_S.Fields("N9015_RECKBN").Value)
                                Else
                                    .SubItems.Insert(0, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, RecKbnNm(g_retNEAG64_S.Fields("N9015_RECKBN").Value)))
                                End If

                                '入力日時 
                                If .SubItems.Count > 1 Then
                                    .SubItems(1).Text = FormatDate(g_retNEAG64_S.Fields("N9015_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")
                                Else
                                    .SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, FormatDate(g_retNEAG64_S.Fields("N9015_CREDATE").Value, "yyyy年MM月dd日 HH時mm分ss秒")))
                                End If

                                If .SubItems.Count > 2 Then
                                    ' The raw record kind goes into the hidden third column.
                                    .SubItems(2).Text = g_retNEAG64_S.Fields("N9015_RECKBN").Value
                                Else
                                    .SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, g_retNEAG64_S.Fields("N9015_RECKBN").Value))
                                End If
                            End With

                            g_retNEAG64_S.MoveNext()
                        Next

                    End If
                    listViewItem1 = Nothing

            End Select
            ' Called for every key longer than six characters after the rows are built, even when
            ' none were added; the first pass never calls it.
            Call FirstRowSelectedInListView(lstListView)
        End If

        ' Returns here on success so execution does not run into the error handler below.
        Exit Function

' Reached from any runtime error raised anywhere above.
NEAG00_List_View_Err:
        ' Signals failure to the caller.
        NEAG00_List_View = False
        ' The message carries the error number and description from Err.
        strErrDisp = "ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                     " Code=" & Err.Number & vbCrLf & _
                     " Reason=" & Err.Description
        ' The form cursor is set back to the default whatever it was when the error occurred.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' The message box is modal, so the method returns False only after the user closes it.
        MsgBox(strErrDisp, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
    End Function
End Class
