Partial Friend Class Tab13
    Inherits System.Windows.Forms.UserControl

    <System.Runtime.InteropServices.ProgId("MouseUpEventArgs_NET.MouseUpEventArgs")>
    Public NotInheritable Class MouseUpEventArgs
        Inherits System.EventArgs
        Public Button As Short
        Public Shift As Short
        Public X As Single
        Public Y As Single
        ''' <summary>
        ''' The parameters are ByRef, but each is a value type copied into its field. A handler that
        ''' changes a field therefore leaves the caller's variable as it was, and the constructor
        ''' never writes anything back.
        ''' </summary>
        Public Sub New(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
            MyBase.New()
            Me.Button = Button
            Me.Shift = Shift
            Me.X = X
            Me.Y = Y
        End Sub
    End Class

    ''' <summary>
    ''' MouseMoveEventArgs has the same four fields as the up and down classes. Each mouse delegate
    ''' below still takes its own argument class.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("MouseMoveEventArgs_NET.MouseMoveEventArgs")>
    Public NotInheritable Class MouseMoveEventArgs
        Inherits System.EventArgs
        Public Button As Short
        Public Shift As Short
        Public X As Single
        Public Y As Single
        Public Sub New(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
            MyBase.New()
            Me.Button = Button
            Me.Shift = Shift
            Me.X = X
            Me.Y = Y
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("MouseDownEventArgs_NET.MouseDownEventArgs")>
    Public NotInheritable Class MouseDownEventArgs
        Inherits System.EventArgs
        Public Button As Short
        Public Shift As Short
        Public X As Single
        Public Y As Single
        Public Sub New(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
            MyBase.New()
            Me.Button = Button
            Me.Shift = Shift
            Me.X = X
            Me.Y = Y
        End Sub
    End Class

    ''' <summary>
    ''' KeyUpEventArgs and KeyDownEventArgs each carry a key code and a Shift value, while
    ''' KeyPressEventArgs carries only a character code.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("KeyUpEventArgs_NET.KeyUpEventArgs")>
    Public NotInheritable Class KeyUpEventArgs
        Inherits System.EventArgs
        Public KeyCode As Short
        Public Shift As Short
        Public Sub New(ByRef KeyCode As Short, ByRef Shift As Short)
            MyBase.New()
            Me.KeyCode = KeyCode
            Me.Shift = Shift
        End Sub
    End Class

    ''' <summary>
    ''' Inside Tab13 the short name KeyPressEventArgs means this nested class. The handlers in the
    ''' key file therefore spell out System.Windows.Forms.KeyPressEventArgs in full.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("KeyPressEventArgs_NET.KeyPressEventArgs")>
    Public NotInheritable Class KeyPressEventArgs
        Inherits System.EventArgs
        Public KeyAscii As Short
        ''' <summary>
        ''' KeyAscii is copied at construction, so changing e.KeyAscii in a handler does not reach
        ''' the variable that was passed in.
        ''' </summary>
        Public Sub New(ByRef KeyAscii As Short)
            MyBase.New()
            Me.KeyAscii = KeyAscii
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("KeyDownEventArgs_NET.KeyDownEventArgs")>
    Public NotInheritable Class KeyDownEventArgs
        Inherits System.EventArgs
        Public KeyCode As Short
        Public Shift As Short
        Public Sub New(ByRef KeyCode As Short, ByRef Shift As Short)
            MyBase.New()
            Me.KeyCode = KeyCode
            Me.Shift = Shift
        End Sub
    End Class

    ''' <summary>
    ''' The property-change delegates take no sender and no argument. A handler of one cannot tell
    ''' which instance raised it.
    ''' </summary>
    Public Delegate Sub BackColorChangeEventHandler()
    Public Delegate Sub BackStyleChangeEventHandler()
    Public Delegate Sub BorderStyleChangeEventHandler()
    ''' <summary>
    ''' Click and DblClick pass a plain System.EventArgs, with no button or position.
    ''' </summary>
    Public Delegate Sub ClickEventHandler(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub DblClickEventHandler(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub EnabledChangeEventHandler()
    Public Delegate Sub FontChangeEventHandler()
    Public Delegate Sub ForeColorChangeEventHandler()
    ''' <summary>
    ''' The key and mouse delegates take the nested argument classes above, qualified with Tab13 so
    ''' they do not resolve to the Windows Forms classes of the same names.
    ''' </summary>
    Public Delegate Sub KeyDownEventHandler(ByVal Sender As Object, ByVal e As Tab13.KeyDownEventArgs)
    Public Delegate Sub KeyPressEventHandler(ByVal Sender As Object, ByVal e As Tab13.KeyPressEventArgs)
    Public Delegate Sub KeyUpEventHandler(ByVal Sender As Object, ByVal e As Tab13.KeyUpEventArgs)
    Public Delegate Sub MouseDownEventHandler(ByVal Sender As Object, ByVal e As Tab13.MouseDownEventArgs)
    Public Delegate Sub MouseMoveEventHandler(ByVal Sender As Object, ByVal e As Tab13.MouseMoveEventArgs)
    Public Delegate Sub MouseUpEventHandler(ByVal Sender As Object, ByVal e As Tab13.MouseUpEventArgs)

End Class
