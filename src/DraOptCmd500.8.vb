Option Strict Off
Option Explicit On

Partial Public Class DraOptCmd500
	Inherits System.Windows.Forms.UserControl
	Implements DraOptCmd500Method

End Class
