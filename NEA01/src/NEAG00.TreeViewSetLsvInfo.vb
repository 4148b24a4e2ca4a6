' Reacts to tree view selection by setting which toolbar buttons and menu items are usable and by
' loading the matching data into the list view. tvTreeView_AfterSelect passes each newly selected
' node to tvTreeView_Set_lsvInfo. That function first disables everything, then picks a case from
' the first six characters of the node's Name. For a recognised case it enables that category's
' commands and calls NEAG00_List_View with a key and the node's display text. Any runtime error
' shows a message box and ends the application, and mnuOptSet_Click opens the NEAG90 options
' dialog modally and disposes it when it closes.
Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

    '********************************************************************************
    '*　機能：ツリービュー情報取得
    '*　引数：Node               -   クリックされたノード
    '********************************************************************************
    Public Function tvTreeView_Set_lsvInfo(ByVal Node As System.Windows.Forms.TreeNode) As Boolean

        ' From here on, any runtime error jumps to Err_Renamed, which shows a message and
        ' terminates the application. This includes a failed toolbar index, a failed node lookup
        ' or an error raised inside NEAG00_List_View.
        On Error GoTo Err_Renamed

        ' Everything is disabled before the Select Case, so a node whose name matches no case
        ' leaves all commands off. The R1CA and R1CB cases also get all commands off, because they
        ' set no flags themselves. Toolbar entries are reached by position, so adding or
        ' reordering toolbar items changes which button each index controls.
        tbToolbar.Items(0).    Enabled = False
        tbToolbar.Items(4).    Enabled = False
        tbToolbar.Items(1).    Enabled = False
        tbToolbar.Items(2).    Enabled = False
        tbToolbar.Items(5).    Enabled = False
        ' Item 7 is switched on again only in the R1C3C1 case; every other case leaves it or sets
        ' it disabled.
        tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

        mnuFileDataCreate.Enabled = False 'データ作成
        mnuDeleteRevision.Enabled = False 'リビジョン削除
        mnuExlPrint.Enabled = False       'EXCEL印刷
        mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信 
        mnuDataDelete.Enabled = False       'データ削除
        ' The create-list read menu is enabled only for R1C3C1, matching toolbar item 7.
        mnuCSVRead.Enabled = False '作成リスト読み込み 


        ' リストビューのカラム情報をクリア
        lstListView.Columns.Clear()

        ' Only the first six characters of the Name are compared. A node named R1C3C1A therefore
        ' falls into the R1C3C1 case, while a name shorter than six characters is compared whole
        ' and matches no case. The naming pattern runs R1 plus a C-code per category, ending in C1
        ' or C2, and the two endings get different command sets.
        Select Case Microsoft.VisualBasic.Left(Node.Name, 6)
            '旅費宿泊費
            Case "R1C1C1"
                ' C1 nodes enable the full set: toolbar items 0, 1, 2, 4 and 5, plus data create,
                ' revision delete, Excel print, data send and data delete. The same pattern
                ' repeats for every C1 case below, except R1C3C1, which also enables item 7 and
                ' CSV read.
                tbToolbar.Items(0).    Enabled = True
                    tbToolbar.Items(4).    Enabled = True
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                ' Data create and data send are the two menu items that separate C1 nodes, where
                ' they are on, from C2 nodes, where they are off.
                mnuFileDataCreate.Enabled = True 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = True       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False       '作成リスト読み込み

                ' The wait cursor covers the list load. It is put back to Default after a
                ' successful load, or in the error handler.
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                ' C1 cases pass a fixed six-character key instead of Node.Name, so R1C1C1X is
                ' loaded as R1C1C1. Nodes.Find with True searches every level for nodes whose Name
                ' equals the key and returns them in tree order. Element 0 is the first match, so
                ' when two nodes share a Name the text may come from a node other than the one
                ' selected. An unmatched name yields an empty array, and indexing it raises an
                ' error that goes to the handler.
                If NEAG00_List_View("R1C1C1", tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    ' A False result leaves at once, skipping the cursor reset below and the
                    ' first-row selection after the Select.
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            ' C2 pattern, repeated for every C2 case below: toolbar items 0 and 4 are off and
            ' items 1, 2 and 5 on. Data create and data send are off, while revision delete, Excel
            ' print and data delete stay on.
            Case "R1C1C2"
                tbToolbar.Items(0).    Enabled = False
                    tbToolbar.Items(4).    Enabled = False
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = False 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False       '作成リスト読み込み 

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                ' C2 cases pass the full Node.Name rather than a trimmed literal, so R1C1C2X
                ' reaches NEAG00_List_View as R1C1C2X.
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                '人件費
            Case "R1C2C1"
                ' Same C1 command set as R1C1C1; only the key passed to the list load differs.
                tbToolbar.Items(0).    Enabled = True
                    tbToolbar.Items(4).    Enabled = True
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = True 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = True       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False       '作成リスト読み込み

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View("R1C2C1", tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            ' Same C2 command set and full-name key as R1C1C2.
            Case "R1C2C2"
                tbToolbar.Items(0).    Enabled = False
                    tbToolbar.Items(4).    Enabled = False
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = False 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False       '作成リスト読み込み


                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                '業務委託費
            Case "R1C3C1"
                ' The one case that also turns on toolbar item 7 and the CSV read menu, on top of
                ' the usual C1 set.
                tbToolbar.Items(0).    Enabled = True
                    tbToolbar.Items(4).    Enabled = True
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = True  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = True 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = True       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = True '作成リスト読み込み 

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View("R1C3C1", tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            Case "R1C3C2"
                ' Back to the plain C2 set, so items 7 and CSV read that R1C3C1 enabled are
                ' switched off again here.
                tbToolbar.Items(0).    Enabled = False
                    tbToolbar.Items(4).    Enabled = False
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = False 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False        '作成リスト読み込み 

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                '機械装置費
            Case "R1C5C1"
                ' Cases are not in numeric order; R1C5 comes before R1C4 in this Select, which
                ' makes no difference since each prefix matches at most one case.
                tbToolbar.Items(0).    Enabled = True
                    tbToolbar.Items(4).    Enabled = True
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = True 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = True       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False 	 '作成リスト読み込み 

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View("R1C5C1", tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            Case "R1C5C2"
                tbToolbar.Items(0).    Enabled = False
                    tbToolbar.Items(4).    Enabled = False
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = False 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False       '作成リスト読み込み 

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                '消耗品費
            Case "R1C4C1"
                ' Standard C1 set with key R1C4C1.
                tbToolbar.Items(0).    Enabled = True
                    tbToolbar.Items(4).    Enabled = True
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = True 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = True       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False 	 '作成リスト読み込み

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View("R1C4C1", tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            Case "R1C4C2"
                tbToolbar.Items(0).    Enabled = False
                    tbToolbar.Items(4).    Enabled = False
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = False 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False       '作成リスト読み込み

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                '国内外共通発表旅費
            Case "R1C7C1"
                ' Standard C1 set with key R1C7C1.
                tbToolbar.Items(0).    Enabled = True
                    tbToolbar.Items(4).    Enabled = True
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = True 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = True       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False 	 '作成リスト読み込み

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View("R1C7C1", tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            Case "R1C7C2"
                tbToolbar.Items(0).    Enabled = False
                    tbToolbar.Items(4).    Enabled = False
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = False 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False       '作成リスト読み込み

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                '外国旅費
            Case "R1C6C1"
                ' Standard C1 set with key R1C6C1.
                tbToolbar.Items(0).    Enabled = True
                    tbToolbar.Items(4).    Enabled = True
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = True 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = True       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False	 '作成リスト読み込み 

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View("R1C6C1", tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            Case "R1C6C2"
                tbToolbar.Items(0).    Enabled = False
                    tbToolbar.Items(4).    Enabled = False
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = False 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False        '作成リスト読み込み 

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                '外国旅費　人件費
            Case "R1C8C1"
                ' Standard C1 set with key R1C8C1.
                tbToolbar.Items(0).    Enabled = True
                    tbToolbar.Items(4).    Enabled = True
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = True 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = True       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False    '作成リスト読み込み 

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View("R1C8C1", tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default


            Case "R1C8C2"
                tbToolbar.Items(0).    Enabled = False
                    tbToolbar.Items(4).    Enabled = False
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = False 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False        '作成リスト読み込み 

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
                '外国旅費その他旅費
            Case "R1C9C1"
                ' Standard C1 set with key R1C9C1.
                tbToolbar.Items(0).    Enabled = True
                    tbToolbar.Items(4).    Enabled = True
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = True 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = True       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False       '作成リスト読み込み 

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View("R1C9C1", tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default


            Case "R1C9C2"
                tbToolbar.Items(0).    Enabled = False
                    tbToolbar.Items(4).    Enabled = False
                    tbToolbar.Items(1).    Enabled = True
                    tbToolbar.Items(2).    Enabled = True
                    tbToolbar.Items(5).    Enabled = True
                    tbToolbar.Items(7).    Enabled = False  'データ切出し　退避 2003/10/02

                mnuFileDataCreate.Enabled = False 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False        '作成リスト読み込み 

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default


            ' Both endings share one branch and pass the full Node.Name. No flags are set here, so
            ' every toolbar item and menu item stays disabled from the reset at the top.
            Case "R1CAC1", "R1CAC2"
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If

                Me.Cursor = System.Windows.Forms.Cursors.Default

            ' Like R1CA, these nodes only load the list and keep every command disabled.
            Case "R1CBC1", "R1CBC2" '人件費明細or翻訳料
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default

            ' Same flags as the other C1 cases, written in index order instead. Toolbar items 3
            ' and 6 are not touched anywhere in this function.
            Case "R1CCC1"
                tbToolbar.Items(0).Enabled = True
                tbToolbar.Items(1).Enabled = True
                tbToolbar.Items(2).Enabled = True

                tbToolbar.Items(4).Enabled = True
                tbToolbar.Items(5).Enabled = True   'データ切出し　追加
                tbToolbar.Items(7).Enabled = False  'データ切出し　記入表 2003/10/02

                mnuFileDataCreate.Enabled = True 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = True       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False 	 '作成リスト読み込み

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View("R1CCC1", tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            ' C2 flags in index order, with the full Node.Name passed to the list load.
            Case "R1CCC2"
                tbToolbar.Items(0).Enabled = False
                tbToolbar.Items(1).Enabled = True
                tbToolbar.Items(2).Enabled = True

                tbToolbar.Items(4).Enabled = False
                tbToolbar.Items(5).Enabled = True   'データ切出し　追加
                tbToolbar.Items(7).Enabled = False  'データ切出し　記入表 2003/10/02

                mnuFileDataCreate.Enabled = False 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False 	 '作成リスト読み込み

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            ' Standard C1 set with key R1CDC1.
            Case "R1CDC1"
                tbToolbar.Items(0).Enabled = True
                tbToolbar.Items(1).Enabled = True
                tbToolbar.Items(2).Enabled = True

                tbToolbar.Items(4).Enabled = True
                tbToolbar.Items(5).Enabled = True   'データ切出し　追加
                tbToolbar.Items(7).Enabled = False  'データ切出し　記入表 2003/10/02

                mnuFileDataCreate.Enabled = True 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = True       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False 	 '作成リスト読み込み

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View("R1CDC1", tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
            ' Standard C2 set with the full Node.Name.
            Case "R1CDC2"
                tbToolbar.Items(0).Enabled = False
                tbToolbar.Items(1).Enabled = True
                tbToolbar.Items(2).Enabled = True

                tbToolbar.Items(4).Enabled = False
                tbToolbar.Items(5).Enabled = True   'データ切出し　追加
                tbToolbar.Items(7).Enabled = False  'データ切出し　記入表 2003/10/02

                mnuFileDataCreate.Enabled = False 'データ作成
                mnuDeleteRevision.Enabled = True 'リビジョン削除
                mnuExlPrint.Enabled = True       'EXCEL印刷
                mnuDataSend.Enabled = False       '中央電算ﾃﾞｰﾀ送信
                mnuDataDelete.Enabled = True       'データ削除
                mnuCSVRead.Enabled = False 	 '作成リスト読み込み

                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                If NEAG00_List_View((Node.Name), tvTreeView.Nodes.Find(Node.Name, True)(0).Text) = False Then
                    Exit Function
                End If
                Me.Cursor = System.Windows.Forms.Cursors.Default
        End Select

        'カレントの科目以降のリビジョンが取得できない場合は先頭を選択する
        Call FirstRowSelectedInListView(lstListView)

' Normal completion stops here so execution does not run into the error handler. The first-row
' selection just above runs for every path that reaches the end of the Select, including names
' that match no case.
Exit Function

Err_Renamed:

        ' Reached only through On Error.
        Dim ErrInfo1 As String          'エラー情報編集用

        ' The message names tvTreeView_NodeClick rather than this function, and adds the error
        ' number and description on separate lines.
        ErrInfo1 = "NEAG00(tvTreeView_NodeClick)でエラーが発生しました。" & vbCrLf & vbCrLf & " Code=" & CStr(Err.Number) & vbCrLf & " Reason=" & Err.Description
        ' The error may occur while the wait cursor is showing, so the cursor is reset before the
        ' message box appears.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' The box is modal and critical. The End statement that follows terminates the whole
        ' application at once, so no error here is recovered and no form closing code runs.
        MsgBox(ErrInfo1, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
        End

    End Function

    ''' <summary>
    ''' Runs after the tree's selection has changed, whether the change came from a click, the
    ''' keyboard or code setting SelectedNode. Each time it rebuilds the command states and the list
    ''' view.
    ''' </summary>
    Private Sub tvTreeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvTreeView.AfterSelect

        Dim pNode As System.Windows.Forms.TreeNode

        'ツリービュー情報取得
        pNode = e.Node
        ' The Boolean result is not used; failures inside are reported by the error handler, which
        ' ends the program.
        Call tvTreeView_Set_lsvInfo(pNode)

    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the options form is closed, so nothing after it runs while the
    ''' dialog is open.
    ''' </summary>
    Private Sub mnuOptSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOptSet.Click

        'オプション設定(CUSTOM対応)
        NEAG90.ShowDialog()
        ' The form is disposed once it has closed. That object must not be shown again afterwards,
        ' and a later open needs a usable instance.
        NEAG90.Dispose()

    End Sub
End Class
