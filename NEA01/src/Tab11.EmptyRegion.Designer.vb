Partial Class Tab11
    Inherits System.Windows.Forms.UserControl
#Region "Windows フォーム デザイナーで必要です。"
#End Region
End Class
