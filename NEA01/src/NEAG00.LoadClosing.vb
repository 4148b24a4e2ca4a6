Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class NEAG00
    Inherits System.Windows.Forms.Form

    '入出力ファイル名(XMLファイル)
    '
    '
    ''' <summary>
    ''' frmNEAG00 ロード時処理
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    ''' <remarks></remarks>

    Private Sub NEAG00_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        '定数宣言
        Dim intLoopCnt As Integer

        'エラートラップ開始
        On Error GoTo Form_Load_Err

        '①フォーム初期処理　ソート設定
        lvwColumnSorter = New NEA_Comn.ListViewColumnSorter
        ' The sorter is attached before ListViewVB6 adjusts the columns.
        lstListView.ListViewItemSorter = lvwColumnSorter

        '①フォーム初期処理　ｶﾗﾑ制御
        NEA_Comn.ListViewVB6(lstListView)

        '①フォーム初期処理　中央表示
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        ' The form is centred on the primary screen from its current size. The "/" division gives
        ' a Double that Option Strict Off converts to Integer with banker's rounding, so a
        ' 1080-pixel screen and a 501-pixel form give 289.5, stored as 290. A form taller than the
        ' screen gets a negative Top.
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        '②システム時刻表示
        '▼基本設計書では、DBサーバー時刻を取得となっているが、
        '  P23でカレンダーを参照しているので、クライアントPCとする。
        _NEAG01_stbInf_Panel2.Text = DateTime.Now.ToString("yyyy/MM/dd")
        ' Both panels are filled once from the client clock, with separate reads of DateTime.Now,
        ' and are not refreshed here. "HH" is the 24-hour format, so 2:05 pm shows as "14:05".
        _NEAG01_stbInf_Panel3.Text = DateTime.Now.ToString("HH:mm")

        '保険者入力項目初期設定
        strXML_01 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_8222.xml" '被保険者並びに保険料連絡票(定例)
        ' Each form code gets a pair of paths: an XML file under System\ConvListForm\ListForm and
        ' a CSV with the same base name under List\NEAWK. Both are rooted at
        ' My.Application.Info.DirectoryPath, so they follow the executable's folder. The paths are
        ' only built here and nothing checks that the files or folders exist, so a missing file
        ' shows up later, where the path is used.
        strCSV_01 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_8222.csv" '被保険者並びに保険料連絡票(定例)
        strXML_02 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_1731.xml" '改訂適用連絡票
        strCSV_02 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_1731.csv" '改訂適用連絡票
        strXML_03 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_1742.xml" '速報提供連絡票
        strCSV_03 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_1742.csv" '速報提供連絡票
        strXML_04 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5321.xml" '支払人異動連絡票(対象者月報)
        strCSV_04 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5321.csv" '支払人異動連絡票(対象者月報)
        strXML_11 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5F11.xml" '被保証者資格変更連絡票
        strCSV_11 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5F11.csv" '被保証者資格変更連絡票
        strXML_51 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_1791.xml" '給付管理票(申請時表裏同一)
        strCSV_51 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_1791.csv" '給付管理票(申請時表裏同一)
        strXML_52 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5H11.xml" '給付管理票(申請時表裏）
        strCSV_52 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5H11.csv" '給付管理票(申請時表裏）
        strXML_53 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5H21.xml" '給付管理票(事後)
        strCSV_53 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5H21.csv" '給付管理票(事後)
        strXML_54 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_1811.xml" '介護給付費国保連総括
        strCSV_54 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_1811.csv" '介護給付費国保連総括
        strXML_56 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5311.xml" '受給者状況異動連絡票(外泊編)
        strCSV_56 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5311.csv" '受給者状況異動連絡票(外泊編)
        strXML_57 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5322.xml" '受給者状況異動連絡票(保険料率等編)
        strCSV_57 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5322.csv" '受給者状況異動連絡票(保険料率等編)
        ' From here the variable suffix is the form code itself rather than a two-digit number.
        ' The XML and CSV files are still paired by the same code.
        strXML_5K11 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5K11.xml" '支払い結果通知付属情報(返戻編1)
        strCSV_5K11 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5K11.csv" '支払い結果通知付属情報(返戻編1)
        strXML_5K12 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5K12.xml" '支払い結果通知付属情報(返戻編2)
        strCSV_5K12 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5K12.csv" '支払い結果通知付属情報(返戻編2)
        strXML_5K13 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5K13.xml" '支払い結果通知付属情報(返戻編3)
        strCSV_5K13 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5K13.csv" '支払い結果通知付属情報(返戻編3)
        strXML_5K21 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5K21.xml" '支払い結果通知付属情報(過誤決定編1)
        strCSV_5K21 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5K21.csv" '支払い結果通知付属情報(過誤決定編1)
        strXML_5K22 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5K22.xml" '支払い結果通知付属情報(過誤決定編2)
        strCSV_5K22 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5K22.csv" '支払い結果通知付属情報(過誤決定編2)
        strXML_5K23 = My.Application.Info.DirectoryPath & "\System\ConvListForm\ListForm\XML_5K23.xml" '支払い結果通知付属情報(過誤決定編3)
        strCSV_5K23 = My.Application.Info.DirectoryPath & "\List\NEAWK\XML_5K23.csv" '支払い結果通知付属情報(過誤決定編3)

        '③被保険者番号取得
        strHihknNo = Mid(NEA_Comn.g_strHihknNo, 2, 10)

        ' ③　設定初期値セット 2016/11/08
        NEA_Comn.g_strChange = ""

        'MDB接続
        If NEA_Comn.NEA_MdbConnection("N_EntryDB;pwd=password", lngErrCode, strErrMsg) = False Then
            ' NEA_MdbConnection signals failure through its return value, and the lngErrCode and
            ' strErrMsg passed to it are shown as the code and reason. The form cannot work
            ' without this connection, so End stops the program at once. End runs no further
            ' Visual Basic code, so the Closing handler's confirmation and cleanup are skipped.
            MsgBox("エントリー用MDB (N_EntryDB.mdb)の接続に失敗しました。" &
                  vbCrLf & vbCrLf &
                  " Code=" & lngErrCode &
                  vbCrLf &
                  " Reason=" & strErrMsg, MsgBoxStyle.Critical, "保険者エントリー機能")
            End
        End If

        '③共同処理　ﾂﾘｰﾋﾞｭｰ作成
        Dim Node_key As System.Windows.Forms.TreeNode
        ' Only a leading "H" gets the insurer label and hides mnuOpt. Every other prefix, not only
        ' "F", is labelled as a welfare office.
        If Microsoft.VisualBasic.Left(NEA_Comn.g_strHihknNo, 1) = "H" Then
            ' mnuOpt is set in both branches, so its visibility never depends on its designer
            ' default.
            mnuOpt.Visible = False
            ' strHihknNo drops the first character of g_strHihknNo and keeps up to ten more, so
            ' "H1234567890" labels the root "保険者：1234567890". Every later Find looks up the key
            ' "R1".
            Node_key = (tvTreeView.Nodes.Add("R1", "保険者：" & strHihknNo, "ROOT", "ROOT"))
        Else
            mnuOpt.Visible = True
            ' The Left test is case-sensitive under the default binary comparison, so a number
            ' beginning with a lowercase "h" lands here.
            Node_key = (tvTreeView.Nodes.Add("R1", "福祉事務所：" & strHihknNo, "ROOT", "ROOT"))
        End If

        '20050725追加
        If NEA_Comn.g_strHihknNo.StartsWith("F") Then
            ' Find("R1", True)(0) depends on the root being added above. If a key is missing, Find
            ' returns an empty array, indexing it raises an error, and Form_Load_Err ends the
            ' application.
            Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1CA", "被保護者異動連絡票情報", "BOX", "BOX"))
            ' Find with searchAllChildren True scans the whole tree, so each key must be unique at
            ' every level. With a duplicate key, (0) takes whichever match comes first.
            Node_key = (tvTreeView.Nodes.Find("R1CA", True)(0).Nodes.Add("R1CAC1", "入力データ", "INPUT", "INPUT"))
            ' Every form branch has the same shape: a BOX parent with an INPUT child whose key
            ' ends in C1 and a MAKE child whose key ends in C2. All three nodes are added before
            ' NEAG00_TreeView_Send is called for that branch.
            Node_key = (tvTreeView.Nodes.Find("R1CA", True)(0).Nodes.Add("R1CAC2", "作成済データ", "MAKE", "MAKE"))

            ' The key passed here is the 作成済データ node's key plus "C". If a node key changes, change
            ' this argument to match.
            If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1CAC2C") = False Then
                ' A failure here ends the program, as a failed connection does, so the form is
                ' never shown with a partly built tree.
                MsgBox("ツリービューへの項目追加に失敗しました。" _
                    & vbCrLf _
                    & vbCrLf _
                    & " Code=" & lngErrCode _
                    & vbCrLf _
                    & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End
            End If

            ' The second F branch repeats the first with R1CB keys. These two branches are the
            ' only nodes this code adds under the root for an F number.
            Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1CB", "被保護者訂正連絡票情報", "BOX", "BOX"))
            Node_key = (tvTreeView.Nodes.Find("R1CB", True)(0).Nodes.Add("R1CBC1", "入力データ", "INPUT", "INPUT"))
            Node_key = (tvTreeView.Nodes.Find("R1CB", True)(0).Nodes.Add("R1CBC2", "作成済データ", "MAKE", "MAKE"))

            If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1CBC2C") = False Then
                MsgBox("ツリービューへの項目追加に失敗しました。" _
                    & vbCrLf _
                    & vbCrLf _
                    & " Code=" & lngErrCode _
                    & vbCrLf _
                    & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End
            End If
        Else
            ' A form type is shown only when its flag is exactly "1". An empty flag or any other
            ' value leaves out the whole branch, including its child nodes.
            If NEA_Comn.g_str8221_01 = "1" Then
                ' Any number not starting with "F" reaches this branch, including "H" numbers and
                ' any other prefix given the welfare-office label above. Forms whose flag is set
                ' appear in the order of these blocks, R1C1 through R1C9, as long as the TreeView
                ' does not sort its nodes.
                Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1C1", "給付管理票", "BOX", "BOX"))
                Node_key = (tvTreeView.Nodes.Find("R1C1", True)(0).Nodes.Add("R1C1C1", "入力データ", "INPUT", "INPUT"))
                Node_key = (tvTreeView.Nodes.Find("R1C1", True)(0).Nodes.Add("R1C1C2", "作成済データ", "MAKE", "MAKE"))

                ' Each Send call runs right after its own branch is added. A failure in a later
                ' form therefore ends the program even when earlier forms were added successfully.
                If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C1C2C") = False Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" _
                        & vbCrLf _
                        & vbCrLf _
                        & " Code=" & lngErrCode _
                        & vbCrLf _
                        & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    End
                End If
            End If

            ' The flags are independent, so any subset of R1C1 to R1C9 may appear. The key numbers
            ' stay fixed: R1C2 keeps its key even when R1C1 is absent.
            If NEA_Comn.g_str1742_03 = "1" Then
                Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1C2", "介護給付費再審査申立書", "BOX", "BOX"))
                Node_key = (tvTreeView.Nodes.Find("R1C2", True)(0).Nodes.Add("R1C2C1", "入力データ", "INPUT", "INPUT"))
                Node_key = (tvTreeView.Nodes.Find("R1C2", True)(0).Nodes.Add("R1C2C2", "作成済データ", "MAKE", "MAKE"))

                If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C2C2C") = False Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" _
                        & vbCrLf _
                        & vbCrLf _
                        & " Code=" & lngErrCode _
                        & vbCrLf _
                        & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    End
                End If
            End If

            If NEA_Comn.g_str1731_02 = "1" Then
                Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1C3", "介護給付費過誤申立書", "BOX", "BOX"))
                Node_key = (tvTreeView.Nodes.Find("R1C3", True)(0).Nodes.Add("R1C3C1", "入力データ", "INPUT", "INPUT"))
                Node_key = (tvTreeView.Nodes.Find("R1C3", True)(0).Nodes.Add("R1C3C2", "作成済データ", "MAKE", "MAKE"))

                If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C3C2C") = False Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" _
                        & vbCrLf _
                        & vbCrLf _
                        & " Code=" & lngErrCode _
                        & vbCrLf _
                        & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    End
                End If
            End If

            If NEA_Comn.g_str5F11_11 = "1" Then
                Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1C4", "地域密着型サービスコード異動連絡票", "BOX", "BOX"))
                Node_key = (tvTreeView.Nodes.Find("R1C4", True)(0).Nodes.Add("R1C4C1", "入力データ", "INPUT", "INPUT"))
                Node_key = (tvTreeView.Nodes.Find("R1C4", True)(0).Nodes.Add("R1C4C2", "作成済データ", "MAKE", "MAKE"))

                If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C4C2C") = False Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" _
                        & vbCrLf _
                        & vbCrLf _
                        & " Code=" & lngErrCode _
                        & vbCrLf _
                        & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    End
                End If
            End If

            If NEA_Comn.g_str5321_04 = "1" Then
                Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1C5", "受給者訂正連絡票", "BOX", "BOX"))
                Node_key = (tvTreeView.Nodes.Find("R1C5", True)(0).Nodes.Add("R1C5C1", "入力データ", "INPUT", "INPUT"))
                Node_key = (tvTreeView.Nodes.Find("R1C5", True)(0).Nodes.Add("R1C5C2", "作成済データ", "MAKE", "MAKE"))

                If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C5C2C") = False Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" _
                        & vbCrLf _
                        & vbCrLf _
                        & " Code=" & lngErrCode _
                        & vbCrLf _
                        & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    End
                End If
            End If

            If NEA_Comn.g_str1791_06 = "1" Then
                Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1C6", "総合事業費過誤申立書", "BOX", "BOX"))
                Node_key = (tvTreeView.Nodes.Find("R1C6", True)(0).Nodes.Add("R1C6C1", "入力データ", "INPUT", "INPUT"))
                Node_key = (tvTreeView.Nodes.Find("R1C6", True)(0).Nodes.Add("R1C6C2", "作成済データ", "MAKE", "MAKE"))

                If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C6C2C") = False Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" _
                           & vbCrLf _
                           & vbCrLf _
                           & " Code=" & lngErrCode _
                           & vbCrLf _
                           & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    End
                End If
            End If

            If NEA_Comn.g_str5H11_07 = "1" Then
                Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1C7", "総合事業サービスコード異動連絡票", "BOX", "BOX"))
                Node_key = (tvTreeView.Nodes.Find("R1C7", True)(0).Nodes.Add("R1C7C1", "入力データ", "INPUT", "INPUT"))
                Node_key = (tvTreeView.Nodes.Find("R1C7", True)(0).Nodes.Add("R1C7C2", "作成済データ", "MAKE", "MAKE"))

                If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C7C2C") = False Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" _
                           & vbCrLf _
                           & vbCrLf _
                           & " Code=" & lngErrCode _
                           & vbCrLf _
                           & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    End
                End If
            End If

            If NEA_Comn.g_str5H21_08 = "1" Then
                Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1C8", "総合事業サービスコード訂正連絡票", "BOX", "BOX"))
                Node_key = (tvTreeView.Nodes.Find("R1C8", True)(0).Nodes.Add("R1C8C1", "入力データ", "INPUT", "INPUT"))
                Node_key = (tvTreeView.Nodes.Find("R1C8", True)(0).Nodes.Add("R1C8C2", "作成済データ", "MAKE", "MAKE"))

                If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C8C2C") = False Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" _
                           & vbCrLf _
                           & vbCrLf _
                           & " Code=" & lngErrCode _
                           & vbCrLf _
                           & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    End
                End If
            End If

            If NEA_Comn.g_str1811_09 = "1" Then
                Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1C9", "ケアマネジメント負担金調整依頼書", "BOX", "BOX"))
                Node_key = (tvTreeView.Nodes.Find("R1C9", True)(0).Nodes.Add("R1C9C1", "入力データ", "INPUT", "INPUT"))
                Node_key = (tvTreeView.Nodes.Find("R1C9", True)(0).Nodes.Add("R1C9C2", "作成済データ", "MAKE", "MAKE"))

                If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C9C2C") = False Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" _
                           & vbCrLf _
                           & vbCrLf _
                           & " Code=" & lngErrCode _
                           & vbCrLf _
                           & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    End
                End If
            End If

            '追加開始 2005/06/25
            Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1CC", "原案作成委託料異動連絡票", "BOX", "BOX"))
            ' R1CC and R1CD are added for every non-F number, whatever the flags say. Even when no
            ' flag is "1", the root has these two children, so the expand loop below always has
            ' something to expand.
            Node_key = (tvTreeView.Nodes.Find("R1CC", True)(0).Nodes.Add("R1CCC1", "入力データ", "INPUT", "INPUT"))
            Node_key = (tvTreeView.Nodes.Find("R1CC", True)(0).Nodes.Add("R1CCC2", "作成済データ", "MAKE", "MAKE"))

            If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1CCC2C") = False Then
                MsgBox("ツリービューへの項目追加に失敗しました。" _
                    & vbCrLf _
                    & vbCrLf _
                    & " Code=" & lngErrCode _
                    & vbCrLf _
                    & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End
            End If

            Node_key = (tvTreeView.Nodes.Find("R1", True)(0).Nodes.Add("R1CD", "原案作成委託料訂正連絡票", "BOX", "BOX"))
            Node_key = (tvTreeView.Nodes.Find("R1CD", True)(0).Nodes.Add("R1CDC1", "入力データ", "INPUT", "INPUT"))
            Node_key = (tvTreeView.Nodes.Find("R1CD", True)(0).Nodes.Add("R1CDC2", "作成済データ", "MAKE", "MAKE"))

            If NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1CDC2C") = False Then
                MsgBox("ツリービューへの項目追加に失敗しました。" _
                    & vbCrLf _
                    & vbCrLf _
                    & " Code=" & lngErrCode _
                    & vbCrLf _
                    & " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                End
            End If
            '追加終了 2005/06/25
        End If

        '境界線をFixedSingleからNoneに修正 2019/10/18
        tvTreeView.BorderStyle = BorderStyle.None

        'ルートと介護給付費等請求書ノードを展開
        For intLoopCnt = 0 To tvTreeView.Nodes(0).GetNodeCount(False) - 1
            ' GetNodeCount(False) counts only the root's direct children. The loop therefore
            ' expands each form node, which makes its INPUT and MAKE nodes visible, and leaves
            ' deeper nodes as they are. For example, two flags set to "1" plus R1CC and R1CD give
            ' four children, indices 0 to 3. Expanding the root on every pass has the same effect
            ' as expanding it once.
            tvTreeView.Nodes(0).Expand()
            tvTreeView.Nodes(0).Nodes(intLoopCnt).Expand()
        Next

        '親画面選択解除
        tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1", True)(0)

        ' ③取込ボタン使用不可
        tbToolbar.Items.Item(0).Enabled = False
        ' ③送信ボタン使用不可
        tbToolbar.Items.Item(1).Enabled = False
        ' ③削除ボタン使用不可
        tbToolbar.Items.Item(2).Enabled = False
        ' ③削除ボタン使用不可
        tbToolbar.Items.Item(4).Enabled = False
        ' ③削除ボタン使用不可
        tbToolbar.Items.Item(5).Enabled = False
        ' ③一覧印刷ボタン使用不可
        tbToolbar.Items.Item(7).Enabled = False
        'ファイル作成メニュー時使用不可
        mnuFileDataCreate.Enabled = False
        '訂正連絡票削除メニュー時使用不可
        mnuDeleteRevision.Enabled = False
        'ＥＸＣＥＬ印刷メニュー使用不可　※Ｆは使用不可
        mnuExlPrint.Enabled = False
        'データ送信メニュー時使用不可
        mnuDataSend.Enabled = False
        '請求データ削除メニュー時使用不可
        mnuDataDelete.Enabled = False
        'CSV取込メニュー
        mnuCSVRead.Enabled = False

        ' This repeats the StartsWith test used to build the tree, so the hidden controls match
        ' the F tree. The test is case-sensitive, so a lowercase "f" gets the flag-driven tree and
        ' keeps these controls visible.
        If NEA_Comn.g_strHihknNo.StartsWith("F") Then
            ' For "F", the list-print button and the CSV menu are hidden as well as disabled.
            tbToolbar.Items.Item(7).Visible = False
            'CSV取込メニュー
            mnuCSVRead.Visible = False
        End If

        ' Exit Sub stops normal completion from falling through into Form_Load_Err, which would
        ' show an error box with code 0 and end the program.
        Exit Sub

' After reporting Err.Number and Err.Description, the application is ended rather than left with a
' half-built form.
Form_Load_Err:
        ' On Error GoTo covers every statement after it in NEAG00_Load. A failed Find lookup, a
        ' toolbar index beyond Items.Count or any other runtime error all arrive here.
        MsgBox("NEAG00(Form_Load)でエラーが発生しました。" _
             & vbCrLf _
             & vbCrLf _
             & " Code=" & Err.Number _
             & vbCrLf _
             & " Reason=" & Err.Description, MsgBoxStyle.Critical, Me.Text)

        End
    End Sub

    ''' <summary>
    ''' Asks the user to confirm closing. Only on Yes does it close the shared ADO connection and
    ''' the three recordsets held in NEA_Comn, then let the close go ahead; any other answer cancels
    ''' it.
    ''' </summary>
    Private Sub NEAG00_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cancel copies the incoming Boolean into a Short (False becomes 0, True becomes -1), so
        ' it can be written back on Yes. Assigning 0 or -1 back converts to False or True.
        Dim Cancel As Short = eventArgs.Cancel
        ' MsgBox returns a MsgBoxResult, and it is stored in a Short. The comparison with
        ' MsgBoxResult.Yes works through the implicit numeric conversion.
        Dim Button As Short = MsgBox("処理を終了します。よろしいですか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
        If Button = MsgBoxResult.Yes Then
            'Accessファイル切断
            If NEA_Comn.g_objADOCn.State = ADODB.ObjectStateEnum.adStateOpen Then
                ' The connection is closed first. In ADO, closing a Connection also closes
                ' Recordsets open on it, so the State checks below may find those recordsets
                ' already closed. g_objADOCn itself keeps its reference.
                NEA_Comn.g_objADOCn.Close()
            End If

            ' Each State check skips Close on an object that is already closed, because ADO raises
            ' an error when Close is called on a closed object.
            If NEA_Comn.g_retNEAG03.State = ADODB.ObjectStateEnum.adStateOpen Then
                NEA_Comn.g_retNEAG03.Close()
            End If
            ' After this, code that uses g_retNEAG03 must assign a new recordset before reading
            ' State or calling its methods.
            NEA_Comn.g_retNEAG03 = Nothing

            If NEA_Comn.g_retNEAG03_S.State = ADODB.ObjectStateEnum.adStateOpen Then
                NEA_Comn.g_retNEAG03_S.Close()
            End If
            NEA_Comn.g_retNEAG03_S = Nothing

            If NEA_Comn.g_objADORs.State = ADODB.ObjectStateEnum.adStateOpen Then
                NEA_Comn.g_objADORs.Close()
            End If
            NEA_Comn.g_objADORs = Nothing

            ' Writing Cancel back restores the value the event arrived with, normally False, so
            ' the close proceeds.
            eventArgs.Cancel = Cancel
        Else
            ' Any answer other than Yes keeps the form open and leaves every database object as it
            ' was.
            eventArgs.Cancel = True
        End If
    End Sub

End Class
