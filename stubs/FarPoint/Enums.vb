' Stand-in for the grid control (FarPoint Spread for Windows Forms): the enumerations the
' program names. Values are chosen so that the numeric casts in the forms (CType(2, ...) etc.)
' land on the members the neighbouring forms name at the same place.

Namespace FarPoint.Win
    Public Enum ButtonAlign
        Right = 0
        Left = 1
    End Enum

    Public Enum ComboCharacterSet
        AlphaNumeric = 2
    End Enum

    Public Enum AutoSearch
        None = 0
        MultipleCharacter = 3
    End Enum

    Public Enum VisualStyles
        Off = 2
    End Enum
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded = 0
    End Enum

    Public Enum VerticalPosition
        Top = 0
        Nearest = 3
    End Enum

    Public Enum HorizontalPosition
        Left = 0
        Nearest = 3
    End Enum

    Public Enum NoteIndicatorPosition
        TopRight = 0
        TopLeft = 1
    End Enum

    Public Enum HeaderAutoText
        Blank = 0
        Numbers = 1
    End Enum

    Public Enum InputMapMode
        WhenFocused = 0
        WhenAncestorOfFocused = 1
    End Enum

    ' ActiveSheetIncludeHeading is a name the program uses (NEAG66).
    ' Every option copies the active cell's text; ActiveSheetIncludeHeading puts the column
    ' caption on a line before it.
    Public Enum ClipboardCopyOptions
        AsString = 5
        ActiveSheetIncludeHeading = 102
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.CellType
    Public Enum CharacterSet
        Numeric = 1
        AlphaNumeric = 2
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1 = 0
        R1C1 = 1
    End Enum
End Namespace
