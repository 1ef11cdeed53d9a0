Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl

End Class
