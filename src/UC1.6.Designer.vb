Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl

End Class
