' Thin bridge between callers in this program and whoever handles this control's events. Each
' Friend function turns its arguments into the shapes the events take, raises one event or a fixed
' series of them, and reads the results back. Booleans become Short flags of 1 or 0, missing z
' values are filled with 0.0, and Short results count as True only when they equal 1. Results come
' back through the ByRef arguments or through a local that the handler writes into. With no
' handler attached, RaiseEvent does nothing, so those locals keep their defaults and every such
' result is 0 or False.
Imports ai.Conv3D
Namespace Global.ai.Conv3D
Partial Public Class DraOptCmd500
    Inherits UserControl

    ''' <summary>
    ''' The event takes its draw flag as a Short, so bDraw is mapped to 1 or 0. Because bDraw
    ''' defaults to True, a call with only n asks for drawing.
    ''' </summary>
    Friend Function VBDrawHighlight(ByRef n As Integer, _
        Optional ByRef bDraw As Boolean = True) As Object
        Dim Draw As Short
        If bDraw = True Then Draw = 1 Else Draw = 0
        RaiseEvent DraDrawHighlight(n, Draw)
        Return Nothing
    End Function
    ''' <summary>
    ''' Uses the same 1/0 mapping as VBDrawHighlight, but the draw flag is required here rather than
    ''' optional.
    ''' </summary>
    Friend Function VBDrawCtrlBox(ByRef n As Integer, ByRef Draw As Boolean) As Object
        Dim iDraw As Short
        If Draw = True Then iDraw = 1 Else iDraw = 0
        RaiseEvent DraDrawCtrlBox(n, iDraw)
        Return Nothing
    End Function
    ''' <summary>
    ''' Each Boolean option becomes a 1/0 Short. For example, layer=True, ArcCenter omitted and
    ''' BlockIns=True give il=1, ia=0, ib=1. The 2D box comes back through Xmin..Ymax. The z extents
    ''' go in as 0 from fresh locals and never reach the caller.
    ''' </summary>
    Friend Function VBCheckMinmax(ByRef Xmin As Double, ByRef Ymin As Double, ByRef Xmax As Double, ByRef Ymax As Double, _
        Optional ByRef layer As Boolean = False, Optional ByRef nStart As Integer = 0, Optional ByRef ArcCenter As Boolean = False, Optional ByRef BlockIns As Boolean = False) As Object
        Dim zmin As Double
        Dim zmax As Double
        Dim il As Short
        If layer = False Then il = 0 Else il = 1
        Dim ia As Short
        If ArcCenter = False Then ia = 0 Else ia = 1
        Dim ib As Short
        If BlockIns = False Then ib = 0 Else ib = 1
        RaiseEvent DraCheckMinmax(il, nStart, ia, ib, Xmin, Ymin, zmin, Xmax, Ymax, zmax)
        Return Nothing
    End Function
    ''' <summary>
    ''' z defaults to 0.0, so 2D callers can pass only x and y.
    ''' </summary>
    Friend Function VBCheckMinmaxXYZ(ByRef x As Double, ByRef y As Double, _
        Optional ByRef z As Double = 0.0#) As Object
        RaiseEvent DraCheckMinmaxXYZ(x, y, z)
        Return Nothing
    End Function
    Friend Function VBPackData() As Object
        RaiseEvent DraPackData()
        Return Nothing
    End Function
    ''' <summary>
    ''' ret starts at 0, so the result is True only when the handler sets it to exactly 1. Any other
    ''' value, or no handler at all, yields False. VBPopActiveAtr reads its result the same way.
    ''' </summary>
    Friend Function VBPushActiveAtr() As Boolean
        Dim ret As Short
        RaiseEvent DraPushActiveAtr(ret)
        If ret = 1 Then Return True
        Return False
    End Function
    Friend Function VBPopActiveAtr() As Boolean
        Dim ret As Short
        RaiseEvent DraPopActiveAtr(ret)
        If ret = 1 Then Return True
        Return False
    End Function
    Friend Function VBIncNumberUndo() As Object
        RaiseEvent DraIncNumberUndo()
        Return Nothing
    End Function
    ''' <summary>
    ''' Passes the constant 1 as the second argument, as VBSetDeleteDate and the post-add calls also
    ''' do. The local is fresh on each call, so anything the handler writes into it is lost.
    ''' </summary>
    Friend Function VBSetCreateDate(ByRef n As Integer) As Object
        Dim m_nSet As Integer = 1
        RaiseEvent DraSetCreateDate(n, m_nSet)
        Return Nothing
    End Function
    Friend Function VBSetDeleteDate(ByRef n As Integer) As Object
        Dim m_nSet As Integer = 1
        RaiseEvent DraSetDeleteDate(n, m_nSet)
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns whatever count the handler writes, or 0 when no handler is attached.
    ''' </summary>
    Friend Function VBGetnSelect() As Integer
        Dim RetVal As Integer
        RaiseEvent DraGetnSelect(RetVal)
        Return RetVal
    End Function
    ''' <summary>
    ''' The handler fills a 3D box and a result code. The z extents and RetVal stay in locals and
    ''' are dropped, so the caller sees only the 2D box.
    ''' </summary>
    Friend Function VBGetMinmaxSelected(ByRef Xmin As Double, ByRef Ymin As Double, ByRef Xmax As Double, ByRef Ymax As Double) As Object
        Dim RetVal As Integer
        Dim zmin As Double
        Dim zmax As Double
        RaiseEvent DraGetMinmaxSelected(Xmin, Ymin, zmin, Xmax, Ymax, zmax, RetVal)
        Return Nothing
    End Function
    ''' <summary>
    ''' The handler's result code is not passed on; callers always get Nothing.
    ''' </summary>
    Friend Function VBDeleteSelectedData() As Object
        Dim RetVal As Integer
        RaiseEvent DraDeleteSelectedData(RetVal)
        Return Nothing
    End Function
    ''' <summary>
    ''' start is fixed at 0 here. VBAddGCINDragtoData raises the same event directly, with Highlight
    ''' 0 and a draw flag of 1.
    ''' </summary>
    Friend Function VBDrawSelectedData(ByRef bHighLight As Boolean, ByRef bDraw As Boolean) As Object
        Dim start As Integer
        Dim Highlight As Short
        Dim Draw As Short
        start = 0
        If bHighLight = True Then Highlight = 1 Else Highlight = 0
        If bDraw = True Then Draw = 1 Else Draw = 0
        RaiseEvent DraDrawSelectedData(Highlight, Draw, start)
        Return Nothing
    End Function
    Friend Function VBCopySelectedDataWBZ() As Integer
        Dim n As Integer
        RaiseEvent DraCopySelectedDataWBZ(n)
        Return n
    End Function
    Friend Function VBInitWBZ() As Object
        RaiseEvent DraInitWBZ()
        Return Nothing
    End Function
    Friend Function VBGetnWBZ() As Integer
        Dim n As Integer
        RaiseEvent DraGetnWBZ(n)
        Return n
    End Function
    ''' <summary>
    ''' Calls GetSetData5 with selector 2 and the caller's n. Its return value is ignored and
    ''' Nothing is returned.
    ''' </summary>
    Friend Function VBGetDataWBZ(ByRef n As Integer) As Object
        Dim m_nSet As Integer = 2
        GetSetData5(m_nSet, n)
        Return Nothing
    End Function


    ''' <summary>
    ''' Same helper with selector 3 and n fixed at 0. Unlike VBGetDataWBZ, this returns the helper's
    ''' result.
    ''' </summary>
    Friend Function VBAddDataWBZ() As Integer
        Dim m_nSet As Integer = 3
        Dim n As Integer = 0
        Return GetSetData5(m_nSet, n)
    End Function

    ''' <summary>
    ''' z is always 0.0, so points added through here lie in the z=0 plane. The handler's n is
    ''' returned, or 0 if unhandled.
    ''' </summary>
    Friend Function VBSetPointWBZ(ByRef x As Double, ByRef y As Double) As Integer
        Dim z As Double = 0.0
        Dim n As Integer
        RaiseEvent DraSetPointWBZ(x, y, z, n)
        Return n
    End Function
    ''' <summary>
    ''' Both line ends get z=0.0. The coordinates go to the event in the order X1, Y1, X2, Y2, z1,
    ''' Z2.
    ''' </summary>
    Friend Function VBSetLineWBZ(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Integer
        Dim z1 As Double = 0.0
        Dim Z2 As Double = 0.0
        Dim n As Integer
        RaiseEvent DraSetLineWBZ(X1, Y1, X2, Y2, z1, Z2, n)
        Return n
    End Function
    ''' <summary>
    ''' The z value and rz both go in as 0.0. Only the centre and radius come from the caller.
    ''' </summary>
    Friend Function VBSetCircleWBZ(ByRef x As Double, ByRef y As Double, ByRef r As Double) As Integer
        Dim z As Double = 0.0
        Dim rz As Double = 0.0
        Dim n As Integer
        RaiseEvent DraSetCircleWBZ(x, y, r, z, rz, n)
        Return n
    End Function
    ''' <summary>
    ''' s and e are forwarded unchanged. No angle normalization happens here, so VBNormalizeDegree
    ''' must be called first if it is wanted.
    ''' </summary>
    Friend Function VBSetArcWBZ(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double) As Integer
        Dim z As Double = 0.0
        Dim rz As Double = 0.0
        Dim n As Integer
        RaiseEvent DraSetArcWBZ(x, y, r, s, e, z, rz, n)
        Return n
    End Function
    ''' <summary>
    ''' genten arrives as a Short and is widened to Integer for the event. h and kaiten default to
    ''' 0.0 when omitted.
    ''' </summary>
    Friend Function VBSetTextWBZ(ByRef Text As String, ByRef x0 As Double, ByRef y0 As Double, _
        Optional ByRef h As Double = 0.0, Optional ByRef kaiten As Double = 0.0, Optional ByRef genten As Short = 0) As Integer
        Dim igenten As Integer
        igenten = genten
        Dim n As Integer
        RaiseEvent DraSetTextWBZ(Text, x0, y0, h, kaiten, igenten, n)
        Return n
    End Function
    ''' <summary>
    ''' Same conversions as VBSetTextWBZ, but a Double value is sent in place of the string.
    ''' </summary>
    Friend Function VBSetNumTextWBZ(ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, _
        Optional ByRef h As Double = 0.0, Optional ByRef kaiten As Double = 0.0, Optional ByRef genten As Short = 0) As Integer
        Dim igenten As Integer
        igenten = genten
        Dim n As Integer
        RaiseEvent DraSetNumTextWBZ(value, x0, y0, h, kaiten, igenten, n)
        Return n
    End Function
    ''' <summary>
    ''' The dimension variants match their plain counterparts except that dimension is passed as the
    ''' first argument. Their z values are likewise fixed at 0.0.
    ''' </summary>
    Friend Function VBSetDimPointWBZ(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double) As Integer
        Dim z As Double = 0.0
        Dim n As Integer
        RaiseEvent DraSetDimPointWBZ(dimension, x, y, z, n)
        Return n
    End Function
    Friend Function VBSetDimLineWBZ(ByRef dimension As Integer, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Integer
        Dim z1 As Double = 0.0
        Dim z2 As Double = 0.0
        Dim n As Integer
        RaiseEvent DraSetDimLineWBZ(dimension, X1, Y1, X2, Y2, z1, z2, n)
        Return n
    End Function
    Friend Function VBSetDimCircleWBZ(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double) As Integer
        Dim z As Double = 0.0
        Dim rz As Double = 0.0
        Dim n As Integer
        RaiseEvent DraSetDimCircleWBZ(dimension, x, y, r, z, rz, n)
        Return n
    End Function
    Friend Function VBSetDimArcWBZ(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double) As Integer
        Dim z As Double = 0.0
        Dim rz As Double = 0.0
        Dim n As Integer
        RaiseEvent DraSetDimArcWBZ(dimension, x, y, r, s, e, z, rz, n)
        Return n
    End Function
    ''' <summary>
    ''' Both genten and ts_item are widened from Short to Integer. ts_item defaults to 1 rather than
    ''' 0.
    ''' </summary>
    Friend Function VBSetDimTextWBZ(ByRef dimension As Integer, ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, _
        Optional ByRef h As Double = 0.0, Optional ByRef kaiten As Double = 0.0, Optional ByRef genten As Short = 0, _
        Optional ByRef ts_item As Short = 1) As Integer
        Dim n As Integer
        Dim igenten As Integer
        Dim its_item As Integer = ts_item
        igenten = genten
        RaiseEvent DraSetDimTextWBZ(dimension, value, x0, y0, h, kaiten, igenten, its_item, n)
        Return n
    End Function
    ''' <summary>
    ''' z defaults to 0.0, so a 2D move leaves z offsets at zero.
    ''' </summary>
    Friend Function VBMoveWBZ(ByRef x As Double, ByRef y As Double, _
        Optional ByRef z As Double = 0.0) As Object
        RaiseEvent DraMoveWBZ(x, y, z)
        Return Nothing
    End Function
    ''' <summary>
    ''' All six values pass through unchanged; any validation, such as of a zero scale factor, is
    ''' left to the handler.
    ''' </summary>
    Friend Function VBScaleWBZ(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, _
        ByRef xs As Double, ByRef ys As Double, ByRef zs As Double) As Object
        RaiseEvent DraScaleWBZ(xo, yo, zo, xs, ys, zs)
        Return Nothing
    End Function
    ''' <summary>
    ''' angle, cs and ss are forwarded as given. Nothing here derives one from another, so the
    ''' caller must supply all three consistently.
    ''' </summary>
    Friend Function VBRotateWBZ(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, _
        ByRef angle As Double, ByRef cs As Double, ByRef ss As Double) As Object
        RaiseEvent DraRotateWBZ(xo, yo, zo, angle, cs, ss)
        Return Nothing
    End Function
    ''' <summary>
    ''' Same 1/0 flag mapping as VBDrawHighlight, applied to entry n.
    ''' </summary>
    Friend Function VBDrawWBZ(ByRef n As Integer, ByRef bDraw As Boolean) As Object
        Dim m_bDraw As Short
        If bDraw = True Then m_bDraw = 1 Else m_bDraw = 0
        RaiseEvent DraDrawWBZ(n, m_bDraw)
        Return Nothing
    End Function
    ''' <summary>
    ''' Unlike VBCheckMinmax, bLayer is already a Short, and the bounds come in the order Xmax,
    ''' Xmin, Ymax, Ymin. Callers must match this order.
    ''' </summary>
    Friend Function VBCheckMinmaxWBZ(ByRef bLayer As Short, ByRef nStart As Integer, ByRef Xmax As Double, ByRef Xmin As Double, ByRef Ymax As Double, ByRef Ymin As Double) As Object
        RaiseEvent DraCheckMinmaxWBZ(bLayer, nStart, Xmax, Xmin, Ymax, Ymin)
        Return Nothing
    End Function
    ''' <summary>
    ''' Runs three events in a fixed order: read a value into nSel, append through DraAddWBZtoData,
    ''' then raise DraSetCreateDateAfter with that earlier nSel.
    ''' </summary>
    Friend Function VBAddWBZtoData(Optional ByRef bRef As Boolean = True, Optional ByRef bDim As Boolean = True, Optional ByRef bPac As Boolean = True) As Integer
        Dim nset As Integer
        Dim iRef As Short
        Dim iDim As Short
        Dim iPac As Short
        Dim nSel As Integer
        Dim m_nSet As Integer

        ' nSel must be read before the add, because the later date event is meant to get the
        ' pre-add value. Reading it after the add would change what is passed.
        RaiseEvent DraGetiendp(nSel)

        If bRef = True Then iRef = 1 Else iRef = 0
        If bDim = True Then iDim = 1 Else iDim = 0
        If bPac = True Then iPac = 1 Else iPac = 0
        ' Each Boolean option defaults to True and so maps to 1 unless turned off. The count the
        ' handler writes into nset is the function's result.
        RaiseEvent DraAddWBZtoData(iRef, iDim, iPac, nset)

        m_nSet = 1
        RaiseEvent DraSetCreateDateAfter(nSel, m_nSet)

        Return nset
    End Function
    ''' <summary>
    ''' Returns the count written by the handler, or 0 without one. VBCopyGCINDragtoWBZ does the
    ''' same in the other direction.
    ''' </summary>
    Friend Function VBCopyWBZtoGCINDrag() As Integer
        Dim n As Integer
        RaiseEvent DraCopyWBZtoGCINDrag(n)
        Return n
    End Function
    Friend Function VBCopyGCINDragtoWBZ() As Integer
        Dim n As Integer
        RaiseEvent DraCopyGCINDragtoWBZ(n)
        Return n
    End Function
    ''' <summary>
    ''' Starts like VBAddWBZtoData, then marks the new data and redraws it. The steps are:
    ''' select-all with (0,0), set flags after nSel, draw the selection, select-all with (0,0)
    ''' again.
    ''' </summary>
    Friend Function VBAddGCINDragtoData(Optional ByRef bRef As Boolean = True, Optional ByRef bDim As Boolean = True, Optional ByRef bPac As Boolean = True) As Integer
        Dim nset As Integer
        Dim iRef As Short
        Dim iDim As Short
        Dim iPac As Short
        Dim nSel As Integer
        Dim m_nSet As Integer

        RaiseEvent DraGetiendp(nSel)

        If bRef = True Then iRef = 1 Else iRef = 0
        If bDim = True Then iDim = 1 Else iDim = 0
        If bPac = True Then iPac = 1 Else iPac = 0
        RaiseEvent DraAddGCINDragtoData(iRef, iDim, iPac, nset)

        m_nSet = 1
        RaiseEvent DraSetCreateDateAfter(nSel, m_nSet)

        ' The first DraAllSelect call passes 0 for both arguments before flags are set relative to
        ' nSel.
        Dim m_All As Short = 0
        Dim m_bDrag As Short = 0
        RaiseEvent DraAllSelect(m_All, m_bDrag)
        Dim Mode As Short = 1
        Dim RetVal As Integer
        ' Passes nSel from before the add, so the flag step is applied relative to that pre-add
        ' value. The literal 1 and Mode 1 are fixed, and RetVal is ignored.
        RaiseEvent DraSetFlagAfter(nSel, 1, Mode, RetVal)
        Dim start As Integer = 0
        Dim Highlight As Short = 0
        ' m_bDrag is reused as the draw flag, set to 1, for DraDrawSelectedData.
        m_bDrag = 1
        RaiseEvent DraDrawSelectedData(Highlight, m_bDrag, start)
        ' Both variables are reset to 0 because m_bDrag was just set to 1 and either may have been
        ' written by the handlers. This makes the closing DraAllSelect call get the same (0,0) as
        ' the first.
        m_All = 0
        m_bDrag = 0
        RaiseEvent DraAllSelect(m_All, m_bDrag)


        Return nset
    End Function
    ''' <summary>
    ''' Uses the same constant 1 as VBSetDeleteDate, but applies it to the selection, so no index is
    ''' passed.
    ''' </summary>
    Friend Function VBSetDeleteDateSelectedData() As Object
        Dim m_nSet As Integer = 1
        RaiseEvent DraSetDeleteDateSelectedData(m_nSet)
        Return Nothing
    End Function
    ''' <summary>
    ''' The order here is left, top, right, bottom. VBGetClippingRect instead uses left, bottom,
    ''' right, top, so callers must not swap one for the other.
    ''' </summary>
    Friend Function VBGetWindowVRect(ByRef xwl As Double, ByRef ywt As Double, ByRef xwr As Double, ByRef ywb As Double) As Object
        RaiseEvent DraGetWindowVRect(xwl, ywt, xwr, ywb)
        Return Nothing
    End Function
    Friend Function VBGetWindowSRect(ByRef ixwl As Double, ByRef iywt As Double, ByRef ixwr As Double, ByRef iywb As Double) As Object
        RaiseEvent DraGetWindowSRect(ixwl, iywt, ixwr, iywb)
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the handler's ratio. Without a handler it is 0.0, which would break any caller that
    ''' divides by it.
    ''' </summary>
    Friend Function VBGetratio() As Double
        Dim Ratio As Double
        RaiseEvent DraGetratio(Ratio)
        Return Ratio
    End Function
    Friend Function VBGetVS(ByRef vs1 As Double, ByRef vs2 As Double) As Object
        RaiseEvent DraGetVS(vs1, vs2)
        Return Nothing
    End Function
    Friend Function VBGetSV(ByRef sv1 As Double, ByRef sv2 As Double) As Object
        RaiseEvent DraGetSV(sv1, sv2)
        Return Nothing
    End Function
    Friend Function VBGetClippingRect(ByRef xcl As Double, ByRef ycb As Double, ByRef xcr As Double, ByRef yct As Double) As Object
        RaiseEvent DraGetClippingRect(xcl, ycb, xcr, yct)
        Return Nothing
    End Function
    Friend Function VBGetGridColor() As Integer
        Dim m_GridColor As Integer
        RaiseEvent DraGetGridColor(m_GridColor)
        Return m_GridColor
    End Function
    Friend Function VBSetGridColor(ByRef m_GridColor As Integer) As Object
        RaiseEvent DraSetGridColor(m_GridColor)
        Return Nothing
    End Function
    ''' <summary>
    ''' Only the value 1 counts as shown. Any other Short the handler returns reads as False.
    ''' </summary>
    Friend Function VBGetGridDisp() As Boolean
        Dim iGridDisp As Short
        RaiseEvent DraGetGridDisp(iGridDisp)
        If iGridDisp = 1 Then Return True
        Return False
    End Function
    Friend Function VBSetGridDisp(ByRef bGridDisp As Boolean) As Object
        Dim iGridDisp As Short
        If bGridDisp = True Then iGridDisp = 1 Else iGridDisp = 0
        RaiseEvent DraSetGridDisp(iGridDisp)
        Return Nothing
    End Function
    ''' <summary>
    ''' Reads the draft flag the same way as VBGetGridDisp.
    ''' </summary>
    Friend Function VBGetDraftEnable() As Boolean
        Dim bDraftEnable As Short
        RaiseEvent DraGetDraftEnable(bDraftEnable)
        If bDraftEnable = 1 Then Return True
        Return False
    End Function
    Friend Function VBSetDraftEnable(ByRef bDraftEnable As Boolean) As Object
        Dim iDraftEnable As Short
        If bDraftEnable = True Then iDraftEnable = 1 Else iDraftEnable = 0
        RaiseEvent DraSetDraftEnable(iDraftEnable)
        Return Nothing
    End Function
    Friend Function VBGetDraftAngle() As Double
        Dim m_DraftAngle As Double
        RaiseEvent DraGetDraftAngle(m_DraftAngle)
        Return m_DraftAngle
    End Function
    Friend Function VBSetDraftAngle(ByRef m_DraftAngle As Double) As Object
        RaiseEvent DraSetDraftAngle(m_DraftAngle)
        Return Nothing
    End Function
    Friend Function VBGetDraftObject() As Integer
        Dim DraftObject As Integer
        RaiseEvent DraGetDraftObject(DraftObject)
        Return DraftObject
    End Function
    Friend Function VBSetDraftObject(ByRef DraftObject As Integer) As Object
        RaiseEvent DraSetDraftObject(DraftObject)
        Return Nothing
    End Function
    Friend Function VBGettrans() As Integer
        Dim trans As Integer
        RaiseEvent DraGettrans(trans)
        Return trans
    End Function
    Friend Function VBSettrans(ByRef trans As Integer) As Object
        RaiseEvent DraSettrans(trans)
        Return Nothing
    End Function
    ''' <summary>
    ''' The first pair is the input and the second pair is filled by the handler. VBDWConv takes its
    ''' pairs in reverse order.
    ''' </summary>
    Friend Function VBWDConv(ByRef wx As Double, ByRef wy As Double, ByRef dx As Double, ByRef dy As Double) As Object
        RaiseEvent DraWDConv(wx, wy, dx, dy)
        Return Nothing
    End Function
    Friend Function VBDWConv(ByRef dx As Double, ByRef dy As Double, ByRef wx As Double, ByRef wy As Double) As Object
        RaiseEvent DraDWConv(dx, dy, wx, wy)
        Return Nothing
    End Function
    ''' <summary>
    ''' nFlag defaults to 0 and is passed through unchanged, as it is in VBSVConv.
    ''' </summary>
    Friend Function VBVSConv(ByRef x As Double, ByRef y As Double, ByRef sx As Double, ByRef sy As Double, _
        Optional ByRef nFlag As Integer = 0) As Object
        RaiseEvent DraVSConv(x, y, sx, sy, nFlag)
        Return Nothing
    End Function
    Friend Function VBSVConv(ByRef sx As Double, ByRef sy As Double, ByRef x As Double, ByRef y As Double, _
        Optional ByRef nFlag As Integer = 0) As Object
        RaiseEvent DraSVConv(sx, sy, x, y, nFlag)
        Return Nothing
    End Function
    Friend Function VBGRectangleDraft(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Object
        RaiseEvent DraGRectangleDraft(X1, Y1, X2, Y2)
        Return Nothing
    End Function
    ''' <summary>
    ''' The result is written into the last pair, x and y. The same holds for VBMakeShiftRectSnap.
    ''' </summary>
    Friend Function VBMakeShiftRubberSnap(ByRef x0 As Double, ByRef y0 As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef x As Double, ByRef y As Double) As Object
        RaiseEvent DraMakeShiftRubberSnap(x0, y0, X1, Y1, x, y)
        Return Nothing
    End Function
    Friend Function VBMakeShiftRectSnap(ByRef x0 As Double, ByRef y0 As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef x As Double, ByRef y As Double) As Object
        RaiseEvent DraMakeShiftRectSnap(x0, y0, X1, Y1, x, y)
        Return Nothing
    End Function
    ''' <summary>
    ''' sel and locklayer default to 3 and are widened from Short to Integer. range becomes the 1/0
    ''' Short arrange. The hit returned is the handler's nret, or 0 when unhandled.
    ''' </summary>
    Friend Function VBSearchPrimitive(ByRef x As Double, ByRef y As Double, _
        Optional ByRef sel As Short = 3, Optional ByRef locklayer As Short = 3, Optional ByRef range As Boolean = True, _
        Optional ByRef start As Integer = 0, _
        Optional ByRef bPackage As Boolean = False) As Integer
        Dim nret As Integer
        Dim m_sel As Integer
        Dim m_locklayer As Integer
        Dim arrange As Short
        Dim m_ver_pac As Short
        m_sel = sel
        m_locklayer = locklayer
        If range = True Then arrange = 1 Else arrange = 0
        ' If NumVer ranks the stored version below "2, 0, 2, 6", the plain event is raised and
        ' bPackage is ignored. Otherwise the package event is raised with bPackage as a 1/0 flag.
        If NumVer("2, 0, 2, 6") > NumVer(DraOptModule.m_DraVersion) Then
            RaiseEvent DraSearchPrimitive(x, y, m_sel, m_locklayer, arrange, start, nret)
        Else
            If bPackage = True Then m_ver_pac = 1 Else m_ver_pac = 0
            RaiseEvent DraSearchPrimitivePackage(x, y, m_sel, m_locklayer, arrange, start, m_ver_pac, nret)
        End If
        Return nret
    End Function
    ''' <summary>
    ''' Has the same version split as VBSearchPrimitive, but sel and locklayer are already Integer.
    ''' Here the values are held in Long locals before the event.
    ''' </summary>
    Friend Function VBSearchPrimitiveMode(ByRef mode As Integer, ByRef x As Double, ByRef y As Double, _
        Optional ByRef sel As Integer = 3, Optional ByRef locklayer As Integer = 3, Optional ByRef range As Boolean = True, _
        Optional ByRef start As Integer = 0, Optional ByRef bPackage As Boolean = False) As Integer
        Dim nret As Long
        Dim m_sel As Long
        Dim m_locklayer As Long
        Dim m_range As Short
        Dim m_ver_pac As Short
        m_sel = sel
        m_locklayer = locklayer
        If range = True Then m_range = 1 Else m_range = 0
        If NumVer("2, 0, 2, 6") > NumVer(DraOptModule.m_DraVersion) Then
            RaiseEvent DraSearchPrimitiveMode(mode, x, y, m_sel, m_locklayer, m_range, start, nret)
        Else
            If bPackage = True Then m_ver_pac = 1 Else m_ver_pac = 0
            RaiseEvent DraSearchPrimitiveModePackage(mode, x, y, m_sel, m_locklayer, m_range, start, m_ver_pac, nret)
        End If
        Return nret
    End Function
    ''' <summary>
    ''' Returns the handler's value, or 0.0 without one. VBSubKakudoD differs only in the event it
    ''' raises.
    ''' </summary>
    Friend Function VBSubKakudo(ByRef dx As Double, ByRef dy As Double) As Double
        Dim RetVal As Double
        RaiseEvent DraSubKakudo(dx, dy, RetVal)
        Return RetVal
    End Function
    Friend Function VBSubKakudoD(ByRef dx As Double, ByRef dy As Double) As Double
        Dim RetVal As Double
        RaiseEvent DraSubKakudoD(dx, dy, RetVal)
        Return RetVal
    End Function
    ''' <summary>
    ''' Sends a by a ByRef argument and returns the handler's result rather than changing a in
    ''' place.
    ''' </summary>
    Friend Function VBNormalizeDegree(ByRef a As Double) As Double
        Dim RetVal As Double
        RaiseEvent DraNormalizeDegree(a, RetVal)
        Return RetVal
    End Function
    ''' <summary>
    ''' Both segments go in as four points. True only when the handler reports exactly 1.
    ''' </summary>
    Friend Function VBParallel(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, _
        ByRef X3 As Double, ByRef Y3 As Double, ByRef X4 As Double, ByRef Y4 As Double) As Boolean
        Dim RetVal As Short
        RaiseEvent DraParallel(X1, Y1, X2, Y2, X3, Y3, X4, Y4, RetVal)
        If RetVal = 1 Then Return True
        Return False
    End Function
    ''' <summary>
    ''' The point found is written into x and y. The Boolean result uses the same rule that only 1
    ''' counts as True.
    ''' </summary>
    Friend Function VBGetPerpend(ByRef x0 As Double, ByRef y0 As Double, ByRef X1 As Double, ByRef Y1 As Double, _
        ByRef X2 As Double, ByRef Y2 As Double, ByRef x As Double, ByRef y As Double) As Boolean
        Dim RetVal As Short
        RaiseEvent DraGetPerpend(x0, y0, X1, Y1, X2, Y2, x, y, RetVal)
        If RetVal = 1 Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Unlike VBParallel, the Integer code is returned as given rather than folded to a Boolean. It
    ''' is 0 when there is no handler.
    ''' </summary>
    Friend Function VBGetIntersection(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, _
        ByRef X3 As Double, ByRef Y3 As Double, ByRef X4 As Double, ByRef Y4 As Double, _
        ByRef x As Double, ByRef y As Double) As Integer
        Dim RetVal As Integer
        RaiseEvent DraGetIntersection(X1, Y1, X2, Y2, X3, Y3, X4, Y4, x, y, RetVal)
        Return RetVal
    End Function
    ''' <summary>
    ''' Up to two points come back in rx1/ry1 and rx2/ry2. The handler's Integer code is returned
    ''' unchanged.
    ''' </summary>
    Friend Function VBGetInterCircleLine(ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, _
        ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, _
        ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Integer
        Dim RetVal As Integer
        RaiseEvent DraGetInterCircleLine(x0, y0, r0, X1, Y1, X2, Y2, rx1, ry1, rx2, ry2, RetVal)
        Return RetVal
    End Function
End Class
End Namespace
