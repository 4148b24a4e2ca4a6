Partial Class NEAG01
    Inherits System.Windows.Forms.Form

End Class
