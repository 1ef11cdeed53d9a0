Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Only this event has no Get counterpart; its arguments come from DraSetSelectXYEventHandler.
    ''' </summary>
    Public Event DraSetSelectXY As DraSetSelectXYEventHandler
    ''' <summary>
    ''' From here each setting is a Get/Set event pair, which a host subscribes to with Handles or
    ''' AddHandler, so renaming an event breaks those subscriptions.
    ''' </summary>
    Public Event DraGetPlotScale As DraGetPlotScaleEventHandler
    Public Event DraSetPlotScale As DraSetPlotScaleEventHandler
    Public Event DraGetPaperType As DraGetPaperTypeEventHandler
    Public Event DraSetPaperType As DraSetPaperTypeEventHandler
    Public Event DraGetPaperDirection As DraGetPaperDirectionEventHandler
    Public Event DraSetPaperDirection As DraSetPaperDirectionEventHandler
    Public Event DraGetPaperSize As DraGetPaperSizeEventHandler
    Public Event DraSetPaperSize As DraSetPaperSizeEventHandler
    ''' <summary>
    ''' Paper origin pair, grouped with the type, direction and size pairs above it.
    ''' </summary>
    Public Event DraGetPaperOrg As DraGetPaperOrgEventHandler
    Public Event DraSetPaperOrg As DraSetPaperOrgEventHandler
    Public Event DraGetPlotFactor As DraGetPlotFactorEventHandler
    Public Event DraSetPlotFactor As DraSetPlotFactorEventHandler
    ''' <summary>
    ''' Waku style, width and color follow as three Get/Set pairs, each with its own delegate type.
    ''' </summary>
    Public Event DraGetWakuStyle As DraGetWakuStyleEventHandler
    Public Event DraSetWakuStyle As DraSetWakuStyleEventHandler
    Public Event DraGetWakuWidth As DraGetWakuWidthEventHandler
    Public Event DraSetWakuWidth As DraSetWakuWidthEventHandler
    Public Event DraGetWakuColor As DraGetWakuColorEventHandler
    Public Event DraSetWakuColor As DraSetWakuColorEventHandler
    ''' <summary>
    ''' The CLayer pair closes the list.
    ''' </summary>
    Public Event DraGetCLayer As DraGetCLayerEventHandler
    Public Event DraSetCLayer As DraSetCLayerEventHandler
End Class
