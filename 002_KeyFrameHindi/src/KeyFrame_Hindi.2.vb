Partial Public Class KeyFrame_Hindi
    Inherits System.Windows.Forms.UserControl

End Class
