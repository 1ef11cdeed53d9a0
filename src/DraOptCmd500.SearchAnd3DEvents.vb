Imports Microsoft.VisualBasic.CompilerServices
Imports System.Drawing.Drawing2D

Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each event below has its own delegate type, so any handler attached with AddHandler or
    ''' Handles must match that delegate's signature; if no handler is attached, RaiseEvent on it
    ''' does nothing.
    ''' </summary>
    Public Event DraGetProfileDouble As DraGetProfileDoubleEventHandler
    Public Event DraIsUndo As DraIsUndoEventHandler
    Public Event DraIsSelected As DraIsSelectedEventHandler
    Public Event DraGetNdataWBZ As DraGetNdataWBZEventHandler
    Public Event DraSearchByCoord As DraSearchByCoordEventHandler
    Public Event DraGetSelectedData As DraGetSelectedDataEventHandler
    Public Event DraSearchPrimitive2 As DraSearchPrimitive2EventHandler
    Public Event DraGetRestFromDrawingEnd As DraGetRestFromDrawingEndEventHandler
    Public Event DraExecCommand As DraExecCommandEventHandler
    Public Event DraPrintHeaderFooter As DraPrintHeaderFooterEventHandler
    ''' <summary>
    ''' DraSet3DLine, DraSet3DLineWBZ and DraSet3DPoly each have a distinct delegate type, so a host
    ''' that handles all three needs one handler per event.
    ''' </summary>
    Public Event DraSet3DLine As DraSet3DLineEventHandler
    Public Event DraSet3DLineWBZ As DraSet3DLineWBZEventHandler
    Public Event DraSet3DPoly As DraSet3DPolyEventHandler
    ''' <summary>
    ''' Draabs2wp and Drawp2abs are independent events, and subscribing to one does not subscribe to
    ''' the other.
    ''' </summary>
    Public Event Draabs2wp As Draabs2wpEventHandler
    Public Event Drawp2abs As Drawp2absEventHandler
    Public Event DraMakeSimpleWBZ As DraMakeSimpleWBZEventHandler
    Public Event DraRayTrace As DraRayTraceEventHandler
    Public Event DraSaveRayTrace As DraSaveRayTraceEventHandler
    Public Event DraMakeSimpleGCINDrag As DraMakeSimpleGCINDragEventHandler
    Public Event DraGetNormalVector As DraGetNormalVectorEventHandler
    Public Event DraReversePolyline As DraReversePolylineEventHandler
End Class
