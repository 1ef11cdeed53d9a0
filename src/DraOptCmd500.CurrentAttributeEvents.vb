Partial Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Each event is declared with its own delegate type, so that delegate sets its parameters.
    ''' Only code inside this class can raise these events, and raising one with no subscriber does
    ''' nothing, so the caller cannot rely on any handler having run.
    ''' </summary>
    Public Event DraGetCColor As DraGetCColorEventHandler
    Public Event DraSetCColor As DraSetCColorEventHandler
    Public Event DraGetCLType As DraGetCLTypeEventHandler
    Public Event DraSetCLType As DraSetCLTypeEventHandler
    Public Event DraGetCWidth As DraGetCWidthEventHandler
    Public Event DraSetCWidth As DraSetCWidthEventHandler
    Public Event DraGetCGroup As DraGetCGroupEventHandler
    Public Event DraSetCGroup As DraSetCGroupEventHandler
    Public Event DraGetCSegment As DraGetCSegmentEventHandler
    Public Event DraSetCSegment As DraSetCSegmentEventHandler
    Public Event DraGetCHeight As DraGetCHeightEventHandler
    Public Event DraSetCHeight As DraSetCHeightEventHandler
    Public Event DraGetCThickness As DraGetCThicknessEventHandler
    Public Event DraSetCThickness As DraSetCThicknessEventHandler
    ''' <summary>
    ''' The fill attributes come as two separate get/set pairs, one for a color and one for an RGB
    ''' value, and each event has its own delegate type.
    ''' </summary>
    Public Event DraGetCFillColor As DraGetCFillColorEventHandler
    Public Event DraSetCFillColor As DraSetCFillColorEventHandler
    Public Event DraGetCFillRGB As DraGetCFillRGBEventHandler
    Public Event DraSetCFillRGB As DraSetCFillRGBEventHandler
    ''' <summary>
    ''' The layer events follow the same pattern, and subscribers attach to them through WithEvents
    ''' or AddHandler on an instance of this control.
    ''' </summary>
    Public Event DraAllLayer As DraAllLayerEventHandler
    Public Event DraAllLayerLock As DraAllLayerLockEventHandler
    Public Event DraAskLayer As DraAskLayerEventHandler
    Public Event DraAskLayerLock As DraAskLayerLockEventHandler

End Class
