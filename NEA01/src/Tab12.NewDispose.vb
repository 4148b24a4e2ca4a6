' Creates the control's ambient properties before designer setup runs, and on disposal frees the
' designer component container before the base control cleans up.
Partial Class Tab12
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Ambient = New System.Windows.Forms.AmbientProperties()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The component container is released only on explicit disposal, not from the finalizer
        ' path.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

End Class
