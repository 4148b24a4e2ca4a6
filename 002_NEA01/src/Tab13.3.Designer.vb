Partial Class Tab13
	Inherits System.Windows.Forms.UserControl

End Class
