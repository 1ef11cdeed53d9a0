Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl

#Region "Public Event 定義, DraOptCmd500Eventインターフェース定義"
#End Region
End Class
