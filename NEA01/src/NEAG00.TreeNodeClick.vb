' Handles mouse clicks on the tree view: it selects the clicked node, and passes it on only when
' its text matches the previously clicked node's text.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class NEAG00
	Inherits System.Windows.Forms.Form

	'過去選択ノードの設定

	'ツリービュー
	Private Sub tvTreeView_NodeClick(eventSender As Object, eventArgs As TreeNodeMouseClickEventArgs) Handles tvTreeView.NodeMouseClick
		Dim node As System.Windows.Forms.TreeNode = eventArgs.Node
		Me.tvTreeView.SelectedNode = node
		' The match is by text, so a different node with identical text also triggers the call.
		If strLastSelect = tvTreeView.SelectedNode.Text Then
			tvTreeView_Set_lsvInfo(node)
		End If
		'過去選択ノードの更新
		strLastSelect = tvTreeView.SelectedNode.Text
	End Sub

End Class
