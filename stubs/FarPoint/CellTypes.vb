' Stand-in for the grid control (FarPoint Spread for Windows Forms): cell types. A cell type is
' a shared descriptor; the grid reads it each time an editor opens, so later changes (Items)
' apply to every cell that carries it.

Namespace FarPoint.Win.Spread.CellType
    Public Interface ICellType
    End Interface

    Public Class TextCellType
        Implements ICellType
        Public Property MaxLength As Integer = 255
        Public Property CharacterSet As CharacterSet
        Public Property [ReadOnly] As Boolean
        Public Property [Static] As Boolean
        Public Property WordWrap As Boolean
    End Class

    Public Class ComboBoxCellType
        Implements ICellType
        Public Property Items As String()
        Public Property Editable As Boolean
        Public Property MaxLength As Integer
        Public Property AutoCompleteCustomSource As AutoCompleteStringCollection
        Public Property AutoCompleteMode As AutoCompleteMode
        Public Property AutoCompleteSource As AutoCompleteSource
        Public Property AutoSearch As FarPoint.Win.AutoSearch
        ' Looks only.
        Public Property CharacterSet As FarPoint.Win.ComboCharacterSet
        Public Property ButtonAlign As FarPoint.Win.ButtonAlign
        Public Property AllowEditorVerticalAlign As Boolean
        Public Property ListWidth As Integer
        Public Property MaxDrop As Integer = 8
    End Class
End Namespace
