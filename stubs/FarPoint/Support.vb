' Stand-in for the grid control (FarPoint Spread for Windows Forms): key maps, event arguments
' and the look-only helper objects the designer code sets.

Namespace FarPoint.Win.Spread
    Public Class Keystroke
        Private ReadOnly keyCode As Keys
        Private ReadOnly modifiers As Keys

        Public Sub New(keyCode As Keys, modifiers As Keys)
            Me.keyCode = keyCode
            Me.modifiers = modifiers
        End Sub

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim k = TryCast(obj, Keystroke)
            Return k IsNot Nothing AndAlso k.keyCode = keyCode AndAlso k.modifiers = modifiers
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return CInt(keyCode) Xor (CInt(modifiers) >> 8)
        End Function
    End Class

    ' Actions a key can be mapped to. Only the two the forms map, plus the moves the grid
    ' maps by default.
    Public NotInheritable Class SpreadActions
        Public Shared ReadOnly MoveToNextColumnWrap As Object = New Object()
        Public Shared ReadOnly MoveToPreviousColumnWrap As Object = New Object()
        Friend Shared ReadOnly MoveToNextColumn As Object = New Object()
        Friend Shared ReadOnly MoveToPreviousColumn As Object = New Object()
        Friend Shared ReadOnly MoveToNextRow As Object = New Object()
        Friend Shared ReadOnly MoveToPreviousRow As Object = New Object()

        Private Sub New()
        End Sub
    End Class

    Public Class InputMap
        Private ReadOnly map As New Dictionary(Of Keystroke, Object)

        Public Sub Put(key As Keystroke, actionMapKey As Object)
            map(key) = actionMapKey
        End Sub

        Friend Function [Get](key As Keystroke) As Object
            Dim action As Object = Nothing
            map.TryGetValue(key, action)
            Return action
        End Function
    End Class

    Public Delegate Sub AdvanceEventHandler(sender As Object, e As AdvanceEventArgs)
    Public Delegate Sub LeaveCellEventHandler(sender As Object, e As LeaveCellEventArgs)
    Public Delegate Sub EnterCellEventHandler(sender As Object, e As EnterCellEventArgs)
    Public Delegate Sub EditorNotifyEventHandler(sender As Object, e As EditorNotifyEventArgs)

    Public Class LeaveCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property NewRow As Integer
        Public ReadOnly Property NewColumn As Integer

        Friend Sub New(row As Integer, column As Integer, newRow As Integer, newColumn As Integer)
            Me.Row = row
            Me.Column = column
            Me.NewRow = newRow
            Me.NewColumn = newColumn
        End Sub
    End Class

    Public Class AdvanceEventArgs
        Inherits EventArgs
    End Class

    Public Class EnterCellEventArgs
        Inherits EventArgs
    End Class

    Public Class EditorNotifyEventArgs
        Inherits EventArgs
    End Class

    ' Look-only helpers: the designer creates and assigns them; the grid draws its own way.
    Public Interface IFocusIndicatorRenderer
    End Interface

    Public Interface IScrollBarRenderer
    End Interface

    Public Interface ISkin
    End Interface

    Public Class DefaultFocusIndicatorRenderer
        Implements IFocusIndicatorRenderer
    End Class

    Public Class DefaultScrollBarRenderer
        Implements IScrollBarRenderer
    End Class

    Public Class SpreadSkin
        Implements ISkin
    End Class

    Public NotInheritable Class DefaultSpreadSkins
        Public Shared ReadOnly Property Classic As New SpreadSkin()

        Private Sub New()
        End Sub
    End Class

    Public Class FpScrollBarButtonCollection
        Private ReadOnly buttons As String

        ''' <summary>
        ''' This stub only keeps the button string and never reads it, so the scroll bars do not
        ''' change with it; the library's collection builds its scroll-bar buttons from the
        ''' comma-separated button names it is given.
        ''' </summary>
        Public Sub New(buttons As String)
            Me.buttons = buttons
        End Sub
    End Class

    ' The FpSpread's HorizontalScrollBar / VerticalScrollBar settings (stored only).
    Public Class ScrollBarSettings
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String = ""
        Public Property Renderer As IScrollBarRenderer
        Public Property TabIndex As Integer
    End Class

    ' Style of headers, corners, footer and filter bar (stored only).
    Public Class StyleInfo
        Public Property Parent As String
        Public Property NoteIndicatorColor As Color
        Public Property BackColor As Color
        Public Property ForeColor As Color
    End Class
End Namespace
