' Stand-in for the grid control (FarPoint Spread for Windows Forms): the sheet (the grid's
' data: rows, columns, cells, headers, the active cell) and the light handle objects that the
' program reaches through Sheets(0), Cells(r, c), Columns(c), Rows(r) and the headers.

Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Friend Class CellData
        Public Value As Object
        Public CellType As ICellType
        Public BackColor As Color
        Public Locked As Boolean
        Public Font As Font
        Public HorizontalAlignment As CellHorizontalAlignment?
        Public NoteIndicatorPosition As NoteIndicatorPosition
        Public CanFocus As Boolean = True
    End Class

    Friend Class ColumnData
        Public Width As Single = 60
        Public CellType As ICellType
        Public BackColor As Color
        Public Font As Font
        Public HorizontalAlignment As CellHorizontalAlignment?
        Public NoteIndicatorPosition As NoteIndicatorPosition
        Public Resizable As Boolean = True
    End Class

    ' Rows of sparse cells; used for the sheet's data and for the column header.
    Friend Class CellArea
        Friend ReadOnly RowList As New List(Of Dictionary(Of Integer, CellData))

        Friend Sub New(rowCount As Integer)
            Resize(rowCount)
        End Sub

        Friend Function Find(row As Integer, column As Integer) As CellData
            If row < 0 OrElse row >= RowList.Count Then Return Nothing
            Dim data As CellData = Nothing
            RowList(row).TryGetValue(column, data)
            Return data
        End Function

        Friend Function Make(row As Integer, column As Integer) As CellData
            If row < 0 OrElse row >= RowList.Count OrElse column < 0 Then
                Throw New ArgumentOutOfRangeException(If(row < 0 OrElse row >= RowList.Count, "row", "column"))
            End If
            Dim data As CellData = Nothing
            If Not RowList(row).TryGetValue(column, data) Then
                data = New CellData()
                RowList(row)(column) = data
            End If
            Return data
        End Function

        Friend Sub Resize(rowCount As Integer)
            While RowList.Count < rowCount
                RowList.Add(New Dictionary(Of Integer, CellData))
            End While
            If RowList.Count > rowCount Then RowList.RemoveRange(rowCount, RowList.Count - rowCount)
        End Sub

        Friend Sub DropColumnsFrom(columnCount As Integer)
            For Each rowCells In RowList
                For Each key In rowCells.Keys.Where(Function(k) k >= columnCount).ToList()
                    rowCells.Remove(key)
                Next
            Next
        End Sub
    End Class

    Public Class SheetView
        Implements ISupportInitialize

        Friend Parent As FpSpread
        Private _rowCount As Integer
        Private _columnCount As Integer
        Private _activeRow As Integer
        Private _activeColumn As Integer
        Friend Area As CellArea
        Friend ColumnList As Dictionary(Of Integer, ColumnData)
        Friend RowHeights As Dictionary(Of Integer, Single)
        Friend DefaultRow As Single
        Private _cells As Cells
        Private _columns As Columns
        Private _rows As Rows
        Private _columnHeader As ColumnHeader
        Private _rowHeader As RowHeader

        Public Sub New()
            Reset()
        End Sub

        ' Back to an empty sheet with default looks (the designer calls it first).
        Public Sub Reset()
            Parent?.EndEdit(True)
            _rowCount = 0
            _columnCount = 0
            _activeRow = 0
            _activeColumn = 0
            Area = New CellArea(0)
            ColumnList = New Dictionary(Of Integer, ColumnData)
            RowHeights = New Dictionary(Of Integer, Single)
            DefaultRow = 21
            _cells = New Cells(Me, Function() Area)
            _columns = New Columns(Me, ColumnList, New ColumnData())
            _rows = New Rows(Me, RowHeights, Function() DefaultRow, Sub(h) DefaultRow = h, True)
            _columnHeader = New ColumnHeader(Me)
            _rowHeader = New RowHeader(Me)
            _columnFooter = New SheetPart()
            _filterBar = New SheetPart()
            SheetCornerStyle = New StyleInfo()
            ColumnFooterSheetCornerStyle = New StyleInfo()
            FilterBarHeaderStyle = New StyleInfo()
            GrayAreaBackColor = Color.Empty
            Changed()
        End Sub

        Public Property SheetName As String = ""
        Public Property ReferenceStyle As FarPoint.Win.Spread.Model.ReferenceStyle
        Public Property GrayAreaBackColor As Color
        Public Property SheetCornerStyle As StyleInfo
        Public Property ColumnFooterSheetCornerStyle As StyleInfo
        Public Property FilterBarHeaderStyle As StyleInfo
        Private _columnFooter As SheetPart
        Private _filterBar As SheetPart

        Public ReadOnly Property ColumnFooter As SheetPart
            Get
                Return _columnFooter
            End Get
        End Property

        Public ReadOnly Property FilterBar As SheetPart
            Get
                Return _filterBar
            End Get
        End Property

        Public ReadOnly Property Cells As Cells
            Get
                Return _cells
            End Get
        End Property

        Public ReadOnly Property Columns As Columns
            Get
                Return _columns
            End Get
        End Property

        Public ReadOnly Property Rows As Rows
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property ColumnHeader As ColumnHeader
            Get
                Return _columnHeader
            End Get
        End Property

        Public ReadOnly Property RowHeader As RowHeader
            Get
                Return _rowHeader
            End Get
        End Property

        Public Property RowCount As Integer
            Get
                Return _rowCount
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("RowCount")
                Parent?.EndEdit(True)
                _rowCount = value
                Area.Resize(value)
                For Each key In RowHeights.Keys.Where(Function(k) k >= value).ToList()
                    RowHeights.Remove(key)
                Next
                ClampActiveCell()
                Changed()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return _columnCount
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("ColumnCount")
                Parent?.EndEdit(True)
                _columnCount = value
                Area.DropColumnsFrom(value)
                For Each key In ColumnList.Keys.Where(Function(k) k >= value).ToList()
                    ColumnList.Remove(key)
                Next
                ClampActiveCell()
                Changed()
            End Set
        End Property

        ' Setting the active cell from code closes any edit and raises no LeaveCell/EnterCell.
        Public Property ActiveRowIndex As Integer
            Get
                Return _activeRow
            End Get
            Set(value As Integer)
                Parent?.EndEdit(True)
                _activeRow = value
                Changed()
            End Set
        End Property

        Public Property ActiveColumnIndex As Integer
            Get
                Return _activeColumn
            End Get
            Set(value As Integer)
                Parent?.EndEdit(True)
                _activeColumn = value
                Changed()
            End Set
        End Property

        Public Sub SetActiveCell(row As Integer, column As Integer)
            Parent?.EndEdit(True)
            _activeRow = row
            _activeColumn = column
            Changed()
        End Sub

        Public ReadOnly Property ActiveCell As Cell
            Get
                Return Cells(_activeRow, _activeColumn)
            End Get
        End Property

        ' Copies the active cell's text; ActiveSheetIncludeHeading puts the column caption first.
        Public Sub ClipboardCopy(copyOptions As ClipboardCopyOptions)
            ' This stub copies only the active cell's text, and puts the column caption in front
            ' of it for ActiveSheetIncludeHeading. The Spread control's ClipboardCopy copies the
            ' selected range of cells.
            Dim text = CellText(_activeRow, _activeColumn)
            If copyOptions = ClipboardCopyOptions.ActiveSheetIncludeHeading Then
                text = HeaderText(_activeColumn).Replace(vbCrLf, " ").Replace(vbLf, " ") & vbCrLf & text
            End If
            If text = "" Then
                Clipboard.Clear()
            Else
                Clipboard.SetText(text)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Changed()
        End Sub

        ' ---- used by the handles and by the grid ----

        Friend Sub SetActiveInternal(row As Integer, column As Integer)
            _activeRow = row
            _activeColumn = column
        End Sub

        Private Sub ClampActiveCell()
            If _activeRow >= _rowCount Then _activeRow = Math.Max(0, _rowCount - 1)
            If _activeColumn >= _columnCount Then _activeColumn = Math.Max(0, _columnCount - 1)
        End Sub

        Friend Sub RemoveRow(row As Integer)
            If row < 0 OrElse row >= _rowCount Then Throw New ArgumentOutOfRangeException("row")
            Parent?.EndEdit(True)
            Area.RowList.RemoveAt(row)
            _rowCount -= 1
            Dim heights = RowHeights.ToList()
            RowHeights.Clear()
            For Each h In heights
                If h.Key < row Then RowHeights(h.Key) = h.Value
                If h.Key > row Then RowHeights(h.Key - 1) = h.Value
            Next
            ClampActiveCell()
            Changed()
        End Sub

        Friend Sub Changed()
            Parent?.SheetChanged(Me)
        End Sub

        Friend Function Column(index As Integer) As ColumnData
            Dim data As ColumnData = Nothing
            ColumnList.TryGetValue(index, data)
            Return data
        End Function

        Friend Function CellText(row As Integer, column As Integer) As String
            Dim data = Area.Find(row, column)
            If data Is Nothing OrElse data.Value Is Nothing Then Return ""
            Return data.Value.ToString()
        End Function

        Friend Function CellTypeAt(row As Integer, column As Integer) As ICellType
            Dim data = Area.Find(row, column)
            If data IsNot Nothing AndAlso data.CellType IsNot Nothing Then Return data.CellType
            Dim col = Me.Column(column)
            If col IsNot Nothing Then Return col.CellType
            Return Nothing
        End Function

        Friend Function BackColorAt(row As Integer, column As Integer) As Color
            Dim data = Area.Find(row, column)
            If data IsNot Nothing AndAlso Not data.BackColor.IsEmpty Then Return data.BackColor
            Dim col = Me.Column(column)
            If col IsNot Nothing AndAlso Not col.BackColor.IsEmpty Then Return col.BackColor
            Return SystemColors.Window
        End Function

        Friend Function FontAt(row As Integer, column As Integer) As Font
            Dim data = Area.Find(row, column)
            If data IsNot Nothing AndAlso data.Font IsNot Nothing Then Return data.Font
            Dim col = Me.Column(column)
            If col IsNot Nothing Then Return col.Font
            Return Nothing
        End Function

        Friend Function AlignmentAt(row As Integer, column As Integer) As CellHorizontalAlignment
            Dim data = Area.Find(row, column)
            If data IsNot Nothing AndAlso data.HorizontalAlignment.HasValue Then Return data.HorizontalAlignment.Value
            Dim col = Me.Column(column)
            If col IsNot Nothing AndAlso col.HorizontalAlignment.HasValue Then Return col.HorizontalAlignment.Value
            Return CellHorizontalAlignment.General
        End Function

        Friend Function LockedAt(row As Integer, column As Integer) As Boolean
            Dim data = Area.Find(row, column)
            Return data IsNot Nothing AndAlso data.Locked
        End Function

        Friend Function ColumnWidth(column As Integer) As Integer
            Dim col = Me.Column(column)
            Return CInt(If(col Is Nothing, 60, col.Width))
        End Function

        Friend Function RowHeight(row As Integer) As Integer
            Dim h As Single
            If RowHeights.TryGetValue(row, h) Then Return CInt(h)
            Return CInt(DefaultRow)
        End Function

        Friend Function HeaderText(column As Integer) As String
            Dim data = _columnHeader.Area.Find(0, column)
            If data IsNot Nothing AndAlso data.Value IsNot Nothing Then Return data.Value.ToString()
            If _columnHeader.AutoText = HeaderAutoText.Numbers Then Return (column + 1).ToString()
            Return ""
        End Function
    End Class

    ' The grid's sheets (the forms add one).
    Public Class SheetViewCollection
        Private ReadOnly owner As FpSpread
        Private ReadOnly list As New List(Of SheetView)

        Friend Sub New(owner As FpSpread)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return list(index)
            End Get
        End Property

        Friend ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Public Sub AddRange(sheets As SheetView())
            For Each sheet In sheets
                sheet.Parent = owner
                list.Add(sheet)
            Next
            owner.SheetChanged(Nothing)
        End Sub
    End Class

    ' Cells(r, c) / Cells.Get(r, c) of the data area or of the column header.
    Public Class Cells
        Private ReadOnly sheet As SheetView
        Private ReadOnly area As Func(Of CellArea)

        Friend Sub New(sheet As SheetView, area As Func(Of CellArea))
            Me.sheet = sheet
            Me.area = area
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(sheet, area(), row, column)
            End Get
        End Property

        Public Function [Get](row As Integer, column As Integer) As Cell
            Return Item(row, column)
        End Function
    End Class

    Public Class Cell
        Private ReadOnly sheet As SheetView
        Private ReadOnly area As CellArea
        Private ReadOnly row As Integer
        Private ReadOnly column As Integer

        Friend Sub New(sheet As SheetView, area As CellArea, row As Integer, column As Integer)
            Me.sheet = sheet
            Me.area = area
            Me.row = row
            Me.column = column
        End Sub

        Private ReadOnly Property IsData As Boolean
            Get
                Return area Is sheet.Area
            End Get
        End Property

        Private Function Data() As CellData
            Return If(area.Find(row, column), New CellData())
        End Function

        Private Sub Changed()
            sheet.Changed()
        End Sub

        ' While the cell is being edited, Text is the editor's text; setting it also replaces
        ' the editor's text.
        Public Property Text As String
            Get
                Dim editText As String = Nothing
                If IsData AndAlso sheet.Parent IsNot Nothing AndAlso sheet.Parent.TryGetEditText(sheet, row, column, editText) Then
                    Return editText
                End If
                ' Outside an edit, this stub builds Text with Value.ToString() and never asks the
                ' cell type to format it. In the Spread control, Text is the value as formatted by
                ' the cell's cell type.
                Dim v = Data().Value
                Return If(v Is Nothing, "", v.ToString())
            End Get
            Set(value As String)
                ' This stub stores the string itself as the cell's Value. The Spread control
                ' parses text through the cell type into Value, so Value keeps the type's own
                ' kind, such as a number or a date.
                area.Make(row, column).Value = value
                If IsData AndAlso sheet.Parent IsNot Nothing Then
                    sheet.Parent.CellTextSet(sheet, row, column)
                Else
                    Changed()
                End If
            End Set
        End Property

        Public Property Value As Object
            Get
                Return Data().Value
            End Get
            Set(value As Object)
                area.Make(row, column).Value = value
                If IsData AndAlso sheet.Parent IsNot Nothing Then
                    sheet.Parent.CellTextSet(sheet, row, column)
                Else
                    Changed()
                End If
            End Set
        End Property

        Public Property CellType As ICellType
            Get
                Return Data().CellType
            End Get
            Set(value As ICellType)
                area.Make(row, column).CellType = value
                Changed()
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return Data().Locked
            End Get
            Set(value As Boolean)
                area.Make(row, column).Locked = value
                Changed()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return Data().BackColor
            End Get
            Set(value As Color)
                area.Make(row, column).BackColor = value
                Changed()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return Data().Font
            End Get
            Set(value As Font)
                area.Make(row, column).Font = value
                Changed()
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return If(Data().HorizontalAlignment, CellHorizontalAlignment.General)
            End Get
            Set(value As CellHorizontalAlignment)
                area.Make(row, column).HorizontalAlignment = value
                Changed()
            End Set
        End Property

        Public Property NoteIndicatorPosition As NoteIndicatorPosition
            Get
                Return Data().NoteIndicatorPosition
            End Get
            Set(value As NoteIndicatorPosition)
                area.Make(row, column).NoteIndicatorPosition = value
            End Set
        End Property

        Public Property CanFocus As Boolean
            Get
                Return Data().CanFocus
            End Get
            Set(value As Boolean)
                area.Make(row, column).CanFocus = value
            End Set
        End Property
    End Class

    ' Columns(c) / Columns.Get(c) / Columns.Default of the sheet or of the row header.
    Public Class Columns
        Private ReadOnly sheet As SheetView
        Private ReadOnly list As Dictionary(Of Integer, ColumnData)
        Private ReadOnly defaultData As ColumnData

        Friend Sub New(sheet As SheetView, list As Dictionary(Of Integer, ColumnData), defaultData As ColumnData)
            Me.sheet = sheet
            Me.list = list
            Me.defaultData = defaultData
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException("index")
                Dim data As ColumnData = Nothing
                If Not list.TryGetValue(index, data) Then
                    data = New ColumnData()
                    list(index) = data
                End If
                Return New Column(sheet, data)
            End Get
        End Property

        Public Function [Get](index As Integer) As Column
            Return Item(index)
        End Function

        Public ReadOnly Property [Default] As Column
            Get
                Return New Column(sheet, defaultData)
            End Get
        End Property
    End Class

    Public Class Column
        Private ReadOnly sheet As SheetView
        Private ReadOnly data As ColumnData

        Friend Sub New(sheet As SheetView, data As ColumnData)
            Me.sheet = sheet
            Me.data = data
        End Sub

        Public Property Width As Single
            Get
                Return data.Width
            End Get
            Set(value As Single)
                data.Width = value
                sheet.Changed()
            End Set
        End Property

        Public Property CellType As ICellType
            Get
                Return data.CellType
            End Get
            Set(value As ICellType)
                data.CellType = value
                sheet.Changed()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return data.BackColor
            End Get
            Set(value As Color)
                data.BackColor = value
                sheet.Changed()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return data.Font
            End Get
            Set(value As Font)
                data.Font = value
                sheet.Changed()
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return If(data.HorizontalAlignment, CellHorizontalAlignment.General)
            End Get
            Set(value As CellHorizontalAlignment)
                data.HorizontalAlignment = value
                sheet.Changed()
            End Set
        End Property

        Public Property NoteIndicatorPosition As NoteIndicatorPosition
            Get
                Return data.NoteIndicatorPosition
            End Get
            Set(value As NoteIndicatorPosition)
                data.NoteIndicatorPosition = value
            End Set
        End Property

        Public Property Resizable As Boolean
            Get
                Return data.Resizable
            End Get
            Set(value As Boolean)
                data.Resizable = value
            End Set
        End Property
    End Class

    ' Rows(r) / Rows.Item(r) / Rows.Get(r) / Rows.Default of the sheet or of the column header.
    Public Class Rows
        Private ReadOnly sheet As SheetView
        Private ReadOnly heights As Dictionary(Of Integer, Single)
        Private ReadOnly getDefault As Func(Of Single)
        Private ReadOnly setDefault As Action(Of Single)
        Private ReadOnly isData As Boolean

        Friend Sub New(sheet As SheetView, heights As Dictionary(Of Integer, Single), getDefault As Func(Of Single), setDefault As Action(Of Single), isData As Boolean)
            Me.sheet = sheet
            Me.heights = heights
            Me.getDefault = getDefault
            Me.setDefault = setDefault
            Me.isData = isData
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException("index")
                Return New Row(Me, index)
            End Get
        End Property

        Public Function [Get](index As Integer) As Row
            Return Item(index)
        End Function

        Public ReadOnly Property [Default] As Row
            Get
                Return New Row(Me, -1)
            End Get
        End Property

        Friend Function HeightOf(index As Integer) As Single
            Dim h As Single
            If index >= 0 AndAlso heights.TryGetValue(index, h) Then Return h
            Return getDefault()
        End Function

        Friend Sub SetHeight(index As Integer, value As Single)
            If index < 0 Then setDefault(value) Else heights(index) = value
            sheet.Changed()
        End Sub

        Friend Sub Remove(index As Integer)
            If Not isData OrElse index < 0 Then Throw New InvalidOperationException()
            sheet.RemoveRow(index)
        End Sub
    End Class

    Public Class Row
        Private ReadOnly owner As Rows
        Private ReadOnly index As Integer

        Friend Sub New(owner As Rows, index As Integer)
            Me.owner = owner
            Me.index = index
        End Sub

        Public Property Height As Single
            Get
                Return owner.HeightOf(index)
            End Get
            Set(value As Single)
                owner.SetHeight(index, value)
            End Set
        End Property

        ' Deletes the row; the rows below move up with their cells.
        Public Sub Remove()
            owner.Remove(index)
        End Sub
    End Class

    Public Class ColumnHeader
        Friend ReadOnly Area As New CellArea(1)
        Friend ReadOnly Heights As New Dictionary(Of Integer, Single)
        Friend DefaultHeight As Single = 20
        Private ReadOnly _cells As Cells
        Private ReadOnly _rows As Rows

        Friend Sub New(sheet As SheetView)
            _cells = New Cells(sheet, Function() Area)
            _rows = New Rows(sheet, Heights, Function() DefaultHeight, Sub(h) DefaultHeight = h, False)
        End Sub

        Public ReadOnly Property Cells As Cells
            Get
                Return _cells
            End Get
        End Property

        Public ReadOnly Property Rows As Rows
            Get
                Return _rows
            End Get
        End Property

        Public Property AutoText As HeaderAutoText = HeaderAutoText.Numbers
        Public Property DefaultStyle As New StyleInfo()

        Friend ReadOnly Property Height As Integer
            Get
                Return CInt(_rows.HeightOf(0))
            End Get
        End Property
    End Class

    Public Class RowHeader
        Private ReadOnly list As New Dictionary(Of Integer, ColumnData)
        Private ReadOnly _columns As Columns

        Friend Sub New(sheet As SheetView)
            _columns = New Columns(sheet, list, New ColumnData())
            list(0) = New ColumnData() With {.Width = 40}
        End Sub

        Public ReadOnly Property Columns As Columns
            Get
                Return _columns
            End Get
        End Property

        Public Property DefaultStyle As New StyleInfo()

        Friend ReadOnly Property Width As Integer
            Get
                Return CInt(list(0).Width)
            End Get
        End Property
    End Class

    ' Column footer and filter bar: only their style is set (nothing of them is shown).
    Public Class SheetPart
        Public Property DefaultStyle As New StyleInfo()
    End Class
End Namespace
