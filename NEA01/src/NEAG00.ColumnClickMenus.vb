' Handles the list view's column-header clicks and the form's menu commands. A header click sorts
' the list only when the tree view's selected node allows it. Repeat clicks on the same column
' flip the direction through the shared lvwColumnSorter field. Most menu items call the toolbar's
' click handler with the toolbar item at a fixed index, so the menu and the toolbar run the same
' code. Close and the about dialog act directly.
Option Strict Off
Option Explicit On

Imports ADODB
Imports NEA_Comn

Partial Friend Class NEAG00
	Inherits System.Windows.Forms.Form

    Private Sub lstListView_ColumnClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ColumnClickEventArgs) Handles lstListView.ColumnClick
		Dim lvwColumnSorter_Renamed As ColumnHeader
		Dim OrderFlg As Boolean
		
		
		'押されたカラムをカラムコレクションから判定する
		'SortKeyとカラムコレクションのインデックスは同じという設定
		lvwColumnSorter_Renamed = Me.lstListView.Columns.Item(eventArgs.Column)
		
		' Sorting stays off unless the selected node's name matches one of the thirteen
		' six-character names below or is longer than six characters.
		OrderFlg = False
		
		Dim key As String = tvTreeView.SelectedNode.Name
		Select Case key
			Case "R1C1C1"
				OrderFlg = True
			Case "R1C2C1"
				OrderFlg = True
			Case "R1C3C1"
				OrderFlg = True
			Case "R1C4C1"
				OrderFlg = True
			Case "R1C5C1"
				OrderFlg = True
			Case "R1C6C1"
				OrderFlg = True
			Case "R1C7C1"
				OrderFlg = True
			Case "R1C8C1"
				OrderFlg = True
			Case "R1C9C1"
				OrderFlg = True
			Case "R1CAC1"
				OrderFlg = True
			Case "R1CBC1"
				OrderFlg = True
			Case "R1CCC1"
				OrderFlg = True
			Case "R1CDC1"
				OrderFlg = True
		End Select
		' Any longer name, such as one of seven characters, enables sorting even when the Select
		' above matched nothing.
		If Len(tvTreeView.SelectedNode.Name) > 6 Then
			OrderFlg = True
		End If
		
		If OrderFlg = True Then
			'ListViewItemSorterを設定
			Me.lstListView.ListViewItemSorter = lvwColumnSorter
			
			
			'これまでと同じColumnならば、Orderに応じてソートする
			If eventArgs.Column = lvwColumnSorter.SortColumn Then
				' On a second click of the same column, ascending becomes descending and any other
				' order becomes ascending.
				If lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending Then
					lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Descending
				Else
					lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
				End If
			Else
				'クリックされた列を設定
				lvwColumnSorter.SortColumn = eventArgs.Column
				'デフォルトは昇順
				lvwColumnSorter.Order = System.Windows.Forms.SortOrder.Ascending
			End If
			
			'ソート
			Me.lstListView.Sort()
			Me.lstListView.Refresh()
			' Clearing the sorter after the one-off Sort stops the list from being re-sorted
			' automatically when items are added later.
			Me.lstListView.ListViewItemSorter = Nothing
		End If
	End Sub

    Public Sub mnuDataDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDataDelete.Click
        ' Each menu picks its toolbar action by position in tbToolbar.Items, so reordering the
        ' toolbar items changes what these menus do.
        Call tbToolbar_ButtonClick(tbToolbar.Items(5), New System.EventArgs())
    End Sub


    Public Sub mnuDataSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDataSend.Click
        Call tbToolbar_ButtonClick(tbToolbar.Items(4), New System.EventArgs())
    End Sub


    Public Sub mnuDeleteRevision_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDeleteRevision.Click
        Call tbToolbar_ButtonClick(tbToolbar.Items(1), New System.EventArgs())
    End Sub


    Public Sub mnuExlPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExlPrint.Click
        Call tbToolbar_ButtonClick(tbToolbar.Items(2), New System.EventArgs())
    End Sub


    Public Sub mnuFileClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileClose.Click
        Close()
    End Sub


    Public Sub mnuFileDataCreate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileDataCreate.Click
        Call tbToolbar_ButtonClick(tbToolbar.Items(0), New System.EventArgs())
    End Sub


    Public Sub mnuCSVRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCSVRead.Click
        Call tbToolbar_ButtonClick(tbToolbar.Items(7), New System.EventArgs())
    End Sub


    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        ' The about dialog is shown modally and disposed as soon as it closes.
        NEAGHP.ShowDialog()
        NEAGHP.Dispose()
    End Sub


End Class
