Partial Class Tab11
    Inherits System.Windows.Forms.UserControl

End Class
