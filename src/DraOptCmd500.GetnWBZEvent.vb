' Declares the GetnWBZ event on the partial DraOptCmd500 user control.
Option Strict Off
Option Explicit On

Partial Public Class DraOptCmd500
    Inherits UserControl

    ''' <summary>
    ''' Subscribers' handlers must match the DraGetnWBZEventHandler delegate signature.
    ''' </summary>
    Public Event GetnWBZ As DraGetnWBZEventHandler

End Class
