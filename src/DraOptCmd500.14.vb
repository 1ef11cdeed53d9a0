Partial Public Class DraOptCmd500
    Inherits UserControl


End Class
