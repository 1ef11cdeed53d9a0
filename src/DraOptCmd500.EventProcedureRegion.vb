Partial Public Class DraOptCmd500
    Inherits UserControl

#Region "Event Procedure"

#End Region

End Class
