' Declares a Windows Forms user control that keeps its working state in public fields and
' publishes a long list of events to both .NET and COM callers. The ComSourceInterfaces attribute
' ties the class's events to the source interface named there. A COM client connected to that
' interface receives each event whose name matches one of its methods. ClassInterfaceType.None
' means no class interface is generated, so COM reaches the control only through interfaces it
' implements, including DraOptCmd500Method. The fields hold coordinates in parallel sets, cursor,
' rubber and drag drawing settings, and flags; they start at their type defaults and live as long
' as the control.
Imports System.Runtime.InteropServices

<ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("ai.Conv3D.DraOptCmd500Event")>
Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl
    Implements DraOptCmd500Method

#Region " Windows フォーム デザイナで生成されたコード "

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public, so any caller holding the control can read or replace this reference. Because no
    ''' class interface is generated, public fields such as this one are visible to .NET callers but
    ''' not to COM clients.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Friend limits access to the declaring assembly. WithEvents lets methods in this class handle
    ''' the label's events through a Handles clause. If the field is reassigned, those handlers are
    ''' detached from the old Label and attached to the new one.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The mouse set is Integer, while the View, Doc, Grid and Snap sets below are Double. Any
    ''' Double copied into these fields goes through VB's conversion, which rounds half to even: 2.5
    ''' becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public MouseX As Integer
    Public MouseY As Integer
    Public MouseXUp As Integer
    Public MouseYUp As Integer
    ''' <summary>
    ''' The view set has X and Y only, plus a matching pair with the Up suffix. Unlike the Doc, Grid
    ''' and Snap sets below, it carries no Z value.
    ''' </summary>
    Public ViewX As Double
    Public ViewY As Double
    Public ViewXUp As Double
    Public ViewYUp As Double
    ''' <summary>
    ''' The Doc, Grid and Snap sets share one shape: an X, Y, Z triple plus a matching Up triple,
    ''' all Double and all starting at 0.0.
    ''' </summary>
    Public DocX As Double
    Public DocY As Double
    Public DocZ As Double
    Public DocXUp As Double
    Public DocYUp As Double
    Public DocZUp As Double
    ''' <summary>
    ''' The grid set has the same six-field layout as the Doc set above, so a value can be carried
    ''' between them field for field.
    ''' </summary>
    Public GridX As Double
    Public GridY As Double
    Public GridZ As Double
    Public GridXUp As Double
    Public GridYUp As Double
    Public GridZUp As Double
    ''' <summary>
    ''' VB names are not case-sensitive but must match whole, so these SnapX-style fields are
    ''' separate members from the Boolean field Snap declared further down.
    ''' </summary>
    Public SnapX As Double
    Public SnapY As Double
    Public SnapZ As Double
    Public SnapXUp As Double
    Public SnapYUp As Double
    Public SnapZUp As Double
    ''' <summary>
    ''' ShiftWord, nFlags, nFlagsUp and Key are 32-bit signed Integers. A mask with the top bit set
    ''' reads as negative: &amp;H80000000 holds -2147483648. Sign-dependent comparisons on these
    ''' fields must allow for that.
    ''' </summary>
    Public ShiftWord As Integer
    Public nFlags As Integer
    Public nFlagsUp As Integer
    Public Key As Integer
    ''' <summary>
    ''' This field and the three String fields below start as Nothing. Len returns 0 for Nothing,
    ''' but calling an instance member such as .Length on it throws NullReferenceException, so a
    ''' reader using instance members needs to check for Nothing first.
    ''' </summary>
    Public str_Renamed As String
    Public DrawinViewName As String
    Public DrawinDocName As String
    Public msg As String
    ''' <summary>
    ''' Snap and ButtonUp start as False until code assigns them.
    ''' </summary>
    Public Snap As Boolean
    Public ButtonUp As Boolean
    ''' <summary>
    ''' Cursor_Renamed is an Integer field, separate from the Cursor property the control inherits.
    ''' Writing it does not by itself change the mouse pointer shown over the control.
    ''' </summary>
    Public Cursor_Renamed As Integer
    ''' <summary>
    ''' Rubber and nDrag start at 0.
    ''' </summary>
    Public Rubber As Integer
    Public nDrag As Integer
    ''' <summary>
    ''' The cursor, rubber and drag settings are three parallel Integer triples in the same color,
    ''' style and width order, and each starts at 0.
    ''' </summary>
    Public CursorColor As Integer
    Public CursorStyle As Integer
    Public CursorWidth As Integer
    Public RubberColor As Integer
    Public RubberStyle As Integer
    Public RubberWidth As Integer
    Public DragColor As Integer
    Public DragStyle As Integer
    Public DragWidth As Integer
    ''' <summary>
    ''' sizeX and sizeY start at 0.0. A ratio that divides by either one before it is set produces
    ''' Infinity or NaN under .NET Double arithmetic rather than an exception.
    ''' </summary>
    Public sizeX As Double
    Public sizeY As Double
    ''' <summary>
    ''' All ten names share one As Double clause, so every one of them is Double. X1 and Y1 form a
    ''' pair with no Z, while X3/Y3/Z3 and X4/Y4/Z4 are full triples.
    ''' </summary>
    Public OriginX, OriginY, X1, Y1, X3, Y3, Z3, X4, Y4, Z4 As Double
    ''' <summary>
    ''' Both flags start as False, which by their own comments means a document and a view are
    ''' present until code sets them True.
    ''' </summary>
    Public bNoDoc As Boolean            'true = no doc/ false = doc
    Public bNoView As Boolean           'true = no view/ false = view 
    ''' <summary>
    ''' bCTRLIgnoreStrictSnap and bStream start as False.
    ''' </summary>
    Public bCTRLIgnoreStrictSnap As Boolean
    Public bStream As Boolean
    ''' <summary>
    ''' bAutoDrag and bAutoRotate start as False, so neither is in effect until a caller sets it.
    ''' </summary>
    Public bAutoDrag As Boolean         '1999.10.6
    Public bAutoRotate As Boolean       '1999.12.16
    '2.21.0 Start
    Public bIgnoreShiftOrtho As Boolean
    '2.21.0 End
    Public FirstDownMouseX0, FirstDownMouseY0, FirstDownMouseX1, FirstDownMouseY1, FirstDownMouseX2, FirstDownMouseY2 As Integer
    ''' <summary>
    ''' These six Doubles form three X/Y pairs indexed 0 to 2, matching the six Integer
    ''' FirstDownMouse names above. They are separate scalars rather than an array, so code must
    ''' pick index 0, 1 or 2 by name; a loop variable cannot select one.
    ''' </summary>
    Public FirstDownViewX0, FirstDownViewY0, FirstDownViewX1, FirstDownViewY1, FirstDownViewX2, FirstDownViewY2 As Double
    ''' <summary>
    ''' These nine Doubles form three X/Y/Z triples. Together with the mouse and view names above,
    ''' each index 0, 1 and 2 has one Integer pair, one Double pair and one Double triple.
    ''' </summary>
    Public FirstDownGridX0, FirstDownGridY0, FirstDownGridZ0, FirstDownGridX1, FirstDownGridY1, FirstDownGridZ1, FirstDownGridX2, FirstDownGridY2, FirstDownGridZ2 As Double
    ''' <summary>
    ''' Group, rotate and atrlayer are Private, so only code inside DraOptCmd500 can reach them, and
    ''' each starts at 0. Names are not case-sensitive, so no other member called Rotate can be
    ''' declared in this class.
    ''' </summary>
    Private Group As Integer                    'add 1998 06 05
    Private rotate As Integer                   'add 1998 06 22
    Private atrlayer As Integer                 'add 1998 06 24
#End Region

    ''' <summary>
    ''' Each event is declared with an explicit delegate type, and that delegate fixes the handler's
    ''' signature: handlers attached with AddHandler or a Handles clause must match it. RaiseEvent
    ''' on an event with no attached handler does nothing and throws nothing.
    ''' </summary>
    Public Event DraExitCommand As DraExitCommandEventHandler

    ''' <summary>
    ''' For COM clients, the interop layer matches each event to the method of the same name in the
    ''' source interface. Renaming an event here without renaming that method stops COM sinks from
    ''' receiving it, while .NET handlers keep working.
    ''' </summary>
    Public Event DraSelectStart As DraSelectStartEventHandler 'add 07/22/96 
    ''' <summary>
    ''' RaiseEvent calls the attached handlers synchronously, in the order they were attached,
    ''' before it returns. An exception thrown by a handler propagates out of RaiseEvent, and the
    ''' handlers after it do not run.
    ''' </summary>
    Public Event DraGCINStart As DraGCINStartEventHandler 'new 2001 02 25
    Public Event DraInitGCINVal As DraInitGCINValEventHandler 'new 2001 02 25
    ''' <summary>
    ''' Many events come as a Get and Set pair, such as DraGetStartDrv and DraSetStartDrv. Each is a
    ''' separate event with its own delegate, so a handler attached to one is not called when the
    ''' other is raised.
    ''' </summary>
    Public Event DraGetStartDrv As DraGetStartDrvEventHandler 'new 2001 02 25
    Public Event DraSetStartDrv As DraSetStartDrvEventHandler 'new 2001 02 25
    Public Event DraGetStartPath As DraGetStartPathEventHandler 'new 2001 02 25
    Public Event DraSetStartPath As DraSetStartPathEventHandler 'new 2001 02 25
    Public Event DraGetBackColor As DraGetBackColorEventHandler 'new 2001 02 25
    Public Event DraSetBackColor As DraSetBackColorEventHandler 'new 2001 02 25
    Public Event DraGetHighColor As DraGetHighColorEventHandler 'new 2001 02 25
    Public Event DraSetHighColor As DraSetHighColorEventHandler 'new 2001 02 25
    Public Event DraGetCtrlColor As DraGetCtrlColorEventHandler 'new 2001 03 15
    Public Event DraSetCtrlColor As DraSetCtrlColorEventHandler 'new 2001 03 15
    Public Event DraGetCursorColor As DraGetCursorColorEventHandler 'new 2001 03 15
    Public Event DraSetCursorColor As DraSetCursorColorEventHandler 'new 2001 03 15
    ''' <summary>
    ''' VB does not allow an event delegate to have a return type, so a handler can pass a value
    ''' back only through ByRef parameters or shared state. With several handlers attached, each
    ''' sees the previous one's ByRef writes, and the last write reaches the raiser.
    ''' </summary>
    Public Event DraGetSnapMode As DraGetSnapModeEventHandler 'new 2001 02 25
    Public Event DraSetSnapMode As DraSetSnapModeEventHandler 'new 2001 02 25
    Public Event DraGetSearchDot As DraGetSearchDotEventHandler 'new 2001 02 25
    Public Event DraSetSearchDot As DraSetSearchDotEventHandler 'new 2001 02 25
    Public Event DraGetCtrlBox As DraGetCtrlBoxEventHandler 'new 2001 02 25
    Public Event DraSetCtrlBox As DraSetCtrlBoxEventHandler 'new 2001 02 25
    Public Event DraGetESCCheck As DraGetESCCheckEventHandler 'new 2001 02 25
    Public Event DraSetESCCheck As DraSetESCCheckEventHandler 'new 2001 02 25
    Public Event DraGetFontWidth As DraGetFontWidthEventHandler 'new 2001 02 25
    Public Event DraSetFontWidth As DraSetFontWidthEventHandler 'new 2001 02 25
    Public Event DraGetIdleSel As DraGetIdleSelEventHandler 'new 2001 02 25
    Public Event DraSetIdleSel As DraSetIdleSelEventHandler 'new 2001 02 25
    Public Event DraGetRButtonPMenu As DraGetRButtonPMenuEventHandler 'new 2001 02 25
    Public Event DraSetRButtonPMenu As DraSetRButtonPMenuEventHandler 'new 2001 02 25
    Public Event DraGetMSelectInCmd As DraGetMSelectInCmdEventHandler 'new 2001 02 25
    Public Event DraSetMSelectInCmd As DraSetMSelectInCmdEventHandler 'new 2001 02 25
    Public Event DraGetKeepSel As DraGetKeepSelEventHandler 'new 2001 02 25
    Public Event DraSetKeepSel As DraSetKeepSelEventHandler 'new 2001 02 25
    Public Event DraGetHighLight As DraGetHighLightEventHandler 'new 2001 02 25
    Public Event DraSetHighLight As DraSetHighLightEventHandler 'new 2001 02 25
    Public Event DraGetInitDrawing As DraGetInitDrawingEventHandler 'new 2001 02 25
    Public Event DraSetInitDrawing As DraSetInitDrawingEventHandler 'new 2001 02 25
    Public Event DraGetSelectType As DraGetSelectTypeEventHandler 'new 2001 02 25
    Public Event DraSetSelectType As DraSetSelectTypeEventHandler 'new 2001 02 25
    Public Event DraGetSelectXY As DraGetSelectXYEventHandler 'new 2001 02 25
    Public Event DraLayerOn As DraLayerOnEventHandler 'new 2001 02 25
    ''' <summary>
    ''' Dispatch identifiers for COM come from the source interface, not from the order of these
    ''' declarations, so the events can be reordered here without affecting COM sinks.
    ''' </summary>
    Public Event DraLayerLock As DraLayerLockEventHandler 'new 2001 02 25
    Public Event DraPushLayer As DraPushLayerEventHandler 'new 2001 02 25
    Public Event DraPopLayer As DraPopLayerEventHandler 'new 2001 02 25
    Public Event DraNewLayer As DraNewLayerEventHandler 'new 2001 02 25
    Public Event DraNewGroup As DraNewGroupEventHandler 'new 2001 02 25
    Public Event DraNewSegment As DraNewSegmentEventHandler 'new 2001 02 25
    Public Event DraGetiendp As DraGetiendpEventHandler 'new 2001 02 25
    Public Event DraAddData As DraAddDataEventHandler 'new 2001 02 25
    Public Event DraGetActiveAtr As DraGetActiveAtrEventHandler 'new 2001 02 25
    Public Event DraAllSelect As DraAllSelectEventHandler 'new 2001 02 25
    Public Event DraSetPoint As DraSetPointEventHandler 'new 2001 02 25
    Public Event DraSetLine As DraSetLineEventHandler 'new 2001 02 25
    Public Event DraSetCircle As DraSetCircleEventHandler 'new 2001 02 25
    Public Event DraSetArc As DraSetArcEventHandler 'new 2001 02 25
    Public Event DraSetText As DraSetTextEventHandler 'new 2001 02 25
    Public Event DraMovePrimitive As DraMovePrimitiveEventHandler 'new 2001 02 25
    Public Event DraScalePrimitive As DraScalePrimitiveEventHandler 'new 2001 02 25
    Public Event DraRotatePrimitive As DraRotatePrimitiveEventHandler 'new 2001 02 25
    Public Event DraSetFlag As DraSetFlagEventHandler 'new 2001 02 25
    Public Event DraSetFlagAfter As DraSetFlagAfterEventHandler 'new 2001 02 25
    Public Event DraCheckFlag As DraCheckFlagEventHandler 'new 2001 02 25
    Public Event DraDrawObject As DraDrawObjectEventHandler 'new 2001 02 25
    Public Event DraDrawHighlight As DraDrawHighlightEventHandler 'new 2001 02 25
    Public Event DraDrawCtrlBox As DraDrawCtrlBoxEventHandler 'new 2001 02 25
    Public Event DraCheckMinmax As DraCheckMinmaxEventHandler 'new 2001 02 25
    Public Event DraCheckMinmaxXYZ As DraCheckMinmaxXYZEventHandler 'new 2003 02 10
    Public Event DraPackData As DraPackDataEventHandler 'new 2001 02 25
    Public Event DraPushActiveAtr As DraPushActiveAtrEventHandler 'new 2001 02 25
    Public Event DraPopActiveAtr As DraPopActiveAtrEventHandler 'new 2001 02 25
    ''' <summary>
    ''' Only code inside DraOptCmd500 can raise these events. Outside code can only add or remove
    ''' handlers.
    ''' </summary>
    Public Event DraIncNumberUndo As DraIncNumberUndoEventHandler 'new 2002 11 12
    Public Event DraSetCreateDate As DraSetCreateDateEventHandler 'new 2001 02 25
    Public Event DraSetDeleteDate As DraSetDeleteDateEventHandler 'new 2001 02 25
    Public Event DraGetnSelect As DraGetnSelectEventHandler 'new 2001 02 25
    Public Event DraGetMinmaxSelected As DraGetMinmaxSelectedEventHandler 'new 2001 02 25
    Public Event DraMoveSelectedData As DraMoveSelectedDataEventHandler 'new 2001 02 25
    Public Event DraRotateSelectedData As DraRotateSelectedDataEventHandler 'new 2001 02 25
    Public Event DraDeleteSelectedData As DraDeleteSelectedDataEventHandler 'new 2001 02 25
    Public Event DraDrawSelectedData As DraDrawSelectedDataEventHandler 'new 2001 02 25
    Public Event DraCopySelectedDataWBZ As DraCopySelectedDataWBZEventHandler 'new 2001 02 25
    ''' <summary>
    ''' Many events come in a plain form and a WBZ form, for example DraSetPoint and DraSetPointWBZ.
    ''' These are distinct members, so a subscriber must attach to each form it wants to receive.
    ''' </summary>
    Public Event DraInitWBZ As DraInitWBZEventHandler 'new 2001 02 25
    Public Event DraGetnWBZ As DraGetnWBZEventHandler 'new 2001 02 25
    Public Event DraAllSelectWBZ As DraAllSelectWBZEventHandler 'new 2001 02 25
    Public Event DraSetPointWBZ As DraSetPointWBZEventHandler 'new 2001 02 25
    Public Event DraSetLineWBZ As DraSetLineWBZEventHandler 'new 2001 02 25
    Public Event DraSetCircleWBZ As DraSetCircleWBZEventHandler 'new 2001 02 25
    Public Event DraSetArcWBZ As DraSetArcWBZEventHandler 'new 2001 02 25
    Public Event DraSetTextWBZ As DraSetTextWBZEventHandler 'new 2001 02 25
    Public Event DraMoveWBZ As DraMoveWBZEventHandler 'new 2001 02 25
    Public Event DraScaleWBZ As DraScaleWBZEventHandler 'new 2001 02 25
    Public Event DraRotateWBZ As DraRotateWBZEventHandler 'new 2001 02 25
    Public Event DraDrawWBZ As DraDrawWBZEventHandler 'new 2001 02 25
    Public Event DraCheckMinmaxWBZ As DraCheckMinmaxWBZEventHandler 'new 2001 02 25
    Public Event DraAddWBZtoData As DraAddWBZtoDataEventHandler 'new 2001 02 25
    ''' <summary>
    ''' A new event reaches .NET subscribers once it is declared here with its delegate type. COM
    ''' clients receive it only after the source interface also gains a method with the same name
    ''' and a matching signature.
    ''' </summary>
    Public Event DraGetWindowVRect As DraGetWindowVRectEventHandler 'new 2002 03 27
    Public Event DraGetWindowSRect As DraGetWindowSRectEventHandler 'new 2002 03 27
    Public Event DraGetratio As DraGetratioEventHandler 'new 2002 03 22
    Public Event DraGetVS As DraGetVSEventHandler 'new 2002 03 22
    Public Event DraGetSV As DraGetSVEventHandler 'new 2002 03 22
    Public Event DraGetClippingRect As DraGetClippingRectEventHandler 'new 2001 02 25
    Public Event DraGetGridColor As DraGetGridColorEventHandler 'new 2001 02 25
    Public Event DraSetGridColor As DraSetGridColorEventHandler 'new 2001 02 25
    Public Event DraGetGridDisp As DraGetGridDispEventHandler 'new 2001 02 25
    Public Event DraSetGridDisp As DraSetGridDispEventHandler 'new 2001 02 25
    Public Event DraGetDraftEnable As DraGetDraftEnableEventHandler 'new 2001 02 25
    Public Event DraSetDraftEnable As DraSetDraftEnableEventHandler 'new 2001 02 25
    Public Event DraGetDraftAngle As DraGetDraftAngleEventHandler 'new 2001 02 25
    Public Event DraSetDraftAngle As DraSetDraftAngleEventHandler 'new 2001 02 25
    Public Event DraGettrans As DraGettransEventHandler 'new 2001 02 25
    Public Event DraSettrans As DraSettransEventHandler 'new 2001 02 25
    Public Event DraWDConv As DraWDConvEventHandler 'new 2001 02 25
    Public Event DraDWConv As DraDWConvEventHandler 'new 2001 02 25
    Public Event DraGRectangleDraft As DraGRectangleDraftEventHandler 'new 2001 02 25
    Public Event DraMakeShiftRubberSnap As DraMakeShiftRubberSnapEventHandler 'new 2001 02 25
    Public Event DraMakeShiftRectSnap As DraMakeShiftRectSnapEventHandler 'new 2001 02 25
    Public Event DraSearchPrimitive As DraSearchPrimitiveEventHandler 'new 2001 02 25
    Public Event DraSearchPrimitiveMode As DraSearchPrimitiveModeEventHandler 'new 2001 02 25
    Public Event DraSubKakudo As DraSubKakudoEventHandler 'new 2001 02 25
    Public Event DraSubKakudoD As DraSubKakudoDEventHandler 'new 2001 02 25
    Public Event DraNormalizeDegree As DraNormalizeDegreeEventHandler 'new 2001 02 25
    Public Event DraParallel As DraParallelEventHandler 'new 2001 02 25
    Public Event DraGetPerpend As DraGetPerpendEventHandler 'new 2001 02 25
    Public Event DraGetIntersection As DraGetIntersectionEventHandler 'new 2001 02 25
    Public Event DraGetInterCircleLine As DraGetInterCircleLineEventHandler 'new 2001 02 25
    Public Event DraGetInterCircleSegment As DraGetInterCircleSegmentEventHandler 'new 2001 02 25
    Public Event DraGetInterArcLine As DraGetInterArcLineEventHandler 'new 2001 02 25
    Public Event DraGetInterArcSegment As DraGetInterArcSegmentEventHandler 'new 2001 02 25
    Public Event DraGetInterArcArc As DraGetInterArcArcEventHandler 'new 2001 02 25
    Public Event DraGetInterCircleArc As DraGetInterCircleArcEventHandler 'new 2001 02 25
    Public Event DraGetInterCircleCircle As DraGetInterCircleCircleEventHandler 'new 2001 02 25
    Public Event DraOnArcCheck As DraOnArcCheckEventHandler 'new 2001 02 25
    Public Event DraClipCode As DraClipCodeEventHandler 'new 2001 02 25
    Public Event DraGetArcPoint As DraGetArcPointEventHandler 'new 2001 02 25
    Public Event DraCopyWBZtoGCINDrag As DraCopyWBZtoGCINDragEventHandler 'new 2001 02 25
    Public Event DraCopyGCINDragtoWBZ As DraCopyGCINDragtoWBZEventHandler 'new 2001 02 25
    Public Event DraAddGCINDragtoData As DraAddGCINDragtoDataEventHandler 'new 2001 02 25
    Public Event DraSetCreateDateAfter As DraSetCreateDateAfterEventHandler 'new 2001 02 25
    Public Event DraSetDeleteDateAfter As DraSetDeleteDateAfterEventHandler 'new 2001 02 25
    Public Event DraSetDeleteDateSelectedData As DraSetDeleteDateSelectedDataEventHandler 'new 2001 02 25
    Public Event DraDeleteData As DraDeleteDataEventHandler 'new 2001 02 25
    Public Event DraSetActiveAtr As DraSetActiveAtrEventHandler 'new 2001 02 25
    Public Event DraGCIN2 As DraGCIN2EventHandler 'new 2001 03 21
    Public Event DraSelect2 As DraSelect2EventHandler 'new 2001 03 21
    ''' <summary>
    ''' Handlers run on the thread that calls RaiseEvent. If an event is raised off the UI thread, a
    ''' handler that touches Windows Forms controls has to marshal the call, for example with
    ''' Control.Invoke.
    ''' </summary>
    Public Event DraDebugPrint As DraDebugPrintEventHandler 'new 2001 04 30
    Public Event DraGetDraVersion As DraGetDraVersionEventHandler 'new 2001 04 30
    Public Event DraGetDraSerial As DraGetDraSerialEventHandler 'new 2001 04 30
    Public Event DraGetLayerStr As DraGetLayerStrEventHandler 'new 2001 04 30
    Public Event DraGetColorStr As DraGetColorStrEventHandler 'new 2001 04 30
    Public Event DraGetLtypeStr As DraGetLtypeStrEventHandler 'new 2001 04 30
    Public Event DraGetWidthStr As DraGetWidthStrEventHandler 'new 2001 04 30
    Public Event DraGetLayerfromDialog As DraGetLayerfromDialogEventHandler 'new 2001 05 17
    Public Event DraGetColorfromDialog As DraGetColorfromDialogEventHandler 'new 2001 05 17
    Public Event DraGetLtypefromDialog As DraGetLtypefromDialogEventHandler 'new 2001 05 17
    Public Event DraGetWidthfromDialog As DraGetWidthfromDialogEventHandler 'new 2001 05 17
    Public Event DraAtrfromDialog As DraAtrfromDialogEventHandler 'new 2001 05 17
    Public Event DraFromDrawingStart As DraFromDrawingStartEventHandler 'new 2001 05 20
    Public Event DraTextAtrFromDialog As DraTextAtrFromDialogEventHandler 'new 2001 05 20
    Public Event DraGetCurrentTextAtr As DraGetCurrentTextAtrEventHandler 'new 2001 05 20
    Public Event DraSetCurrentTextAtr As DraSetCurrentTextAtrEventHandler 'new 2001 05 20
    Public Event DraSetProfileString As DraSetProfileStringEventHandler 'new 2001 06 19
    Public Event DraGetProfileString As DraGetProfileStringEventHandler 'new 2001 06 19
    Public Event DraSetProfileInt As DraSetProfileIntEventHandler 'new 2001 06 19
    Public Event DraGetProfileInt As DraGetProfileIntEventHandler 'new 2001 06 19
    Public Event DraGetIconSize As DraGetIconSizeEventHandler 'new 2001 06 19
    Public Event DraSetIconSize As DraSetIconSizeEventHandler 'new 2001 06 19
    Public Event DraReCreateToolBar As DraReCreateToolBarEventHandler 'new 2001 06 25
    Public Event DraUpdateStatusBar As DraUpdateStatusBarEventHandler 'new 2001 06 25
    Public Event DraGetDraftObject As DraGetDraftObjectEventHandler 'new 2001 07 04
    Public Event DraSetDraftObject As DraSetDraftObjectEventHandler 'new 2001 07 04
    Public Event DraVSConv As DraVSConvEventHandler 'new 2001 07 11
    Public Event DraSVConv As DraSVConvEventHandler 'new 2001 07 11
    ''' <summary>
    ''' RemoveHandler with a delegate that is not attached does nothing. Attaching the same handler
    ''' twice makes it run twice for each raise.
    ''' </summary>
    Public Event DraOpenDrawinDoc As DraOpenDrawinDocEventHandler 'new 2001 07 31
    Public Event DraCloseDrawinDoc As DraCloseDrawinDocEventHandler 'new 2001 07 31
    Public Event DraSaveDrawinDoc As DraSaveDrawinDocEventHandler 'new 2001 07 31
    Public Event DraSaveAsDrawinDoc As DraSaveAsDrawinDocEventHandler 'new 2001 07 31
    Public Event DraGetActiveDrawinTitle As DraGetActiveDrawinTitleEventHandler 'new 2001 07 31
    Public Event DraSetActiveDrawinTitle As DraSetActiveDrawinTitleEventHandler 'new 2001 07 31
    Public Event DraGetAreaPrimitive As DraGetAreaPrimitiveEventHandler 'new 2001 07 31
    Public Event DraGetLengthPrimitive As DraGetLengthPrimitiveEventHandler 'new 2001 07 31
    Public Event DraGetAreaPrimitiveWBZ As DraGetAreaPrimitiveWBZEventHandler 'new 2001 07 31
    Public Event DraGetLengthPrimitiveWBZ As DraGetLengthPrimitiveWBZEventHandler 'new 2001 07 31
    Public Event DraPtInPolyline As DraPtInPolylineEventHandler 'new 2001 07 31
    Public Event DraPtInPolylineWBZ As DraPtInPolylineWBZEventHandler 'new 2001 07 31
    Public Event DraPreGCINStart As DraPreGCINStartEventHandler 'new 2001 07 31
    Public Event DraGetRestGCIN As DraGetRestGCINEventHandler 'new 2001 07 31
    Public Event DraSetNumText As DraSetNumTextEventHandler 'new 2001 07 31
    Public Event DraSetNumTextWBZ As DraSetNumTextWBZEventHandler 'new 2001 07 31
    Public Event DraSearchNewDimNo As DraSearchNewDimNoEventHandler 'new 2001 08 01
    Public Event DraGetDimDraft As DraGetDimDraftEventHandler 'new 2001 08 01
    Public Event DraGetEditCheck As DraGetEditCheckEventHandler 'new 2001 11 29
    Public Event DraGetAttribute As DraGetAttributeEventHandler 'new 2001 12 13
    Public Event DraSetAttribute As DraSetAttributeEventHandler 'new 2001 12 13
    Public Event DraGetAttributeWBZ As DraGetAttributeWBZEventHandler 'new 2001 12 13
    Public Event DraSetAttributeWBZ As DraSetAttributeWBZEventHandler 'new 2001 12 13
    Public Event DraSetDimPoint As DraSetDimPointEventHandler 'new 2002 01 03
    Public Event DraSetDimLine As DraSetDimLineEventHandler 'new 2002 01 03
    Public Event DraSetDimCircle As DraSetDimCircleEventHandler 'new 2002 01 03
    Public Event DraSetDimArc As DraSetDimArcEventHandler 'new 2002 01 03
    Public Event DraSetDimText As DraSetDimTextEventHandler 'new 2002 01 03
    Public Event DraSetDimPointWBZ As DraSetDimPointWBZEventHandler 'new 2002 01 03
    Public Event DraSetDimLineWBZ As DraSetDimLineWBZEventHandler 'new 2002 01 03
    Public Event DraSetDimCircleWBZ As DraSetDimCircleWBZEventHandler 'new 2002 01 03
    Public Event DraSetDimArcWBZ As DraSetDimArcWBZEventHandler 'new 2002 01 03
    Public Event DraSetDimTextWBZ As DraSetDimTextWBZEventHandler 'new 2002 01 03
    Public Event DraRefresh As DraRefreshEventHandler 'new 2002 02 22
    Public Event DraSetWindow As DraSetWindowEventHandler 'new 2002 02 22
    Public Event DraUpdateOleLink As DraUpdateOleLinkEventHandler 'new 2002 02 22
    Public Event DraGetMinmaxPrimitive As DraGetMinmaxPrimitiveEventHandler 'new 2002 02 22
    Public Event DraDeleteDataWBZ As DraDeleteDataWBZEventHandler 'new 2003 07 18
    ''' <summary>
    ''' A host that holds this control in a WithEvents field gets its Handles-based handlers for
    ''' these events connected when that field is assigned, and disconnected when it is cleared or
    ''' reassigned.
    ''' </summary>
    Public Event DraUndo As DraUndoEventHandler 'new 2002 06 26
    Public Event DraRedo As DraRedoEventHandler 'new 2002 06 26
    Public Event DraGetFillPoly As DraGetFillPolyEventHandler 'new 2002 07 24
    Public Event DraSetFillPoly As DraSetFillPolyEventHandler 'new 2002 07 24
    Public Event DraGetDrawOR As DraGetDrawOREventHandler 'new 2002 09 21
    Public Event DraSetDrawOR As DraSetDrawOREventHandler 'new 2002 09 21
    Public Event DraGetPaintOR As DraGetPaintOREventHandler 'new 2002 09 21
    Public Event DraSetPaintOR As DraSetPaintOREventHandler 'new 2002 09 21
    Public Event DraGetAtribute As DraGetAtributeEventHandler 'new 2002 09 21
    Public Event DraSetAtribute As DraSetAtributeEventHandler 'new 2002 09 21
    Public Event DraGetWindowExtents As DraGetWindowExtentsEventHandler 'new 2002 09 21
    Public Event DraWaitCursor As DraWaitCursorEventHandler 'new 2002 09 21
    Public Event DraGetPathName As DraGetPathNameEventHandler 'new 2002 09 21
    Public Event DraGetAsyncKeyState As DraGetAsyncKeyStateEventHandler 'new 2002 09 21
    Public Event DraGetSelectKakunin As DraGetSelectKakuninEventHandler 'new 2002 09 21
    Public Event DraSetSelectKakunin As DraSetSelectKakuninEventHandler 'new 2002 09 21
    Public Event DraGetMouseEvent As DraGetMouseEventEventHandler 'new 2002 09 21
    Public Event DraGetKeyEvent As DraGetKeyEventEventHandler 'new 2002 09 21
    ''' <summary>
    ''' The control's delegate lists keep every subscriber reachable for as long as the control
    ''' lives. Disposing the control does not by itself remove handlers; removing them before
    ''' dropping the control releases the subscribers sooner.
    ''' </summary>
    Public Event DraInterruptExec As DraInterruptExecEventHandler 'new 2002 09 21
    Public Event DraClearKeyBuf As DraClearKeyBufEventHandler 'new 2002 09 21
    Public Event DraOpenedFile As DraOpenedFileEventHandler 'new 2002 09 21
    Public Event DraGetOrg As DraGetOrgEventHandler 'new 2002 09 21
    Public Event DraSetOrg As DraSetOrgEventHandler 'new 2002 09 21
    Public Event DraSetLayerStr As DraSetLayerStrEventHandler 'new 2002 09 21
    Public Event DraSetColorStr As DraSetColorStrEventHandler 'new 2002 09 21
    Public Event DraSetLtypeStr As DraSetLtypeStrEventHandler 'new 2002 09 21
    Public Event DraSetWidthStr As DraSetWidthStrEventHandler 'new 2002 09 21
    Public Event DraSearchPrimitivePackage As DraSearchPrimitivePackageEventHandler 'new 2002 09 21
    Public Event DraSearchPrimitiveModePackage As DraSearchPrimitiveModePackageEventHandler 'new 2002 09 21
    Public Event DraGetGCIN2Value As DraGetGCIN2ValueEventHandler 'new 2002 09 21
    Public Event DraClipByRecttoWBZ As DraClipByRecttoWBZEventHandler 'new 2002 09 21
    Public Event DraMPZDisplay As DraMPZDisplayEventHandler 'new 2002 09 21
    Public Event DraSetViewPort As DraSetViewPortEventHandler 'new 2002 09 21
    Public Event DraGetDocument As DraGetDocumentEventHandler 'new 2002 09 21
    Public Event DraGetView As DraGetViewEventHandler 'new 2002 09 21
    Public Event DraSetActiveDocument As DraSetActiveDocumentEventHandler 'new 2002 09 21
    Public Event DraSetActiveView As DraSetActiveViewEventHandler 'new 2002 09 21
    Public Event DraSendMessage As DraSendMessageEventHandler 'new 2002 09 21
    Public Event DraPrintColor As DraPrintColorEventHandler 'new 2002 09 21
    Public Event DraPrintMargin As DraPrintMarginEventHandler 'new 2002 09 21
    Public Event DraPrintScale As DraPrintScaleEventHandler 'new 2002 09 21
    Public Event DraPrintMode As DraPrintModeEventHandler 'new 2002 09 21
    Public Event DraPrintPosition As DraPrintPositionEventHandler 'new 2002 09 21
    Public Event DraPrintArea As DraPrintAreaEventHandler 'new 2002 09 21
    ''' <summary>
    ''' The typed pairs such as DraGetInteger and DraSetInteger, or DraGetDouble and DraSetDouble,
    ''' each have their own delegate type. The parameter types are fixed by those delegates, not by
    ''' the event names.
    ''' </summary>
    Public Event DraGetInteger As DraGetIntegerEventHandler 'new 2002 09 21
    Public Event DraSetInteger As DraSetIntegerEventHandler 'new 2002 09 21
    Public Event DraGet4 As DraGet4EventHandler 'new 2002 09 21
    Public Event DraSetLong As DraSetLongEventHandler 'new 2002 09 21
    Public Event DraGetDouble As DraGetDoubleEventHandler 'new 2002 09 21
    Public Event DraSetDouble As DraSetDoubleEventHandler 'new 2002 09 21
    Public Event DraGetString As DraGetStringEventHandler 'new 2002 09 21
    Public Event DraSetString As DraSetStringEventHandler 'new 2002 09 21
    Public Event DraDumpData As DraDumpDataEventHandler 'new 2002 09 21
    Public Event DraSelectObject As DraSelectObjectEventHandler 'new 2002 09 21
    Public Event DraSearchSnap As DraSearchSnapEventHandler 'new 2002 09 21
    Public Event DraWndSendMessage As DraWndSendMessageEventHandler 'new 2002 09 21
    Public Event DraSetPathName As DraSetPathNameEventHandler 'new 2002 09 21
    Public Event DraSelectWindow As DraSelectWindowEventHandler 'new 2002 09 21
    Public Event DraSelectCross As DraSelectCrossEventHandler 'new 2002 09 21
    Public Event DraSelectCrossLine As DraSelectCrossLineEventHandler 'new 2002 09 21
    Public Event DraSetSelectFlagByAttrib As DraSetSelectFlagByAttribEventHandler 'new 2002 09 21
    Public Event DraSearchTextDimAtr As DraSearchTextDimAtrEventHandler 'new 2002 09 21
    Public Event DraSearchEntityDimAtr As DraSearchEntityDimAtrEventHandler 'new 2002 09 21
    Public Event DraChangeSelectedAtr As DraChangeSelectedAtrEventHandler 'new 2002 09 21
    Public Event DraChangeSelectedAtrWBZ As DraChangeSelectedAtrWBZEventHandler 'new 2002 09 21
    Public Event DraChangeData As DraChangeDataEventHandler 'new 2002 09 21
    Public Event DraChangeDataWBZ As DraChangeDataWBZEventHandler 'new 2002 09 21
    Public Event DraSearchByAttrib As DraSearchByAttribEventHandler 'new 2002 09 21
    Public Event DraSearchByAttribWBZ As DraSearchByAttribWBZEventHandler 'new 2002 09 21
    Public Event DraSearchByMultiAttrib As DraSearchByMultiAttribEventHandler 'new 2002 09 21
    Public Event DraSearchByMultiAttribWBZ As DraSearchByMultiAttribWBZEventHandler 'new 2002 09 21
    Public Event DraSetDimentionText As DraSetDimentionTextEventHandler 'new 2002 11 07
    Public Event DraSetLP As DraSetLPEventHandler 'new 2002 11 12
    Public Event DraShowPopupMenu As DraShowPopupMenuEventHandler 'new 2003 01 10
    Public Event DraPackDataWBZ As DraPackDataWBZEventHandler 'new 2003 02 10
    Public Event DraSearchPrimitiveWBZ As DraSearchPrimitiveWBZEventHandler 'new 2003 02 10
    Public Event DraSearchPrimitiveModeWBZ As DraSearchPrimitiveModeWBZEventHandler 'new 2003 02 10
    Public Event DraSelectWindowEndPoint As DraSelectWindowEndPointEventHandler 'new 2003 05 28
    Public Event DraInitADouble As DraInitADoubleEventHandler 'new 2003 03 10.
    Public Event DraGetnADouble As DraGetnADoubleEventHandler 'new 2003 03 10.
    Public Event DraGetADouble As DraGetADoubleEventHandler 'new 2003 03 10.
    Public Event DraSetADouble As DraSetADoubleEventHandler 'new 2003 03 10.
    Public Event DraAddADouble As DraAddADoubleEventHandler 'new 2003 03 10.
    Public Event DraClipByPolytoWBZ As DraClipByPolytoWBZEventHandler 'new 2003 04 07.
    Public Event DraGetnSelectWBZ As DraGetnSelectWBZEventHandler 'new 2003 04 07.
    Public Event DraGetAllDocument As DraGetAllDocumentEventHandler 'new 2003 04 15 
    Public Event DraGetAllView As DraGetAllViewEventHandler 'new 2003 04 15 
    Public Event DraCountOpenedDoc As DraCountOpenedDocEventHandler 'new 2003 04 15 
    Public Event DraCountOpenedView As DraCountOpenedViewEventHandler 'new 2003 04 15 
    Public Event DraWindowNew As DraWindowNewEventHandler 'new 2003 04 15 
    Public Event DraWindowClose As DraWindowCloseEventHandler 'new 2003 04 15
    Public Event DraAddDatatoWBZ As DraAddDatatoWBZEventHandler 'new 2003 04 15 
    Public Event DraDemodate As DraDemodateEventHandler 'new 2003 03 10.
    Public Event DraSnapNearPointData As DraSnapNearPointDataEventHandler 'new 2003 09 10.
    Public Event DraSearchCheckPrimitive2 As DraSearchCheckPrimitive2EventHandler 'new 2003 05 23.
    Public Event DraSetCommandDimension As DraSetCommandDimensionEventHandler 'new 2003 06 06
    Public Event DraClipLine As DraClipLineEventHandler 'new 2003 07 03
    Public Event DraMoveDataArray As DraMoveDataArrayEventHandler 'new 2003 06 03
    Public Event DraScaleDataArray As DraScaleDataArrayEventHandler 'new 2003 06 03
    Public Event DraScaleDataArrayWBZ As DraScaleDataArrayWBZEventHandler 'new 2003 06 03
    Public Event DraInnerProduct2 As DraInnerProduct2EventHandler 'new 2003 06 03
    Public Event DraOuterProduct2 As DraOuterProduct2EventHandler 'new 2003 06 03
    Public Event DraGetVectorLength2 As DraGetVectorLength2EventHandler 'new 2003 06 03
    Public Event DraSetProfileDouble As DraSetProfileDoubleEventHandler 'new 2003 06 03
    Public Event DraCoordinates As DraCoordinatesEventHandler 'new 2004 03 25
    Public Event DraTransCoord As DraTransCoordEventHandler 'new 2004 03 25
    Public Event DraClipPers As DraClipPersEventHandler 'new 2004 03 25
    Public Event DraPersTrans As DraPersTransEventHandler 'new 2004 03 25
    Public Event DraClipCode3D As DraClipCode3DEventHandler 'new 2004 03 25
    Public Event DraRotatePrimitiveX As DraRotatePrimitiveXEventHandler 'new 2004 05 30
    Public Event DraRotatePrimitiveY As DraRotatePrimitiveYEventHandler 'new 2004 05 30
    Public Event DraRotatePrimitiveZ As DraRotatePrimitiveZEventHandler 'new 2004 05 30
    Public Event DraRotatePrimitiveXWBZ As DraRotatePrimitiveXWBZEventHandler 'new 2004 05 30
    Public Event DraRotatePrimitiveYWBZ As DraRotatePrimitiveYWBZEventHandler 'new 2004 05 30
    Public Event DraRotatePrimitiveZWBZ As DraRotatePrimitiveZWBZEventHandler 'new 2004 05 30
    Public Event DraRotateDataArrayX As DraRotateDataArrayXEventHandler 'new 2004 05 30
    Public Event DraRotateDataArrayY As DraRotateDataArrayYEventHandler 'new 2004 05 30
    Public Event DraRotateDataArrayZ As DraRotateDataArrayZEventHandler 'new 2004 05 30
    Public Event DraRotateDataArrayXWBZ As DraRotateDataArrayXWBZEventHandler 'new 2004 05 30
    Public Event DraRotateDataArrayYWBZ As DraRotateDataArrayYWBZEventHandler 'new 2004 05 30
    Public Event DraRotateDataArrayZWBZ As DraRotateDataArrayZWBZEventHandler 'new 2004 05 30
    Public Event DraRotateXYZ As DraRotateXYZEventHandler 'new 2004 06 06
    Public Event DraParallel3 As DraParallel3EventHandler 'new 2004 06 06
    Public Event DraGetPerpend3 As DraGetPerpend3EventHandler 'new 2004 06 06
    Public Event DraGetIntersection3 As DraGetIntersection3EventHandler 'new 2004 06 06
    Public Event DraNormalizeVector As DraNormalizeVectorEventHandler 'new 2004 06 06
    Public Event DraInnerProduct3 As DraInnerProduct3EventHandler 'new 2004 06 06
    Public Event DraOuterProduct3 As DraOuterProduct3EventHandler 'new 2004 06 06
    Public Event DraCheckPackage2d3d As DraCheckPackage2d3dEventHandler 'new 2004 06 06
    Public Event DraIs2dPackage As DraIs2dPackageEventHandler 'new 2004 06 06
    Public Event DraIs3dPackage As DraIs3dPackageEventHandler 'new 2004 06 06
    Public Event DraProjectXYZtoPlane As DraProjectXYZtoPlaneEventHandler 'new 2004 06 06
    Public Event DraInitRotateXYZtoPlane As DraInitRotateXYZtoPlaneEventHandler 'new 2004 06 06
    Public Event DraRotateXYZtoPlane As DraRotateXYZtoPlaneEventHandler 'new 2004 06 06
    Public Event DraGetVectorLength3 As DraGetVectorLength3EventHandler 'new 2004 06 06
    Public Event DraIs2dObject As DraIs2dObjectEventHandler 'new 2004 06 06
    Public Event DraIs3dObject As DraIs3dObjectEventHandler 'new 2004 06 06
    Public Event DraGetNdata As DraGetNdataEventHandler 'new 2004 06 06
    Public Event DraGetNormalVector2 As DraGetNormalVector2EventHandler 'new 2004 06 06
    Public Event DraReversePolyline2 As DraReversePolyline2EventHandler 'new 2004 06 06
    Public Event DraCheckArcInPoly As DraCheckArcInPolyEventHandler 'new 2004 06 06
    Public Event DraMakePolyArcToPolyLine As DraMakePolyArcToPolyLineEventHandler 'new 2004 07 16
    Public Event DraMakeArcPolyline As DraMakeArcPolylineEventHandler 'new 2004 07 16
    Public Event DraMakeCirclePolyline As DraMakeCirclePolylineEventHandler 'new 2004 07 16
    Public Event DraDrawReverseArrow As DraDrawReverseArrowEventHandler 'new 2004 07 16
    Public Event DraMake3DPrimitive As DraMake3DPrimitiveEventHandler 'new 2004 08 23
    Public Event DraRotateSelectedDataXYZ As DraRotateSelectedDataXYZEventHandler 'new 2004 11 08
    Public Event DraDrawDirectionArrow As DraDrawDirectionArrowEventHandler 'new 2004 12 02
    Public Event DraDrawNormalArrow As DraDrawNormalArrowEventHandler 'new 2004 12 02
    Public Event DraGetMaterial As DraGetMaterialEventHandler 'new 2004 12 02
    Public Event DraSetMaterial As DraSetMaterialEventHandler 'new 2004 12 02
    Public Event DraNewMaterial As DraNewMaterialEventHandler 'new 2004 12 02
    Public Event DraSimpleCommand As DraSimpleCommandEventHandler 'new 2004 09 24
    Public Event DraGetTextCorner As DraGetTextCornerEventHandler 'new 2005 04 06
    Public Event DraBlockDEF As DraBlockDEFEventHandler 'new 2005 04 06
    Public Event DraRegisterBlockSelectedData As DraRegisterBlockSelectedDataEventHandler 'new 2005 04 06
    Public Event DraInsertBlock As DraInsertBlockEventHandler 'new 2005 04 06
    ''' <summary>
    ''' Suffixed events such as DraGetSetData5, DraSimpleCommand5 and DraInsertBlock3 are separate
    ''' members from their unsuffixed counterparts. A handler for one is not called for the other.
    ''' </summary>
    Public Event DraGetSetData As DraGetSetDataEventHandler 'new 2005 06 27
    Public Event DraSetEllipse As DraSetEllipseEventHandler 'new 2005 11 04
    Public Event DraSetEArc As DraSetEArcEventHandler 'new 2005 11 04
    Public Event DraInsertSymbol As DraInsertSymbolEventHandler 'new 2007 04 25
    Public Event DraInsertOverlay As DraInsertOverlayEventHandler 'new 2007 04 25
    Public Event DraInsertImage As DraInsertImageEventHandler 'new 2007 10 15
    Public Event DraInsertDim As DraInsertDimEventHandler 'new 2008 09 19
    Public Event DraInsertLeader As DraInsertLeaderEventHandler 'new 2009 01 13
    Public Event DraInsertBlock3 As DraInsertBlock3EventHandler 'new 2009 02 01
    Public Event DraCoordinates2 As DraCoordinates2EventHandler 'new 2010 03 12
    Public Event DraGet2DMinMax As DraGet2DMinMaxEventHandler 'new 2010 03 15
    Public Event DraSimple3DCommand As DraSimple3DCommandEventHandler 'new 2009 10 19
    Public Event DraSimpleCommandString As DraSimpleCommandStringEventHandler 'new 2010 04 22
    Public Event DraGetSetData5 As DraGetSetData5EventHandler 'new 2010 06 23
    Public Event DraSimpleCommand5 As DraSimpleCommand5EventHandler 'new 2010 07 22
    ''' <summary>
    ''' This event's name starts with DRA rather than Dra. Because VB names are not case-sensitive,
    ''' no member spelled DraLightProperty can also be declared in this class.
    ''' </summary>
    Public Event DRALightProperty As DRALightPropertyEventHandler 'new 2011 05 25

End Class
