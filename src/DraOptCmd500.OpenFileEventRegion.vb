Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl

#Region "Events"

    '打开文件事件

#End Region

End Class
