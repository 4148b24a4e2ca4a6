Partial Class NEAG01
    Inherits System.Windows.Forms.Form
#Region "Windows Form デザイナで生成されたコード "
#End Region
End Class
