' Keeps the main form's list and tree in step with work done elsewhere, using the shared string
' g_strChange as a one-shot signal that the Activated handler reads once and then clears. Each
' known screen code maps to a fixed set of keys that differ only in their fourth character, for
' example R1C5 for NEAG04 and R1CA for NEAG56. These give the list key (C1), the tree parent node
' (C2) and the rebuild key (C2C). NEAG00_List_View and NEAG00_TreeView_Send each report success as
' a Boolean, and if either fails the handler ends before the C1 node is selected. An empty value,
' or a suffix that matches no case, leaves the form exactly as it was.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class NEAG00
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Runs on every activation, not only when a sub-screen closes. The g_strChange value decides
    ''' which list and tree branch to refresh. Every case follows the same order: reload the C1
    ''' list, empty the C2 node, rebuild it from the "C2C" key, then select C1.
    ''' </summary>
    Private Sub NEAG00_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' intCnt only counts the removal passes, and its value is never read inside the loops,
        ' because each pass removes whatever child is first at that moment.
        Dim intCnt As Integer
        ' A local copy lets the Select still see the code after the shared value has been emptied.
        Dim strChange As String

        ' An empty value means no refresh is pending, so activation from simply switching windows
        ' does no work here.
        If g_strChange = "" Then Exit Sub

        ' Cleared before the refresh: a failure shows a message box, and closing it activates the
        ' form again, which must not run the same failing refresh once more.
        strChange = g_strChange
        g_strChange = ""

        ' Only the last six characters pick the branch, so a value ending in "NEAG04" matches
        ' whatever comes before it. A value shorter than six characters is compared whole.
        Select Case VB.Right(strChange, 6)
            ' VB.Right is qualified through the alias because inside a Form the bare name Right
            ' resolves to the form's Right property, not the string function. Example: a value of
            ' "NEAG04" selects R1C5C1 for the list, R1C5C2 for the node to empty and R1C5C2C for
            ' the rebuild.
            Case "NEAG04" '93.08.05 NEAG04 ｼｽﾃﾑ問合ｾ
                ' If the list reload fails, the method exits after NEAG00_List_View's own message
                ' and the tree is left untouched.
                If Not NEAG00_List_View("R1C5C1", "") Then
                    Exit Sub
                End If
                ' The For limit is evaluated once, before the first pass, so the number of
                ' removals equals the child count at the start. GetNodeCount(False) counts direct
                ' children only, and removing a child also removes its descendants. Example: three
                ' children give three passes, each removing the current first child, which leaves
                ' none. With no children, 1 To 0 runs zero times. Find with True searches the
                ' whole tree, and the (0) index requires a node with this key to exist, since Find
                ' returns an empty array when nothing matches.
                For intCnt = 1 To tvTreeView.Nodes.Find("R1C5C2", True)(0).GetNodeCount(False)
                    ' The node removes itself from its own parent (Mono's root collection Remove
                    ' leaves nested nodes in place).
                    tvTreeView.Nodes.Find("R1C5C2", True)(0).FirstNode.Remove()
                Next
                ' The C2 node's children were cleared just above, so the rebuild starts from an
                ' empty parent. If this step fails, the C2 node stays empty.
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C5C2C") Then
                    ' The message says adding items to the tree view failed, then shows lngErrCode
                    ' and strErrMsg as they stand after NEAG00_TreeView_Send returns, with the
                    ' form's caption as the title.
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    ' Leaving here skips the selection step, so the tree keeps whatever node was
                    ' selected before.
                    Exit Sub
                End If

                ' Setting SelectedNode raises the TreeView's BeforeSelect and AfterSelect events,
                ' so any handlers attached to them run at this point, before the method ends.
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1C5C1", True)(0)  'ノードにフォーカスを設定
                ' The shared value was already emptied before the Select, and resetting it here
                ' also discards anything written to it during the steps above.
                g_strChange = ""

            ' NEAG01 uses the R1C1 keys, so the order of the cases does not follow the key order.
            Case "NEAG01" '94.01.17 NEAG01 特例貸付お知らせ
                If Not NEAG00_List_View("R1C1C1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1C1C2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1C1C2", True)(0).FirstNode.Remove()
                Next
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C1C2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1C1C1", True)(0)  'ノードにフォーカスを設定
                g_strChange = ""

            ' NEAG02 refreshes the R1C3 list and tree node.
            Case "NEAG02" '97.06.11
                If Not NEAG00_List_View("R1C3C1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1C3C2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1C3C2", True)(0).FirstNode.Remove()
                Next
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C3C2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1C3C1", True)(0)  'ノードにフォーカスを設定
                g_strChange = ""


            ' NEAG03 refreshes the R1C2 list and tree node.
            Case "NEAG03" '97.05.15 NEAG03 緊急時借入
                If Not NEAG00_List_View("R1C2C1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1C2C2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1C2C2", True)(0).FirstNode.Remove()
                Next
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C2C2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1C2C1", True)(0)  'ノードにフォーカスを設定
                g_strChange = ""

            ' NEAG11 refreshes the R1C4 list and tree node.
            Case "NEAG11" '94.01.19 NEAG11 問合ｾ(特例)
                If Not NEAG00_List_View("R1C4C1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1C4C2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1C4C2", True)(0).FirstNode.Remove()
                Next
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C4C2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If

                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1C4C1", True)(0)  'ノードにフォーカスを設定
                g_strChange = ""

            ' NEAG51 refreshes the R1C6 list and tree node.
            Case "NEAG51" '93.07.30 NEAG51項目登録

                If Not NEAG00_List_View("R1C6C1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1C6C2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1C6C2", True)(0).FirstNode.Remove()
                Next
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C6C2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1C6C1", True)(0)  'ノードにフォーカスを設定
                g_strChange = ""

            ' NEAG52 refreshes the R1C7 list and tree node.
            Case "NEAG52" '93.08.05 NEAG52 問合ｾ登録

                If Not NEAG00_List_View("R1C7C1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1C7C2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1C7C2", True)(0).FirstNode.Remove()
                Next
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C7C2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1C7C1", True)(0)  'ノードにフォーカスを設定
                g_strChange = ""

            ' NEAG53 refreshes the R1C8 list and tree node.
            Case "NEAG53" '93.08.05 NEAG53 問合ｾ状況

                If Not NEAG00_List_View("R1C8C1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1C8C2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1C8C2", True)(0).FirstNode.Remove()
                Next
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C8C2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1C8C1", True)(0)  'ノードにフォーカスを設定
                g_strChange = ""

            ' NEAG54 refreshes the R1C9 list and tree node.
            Case "NEAG54" '93.08.05 NEAG54 集計
                If Not NEAG00_List_View("R1C9C1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1C9C2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1C9C2", True)(0).FirstNode.Remove()
                Next
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1C9C2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1C9C1", True)(0)  'ノードにフォーカスを設定
                g_strChange = ""

            ' After C9, the fourth key character continues with letters: NEAG56 uses R1CA here,
            ' and NEAG57 uses R1CB below.
            Case "NEAG56" '93.08.26 NEAG56 貸付状況

                If Not NEAG00_List_View("R1CAC1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1CAC2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1CAC2", True)(0).FirstNode.Remove()
                Next
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1CAC2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1CAC1", True)(0)  'ノードにフォーカスを設定
                g_strChange = ""

            Case "NEAG57" '93.08.26 NEAG57 償還方法変更申込書類発送

                If Not NEAG00_List_View("R1CBC1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1CBC2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1CBC2", True)(0).FirstNode.Remove()
                Next
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1CBC2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1CBC1", True)(0)  'ノードにフォーカスを設定
                g_strChange = ""

            ' Four screen codes share this branch, and any of them refreshes the R1CC list and
            ' tree node. A value such as "XNEAG62" also lands here, because only the last six
            ' characters are compared.
            Case "NEAG60", "NEAG61", "NEAG62", "NEAG63" '94.04.14 貸付金償還 Ver.1 96.12.09 貸付金償還 Ver.2
                If Not NEAG00_List_View("R1CCC1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1CCC2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1CCC2", True)(0).FirstNode.Remove()
                Next
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1CCC2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1CCC1", True)(0)  'ノードにフォーカスを設定
                g_strChange = ""

            ' These four codes share the R1CD keys, just as the group above shares R1CC.
            Case "NEAG64", "NEAG65", "NEAG66", "NEAG67" '97.03.01相談メニュー作成
                If Not NEAG00_List_View("R1CDC1", "") Then
                    Exit Sub
                End If
                For intCnt = 1 To tvTreeView.Nodes.Find("R1CDC2", True)(0).GetNodeCount(False)
                    tvTreeView.Nodes.Find("R1CDC2", True)(0).FirstNode.Remove()
                Next

                ' The same rule applies here as in the other branches: on failure, the C2 node
                ' stays empty.
                If Not NEAG00_TreeView_Send(lngErrCode, strErrMsg, "R1CDC2C") Then
                    MsgBox("ツリービューへの項目追加に失敗しました。" & vbCrLf & vbCrLf & _
                            " Code=" & lngErrCode & vbCrLf & _
                            " Reason=" & strErrMsg, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End If
                tvTreeView.SelectedNode = tvTreeView.Nodes.Find("R1CDC1", True)(0)  'ノードにフォーカスを設定
                ' No Case Else follows this last branch, so a suffix that matches none of the
                ' codes refreshes nothing, and the signal is lost because the shared value was
                ' already cleared.
                g_strChange = ""
        End Select
    End Sub
End Class
