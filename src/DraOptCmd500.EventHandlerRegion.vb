Option Strict Off
Option Explicit On

Partial Public Class DraOptCmd500
  Inherits System.Windows.Forms.UserControl

  Implements DraOptCmd500Method

#Region "Event handler"
  '参考にした
  'https://answers.unity.com/questions/50279/check-if-delegate-has-been-assigned.html

#End Region

End Class
