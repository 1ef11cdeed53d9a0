''' <summary>
''' Declares a COM dispatch interface whose members are all Subs with fixed DispId numbers, so a
''' client reaches each member through IDispatch by that number rather than by its position in a
''' vtable. No member returns a value, so answers, including the arguments named result, come back
''' through parameters. Every parameter except one is ByRef, which lets the implementer write into
''' the caller's variables. Members fall into families that share parameter shapes: Get/Set pairs
''' over one setting, geometry setters repeated in WBZ and Dim forms, search and selection calls
''' with Optional tails, and wide record calls that move a whole attribute set at once. Optional
''' parameters carry defaults recorded in the type information, so callers may omit trailing
''' arguments and receive those values.
''' </summary>
<System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)> _
Public Interface DraOptCmd500Event
    '************************************************************
    ' Event start
    '************************************************************
    <System.Runtime.InteropServices.DispId(1)> Sub DraExitCommand()
    ''' <summary>
    ''' Takes no arguments, so a call carries only its DispId and nothing written by the implementer
    ''' can reach the caller through it. DraExitCommand above, DraInitGCINVal, DraPackData, DraUndo
    ''' and the other parameterless members share this shape.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(2)> Sub DraSelectStart()
    ''' <summary>
    ''' Carries 24 ByRef arguments in a fixed order: msg, then two Shorts, twelve Integers for the
    ''' cursor, rubber and drag settings, six Doubles, and finally three more Shorts. Because every
    ''' one is ByRef, the implementer can replace any of them, msg included, before the caller reads
    ''' them back. DraGCIN2 at DispId 221 declares the identical list, so one set of caller
    ''' variables fits both.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(3)> Sub DraGCINStart(ByRef msg As String, ByRef nSnap As Short, ByRef nButtonUp As Short, ByRef Cursor_Renamed As Integer, ByRef Rubber As Integer, ByRef nDrag As Integer, ByRef CursorColor As Integer, ByRef CursorStyle As Integer, ByRef CursorWidth As Integer, ByRef RubberColor As Integer, ByRef RubberStyle As Integer, ByRef RubberWidth As Integer, ByRef DragColor As Integer, ByRef DragStyle As Integer, ByRef DragWidth As Integer, ByRef sizeX As Double, ByRef sizeY As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef nCTRLIgnoreStrictSnap As Short, ByRef nStream As Short, ByRef nAutoDrag As Short)
    <System.Runtime.InteropServices.DispId(4)> Sub DraInitGCINVal()
    ''' <summary>
    ''' The String passes by reference, so the implementer may hand back a different string in
    ''' m_ProgramDrv. A caller that passes a literal or an expression instead of a variable loses
    ''' that value, because Visual Basic then binds the ByRef parameter to a temporary copy.
    ''' DraSetStartDrv below takes the same single String, as its Set partner.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(5)> Sub DraGetStartDrv(ByRef m_ProgramDrv As String)
    <System.Runtime.InteropServices.DispId(6)> Sub DraSetStartDrv(ByRef m_ProgramDrv As String)
    <System.Runtime.InteropServices.DispId(7)> Sub DraGetStartPath(ByRef m_ProgramPath As String)
    <System.Runtime.InteropServices.DispId(8)> Sub DraSetStartPath(ByRef m_ProgramPath As String)
    ''' <summary>
    ''' From DispId 5 through 90, every Get member takes an odd number and its Set partner the next
    ''' even one, for example 9 and 10 here. IDispatch itself only requires each number to be unique
    ''' within the interface.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(9)> Sub DraGetBackColor(ByRef m_BackColor As Integer)
    <System.Runtime.InteropServices.DispId(10)> Sub DraSetBackColor(ByRef m_BackColor As Integer)
    <System.Runtime.InteropServices.DispId(11)> Sub DraGetHighColor(ByRef m_BackColor As Integer)
    <System.Runtime.InteropServices.DispId(12)> Sub DraSetHighColor(ByRef m_BackColor As Integer)
    <System.Runtime.InteropServices.DispId(13)> Sub DraGetCtrlColor(ByRef m_CtrlColor As Integer)
    <System.Runtime.InteropServices.DispId(14)> Sub DraSetCtrlColor(ByRef m_CtrlColor As Integer)
    <System.Runtime.InteropServices.DispId(15)> Sub DraGetCursorColor(ByRef m_CursorColor As Integer)
    <System.Runtime.InteropServices.DispId(16)> Sub DraSetCursorColor(ByRef m_CursorColor As Integer)
    <System.Runtime.InteropServices.DispId(17)> Sub DraGetSnapMode(ByRef m_SnapMode As Integer)
    <System.Runtime.InteropServices.DispId(18)> Sub DraSetSnapMode(ByRef m_SnapMode As Integer)
    <System.Runtime.InteropServices.DispId(19)> Sub DraGetSearchDot(ByRef m_SearchDot As Integer)
    <System.Runtime.InteropServices.DispId(20)> Sub DraSetSearchDot(ByRef m_SearchDot As Integer)
    ''' <summary>
    ''' Unlike the Integer settings above, CtrlBox travels as a Short, a 16-bit value limited to
    ''' -32768 through 32767. With Option Strict On, an Integer variable passed here is rejected.
    ''' With it off, Visual Basic copies through a converted temporary and raises an overflow for
    ''' values outside that range.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(21)> Sub DraGetCtrlBox(ByRef m_CtrlBox As Short)
    <System.Runtime.InteropServices.DispId(22)> Sub DraSetCtrlBox(ByRef m_CtrlBox As Short)
    <System.Runtime.InteropServices.DispId(23)> Sub DraGetESCCheck(ByRef m_nESCCheck As Integer)
    <System.Runtime.InteropServices.DispId(24)> Sub DraSetESCCheck(ByRef m_nESCCheck As Integer)
    ''' <summary>
    ''' DispIds jump here from 24 to 27, and later from 42 to 47, from 56 to 59 and from 60 to 63. A
    ''' member added to this interface must take a number that no declaration in it already uses, so
    ''' that each call still reaches exactly one member.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(27)> Sub DraGetFontWidth(ByRef m_bFontWidth As Short)
    <System.Runtime.InteropServices.DispId(28)> Sub DraSetFontWidth(ByRef m_bFontWidth As Short)
    <System.Runtime.InteropServices.DispId(29)> Sub DraGetIdleSel(ByRef m_IdleSel As Short)
    <System.Runtime.InteropServices.DispId(30)> Sub DraSetIdleSel(ByRef m_IdleSel As Short)
    <System.Runtime.InteropServices.DispId(31)> Sub DraGetRButtonPMenu(ByRef m_RButtonPMenu As Short)
    <System.Runtime.InteropServices.DispId(32)> Sub DraSetRButtonPMenu(ByRef m_RButtonPMenu As Short)
    <System.Runtime.InteropServices.DispId(33)> Sub DraGetMSelectInCmd(ByRef m_MSelectInCmd As Short)
    <System.Runtime.InteropServices.DispId(34)> Sub DraSetMSelectInCmd(ByRef m_MSelectInCmd As Short)
    <System.Runtime.InteropServices.DispId(35)> Sub DraGetKeepSel(ByRef m_KeepSel As Short)
    <System.Runtime.InteropServices.DispId(36)> Sub DraSetKeepSel(ByRef m_KeepSel As Short)
    <System.Runtime.InteropServices.DispId(37)> Sub DraGetHighLight(ByRef m_HighLight As Short)
    <System.Runtime.InteropServices.DispId(38)> Sub DraSetHighLight(ByRef m_HighLight As Short)
    <System.Runtime.InteropServices.DispId(39)> Sub DraGetInitDrawing(ByRef m_InitDrawing As String)
    <System.Runtime.InteropServices.DispId(40)> Sub DraSetInitDrawing(ByRef m_InitDrawing As String)
    <System.Runtime.InteropServices.DispId(41)> Sub DraGetSelectType(ByRef m_SelectType As Integer)
    <System.Runtime.InteropServices.DispId(42)> Sub DraSetSelectType(ByRef m_SelectType As Integer)
    ''' <summary>
    ''' The four Doubles run X1, Y1, X2, Y2, the same order DraSetSelectXY takes, so values read
    ''' here can be passed straight back to that member. Both sides are ByRef, so the Set form may
    ''' also rewrite them.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(47)> Sub DraGetSelectXY(ByRef m_SelectX1 As Double, ByRef m_SelectY1 As Double, ByRef m_SelectX2 As Double, ByRef m_SelectY2 As Double)
    <System.Runtime.InteropServices.DispId(48)> Sub DraSetSelectXY(ByRef m_SelectX1 As Double, ByRef m_SelectY1 As Double, ByRef m_SelectX2 As Double, ByRef m_SelectY2 As Double)
    <System.Runtime.InteropServices.DispId(49)> Sub DraGetPlotScale(ByRef m_PlotScale As Double)
    <System.Runtime.InteropServices.DispId(50)> Sub DraSetPlotScale(ByRef m_PlotScale As Double)
    <System.Runtime.InteropServices.DispId(51)> Sub DraGetPaperType(ByRef m_PaperType As Integer)
    <System.Runtime.InteropServices.DispId(52)> Sub DraSetPaperType(ByRef m_PaperType As Integer)
    <System.Runtime.InteropServices.DispId(53)> Sub DraGetPaperDirection(ByRef m_PaperDirection As Integer)
    <System.Runtime.InteropServices.DispId(54)> Sub DraSetPaperDirection(ByRef m_PaperDirection As Integer)
    ''' <summary>
    ''' Paper size, and paper origin at DispIds 59 and 60, each move as an X-then-Y pair of Doubles.
    ''' Each Get uses the same order as its Set partner.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(55)> Sub DraGetPaperSize(ByRef m_PaperSizeX As Double, ByRef m_PaperSizeY As Double)
    <System.Runtime.InteropServices.DispId(56)> Sub DraSetPaperSize(ByRef m_PaperSizeX As Double, ByRef m_PaperSizeY As Double)
    <System.Runtime.InteropServices.DispId(59)> Sub DraGetPaperOrg(ByRef m_PaperOrgX As Double, ByRef m_PaperOrgY As Double)
    <System.Runtime.InteropServices.DispId(60)> Sub DraSetPaperOrg(ByRef m_PaperOrgX As Double, ByRef m_PaperOrgY As Double)
    <System.Runtime.InteropServices.DispId(63)> Sub DraGetPlotFactor(ByRef m_PlotFactor As Double)
    <System.Runtime.InteropServices.DispId(64)> Sub DraSetPlotFactor(ByRef m_PlotFactor As Double)
    <System.Runtime.InteropServices.DispId(65)> Sub DraGetWakuStyle(ByRef m_WakuStyle As Integer)
    <System.Runtime.InteropServices.DispId(66)> Sub DraSetWakuStyle(ByRef m_WakuStyle As Integer)
    <System.Runtime.InteropServices.DispId(67)> Sub DraGetWakuWidth(ByRef m_WakuWidth As Integer)
    <System.Runtime.InteropServices.DispId(68)> Sub DraSetWakuWidth(ByRef m_WakuWidth As Integer)
    <System.Runtime.InteropServices.DispId(69)> Sub DraGetWakuColor(ByRef m_WakuColor As Integer)
    <System.Runtime.InteropServices.DispId(70)> Sub DraSetWakuColor(ByRef m_WakuColor As Integer)
    ''' <summary>
    ''' DispIds 71 through 90 cover single current-attribute values. Layer, color, line type, width,
    ''' group, segment and the two fill values go as Integers; height and thickness go as Doubles.
    ''' DraGetActiveAtr and DraSetActiveAtr instead move layer, segment, color, ltype, width and
    ''' Group together with a page value in one call.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(71)> Sub DraGetCLayer(ByRef layer As Integer)
    <System.Runtime.InteropServices.DispId(72)> Sub DraSetCLayer(ByRef layer As Integer)
    <System.Runtime.InteropServices.DispId(73)> Sub DraGetCColor(ByRef color As Integer)
    <System.Runtime.InteropServices.DispId(74)> Sub DraSetCColor(ByRef color As Integer)
    <System.Runtime.InteropServices.DispId(75)> Sub DraGetCLType(ByRef ltype As Integer)
    <System.Runtime.InteropServices.DispId(76)> Sub DraSetCLType(ByRef ltype As Integer)
    <System.Runtime.InteropServices.DispId(77)> Sub DraGetCWidth(ByRef width_Renamed As Integer)
    <System.Runtime.InteropServices.DispId(78)> Sub DraSetCWidth(ByRef width As Integer)
    <System.Runtime.InteropServices.DispId(79)> Sub DraGetCGroup(ByRef Group As Integer)
    <System.Runtime.InteropServices.DispId(80)> Sub DraSetCGroup(ByRef Group As Integer)
    <System.Runtime.InteropServices.DispId(81)> Sub DraGetCSegment(ByRef seg As Integer)
    <System.Runtime.InteropServices.DispId(82)> Sub DraSetCSegment(ByRef seg As Integer)
    <System.Runtime.InteropServices.DispId(83)> Sub DraGetCHeight(ByRef Height_Renamed As Double)
    <System.Runtime.InteropServices.DispId(84)> Sub DraSetCHeight(ByRef Height As Double)
    <System.Runtime.InteropServices.DispId(85)> Sub DraGetCThickness(ByRef thick As Double)
    <System.Runtime.InteropServices.DispId(86)> Sub DraSetCThickness(ByRef thick As Double)
    <System.Runtime.InteropServices.DispId(87)> Sub DraGetCFillColor(ByRef cFillColor As Integer)
    <System.Runtime.InteropServices.DispId(88)> Sub DraSetCFillColor(ByRef cFillColor As Integer)
    <System.Runtime.InteropServices.DispId(89)> Sub DraGetCFillRGB(ByRef cFillRGB As Integer)
    <System.Runtime.InteropServices.DispId(90)> Sub DraSetCFillRGB(ByRef cFillRGB As Integer)
    ''' <summary>
    ''' OnOff is an Integer while the display switch is a Short. DraAllLayerLock below uses the same
    ''' two types in the same order, so one pair of variables serves both.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(91)> Sub DraAllLayer(ByRef OnOff As Integer, ByRef Disp As Short)
    <System.Runtime.InteropServices.DispId(92)> Sub DraAllLayerLock(ByRef OnOff As Integer, ByRef nDisp As Short)
    ''' <summary>
    ''' Answers through result, a Short, rather than a return value. DraAskLayerLock has the same
    ''' shape. DraLayerOn and DraLayerLock extend it with OnOff and a display Short placed between
    ''' the layer number and result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(93)> Sub DraAskLayer(ByRef no As Integer, ByRef result As Short)
    <System.Runtime.InteropServices.DispId(94)> Sub DraAskLayerLock(ByRef no As Integer, ByRef result As Short)
    <System.Runtime.InteropServices.DispId(95)> Sub DraLayerOn(ByRef no As Integer, ByRef OnOff As Integer, ByRef Disp As Short, ByRef result As Short)
    <System.Runtime.InteropServices.DispId(96)> Sub DraLayerLock(ByRef no As Integer, ByRef OnOff As Integer, ByRef Disp As Short, ByRef result As Short)
    ''' <summary>
    ''' Both Push and Pop report only through a Short result and take no layer number or other
    ''' input, so the caller supplies none of the data they act on. DraPushActiveAtr and
    ''' DraPopActiveAtr follow the same form.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(97)> Sub DraPushLayer(ByRef result As Short)
    <System.Runtime.InteropServices.DispId(98)> Sub DraPopLayer(ByRef result As Short)
    ''' <summary>
    ''' DraNewLayer, DraNewGroup, DraNewSegment and DraAddData share a two-Integer shape: a number,
    ''' then a second ByRef Integer that can come back changed.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(99)> Sub DraNewLayer(ByRef no As Integer, ByRef newLayer As Integer)
    <System.Runtime.InteropServices.DispId(100)> Sub DraNewGroup(ByRef no As Integer, ByRef newLayer As Integer)
    <System.Runtime.InteropServices.DispId(101)> Sub DraNewSegment(ByRef no As Integer, ByRef newGroup As Integer)
    ''' <summary>
    ''' The single Integer here carries the same name, iendp, as the first argument of
    ''' DraSetCreateDateAfter.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(102)> Sub DraGetiendp(ByRef iendp As Integer)
    <System.Runtime.InteropServices.DispId(104)> Sub DraAddData(ByRef no As Integer, ByRef newLayer As Integer)
    ''' <summary>
    ''' Seven ByRef Integers in the order layer, segment, color, ltype, width, page, Group.
    ''' DraSetActiveAtr at DispId 220 declares the same seven in the same order, so a
    ''' read-modify-write can reuse one set of variables. DraGetAttribute carries these in the same
    ''' sequence but inserts ndata between page and Group.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(105)> Sub DraGetActiveAtr(ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef Group As Integer)
    ''' <summary>
    ''' Neither Short switch is optional here, unlike the bDraw of DraDrawObject, which defaults to
    ''' -1 when omitted.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(106)> Sub DraAllSelect(ByRef bOnOff As Short, ByRef bDraw As Short)
    ''' <summary>
    ''' The point, line, circle and arc setters end with takasa, then atumi for all but the point,
    ''' then a position Integer. The leading geometry grows with the shape: x, y for a point, x1,
    ''' y1, x2, y2 for a line, x, y, r for a circle, and x, y, r plus s and e for an arc.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(107)> Sub DraSetPoint(ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(108)> Sub DraSetLine(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(109)> Sub DraSetCircle(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(110)> Sub DraSetArc(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    ''' <summary>
    ''' Only text, x0 and y0 are required. A call that stops there passes h and kaiten as 0.0 and
    ''' genten and position as 0. An omitted ByRef argument has no caller variable behind it, so
    ''' anything the implementer writes into it is discarded. DraSetTextWBZ repeats these defaults.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(111)> Sub DraSetText(ByRef text As String, ByRef x0 As Double, ByRef y0 As Double, Optional ByRef h As Double = 0.0, Optional ByRef kaiten As Double = 0.0, Optional ByRef genten As Integer = 0, Optional ByRef position As Integer = 0)
    ''' <summary>
    ''' Here z is optional and defaults to 0.0. DraMoveSelectedData requires its z and makes a
    ''' trailing nStart optional instead. DraMoveWBZ drops the leading element number n but keeps z
    ''' optional.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(112)> Sub DraMovePrimitive(ByRef n As Integer, ByRef x As Double, ByRef y As Double, Optional ByRef z As Double = 0.0)
    ''' <summary>
    ''' The x and y origin and scale come first, with the z pair moved to the end as optional zo
    ''' then zs, both defaulting to 0.0, not 1.0. DraScaleWBZ instead takes xo, yo, zo, xs, ys, zs,
    ''' all required. Scaling about (1, 2, 3) by 2 on every axis is therefore DraScalePrimitive(n,
    ''' 1, 2, 2, 2, 3, 2) but DraScaleWBZ(1, 2, 3, 2, 2, 2). Mixing the two orders puts xs values
    ''' where xo is expected.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(113)> Sub DraScalePrimitive(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef xs As Double, ByRef ys As Double, Optional ByRef zo As Double = 0.0, Optional ByRef zs As Double = 0.0)
    ''' <summary>
    ''' Takes angle together with cs and ss, all required, after an origin whose zo is required
    ''' here, even though DraScalePrimitive makes its zo optional. DraRotateWBZ,
    ''' DraRotateSelectedData and the X, Y and Z rotation members at DispIds 419 to 430 use the same
    ''' angle, cs, ss triple.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(114)> Sub DraRotatePrimitive(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    ''' <summary>
    ''' FlagBit is an Integer and the switch a Short. DraCheckFlag takes the same n and FlagBit and
    ''' answers through a Short result. DraSetFlagAfter takes a starting element, a flag, a switch
    ''' and an amount.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(115)> Sub DraSetFlag(ByRef n As Integer, ByRef FlagBit As Integer, ByRef bSwitch As Short)
    <System.Runtime.InteropServices.DispId(116)> Sub DraSetFlagAfter(ByRef nAfter As Integer, ByRef flag As Integer, ByRef Switch_Renamed As Short, ByRef amount As Integer)
    <System.Runtime.InteropServices.DispId(117)> Sub DraCheckFlag(ByRef n As Integer, ByRef FlagBit As Integer, ByRef result As Short)
    ''' <summary>
    ''' bDraw is optional and defaults to -1, the value True converts to in Visual Basic, so a call
    ''' with only n passes that. DraDrawHighlight has the same default, whereas DraDrawWBZ and
    ''' DraDrawCtrlBox require their switch.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(118)> Sub DraDrawObject(ByRef n As Integer, Optional ByRef bDraw As Short = -1)
    <System.Runtime.InteropServices.DispId(119)> Sub DraDrawHighlight(ByRef n As Integer, Optional ByRef bDraw As Short = -1)
    <System.Runtime.InteropServices.DispId(120)> Sub DraDrawCtrlBox(ByRef n As Integer, ByRef Draw As Short)
    ''' <summary>
    ''' bLayer, the Integer nStart, bArcCenter and bBlockIns come first, followed by six ByRef
    ''' Doubles ordered xmin, ymin, zmin, xmax, ymax, zmax.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(121)> Sub DraCheckMinmax(ByRef bLayer As Short, ByRef nStart As Integer, ByRef bArcCenter As Short, ByRef bBlockIns As Short, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)
    ''' <summary>
    ''' z defaults to 0.0, so a two-argument call passes a point with z = 0.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(122)> Sub DraCheckMinmaxXYZ(ByRef x As Double, ByRef y As Double, Optional ByRef z As Double = 0.0)
    <System.Runtime.InteropServices.DispId(123)> Sub DraPackData()
    <System.Runtime.InteropServices.DispId(124)> Sub DraPushActiveAtr(ByRef result As Short)
    <System.Runtime.InteropServices.DispId(125)> Sub DraPopActiveAtr(ByRef result As Short)
    <System.Runtime.InteropServices.DispId(126)> Sub DraIncNumberUndo()
    ''' <summary>
    ''' The date members differ in what they accept. This one takes start and mdate;
    ''' DraSetDeleteDate takes n and mdate; DraSetCreateDateAfter takes iendp and mdate;
    ''' DraSetDeleteDateAfter takes only n; and DraSetDeleteDateSelectedData takes only ndate.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(127)> Sub DraSetCreateDate(ByRef start As Integer, ByRef mdate As Integer)
    <System.Runtime.InteropServices.DispId(128)> Sub DraSetDeleteDate(ByRef n As Integer, ByRef mdate As Integer)
    <System.Runtime.InteropServices.DispId(129)> Sub DraGetnSelect(ByRef m_nSelect As Integer)
    ''' <summary>
    ''' Bounds come back through six Doubles ordered min x, y, z then max x, y, z. Here nStart is
    ''' last and required, unlike DraCheckMinmax, where nStart precedes the bounds.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(130)> Sub DraGetMinmaxSelected(ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double, ByRef nStart As Integer)
    <System.Runtime.InteropServices.DispId(131)> Sub DraMoveSelectedData(ByRef x As Double, ByRef y As Double, ByRef z As Double, Optional ByRef nStart As Integer = 0)
    ''' <summary>
    ''' As with DraMoveSelectedData, the origin, angle, cs and ss are required and only the trailing
    ''' nStart is optional, defaulting to 0.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(133)> Sub DraRotateSelectedData(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double, Optional ByRef nStart As Integer = 0)
    <System.Runtime.InteropServices.DispId(134)> Sub DraDeleteSelectedData(ByRef nStart As Integer)
    ''' <summary>
    ''' Every argument is required here, and nStart comes last after the two Short switches.
    ''' DraDeleteSelectedData takes nStart alone, also required.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(136)> Sub DraDrawSelectedData(ByRef bHighLight As Short, ByRef bDraw As Short, ByRef nStart As Integer)
    <System.Runtime.InteropServices.DispId(138)> Sub DraCopySelectedDataWBZ(ByRef amount As Integer)
    <System.Runtime.InteropServices.DispId(139)> Sub DraInitWBZ()
    ''' <summary>
    ''' Uses the same m_nSelect parameter name as DraGetnSelect but is a separate member with its
    ''' own DispId. DraGetnSelectWBZ at 373 is a third member with the same single-Integer shape.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(140)> Sub DraGetnWBZ(ByRef m_nSelect As Integer)
    <System.Runtime.InteropServices.DispId(144)> Sub DraAllSelectWBZ(ByRef OnOff As Short, ByRef Draw As Short)
    ''' <summary>
    ''' The WBZ setters at DispIds 145 to 149 repeat the parameter lists of DraSetPoint through
    ''' DraSetText exactly, including the optional text defaults, so a caller can switch between the
    ''' two groups by name alone.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(145)> Sub DraSetPointWBZ(ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(146)> Sub DraSetLineWBZ(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(147)> Sub DraSetCircleWBZ(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(148)> Sub DraSetArcWBZ(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(149)> Sub DraSetTextWBZ(ByRef text As String, ByRef x0 As Double, ByRef y0 As Double, Optional ByRef h As Double = 0.0, Optional ByRef kaiten As Double = 0.0, Optional ByRef genten As Integer = 0, Optional ByRef position As Integer = 0)
    ''' <summary>
    ''' Has no element number: only an x, y offset, with z optional at 0.0. DraScaleWBZ and
    ''' DraRotateWBZ likewise omit n and require all six of their Doubles.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(150)> Sub DraMoveWBZ(ByRef x As Double, ByRef y As Double, Optional ByRef z As Double = 0.0)
    ''' <summary>
    ''' All six values are required, with the origin triple before the scale triple.
    ''' DraScaleDataArray and DraScaleDataArrayWBZ use the same order after their n and ndata.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(151)> Sub DraScaleWBZ(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double)
    <System.Runtime.InteropServices.DispId(152)> Sub DraRotateWBZ(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(156)> Sub DraDrawWBZ(ByRef n As Integer, ByRef bDraw As Short)
    ''' <summary>
    ''' The four bounds come back max before min for each axis: xmax, xmin, ymax, ymin. There is no
    ''' z pair and no bArcCenter or bBlockIns switch, so variables laid out for DraCheckMinmax
    ''' cannot be passed here by position.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(157)> Sub DraCheckMinmaxWBZ(ByRef bLayer As Short, ByRef nStart As Integer, ByRef xmax As Double, ByRef xmin As Double, ByRef ymax As Double, ByRef ymin As Double)
    ''' <summary>
    ''' All four arguments are optional. A bare call passes bRef, bDim and bPac as -1 and amount as
    ''' 0. DraAddGCINDragtoData at DispId 215 declares the same four with the same defaults.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(158)> Sub DraAddWBZtoData(Optional ByRef bRef As Short = -1, Optional ByRef bDim As Short = -1, Optional ByRef bPac As Short = -1, Optional ByRef amount As Integer = 0)
    ''' <summary>
    ''' Four Doubles named xwl, ywt, xwr, ywb, and DraGetWindowSRect keeps the same sequence with an
    ''' i prefix. DraGetClippingRect instead names its y values ycb before yct, the opposite
    ''' sequence, so caller variables should be matched by name rather than by position.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(168)> Sub DraGetWindowVRect(ByRef xwl As Double, ByRef ywt As Double, ByRef xwr As Double, ByRef ywb As Double)
    <System.Runtime.InteropServices.DispId(169)> Sub DraGetWindowSRect(ByRef ixwl As Double, ByRef iywt As Double, ByRef ixwr As Double, ByRef iywb As Double)
    <System.Runtime.InteropServices.DispId(170)> Sub DraGetratio(ByRef ratio As Double)
    <System.Runtime.InteropServices.DispId(171)> Sub DraGetVS(ByRef vs1 As Double, ByRef vs2 As Double)
    <System.Runtime.InteropServices.DispId(172)> Sub DraGetSV(ByRef sv1 As Double, ByRef sv2 As Double)
    <System.Runtime.InteropServices.DispId(173)> Sub DraGetClippingRect(ByRef xcl As Double, ByRef ycb As Double, ByRef xcr As Double, ByRef yct As Double)

    ''' <summary>
    ''' The Get/Set pairs here still sit on adjacent DispIds, but the Get takes the even number (178
    ''' with 179, through 188 with 189). The odd-for-Get pattern of the first block does not carry
    ''' over.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(178)> Sub DraGetGridColor(ByRef m_GridColor As Integer)
    <System.Runtime.InteropServices.DispId(179)> Sub DraSetGridColor(ByRef m_GridColor As Integer)
    <System.Runtime.InteropServices.DispId(180)> Sub DraGetGridDisp(ByRef m_GridDisp As Short)
    ''' <summary>
    ''' The setter's parameter is named bGridDisp and the getter's m_GridDisp; both are Shorts. The
    ''' names matter only to callers that pass named arguments, which IDispatch resolves by name.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(181)> Sub DraSetGridDisp(ByRef bGridDisp As Short)
    <System.Runtime.InteropServices.DispId(182)> Sub DraGetDraftEnable(ByRef m_DraftEnable As Short)
    <System.Runtime.InteropServices.DispId(183)> Sub DraSetDraftEnable(ByRef bDraftEnable As Short)
    <System.Runtime.InteropServices.DispId(186)> Sub DraGetDraftAngle(ByRef m_DraftAngle As Double)
    <System.Runtime.InteropServices.DispId(187)> Sub DraSetDraftAngle(ByRef m_DraftAngle As Double)
    <System.Runtime.InteropServices.DispId(188)> Sub DraGettrans(ByRef trans As Integer)
    <System.Runtime.InteropServices.DispId(189)> Sub DraSettrans(ByRef trans As Integer)
    ''' <summary>
    ''' DraWDConv lists wx, wy before dx, dy, and DraDWConv lists them the other way round, so in
    ''' each the pair spelled first in its name comes first in its list. All four values are ByRef
    ''' Doubles in both.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(190)> Sub DraWDConv(ByRef wx As Double, ByRef wy As Double, ByRef dx As Double, ByRef dy As Double)
    <System.Runtime.InteropServices.DispId(191)> Sub DraDWConv(ByRef dx As Double, ByRef dy As Double, ByRef wx As Double, ByRef wy As Double)
    <System.Runtime.InteropServices.DispId(192)> Sub DraGRectangleDraft(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double)
    ''' <summary>
    ''' DraMakeShiftRubberSnap and DraMakeShiftRectSnap take the same six Doubles, x0, y0, x1, y1,
    ''' then x, y, so a caller can switch between them without reordering.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(193)> Sub DraMakeShiftRubberSnap(ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x As Double, ByRef y As Double)
    <System.Runtime.InteropServices.DispId(194)> Sub DraMakeShiftRectSnap(ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x As Double, ByRef y As Double)
    ''' <summary>
    ''' After x and y, every argument is optional: sel and locklayer default to 3, range to -1 as a
    ''' Short, and start and bPackage to 0. A two-argument call passes those values. Here bPackage
    ''' is an Integer; the Package and WBZ search forms declare it Short and add an optional
    ''' position.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(195)> Sub DraSearchPrimitive(ByRef x As Double, ByRef y As Double, Optional ByRef sel As Integer = 3, Optional ByRef locklayer As Integer = 3, Optional ByRef range As Short = -1, Optional ByRef start As Integer = 0, Optional ByRef bPackage As Integer = 0)
    ''' <summary>
    ''' Identical to DraSearchPrimitive except for a required leading mode Integer.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(196)> Sub DraSearchPrimitiveMode(ByRef mode As Integer, ByRef x As Double, ByRef y As Double, Optional ByRef sel As Integer = 3, Optional ByRef locklayer As Integer = 3, Optional ByRef range As Short = -1, Optional ByRef start As Integer = 0, Optional ByRef bPackage As Integer = 0)
    ''' <summary>
    ''' DraSubKakudo and DraSubKakudoD take the same dx, dy and a Double result, so their lists
    ''' differ in nothing. DraNormalizeDegree takes one Double and answers through a second.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(197)> Sub DraSubKakudo(ByRef dx As Double, ByRef dy As Double, ByRef result As Double)
    <System.Runtime.InteropServices.DispId(198)> Sub DraSubKakudoD(ByRef dx As Double, ByRef dy As Double, ByRef result As Double)
    <System.Runtime.InteropServices.DispId(199)> Sub DraNormalizeDegree(ByRef a As Double, ByRef result As Double)
    ''' <summary>
    ''' Takes four points as eight Doubles and answers in a Short result. DraParallel3 takes four
    ''' xyz points and answers in an Integer result, so callers moving between them need differently
    ''' typed result variables.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(200)> Sub DraParallel(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef result As Short)
    ''' <summary>
    ''' x0, y0 come first, then x1, y1, x2, y2, then x, y and a Short result. DraGetPerpend3 follows
    ''' the same layout with z added to every point and an Integer result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(201)> Sub DraGetPerpend(ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x As Double, ByRef y As Double, ByRef result As Short)
    ''' <summary>
    ''' The result here is an Integer, unlike the Short of DraParallel, and it sits after an x, y
    ''' pair that follows the eight leading Doubles.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(202)> Sub DraGetIntersection(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef x As Double, ByRef y As Double, ByRef resulut As Integer)
    ''' <summary>
    ''' Each intersection member from DispId 203 to 209 ends with two coordinate pairs, rx1, ry1 and
    ''' rx2, ry2, and then an Integer result. A circle goes in as an x, y, r triple and an arc adds
    ''' s and e after r. DraGetInterCircleArc expects the circle before the arc; no arc-then-circle
    ''' member is declared.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(203)> Sub DraGetInterCircleLine(ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(204)> Sub DraGetInterCircleSegment(ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef resulut As Integer)
    <System.Runtime.InteropServices.DispId(205)> Sub DraGetInterArcLine(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(206)> Sub DraGetInterArcSegment(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(207)> Sub DraGetInterArcArc(ByRef x1 As Double, ByRef y1 As Double, ByRef r1 As Double, ByRef s1 As Double, ByRef e1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef r2 As Double, ByRef s2 As Double, ByRef e2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(208)> Sub DraGetInterCircleArc(ByRef x1 As Double, ByRef y1 As Double, ByRef r1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef r2 As Double, ByRef s2 As Double, ByRef e2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(209)> Sub DraGetInterCircleCircle(ByRef x1 As Double, ByRef y1 As Double, ByRef r1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef r2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
    ''' <summary>
    ''' s, e and d are all Doubles, and the answer comes back in a Short result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(210)> Sub DraOnArcCheck(ByRef s As Double, ByRef e As Double, ByRef d As Double, ByRef result As Short)
    ''' <summary>
    ''' The box bounds come as x1, x2, y1, y2, both x values before both y values. This differs from
    ''' the x1, y1, x2, y2 order of DraSetLine and DraSelectWindow, so passing a rectangle in that
    ''' order would put y1 in the x2 slot.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(211)> Sub DraClipCode(ByRef x As Double, ByRef y As Double, ByRef x1 As Double, ByRef x2 As Double, ByRef y1 As Double, ByRef y2 As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(212)> Sub DraGetArcPoint(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef d As Double, ByRef x As Double, ByRef y As Double)
    ''' <summary>
    ''' DraCopyWBZtoGCINDrag and DraCopyGCINDragtoWBZ take only an amount Integer; the caller picks
    ''' no particular elements through their arguments.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(213)> Sub DraCopyWBZtoGCINDrag(ByRef amount As Integer)
    <System.Runtime.InteropServices.DispId(214)> Sub DraCopyGCINDragtoWBZ(ByRef amount As Integer)
    <System.Runtime.InteropServices.DispId(215)> Sub DraAddGCINDragtoData(Optional ByRef bRef As Short = -1, Optional ByRef bDim As Short = -1, Optional ByRef bPac As Short = -1, Optional ByRef amount As Integer = 0)
    <System.Runtime.InteropServices.DispId(216)> Sub DraSetCreateDateAfter(ByRef iendp As Integer, ByRef mdate As Integer)
    <System.Runtime.InteropServices.DispId(217)> Sub DraSetDeleteDateAfter(ByRef n As Integer)
    <System.Runtime.InteropServices.DispId(218)> Sub DraSetDeleteDateSelectedData(ByRef ndate As Integer)
    ''' <summary>
    ''' Reports through a Short result, and DraDeleteDataWBZ at 288 has the same two-argument shape.
    ''' DraAddDatatoWBZ and DraDemodate answer in an Integer instead.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(219)> Sub DraDeleteData(ByRef n As Integer, ByRef result As Short)
    <System.Runtime.InteropServices.DispId(220)> Sub DraSetActiveAtr(ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef Group As Integer)
    ''' <summary>
    ''' Same 24 arguments as DraGCINStart at DispId 3, in the same order and of the same types.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(221)> Sub DraGCIN2(ByRef msg As String, ByRef nSnap As Short, ByRef nButtonUp As Short, ByRef Cursor_Renamed As Integer, ByRef Rubber As Integer, ByRef nDrag As Integer, ByRef CursorColor As Integer, ByRef CursorStyle As Integer, ByRef CursorWidth As Integer, ByRef RubberColor As Integer, ByRef RubberStyle As Integer, ByRef RubberWidth As Integer, ByRef DragColor As Integer, ByRef DragStyle As Integer, ByRef DragWidth As Integer, ByRef sizeX As Double, ByRef sizeY As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef nCTRLIgnoreStrictSnap As Short, ByRef nStream As Short, ByRef nAutoDrag As Short)
    <System.Runtime.InteropServices.DispId(222)> Sub DraSelect2(ByRef nPack As Integer, ByRef nSelect As Integer, ByRef result As Short)
    <System.Runtime.InteropServices.DispId(223)> Sub DraDebugPrint(ByRef text As String)
    <System.Runtime.InteropServices.DispId(224)> Sub DraGetDraVersion(ByRef ver As String)
    <System.Runtime.InteropServices.DispId(225)> Sub DraGetDraSerial(ByRef Serial As String)
    ''' <summary>
    ''' DraGetLayerStr, DraGetColorStr, DraGetLtypeStr and DraGetWidthStr each begin with no, id and
    ''' flag and end with Name_Renamed. DispIds 312 to 315 declare Set partners with identical
    ''' lists, so a record read with one can be edited and written back with the same variables.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(226)> Sub DraGetLayerStr(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef Priority As Integer, ByRef ColorNo As Integer, ByRef LTypeNo As Integer, ByRef Height_Renamed As Double, ByRef Thickness As Double, ByRef Name_Renamed As String)
    <System.Runtime.InteropServices.DispId(227)> Sub DraGetColorStr(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef rgb_Renamed As Integer, ByRef rgbOutput As Integer, ByRef Name_Renamed As String)
    ''' <summary>
    ''' The line-type record carries fourteen Integer pen values, Pen00 to Pen13, between PenStyle
    ''' and the name, for 19 arguments in all.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(228)> Sub DraGetLtypeStr(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenStyle As Integer, ByRef Pen00 As Integer, ByRef Pen01 As Integer, ByRef Pen02 As Integer, ByRef Pen03 As Integer, ByRef Pen04 As Integer, ByRef Pen05 As Integer, ByRef Pen06 As Integer, ByRef Pen07 As Integer, ByRef Pen08 As Integer, ByRef Pen09 As Integer, ByRef Pen10 As Integer, ByRef Pen11 As Integer, ByRef Pen12 As Integer, ByRef Pen13 As Integer, ByRef Name_Renamed As String)
    <System.Runtime.InteropServices.DispId(229)> Sub DraGetWidthStr(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef PenWidthDot As Integer, ByRef Name_Renamed As String)
    ''' <summary>
    ''' The four dialog members take an x, y pair of Integers, unlike the Double coordinates used
    ''' for drawing data, and end with the Integer no. The color form also carries sw and
    ''' rgb_Renamed between the pair and no.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(230)> Sub DraGetLayerfromDialog(ByRef x As Integer, ByRef y As Integer, ByRef no As Integer)
    <System.Runtime.InteropServices.DispId(231)> Sub DraGetColorfromDialog(ByRef x As Integer, ByRef y As Integer, ByRef sw As Integer, ByRef rgb_Renamed As Integer, ByRef no As Integer)
    <System.Runtime.InteropServices.DispId(232)> Sub DraGetLtypefromDialog(ByRef x As Integer, ByRef y As Integer, ByRef no As Integer)
    <System.Runtime.InteropServices.DispId(233)> Sub DraGetWidthfromDialog(ByRef x As Integer, ByRef y As Integer, ByRef no As Integer)
    ''' <summary>
    ''' The order here is layer, color, ltype, width, Group, segment, followed by the two Doubles,
    ''' fillcolor, page, the name and a Short result. In DraGetActiveAtr, segment directly follows
    ''' layer, so copying values between the two must go by name.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(234)> Sub DraAtrfromDialog(ByRef layer As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef Group As Integer, ByRef segment As Integer, ByRef Height_Renamed As Double, ByRef Thickness As Double, ByRef fillcolor As Integer, ByRef page As Integer, ByRef Name_Renamed As String, ByRef result As Short)
    ''' <summary>
    ''' Snap is optional and defaults to -1; nPoint is required.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(235)> Sub DraFromDrawingStart(ByRef nPoint As Integer, Optional ByRef Snap As Short = -1)
    ''' <summary>
    ''' Carries 28 text values: a Short style, five Doubles, 21 Shorts and the font name, plus a
    ''' trailing Integer result. DraGetCurrentTextAtr and DraSetCurrentTextAtr declare the same 28
    ''' in the same order without the result, so one set of variables can pass between all three.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(236)> Sub DraTextAtrFromDialog(ByRef style As Short, ByRef ts_takasa As Double, ByRef ts_haba As Double, ByRef ts_kankaku As Double, ByRef ts_katamuki As Double, ByRef ts_pitch As Double, ByRef ts_fonttype As Short, ByRef ts_rectflag As Short, ByRef ts_pitchflag As Short, ByRef ts_pointflag As Short, ByRef ts_scaleflag As Short, ByRef ts_tateflag As Short, ByRef ts_charset As Short, ByRef ts_family As Short, ByRef ts_italic As Short, ByRef ts_bold As Short, ByRef ts_underline As Short, ByRef ts_strikeout As Short, ByRef ts_unit As Short, ByRef ts_unitdisp As Short, ByRef ts_item As Short, ByRef ts_hi5 As Short, ByRef ts_textflag As Short, ByRef ts_dgsymbol As Short, ByRef ts_decsymbol As Short, ByRef ts_nodg As Short, ByRef ts_nodec As Short, ByRef ts_Fontname As String, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(237)> Sub DraGetCurrentTextAtr(ByRef style As Short, ByRef ts_takasa As Double, ByRef ts_haba As Double, ByRef ts_kankaku As Double, ByRef ts_katamuki As Double, ByRef ts_pitch As Double, ByRef ts_fonttype As Short, ByRef ts_rectflag As Short, ByRef ts_pitchflag As Short, ByRef ts_pointflag As Short, ByRef ts_scaleflag As Short, ByRef ts_tateflag As Short, ByRef ts_charset As Short, ByRef ts_family As Short, ByRef ts_italic As Short, ByRef ts_bold As Short, ByRef ts_underline As Short, ByRef ts_strikeout As Short, ByRef ts_unit As Short, ByRef ts_unitdisp As Short, ByRef ts_item As Short, ByRef ts_hi5 As Short, ByRef ts_textflag As Short, ByRef ts_dgsymbol As Short, ByRef ts_decsymbol As Short, ByRef ts_nodg As Short, ByRef ts_nodec As Short, ByRef ts_Fontname As String)
    <System.Runtime.InteropServices.DispId(238)> Sub DraSetCurrentTextAtr(ByRef style As Short, ByRef ts_takasa As Double, ByRef ts_haba As Double, ByRef ts_kankaku As Double, ByRef ts_katamuki As Double, ByRef ts_pitch As Double, ByRef ts_fonttype As Short, ByRef ts_rectflag As Short, ByRef ts_pitchflag As Short, ByRef ts_pointflag As Short, ByRef ts_scaleflag As Short, ByRef ts_tateflag As Short, ByRef ts_charset As Short, ByRef ts_family As Short, ByRef ts_italic As Short, ByRef ts_bold As Short, ByRef ts_underline As Short, ByRef ts_strikeout As Short, ByRef ts_unit As Short, ByRef ts_unitdisp As Short, ByRef ts_item As Short, ByRef ts_hi5 As Short, ByRef ts_textflag As Short, ByRef ts_dgsymbol As Short, ByRef ts_decsymbol As Short, ByRef ts_nodg As Short, ByRef ts_nodec As Short, ByRef ts_Fontname As String)
    ''' <summary>
    ''' Setters take section, key, setting. Getters put default_Renamed before result, so in a
    ''' four-argument Get call the fallback is third and the answer fourth. The String, Integer and
    ''' Double forms (the last at DispIds 392 and 393) share this layout, each typing setting,
    ''' default and result alike.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(239)> Sub DraSetProfileString(ByRef section As String, ByRef key As String, ByRef setting As String)
    <System.Runtime.InteropServices.DispId(240)> Sub DraGetProfileString(ByRef section As String, ByRef key As String, ByRef default_Renamed As String, ByRef result As String)
    <System.Runtime.InteropServices.DispId(241)> Sub DraSetProfileInt(ByRef section As String, ByRef key As String, ByRef setting As Integer)
    <System.Runtime.InteropServices.DispId(242)> Sub DraGetProfileInt(ByRef section As String, ByRef key As String, ByRef default_Renamed As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(243)> Sub DraGetIconSize(ByRef IconSize As Integer)
    <System.Runtime.InteropServices.DispId(244)> Sub DraSetIconSize(ByRef IconSize As Integer)
    <System.Runtime.InteropServices.DispId(245)> Sub DraReCreateToolBar()
    <System.Runtime.InteropServices.DispId(246)> Sub DraUpdateStatusBar()
    <System.Runtime.InteropServices.DispId(247)> Sub DraGetDraftObject(ByRef DraftObject As Integer)
    <System.Runtime.InteropServices.DispId(248)> Sub DraSetDraftObject(ByRef DraftObject As Integer)
    ''' <summary>
    ''' nFlag is optional and defaults to 0. DraSVConv has the same default, with the x, y and sx,
    ''' sy pairs in swapped positions.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(249)> Sub DraVSConv(ByRef x As Double, ByRef y As Double, ByRef sx As Double, ByRef sy As Double, Optional ByRef nFlag As Integer = 0)
    <System.Runtime.InteropServices.DispId(250)> Sub DraSVConv(ByRef sx As Double, ByRef sy As Double, ByRef x As Double, ByRef y As Double, Optional ByRef nFlag As Integer = 0)
    ''' <summary>
    ''' Only FileName is required: bDialog and bView default to -1 and bOpened to 0. Because bOpened
    ''' is ByRef, a caller who wants to see what is written into it must pass a variable; an omitted
    ''' argument leaves nothing to read.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(251)> Sub DraOpenDrawinDoc(ByRef FileName As String, Optional ByRef bDialog As Short = -1, Optional ByRef bView As Short = -1, Optional ByRef bOpened As Short = 0)
    <System.Runtime.InteropServices.DispId(252)> Sub DraCloseDrawinDoc()
    ''' <summary>
    ''' alert is optional and defaults to 0 in both DraSaveDrawinDoc and DraSaveAsDrawinDoc.
    ''' FileName is ByRef in both, so the implementer may rewrite it.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(253)> Sub DraSaveDrawinDoc(ByRef FileName As String, Optional ByRef alert As Short = 0)
    <System.Runtime.InteropServices.DispId(254)> Sub DraSaveAsDrawinDoc(ByRef FileName As String, Optional ByRef alert As Short = 0)
    ''' <summary>
    ''' Answers with two Strings and a Short result. The Set partner makes every argument after
    ''' DocTitle optional, with bShow defaulting to -1 and result to 0.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(255)> Sub DraGetActiveDrawinTitle(ByRef DocTitle As String, ByRef VwTitle As String, ByRef result As Short)
    <System.Runtime.InteropServices.DispId(256)> Sub DraSetActiveDrawinTitle(ByRef DocTitle As String, Optional ByRef VwTitle As String = "", Optional ByRef bShow As Short = -1, Optional ByRef result As Short = 0)
    ''' <summary>
    ''' DraGetAreaPrimitive and DraGetLengthPrimitive each take an element number and one ByRef
    ''' Double. The WBZ forms at 259 and 260 share the same shapes.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(257)> Sub DraGetAreaPrimitive(ByRef n As Integer, ByRef area As Double)
    <System.Runtime.InteropServices.DispId(258)> Sub DraGetLengthPrimitive(ByRef n As Integer, ByRef length As Double)
    <System.Runtime.InteropServices.DispId(259)> Sub DraGetAreaPrimitiveWBZ(ByRef n As Integer, ByRef area As Double)
    <System.Runtime.InteropServices.DispId(260)> Sub DraGetLengthPrimitiveWBZ(ByRef n As Integer, ByRef length As Double)
    ''' <summary>
    ''' Takes an element number and a point x0, y0, and answers through a Short result.
    ''' DraPtInPolylineWBZ is identical.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(261)> Sub DraPtInPolyline(ByRef n As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef result As Short)
    <System.Runtime.InteropServices.DispId(262)> Sub DraPtInPolylineWBZ(ByRef n As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef result As Short)
    ''' <summary>
    ''' Two coordinate triples, x3, y3, z3 and x4, y4, z4, come first, followed by three Short
    ''' values: nNoDoc, nNoView and nAutoRotate.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(263)> Sub DraPreGCINStart(ByRef x3 As Double, ByRef y3 As Double, ByRef z3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef z4 As Double, ByRef nNoDoc As Short, ByRef nNoView As Short, ByRef nAutoRotate As Short)
    ''' <summary>
    ''' Fourteen ByRef Doubles, each plain name followed by an Up counterpart: vcx, vcy then vcxUp,
    ''' vcyUp; dcz then dczUp; gcz then gczUp; and the scx, scy, scz triple followed by its Up
    ''' triple.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(264)> Sub DraGetRestGCIN(ByRef vcx As Double, ByRef vcy As Double, ByRef vcxUp As Double, ByRef vcyUp As Double, ByRef dcz As Double, ByRef dczUp As Double, ByRef gcz As Double, ByRef gczUp As Double, ByRef scx As Double, ByRef scy As Double, ByRef scz As Double, ByRef scxUp As Double, ByRef scyUp As Double, ByRef sczUp As Double)
    ''' <summary>
    ''' No position parameter is declared here, while DraSetNumTextWBZ ends with one. Otherwise both
    ''' take value as a Double, then x0, y0 and optional h, kaiten and genten, all defaulting to 0.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(265)> Sub DraSetNumText(ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, Optional ByRef h As Double = 0.0, Optional ByRef kaiten As Double = 0.0, Optional ByRef genten As Integer = 0)
    <System.Runtime.InteropServices.DispId(266)> Sub DraSetNumTextWBZ(ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, Optional ByRef h As Double = 0.0, Optional ByRef kaiten As Double = 0.0, Optional ByRef genten As Integer = 0, Optional ByRef positon As Integer = 0)
    ''' <summary>
    ''' Both arguments are optional. A bare call starts from nStart = 1, not 0, and passes nFind as
    ''' 0; to see what is written into nFind, the caller must supply a variable for it.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(267)> Sub DraSearchNewDimNo(Optional ByRef nStart As Integer = 1, Optional ByRef nFind As Integer = 0)
    <System.Runtime.InteropServices.DispId(268)> Sub DraGetDimDraft(ByRef nDimDraft As Short)
    <System.Runtime.InteropServices.DispId(269)> Sub DraGetEditCheck(ByRef nEditCheck As Short)
    ''' <summary>
    ''' Thirteen ByRef Integers: n, id, flag, layer, segment, color, ltype, width, page, ndata,
    ''' Group, undo, dimension. The Set form, both WBZ forms, and DraGetAtribute and DraSetAtribute
    ''' at DispIds 297 and 298 repeat this list exactly, and DraChangeData opens with the same
    ''' thirteen.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(270)> Sub DraGetAttribute(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
    <System.Runtime.InteropServices.DispId(271)> Sub DraSetAttribute(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
    <System.Runtime.InteropServices.DispId(272)> Sub DraGetAttributeWBZ(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
    <System.Runtime.InteropServices.DispId(273)> Sub DraSetAttributeWBZ(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
    ''' <summary>
    ''' Each Dim setter repeats the matching plain setter's list with a leading dimension Integer.
    ''' The WBZ versions at DispIds 279 to 283 do the same for the WBZ setters.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(274)> Sub DraSetDimPoint(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(275)> Sub DraSetDimLine(ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(276)> Sub DraSetDimCircle(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(277)> Sub DraSetDimArc(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    ''' <summary>
    ''' Takes value as a Double where DraSetText takes a String. It adds an optional ts_item
    ''' defaulting to 1 before position, and keeps h, kaiten, genten and position optional at 0.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(278)> Sub DraSetDimText(ByRef dimension As Integer, ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, Optional ByRef h As Double = 0.0, Optional ByRef kaiten As Double = 0.0, Optional ByRef genten As Integer = 0, Optional ByRef ts_item As Integer = 1, Optional ByRef position As Integer = 0)
    <System.Runtime.InteropServices.DispId(279)> Sub DraSetDimPointWBZ(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(280)> Sub DraSetDimLineWBZ(ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(281)> Sub DraSetDimCircleWBZ(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(282)> Sub DraSetDimArcWBZ(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(283)> Sub DraSetDimTextWBZ(ByRef dimension As Integer, ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, Optional ByRef h As Double = 0.0, Optional ByRef kaiten As Double = 0.0, Optional ByRef genten As Integer = 0, Optional ByRef ts_item As Integer = 1, Optional ByRef position As Integer = 0)
    <System.Runtime.InteropServices.DispId(284)> Sub DraRefresh()
    ''' <summary>
    ''' The four window values are Doubles, while DraSetViewPort takes four Integers in the same x1,
    ''' y1, x2, y2 order.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(285)> Sub DraSetWindow(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double)
    <System.Runtime.InteropServices.DispId(286)> Sub DraUpdateOleLink()
    ''' <summary>
    ''' Bounds come back min then max, as in DraCheckMinmax. Here bArcCenter and bBlockIns are
    ''' optional, default to 0 and trail the list, rather than coming first and being required.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(287)> Sub DraGetMinmaxPrimitive(ByRef n As Integer, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double, Optional ByRef bArcCenter As Short = 0, Optional ByRef bBlockIns As Short = 0)
    <System.Runtime.InteropServices.DispId(288)> Sub DraDeleteDataWBZ(ByRef n As Integer, ByRef result As Short)
    <System.Runtime.InteropServices.DispId(289)> Sub DraUndo()
    <System.Runtime.InteropServices.DispId(290)> Sub DraRedo()
    ''' <summary>
    ''' FillPoly, DrawOR and PaintOR each travel as a Short. The setters' parameters carry an extra
    ''' b after m_, which matters only to callers that use named arguments.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(291)> Sub DraGetFillPoly(ByRef m_FillPoly As Short)
    <System.Runtime.InteropServices.DispId(292)> Sub DraSetFillPoly(ByRef m_bFillPoly As Short)
    <System.Runtime.InteropServices.DispId(293)> Sub DraGetDrawOR(ByRef m_DrawOR As Short)
    <System.Runtime.InteropServices.DispId(294)> Sub DraSetDrawOR(ByRef m_bDrawOR As Short)
    <System.Runtime.InteropServices.DispId(295)> Sub DraGetPaintOR(ByRef m_PaintOR As Short)
    <System.Runtime.InteropServices.DispId(296)> Sub DraSetPaintOR(ByRef m_bPaintOR As Short)
    ''' <summary>
    ''' Same thirteen Integers as DraGetAttribute at DispId 270, under another name and DispId 297.
    ''' The two are separate dispatch entries, so editing one declaration leaves the other's list as
    ''' it is.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(297)> Sub DraGetAtribute(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
    <System.Runtime.InteropServices.DispId(298)> Sub DraSetAtribute(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
    ''' <summary>
    ''' Bounds are ordered xmin, ymin, zmin, xmax, ymax, zmax, the same order as
    ''' DraGetMinmaxSelected without its nStart.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(299)> Sub DraGetWindowExtents(ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)
    <System.Runtime.InteropServices.DispId(300)> Sub DraWaitCursor(ByRef bSw As Short)
    ''' <summary>
    ''' Returns the path as a String together with a Short result. DraSetPathName takes the path
    ''' plus an optional bAddToMRU that defaults to 0.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(301)> Sub DraGetPathName(ByRef pathName As String, ByRef result As Short)
    ''' <summary>
    ''' Both the key code and the result are Shorts, so a key value above 32767 cannot be passed.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(302)> Sub DraGetAsyncKeyState(ByRef nVirtKey As Short, ByRef result As Short)
    <System.Runtime.InteropServices.DispId(303)> Sub DraGetSelectKakunin(ByRef m_SelectKakunin As Integer)
    <System.Runtime.InteropServices.DispId(304)> Sub DraSetSelectKakunin(ByRef m_SelectKakunin As Integer)
    <System.Runtime.InteropServices.DispId(305)> Sub DraGetMouseEvent(ByRef bGetMouseEvent As Short)
    <System.Runtime.InteropServices.DispId(306)> Sub DraGetKeyEvent(ByRef bGetKeyEvent As Short)
    ''' <summary>
    ''' Only CommandName is required; bExit and mode default to 0.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(307)> Sub DraInterruptExec(ByRef CommandName As String, Optional ByRef bExit As Short = 0, Optional ByRef mode As Integer = 0)
    <System.Runtime.InteropServices.DispId(308)> Sub DraClearKeyBuf()

    <System.Runtime.InteropServices.DispId(309)> Sub DraOpenedFile(ByRef FileName As String, ByRef bOpen As Short, ByRef bVisible As Short)
    <System.Runtime.InteropServices.DispId(310)> Sub DraGetOrg(ByRef m_xOrg As Double, ByRef m_yOrg As Double)
    <System.Runtime.InteropServices.DispId(311)> Sub DraSetOrg(ByRef m_xOrg As Double, ByRef m_yOrg As Double)
    <System.Runtime.InteropServices.DispId(312)> Sub DraSetLayerStr(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef Priority As Integer, ByRef ColorNo As Integer, ByRef LTypeNo As Integer, ByRef Height_Renamed As Double, ByRef Thickness As Double, ByRef Name_Renamed As String)
    <System.Runtime.InteropServices.DispId(313)> Sub DraSetColorStr(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef rgb_Renamed As Integer, ByRef rgbOutput As Integer, ByRef Name_Renamed As String)
    <System.Runtime.InteropServices.DispId(314)> Sub DraSetLtypeStr(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenStyle As Integer, ByRef Pen00 As Integer, ByRef Pen01 As Integer, ByRef Pen02 As Integer, ByRef Pen03 As Integer, ByRef Pen04 As Integer, ByRef Pen05 As Integer, ByRef Pen06 As Integer, ByRef Pen07 As Integer, ByRef Pen08 As Integer, ByRef Pen09 As Integer, ByRef Pen10 As Integer, ByRef Pen11 As Integer, ByRef Pen12 As Integer, ByRef Pen13 As Integer, ByRef Name_Renamed As String)
    <System.Runtime.InteropServices.DispId(315)> Sub DraSetWidthStr(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef PenWidthDot As Integer, ByRef Name_Renamed As String)
    ''' <summary>
    ''' Same optional defaults as DraSearchPrimitive, but bPackage is a Short and an optional
    ''' position Integer, also 0, ends the list. DraSearchPrimitiveModePackage adds a leading mode,
    ''' and the WBZ search forms at 364 and 365 copy these two lists exactly.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(316)> Sub DraSearchPrimitivePackage(ByRef x As Double, ByRef y As Double, Optional ByRef sel As Integer = 3, Optional ByRef locklayer As Integer = 3, Optional ByRef range As Short = -1, Optional ByRef start As Integer = 0, Optional ByRef bPackage As Short = 0, Optional ByRef position As Integer = 0)
    <System.Runtime.InteropServices.DispId(317)> Sub DraSearchPrimitiveModePackage(ByRef mode As Integer, ByRef x As Double, ByRef y As Double, Optional ByRef sel As Integer = 3, Optional ByRef locklayer As Integer = 3, Optional ByRef range As Short = -1, Optional ByRef start As Integer = 0, Optional ByRef bPackage As Short = 0, Optional ByRef position As Integer = 0)
    ''' <summary>
    ''' Seventeen ByRef values. Four Integers mcx, mcy, mcxUp, mcyUp come first, then eight Doubles
    ''' in gc and dc groups, each listing its plain pair before its Up pair. Then come sw, nFlags,
    ''' nFlagsUp and key as Integers, and str as a String.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(318)> Sub DraGetGCIN2Value(ByRef mcx As Integer, ByRef mcy As Integer, ByRef mcxUp As Integer, ByRef mcyUp As Integer, ByRef gcx As Double, ByRef gcy As Double, ByRef gcxUp As Double, ByRef gcyUp As Double, ByRef dcx As Double, ByRef dcy As Double, ByRef dcxUp As Double, ByRef dcyUp As Double, ByRef sw As Integer, ByRef nFlags As Integer, ByRef nFlagsUp As Integer, ByRef key As Integer, ByRef str_Renamed As String)
    ''' <summary>
    ''' nSelect and nCut are Shorts here, while DraClipByPolytoWBZ at 372 declares the same two
    ''' names as Integers and adds an Integer result. A ByRef variable has to be typed to match
    ''' each.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(319)> Sub DraClipByRecttoWBZ(ByRef ndata As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef nSelect As Short, ByRef nCut As Short)
    ''' <summary>
    ''' hDC is the only ByVal parameter in this interface, so the implementer receives a copy and
    ''' cannot change the caller's variable. It is a 32-bit Integer, like the pDoc and pView values
    ''' below.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(320)> Sub DraMPZDisplay(ByVal hDC As Integer)
    <System.Runtime.InteropServices.DispId(321)> Sub DraSetViewPort(ByRef x1 As Integer, ByRef y1 As Integer, ByRef x2 As Integer, ByRef y2 As Integer)
    ''' <summary>
    ''' DraGetDocument and DraGetView each hand back a single Integer. DraSetActiveDocument and
    ''' DraSetActiveView take such a value back with a Short result, the view form adding a bShow
    ''' Short.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(322)> Sub DraGetDocument(ByRef pDoc As Integer)
    <System.Runtime.InteropServices.DispId(323)> Sub DraGetView(ByRef pView As Integer)
    <System.Runtime.InteropServices.DispId(324)> Sub DraSetActiveDocument(ByRef pDoc As Integer, ByRef result As Short)
    <System.Runtime.InteropServices.DispId(325)> Sub DraSetActiveView(ByRef pView As Integer, ByRef bShow As Short, ByRef result As Short)
    ''' <summary>
    ''' DraSendMessage takes only nwParam. DraWndSendMessage at 344 takes message, nwParam and
    ''' nlParam, all Integers.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(326)> Sub DraSendMessage(ByRef nwParam As Integer)
    ''' <summary>
    ''' Each Print member opens with a mode Integer followed by its own settings, all ByRef, so the
    ''' same call shape can carry values in either direction. DraPrintHeaderFooter at 402 instead
    ''' opens with nSetGet and nHeaderFooter.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(327)> Sub DraPrintColor(ByRef mode As Integer, ByRef ColorMode As Integer, ByRef bWidthColor As Short)
    ''' <summary>
    ''' bRoom is an Integer, and the four margins are Doubles in the order dBottom, dLeft, dRight,
    ''' dTop.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(328)> Sub DraPrintMargin(ByRef mode As Integer, ByRef bRoom As Integer, ByRef dBottom As Double, ByRef dLeft As Double, ByRef dRight As Double, ByRef dTop As Double)
    ''' <summary>
    ''' ScaleMode is an Integer, PlotScalePrint and OverWrapPrint are Doubles, and bPrintDivide is a
    ''' Short between them.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(329)> Sub DraPrintScale(ByRef mode As Integer, ByRef ScaleMode As Integer, ByRef PlotScalePrint As Double, ByRef bPrintDivide As Short, ByRef OverWrapPrint As Double)
    <System.Runtime.InteropServices.DispId(330)> Sub DraPrintMode(ByRef mode As Integer, ByRef bPrintLock As Short, ByRef bPrintReduce As Short, ByRef bPrintQuick As Short, ByRef bRotate90 As Short)
    <System.Runtime.InteropServices.DispId(331)> Sub DraPrintPosition(ByRef mode As Integer, ByRef PositionFlag As Integer, ByRef nPosition As Integer)
    ''' <summary>
    ''' The area switch bPrintArea is a Short, and the two corners follow as dPrintX1, dPrintY1,
    ''' dPrintX2, dPrintY2.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(332)> Sub DraPrintArea(ByRef mode As Integer, ByRef bPrintArea As Short, ByRef dPrintX1 As Double, ByRef dPrintY1 As Double, ByRef dPrintX2 As Double, ByRef dPrintY2 As Double)
    ''' <summary>
    ''' These eight ID-keyed accessors all take a leading Integer ID and pair by value type.
    ''' DraGetInteger and DraSetInteger move a Short named m_Modal, DraGet4 and DraSetLong move an
    ''' Integer, and the Double and String pairs move their named types.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(333)> Sub DraGetInteger(ByRef ID As Integer, ByRef m_Modal As Short)
    <System.Runtime.InteropServices.DispId(334)> Sub DraSetInteger(ByRef ID As Integer, ByRef m_Modal As Short)
    <System.Runtime.InteropServices.DispId(335)> Sub DraGet4(ByRef id As Integer, ByRef lparam As Integer)
    <System.Runtime.InteropServices.DispId(336)> Sub DraSetLong(ByRef ID As Integer, ByRef n As Integer)
    <System.Runtime.InteropServices.DispId(337)> Sub DraGetDouble(ByRef ID As Integer, ByRef dd As Double)
    <System.Runtime.InteropServices.DispId(338)> Sub DraSetDouble(ByRef ID As Integer, ByRef dd As Double)
    <System.Runtime.InteropServices.DispId(339)> Sub DraGetString(ByRef ID As Integer, ByRef str As String)
    <System.Runtime.InteropServices.DispId(340)> Sub DraSetString(ByRef ID As Integer, ByRef str As String)
    <System.Runtime.InteropServices.DispId(341)> Sub DraDumpData(ByRef target As Integer)
    ''' <summary>
    ''' mode is optional with a default of 0, after the four required Doubles x1, y1, x2, y2.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(342)> Sub DraSelectObject(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, Optional ByRef mode As Integer = 0)
    ''' <summary>
    ''' Takes x, y, then three ByRef Doubles px, py, pz, and an optional WakuIgnore Short that
    ''' defaults to 0.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(343)> Sub DraSearchSnap(ByRef x As Double, ByRef y As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, Optional ByRef WakuIgnore As Short = 0)
    <System.Runtime.InteropServices.DispId(344)> Sub DraWndSendMessage(ByRef message As Integer, ByRef nwParam As Integer, ByRef nlParam As Integer)
    <System.Runtime.InteropServices.DispId(345)> Sub DraSetPathName(ByRef pathName As String, Optional ByRef bAddToMRU As Short = 0)
    ''' <summary>
    ''' DraSelectWindow, DraSelectCross, DraSelectCrossLine and DraSelectWindowEndPoint share one
    ''' list: four required Doubles, then optional mode = 0, bDraw = -1 as an Integer, and result =
    ''' 0. An omitted result leaves no variable to read, so callers that need the outcome must pass
    ''' one.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(346)> Sub DraSelectWindow(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, Optional ByRef mode As Integer = 0, Optional ByRef bDraw As Integer = -1, Optional ByRef result As Integer = 0)
    <System.Runtime.InteropServices.DispId(347)> Sub DraSelectCross(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, Optional ByRef mode As Integer = 0, Optional ByRef bDraw As Integer = -1, Optional ByRef result As Integer = 0)
    <System.Runtime.InteropServices.DispId(348)> Sub DraSelectCrossLine(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, Optional ByRef mode As Integer = 0, Optional ByRef bDraw As Integer = -1, Optional ByRef result As Integer = 0)
    ''' <summary>
    ''' AtrMode and AtrValue form the same Integer pair used by DraChangeSelectedAtr,
    ''' DraSearchByAttrib and their WBZ forms. Here mode defaults to 0 and bDraw to -1.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(349)> Sub DraSetSelectFlagByAttrib(ByRef AtrMode As Integer, ByRef AtrValue As Integer, Optional ByRef mode As Integer = 0, Optional ByRef bDraw As Integer = -1)
    <System.Runtime.InteropServices.DispId(350)> Sub DraSearchTextDimAtr(ByRef dimno As Integer, ByRef nStart As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(351)> Sub DraSearchEntityDimAtr(ByRef dimno As Integer, ByRef nStart As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(352)> Sub DraChangeSelectedAtr(ByRef AtrMode As Integer, ByRef AtrValue As Integer)
    <System.Runtime.InteropServices.DispId(353)> Sub DraChangeSelectedAtrWBZ(ByRef AtrMode As Integer, ByRef AtrValue As Integer)
    ''' <summary>
    ''' Fifty-nine ByRef values: the thirteen attribute Integers in DraGetAttribute order, nine
    ''' Doubles from x1 to edeg, fillcolor and fillrgb, the text String, and style and genten as
    ''' Shorts. Then come five Doubles from cx1 to kaiten, dbl01 to dbl05, the twenty-one Shorts
    ''' int01 to int21, and atr01. DraChangeDataWBZ declares the identical list.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(354)> Sub DraChangeData(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef h As Double, ByRef T As Double, ByRef r As Double, ByRef sdeg As Double, ByRef edeg As Double, ByRef fillcolor As Integer, ByRef fillrgb As Integer, ByRef text_Renamed As String, ByRef style As Short, ByRef genten As Short, ByRef cx1 As Double, ByRef cy1 As Double, ByRef cx2 As Double, ByRef cy2 As Double, ByRef kaiten As Double, ByRef dbl01 As Double, ByRef dbl02 As Double, ByRef dbl03 As Double, ByRef dbl04 As Double, ByRef dbl05 As Double, ByRef int01 As Short, ByRef int02 As Short, ByRef int03 As Short, ByRef int04 As Short, ByRef int05 As Short, ByRef int06 As Short, ByRef int07 As Short, ByRef int08 As Short, ByRef int09 As Short, ByRef int10 As Short, ByRef int11 As Short, ByRef int12 As Short, ByRef int13 As Short, ByRef int14 As Short, ByRef int15 As Short, ByRef int16 As Short, ByRef int17 As Short, ByRef int18 As Short, ByRef int19 As Short, ByRef int20 As Short, ByRef int21 As Short, ByRef atr01 As String)
    <System.Runtime.InteropServices.DispId(355)> Sub DraChangeDataWBZ(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef h As Double, ByRef T As Double, ByRef r As Double, ByRef sdeg As Double, ByRef edeg As Double, ByRef fillcolor As Integer, ByRef fillrgb As Integer, ByRef text_Renamed As String, ByRef style As Short, ByRef genten As Short, ByRef cx1 As Double, ByRef cy1 As Double, ByRef cx2 As Double, ByRef cy2 As Double, ByRef kaiten As Double, ByRef dbl01 As Double, ByRef dbl02 As Double, ByRef dbl03 As Double, ByRef dbl04 As Double, ByRef dbl05 As Double, ByRef int01 As Short, ByRef int02 As Short, ByRef int03 As Short, ByRef int04 As Short, ByRef int05 As Short, ByRef int06 As Short, ByRef int07 As Short, ByRef int08 As Short, ByRef int09 As Short, ByRef int10 As Short, ByRef int11 As Short, ByRef int12 As Short, ByRef int13 As Short, ByRef int14 As Short, ByRef int15 As Short, ByRef int16 As Short, ByRef int17 As Short, ByRef int18 As Short, ByRef int19 As Short, ByRef int20 As Short, ByRef int21 As Short, ByRef atr01 As String)
    ''' <summary>
    ''' Takes an AtrMode and AtrValue pair, a starting nStart and an Integer result. The WBZ form at
    ''' 357 is identical.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(356)> Sub DraSearchByAttrib(ByRef AtrMode As Integer, ByRef AtrValue As Integer, ByRef nStart As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(357)> Sub DraSearchByAttribWBZ(ByRef AtrMode As Integer, ByRef AtrValue As Integer, ByRef nStart As Integer, ByRef result As Integer)
    ''' <summary>
    ''' nStart comes first, then nine required filters from atrid to AtrGroup, then AtrDim and
    ''' result, both optional with a default of -1. The WBZ form at 359 repeats the list and
    ''' defaults.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(358)> Sub DraSearchByMultiAttrib(ByRef nStart As Integer, ByRef atrid As Integer, ByRef atrflag As Integer, ByRef atrlayer As Integer, ByRef AtrSegment As Integer, ByRef AtrColor As Integer, ByRef AtrLtype As Integer, ByRef AtrWidth As Integer, ByRef AtrPage As Integer, ByRef AtrGroup As Integer, Optional ByRef AtrDim As Integer = -1, Optional ByRef result As Integer = -1)
    <System.Runtime.InteropServices.DispId(359)> Sub DraSearchByMultiAttribWBZ(ByRef nStart As Integer, ByRef atrid As Integer, ByRef atrflag As Integer, ByRef atrlayer As Integer, ByRef AtrSegment As Integer, ByRef AtrColor As Integer, ByRef AtrLtype As Integer, ByRef AtrWidth As Integer, ByRef AtrPage As Integer, ByRef AtrGroup As Integer, Optional ByRef AtrDim As Integer = -1, Optional ByRef result As Integer = -1)
    ''' <summary>
    ''' Unlike most members here, result is a String. The inputs are value as a Double and five
    ''' Integers: bRound, bComma, bHideZero, nodec and unit.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(360)> Sub DraSetDimentionText(ByRef value As Double, ByRef bRound As Integer, ByRef bComma As Integer, ByRef bHideZero As Integer, ByRef nodec As Integer, ByRef unit As Integer, ByRef result As String)
    <System.Runtime.InteropServices.DispId(361)> Sub DraSetLP(ByRef x As Double, ByRef y As Double, Optional ByRef z As Double = 0.0)
    <System.Runtime.InteropServices.DispId(362)> Sub DraShowPopupMenu(ByRef bShow As Integer)
    <System.Runtime.InteropServices.DispId(363)> Sub DraPackDataWBZ()
    <System.Runtime.InteropServices.DispId(364)> Sub DraSearchPrimitiveWBZ(ByRef x As Double, ByRef y As Double, Optional ByRef sel As Integer = 3, Optional ByRef locklayer As Integer = 3, Optional ByRef range As Short = -1, Optional ByRef start As Integer = 0, Optional ByRef bPackage As Short = 0, Optional ByRef position As Integer = 0)
    <System.Runtime.InteropServices.DispId(365)> Sub DraSearchPrimitiveModeWBZ(ByRef mode As Integer, ByRef x As Double, ByRef y As Double, Optional ByRef sel As Integer = 3, Optional ByRef locklayer As Integer = 3, Optional ByRef range As Short = -1, Optional ByRef start As Integer = 0, Optional ByRef bPackage As Short = 0, Optional ByRef position As Integer = 0)
    <System.Runtime.InteropServices.DispId(366)> Sub DraSelectWindowEndPoint(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, Optional ByRef mode As Integer = 0, Optional ByRef bDraw As Integer = -1, Optional ByRef result As Integer = 0)
    ''' <summary>
    ''' DraInitADouble, DraGetnADouble and DraSetADouble take no arguments. DraAddADouble takes six
    ''' Doubles d1 to d6 and a position, and DraGetADouble takes an index n ahead of the same six
    ''' Doubles, so values added with one can be read back into the same six variables with the
    ''' other.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(367)> Sub DraInitADouble()
    <System.Runtime.InteropServices.DispId(368)> Sub DraGetnADouble()
    <System.Runtime.InteropServices.DispId(369)> Sub DraGetADouble(ByRef n As Integer, ByRef d1 As Double, ByRef d2 As Double, ByRef d3 As Double, ByRef d4 As Double, ByRef d5 As Double, ByRef d6 As Double)
    <System.Runtime.InteropServices.DispId(370)> Sub DraSetADouble()
    <System.Runtime.InteropServices.DispId(371)> Sub DraAddADouble(ByRef d1 As Double, ByRef d2 As Double, ByRef d3 As Double, ByRef d4 As Double, ByRef d5 As Double, ByRef d6 As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(372)> Sub DraClipByPolytoWBZ(ByRef ndata As Integer, ByRef nSelect As Integer, ByRef nCut As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(373)> Sub DraGetnSelectWBZ(ByRef m_nSelect As Integer)
    ''' <summary>
    ''' DraGetAllDocument takes only n and DraGetAllView takes n and pDoc; the two Count members
    ''' mirror them, and every value is an Integer.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(374)> Sub DraGetAllDocument(ByRef n As Integer)
    <System.Runtime.InteropServices.DispId(375)> Sub DraGetAllView(ByRef n As Integer, ByRef pDoc As Integer)
    <System.Runtime.InteropServices.DispId(376)> Sub DraCountOpenedDoc(ByRef n As Integer)
    <System.Runtime.InteropServices.DispId(377)> Sub DraCountOpenedView(ByRef n As Integer, ByRef pDoc As Integer)
    <System.Runtime.InteropServices.DispId(378)> Sub DraWindowNew(ByRef nShow As Integer)
    <System.Runtime.InteropServices.DispId(379)> Sub DraWindowClose(ByRef pView As Integer)
    <System.Runtime.InteropServices.DispId(380)> Sub DraAddDatatoWBZ(ByRef n As Integer, ByRef resulut As Integer)
    <System.Runtime.InteropServices.DispId(381)> Sub DraDemodate(ByRef n As Integer, ByRef result As Integer)
    ''' <summary>
    ''' nn and noff come first as Integers, then x, y, then the ByRef triple px, py, pz and a Short
    ''' result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(382)> Sub DraSnapNearPointData(ByRef nn As Integer, ByRef noff As Integer, ByRef x As Double, ByRef y As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef result As Short)
    ''' <summary>
    ''' Eight arguments: nn, then x, y and l as Doubles, then nOrg, nOffset, nSub and an Integer
    ''' result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(383)> Sub DraSearchCheckPrimitive2(ByRef nn As Integer, ByRef x As Double, ByRef y As Double, ByRef l As Double, ByRef nOrg As Integer, ByRef nOffset As Integer, ByRef nSub As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(384)> Sub DraSetCommandDimension(ByRef dimension As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(385)> Sub DraClipLine(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef result As Integer)
    ''' <summary>
    ''' Takes n and ndata ahead of x, y, z, all required. The Scale forms put the origin triple
    ''' before the scale triple and end with bMagFactor.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(386)> Sub DraMoveDataArray(ByRef n As Integer, ByRef ndata As Integer, ByRef x As Double, ByRef y As Double, ByRef z As Double)
    <System.Runtime.InteropServices.DispId(387)> Sub DraScaleDataArray(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double, ByRef bMagFactor As Integer)
    <System.Runtime.InteropServices.DispId(388)> Sub DraScaleDataArrayWBZ(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double, ByRef bMagFactor As Integer)
    ''' <summary>
    ''' DraInnerProduct2 and DraOuterProduct2 take the same four components and a Double result, and
    ''' DraInnerProduct3 keeps that layout in 3D. DraOuterProduct3 instead puts an extra x, y, z
    ''' triple ahead of its two vectors and still ends with a single Double result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(389)> Sub DraInnerProduct2(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef result As Double)
    <System.Runtime.InteropServices.DispId(390)> Sub DraOuterProduct2(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef result As Double)
    ''' <summary>
    ''' DraGetVectorLength2 and DraGetVectorLength3 take components and then a Double result.
    ''' DraNormalizeVector at 435 has no result argument, so anything it yields must come back
    ''' through its own x, y, z.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(391)> Sub DraGetVectorLength2(ByRef x As Double, ByRef y As Double, ByRef result As Double)
    <System.Runtime.InteropServices.DispId(392)> Sub DraSetProfileDouble(ByRef section As String, ByRef key As String, ByRef setting As Double)
    <System.Runtime.InteropServices.DispId(393)> Sub DraGetProfileDouble(ByRef section As String, ByRef key As String, ByRef default_Renamed As Double, ByRef result As Double)
    ''' <summary>
    ''' DraIsUndo, DraIsSelected, DraGetNdataWBZ and DraGetNdata each take n and answer through an
    ''' Integer result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(394)> Sub DraIsUndo(ByRef n As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(395)> Sub DraIsSelected(ByRef n As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(396)> Sub DraGetNdataWBZ(ByRef n As Integer, ByRef result As Integer)
    ''' <summary>
    ''' target comes first, then three Short values bx, by, bz, the Doubles dx, dy, dz, and pos.
    ''' nStart defaults to 0, and nEnd and result to -1.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(397)> Sub DraSearchByCoord(ByRef target As Integer, ByRef bx As Short, ByRef by As Short, ByRef bz As Short, ByRef dx As Double, ByRef dy As Double, ByRef dz As Double, ByRef pos As Integer, Optional ByRef nStart As Integer = 0, Optional ByRef nEnd As Integer = -1, Optional ByRef result As Integer = -1)
    <System.Runtime.InteropServices.DispId(398)> Sub DraGetSelectedData(ByRef target As Integer, ByRef nStart As Integer, ByRef nEnd As Integer, ByRef result As Integer)
    ''' <summary>
    ''' Every argument is required. target and mode precede x, y, and sel, nLock, range, start,
    ''' nPackage, lock2d3d and position follow as Integers; range is typed Integer rather than the
    ''' Short of the optional search forms.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(399)> Sub DraSearchPrimitive2(ByRef target As Integer, ByRef mode As Integer, ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef nLock As Integer, ByRef range As Integer, ByRef start As Integer, ByRef nPackage As Integer, ByRef lock2d3d As Integer, ByRef position As Integer)
    ''' <summary>
    ''' Nine Doubles: three x, y pairs from FDvcx0 through FDvcy2, then FDgcz0 to FDgcz2.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(400)> Sub DraGetRestFromDrawingEnd(ByRef FDvcx0 As Double, ByRef FDvcy0 As Double, ByRef FDvcx1 As Double, ByRef FDvcy1 As Double, ByRef FDvcx2 As Double, ByRef FDvcy2 As Double, ByRef FDgcz0 As Double, ByRef FDgcz1 As Double, ByRef FDgcz2 As Double)
    <System.Runtime.InteropServices.DispId(401)> Sub DraExecCommand(ByRef id As Integer)
    ''' <summary>
    ''' nSetGet comes first, then nHeaderFooter, the text, nPos, the font name, the family and
    ''' charset Integers, and takasa as a Double.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(402)> Sub DraPrintHeaderFooter(ByRef nSetGet As Integer, ByRef nHeaderFooter As Integer, ByRef sHeaderFooter As String, ByRef nPos As Integer, ByRef Fontname As String, ByRef family As Integer, ByRef charset As Integer, ByRef takasa As Double)
    ''' <summary>
    ''' Carries two full xyz points and a position, without the takasa and atumi that DraSetLine
    ''' takes. DraSet3DLineWBZ is identical.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(403)> Sub DraSet3DLine(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(404)> Sub DraSet3DLineWBZ(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(405)> Sub DraSet3DPoly(ByRef target As Integer, ByRef ndata As Integer, ByRef flag As Integer, ByRef result As Integer)
    ''' <summary>
    ''' Draabs2wp and Drawp2abs both list xabs, yabs, zabs before xwp, ywp, zwp, unlike DraWDConv
    ''' and DraDWConv, which swap their pairs. The first makes its trailing bTrans optional at 0,
    ''' while the second requires nTrans.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(406)> Sub Draabs2wp(ByRef xabs As Double, ByRef yabs As Double, ByRef zabs As Double, ByRef xwp As Double, ByRef ywp As Double, ByRef zwp As Double, Optional ByRef bTrans As Integer = 0)
    <System.Runtime.InteropServices.DispId(407)> Sub Drawp2abs(ByRef xabs As Double, ByRef yabs As Double, ByRef zabs As Double, ByRef xwp As Double, ByRef ywp As Double, ByRef zwp As Double, ByRef nTrans As Integer)
    ''' <summary>
    ''' start is optional and defaults to 0, as in DraMakeSimpleGCINDrag.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(408)> Sub DraMakeSimpleWBZ(Optional ByRef start As Integer = 0)
    <System.Runtime.InteropServices.DispId(409)> Sub DraRayTrace(ByRef mode As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(410)> Sub DraSaveRayTrace(ByRef FileName As String, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(411)> Sub DraMakeSimpleGCINDrag(Optional ByRef start As Integer = 0)
    ''' <summary>
    ''' DraGetNormalVector takes ndata, then rx, ry, rz. DraGetNormalVector2 adds a leading target
    ''' and names the element n.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(412)> Sub DraGetNormalVector(ByRef ndata As Integer, ByRef rx As Double, ByRef ry As Double, ByRef rz As Double)
    ''' <summary>
    ''' DraReversePolyline answers in an Integer result, but DraReversePolyline2, which takes target
    ''' and n, has no result argument.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(413)> Sub DraReversePolyline(ByRef ndata As Integer, ByRef result As Integer)
    ''' <summary>
    ''' id and getset lead, followed by the px, py, pz triple. DraCoordinates2 at 476 has the
    ''' identical list.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(414)> Sub DraCoordinates(ByRef id As Integer, ByRef getset As Integer, ByRef px As Double, ByRef py As Double, ByRef pz As Double)
    <System.Runtime.InteropServices.DispId(415)> Sub DraTransCoord(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double)
    <System.Runtime.InteropServices.DispId(416)> Sub DraClipPers(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(417)> Sub DraPersTrans(ByRef x As Double, ByRef y As Double, ByRef z As Double)
    <System.Runtime.InteropServices.DispId(418)> Sub DraClipCode3D(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Integer)
    ''' <summary>
    ''' The six rotation members at DispIds 419 to 424 share the list of DraRotatePrimitive: n, the
    ''' xo, yo, zo origin, angle, cs and ss. The six data-array forms at 425 to 430 insert ndata
    ''' right after n.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(419)> Sub DraRotatePrimitiveX(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(420)> Sub DraRotatePrimitiveY(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(421)> Sub DraRotatePrimitiveZ(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(422)> Sub DraRotatePrimitiveXWBZ(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(423)> Sub DraRotatePrimitiveYWBZ(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(424)> Sub DraRotatePrimitiveZWBZ(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(425)> Sub DraRotateDataArrayX(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(426)> Sub DraRotateDataArrayY(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(427)> Sub DraRotateDataArrayZ(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(428)> Sub DraRotateDataArrayXWBZ(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(429)> Sub DraRotateDataArrayYWBZ(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    <System.Runtime.InteropServices.DispId(430)> Sub DraRotateDataArrayZWBZ(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
    ''' <summary>
    ''' Takes the point x, y, z, then xo, yo, zo, then nx, ny, nz and angle. There is no cs and ss
    ''' pair and no result, so any output must come back through the ByRef point values.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(431)> Sub DraRotateXYZ(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef angle As Double)
    <System.Runtime.InteropServices.DispId(432)> Sub DraParallel3(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef z3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef z4 As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(433)> Sub DraGetPerpend3(ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Integer)
    ''' <summary>
    ''' Four xyz points, then x, y, z and an Integer result: the 3D form of the DraGetIntersection
    ''' layout.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(434)> Sub DraGetIntersection3(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef z3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef z4 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(435)> Sub DraNormalizeVector(ByRef x As Double, ByRef y As Double, ByRef z As Double)
    <System.Runtime.InteropServices.DispId(436)> Sub DraInnerProduct3(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef result As Double)
    <System.Runtime.InteropServices.DispId(437)> Sub DraOuterProduct3(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef result As Double)
    ''' <summary>
    ''' DraCheckPackage2d3d, DraIs2dPackage, DraIs3dPackage, DraIs2dObject and DraIs3dObject all
    ''' take n and an Integer result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(438)> Sub DraCheckPackage2d3d(ByRef n As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(439)> Sub DraIs2dPackage(ByRef n As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(440)> Sub DraIs3dPackage(ByRef n As Integer, ByRef result As Integer)
    ''' <summary>
    ''' Nine Doubles and no result: x, y, z, then px, py, pz, then nx, ny, nz.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(441)> Sub DraProjectXYZtoPlane(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double)
    ''' <summary>
    ''' DraRotateXYZtoPlane at 443 receives only a point and a result, so the six plane values it
    ''' would need are not among its arguments. This member is the one that accepts px, py, pz and
    ''' nx, ny, nz, together with its own result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(442)> Sub DraInitRotateXYZtoPlane(ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(443)> Sub DraRotateXYZtoPlane(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(444)> Sub DraGetVectorLength3(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Double)
    <System.Runtime.InteropServices.DispId(445)> Sub DraIs2dObject(ByRef n As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(446)> Sub DraIs3dObject(ByRef n As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(447)> Sub DraGetNdata(ByRef n As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(448)> Sub DraGetNormalVector2(ByRef target As Integer, ByRef n As Integer, ByRef rx As Double, ByRef ry As Double, ByRef rz As Double)
    <System.Runtime.InteropServices.DispId(449)> Sub DraReversePolyline2(ByRef target As Integer, ByRef n As Integer)
    ''' <summary>
    ''' DraCheckArcInPoly takes target, n and result. The three Make members that follow add nDiv
    ''' between n and result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(450)> Sub DraCheckArcInPoly(ByRef target As Integer, ByRef n As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(451)> Sub DraMakePolyArcToPolyLine(ByRef target As Integer, ByRef n As Integer, ByRef nDiv As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(452)> Sub DraMakeArcPolyline(ByRef target As Integer, ByRef n As Integer, ByRef nDiv As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(453)> Sub DraMakeCirclePolyline(ByRef target As Integer, ByRef n As Integer, ByRef nDiv As Integer, ByRef result As Integer)
    ''' <summary>
    ''' bReverse and bDraw are Integers here, as in DraDrawDirectionArrow, while DraDrawNormalArrow
    ''' types bDraw as a Short.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(454)> Sub DraDrawReverseArrow(ByRef n As Integer, ByRef bReverse As Integer, ByRef bDraw As Integer, ByRef result As Integer)
    ''' <summary>
    ''' bDup defaults to 0 and result to -1, so a caller that omits result has no variable through
    ''' which to read it.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(455)> Sub DraMake3DPrimitive(ByRef target As Integer, ByRef n As Integer, Optional ByRef bDup As Short = 0, Optional ByRef result As Integer = -1)
    ''' <summary>
    ''' target and an xyz Integer precede the usual origin, angle, cs and ss. As in
    ''' DraRotateSelectedData, nStart is optional at 0.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(456)> Sub DraRotateSelectedDataXYZ(ByRef target As Integer, ByRef xyz As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double, Optional ByRef nStart As Integer = 0)
    <System.Runtime.InteropServices.DispId(457)> Sub DraDrawDirectionArrow(ByRef target As Integer, ByRef nStart As Integer, ByRef nEnd As Integer, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef bReverse As Integer, ByRef bDraw As Integer, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(458)> Sub DraDrawNormalArrow(ByRef cx As Double, ByRef cy As Double, ByRef cz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef bDraw As Short, ByRef result As Integer)
    ''' <summary>
    ''' Forty-four ByRef values: n, flag and the name, then ten values from Diffuse to rotate and
    ''' the OrgCoord triple. After that come four blocks of seven, for tex, alpha, bump and reflect,
    ''' each an enable Integer, a path String, width, height, SphereX and SphereY Doubles, and a
    ''' flag Integer. DraSetMaterial declares the same list.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(459)> Sub DraGetMaterial(ByRef n As Integer, ByRef flag As Integer, ByRef Name_Renamed As String, ByRef Diffuse As Integer, ByRef Specular As Integer, ByRef SpecularPow As Double, ByRef Ambient As Double, ByRef Emission As Integer, ByRef Permeate As Double, ByRef Reflect As Double, ByRef nShadow As Integer, ByRef Refract As Double, ByRef rotate As Integer, ByRef OrgCoordX As Double, ByRef OrgCoordY As Double, ByRef OrgCoordZ As Double, ByRef nTexEnable As Integer, ByRef texPath As String, ByRef texWidth As Double, ByRef texHeight As Double, ByRef texSphereX As Double, ByRef texSphereY As Double, ByRef texFlag As Integer, ByRef nAlphaEnable As Integer, ByRef alphaPath As String, ByRef alphaWidth As Double, ByRef alphaHeight As Double, ByRef alphaSphereX As Double, ByRef alphaSphereY As Double, ByRef alphaFlag As Integer, ByRef nBumpEnable As Integer, ByRef bumpPath As String, ByRef bumpWidth As Double, ByRef bumpHeight As Double, ByRef bumpSphereX As Double, ByRef bumpSphereY As Double, ByRef bumpFlag As Integer, ByRef nReflectEnable As Integer, ByRef reflectPath As String, ByRef reflectWidth As Double, ByRef reflectHeight As Double, ByRef reflectSphereX As Double, ByRef reflectSphereY As Double, ByRef reflectFlag As Integer)
    <System.Runtime.InteropServices.DispId(460)> Sub DraSetMaterial(ByRef n As Integer, ByRef flag As Integer, ByRef Name_Renamed As String, ByRef Diffuse As Integer, ByRef Specular As Integer, ByRef SpecularPow As Double, ByRef Ambient As Double, ByRef Emission As Integer, ByRef Permeate As Double, ByRef Reflect As Double, ByRef nShadow As Integer, ByRef Refract As Double, ByRef rotate As Integer, ByRef OrgCoordX As Double, ByRef OrgCoordY As Double, ByRef OrgCoordZ As Double, ByRef nTexEnable As Integer, ByRef texPath As String, ByRef texWidth As Double, ByRef texHeight As Double, ByRef texSphereX As Double, ByRef texSphereY As Double, ByRef texFlag As Integer, ByRef nAlphaEnable As Integer, ByRef alphaPath As String, ByRef alphaWidth As Double, ByRef alphaHeight As Double, ByRef alphaSphereX As Double, ByRef alphaSphereY As Double, ByRef alphaFlag As Integer, ByRef nBumpEnable As Integer, ByRef bumpPath As String, ByRef bumpWidth As Double, ByRef bumpHeight As Double, ByRef bumpSphereX As Double, ByRef bumpSphereY As Double, ByRef bumpFlag As Integer, ByRef nReflectEnable As Integer, ByRef reflectPath As String, ByRef reflectWidth As Double, ByRef reflectHeight As Double, ByRef reflectSphereX As Double, ByRef reflectSphereY As Double, ByRef reflectFlag As Integer)
    <System.Runtime.InteropServices.DispId(461)> Sub DraNewMaterial(ByRef n As Integer, ByRef result As Integer)
    ''' <summary>
    ''' DraSimpleCommand takes nID, para1, para2 and result. DraSimpleCommandString adds str1 and
    ''' str2 before result, DraSimpleCommand5 widens to para1 to para5 plus x1, y1, z1 and the two
    ''' strings, and DraSimple3DCommand takes nID, nPara and two xyz triples. Every form ends with
    ''' an Integer result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(462)> Sub DraSimpleCommand(ByRef nID As Integer, ByRef para1 As Integer, ByRef para2 As Integer, ByRef result As Integer)
    ''' <summary>
    ''' nTextPos precedes four x, y pairs: eight Doubles in all.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(463)> Sub DraGetTextCorner(ByRef nTextPos As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef x4 As Double, ByRef y4 As Double)
    ''' <summary>
    ''' getset and n lead, then the name, then bounds ordered xmax, ymax, zmax, xmin, ymin, zmin.
    ''' This is the reverse of the min-first order of DraGetMinmaxPrimitive.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(464)> Sub DraBlockDEF(ByRef getset As Integer, ByRef n As Integer, ByRef Name_Renamed As String, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double)
    <System.Runtime.InteropServices.DispId(465)> Sub DraRegisterBlockSelectedData(ByRef Name_Renamed As String, ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef n3D As Integer, ByRef result As Integer)
    ''' <summary>
    ''' DraInsertBlock3 keeps this list through rotate, then adds xrotate, yrotate and zscale before
    ''' result, so zscale sits after the two rotations rather than beside xscale and yscale.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(466)> Sub DraInsertBlock(ByRef blockName As String, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xscale As Double, ByRef yscale As Double, ByRef rotate As Double, ByRef result As Integer)
    ''' <summary>
    ''' Fifty-nine ByRef values: getset and no, then eleven attribute Integers, then l01 to l24, d01
    ''' to d18 and s01 to s04. The attribute run has no segment, so color follows layer directly,
    ''' one slot earlier than in DraGetAttribute. DraGetSetData5 at 480 repeats the list.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(467)> Sub DraGetSetData(ByRef getset As Integer, ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef l01 As Integer, ByRef l02 As Integer, ByRef l03 As Integer, ByRef l04 As Integer, ByRef l05 As Integer, ByRef l06 As Integer, ByRef l07 As Integer, ByRef l08 As Integer, ByRef l09 As Integer, ByRef l10 As Integer, ByRef l11 As Integer, ByRef l12 As Integer, ByRef l13 As Integer, ByRef l14 As Integer, ByRef l15 As Integer, ByRef l16 As Integer, ByRef l17 As Integer, ByRef l18 As Integer, ByRef l19 As Integer, ByRef l20 As Integer, ByRef l21 As Integer, ByRef l22 As Integer, ByRef l23 As Integer, ByRef l24 As Integer, ByRef d01 As Double, ByRef d02 As Double, ByRef d03 As Double, ByRef d04 As Double, ByRef d05 As Double, ByRef d06 As Double, ByRef d07 As Double, ByRef d08 As Double, ByRef d09 As Double, ByRef d10 As Double, ByRef d11 As Double, ByRef d12 As Double, ByRef d13 As Double, ByRef d14 As Double, ByRef d15 As Double, ByRef d16 As Double, ByRef d17 As Double, ByRef d18 As Double, ByRef s01 As String, ByRef s02 As String, ByRef s03 As String, ByRef s04 As String)
    ''' <summary>
    ''' DraSetEllipse and DraSetEArc lead with target and take xr, yr and rotate after x, y. The arc
    ''' form adds s and e after rotate, and both end with takasa, atumi and position.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(468)> Sub DraSetEllipse(ByRef target As Integer, ByRef x As Double, ByRef y As Double, ByRef xr As Double, ByRef yr As Double, ByRef rotate As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    <System.Runtime.InteropServices.DispId(469)> Sub DraSetEArc(ByRef target As Integer, ByRef x As Double, ByRef y As Double, ByRef xr As Double, ByRef yr As Double, ByRef rotate As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
    ''' <summary>
    ''' Only target, Path, symid, symflag, symlayer, x0 and y0 are required. Omitting the rest
    ''' passes z0 as 0.0, all three scales as 1.0, all three rotations as 0.0 and position as 0, so
    ''' a seven-argument call uses unit scale with no rotation.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(470)> Sub DraInsertSymbol(ByRef target As Integer, ByRef Path As String, ByRef symid As Integer, ByRef symflag As Integer, ByRef symlayer As Integer, ByRef x0 As Double, ByRef y0 As Double, Optional ByRef z0 As Double = 0.0, Optional ByRef xscale As Double = 1.0, Optional ByRef yscale As Double = 1.0, Optional ByRef zscale As Double = 1.0, Optional ByRef xrotate As Double = 0.0, Optional ByRef yrotate As Double = 0.0, Optional ByRef zrotate As Double = 0.0, Optional ByRef position As Integer = 0)
    ''' <summary>
    ''' Only target and Path are required. olayid, olayflag and olaylayer default to 0, x0, y0, z0
    ''' to 0.0, the scales to 1.0 and the rotations to 0.0.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(471)> Sub DraInsertOverlay(ByRef target As Integer, ByRef Path As String, Optional ByRef olayid As Integer = 0, Optional ByRef olayflag As Integer = 0, Optional ByRef olaylayer As Integer = 0, Optional ByRef x0 As Double = 0.0, Optional ByRef y0 As Double = 0.0, Optional ByRef z0 As Double = 0.0, Optional ByRef xscale As Double = 1.0, Optional ByRef yscale As Double = 1.0, Optional ByRef zscale As Double = 1.0, Optional ByRef xrotate As Double = 0.0, Optional ByRef yrotate As Double = 0.0, Optional ByRef zrotate As Double = 0.0, Optional ByRef position As Integer = 0)
    ''' <summary>
    ''' Also requires only target and Path. It has only xscale, yscale and a single zrotate, with
    ''' imageid, imageflag, tp and maskrgb defaulting to 0 ahead of the coordinates.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(472)> Sub DraInsertImage(ByRef target As Integer, ByRef Path As String, Optional ByRef imageid As Integer = 0, Optional ByRef imageflag As Integer = 0, Optional ByRef tp As Integer = 0, Optional ByRef maskrgb As Integer = 0, Optional ByRef x0 As Double = 0.0, Optional ByRef y0 As Double = 0.0, Optional ByRef z0 As Double = 0.0, Optional ByRef xscale As Double = 1.0, Optional ByRef yscale As Double = 1.0, Optional ByRef zrotate As Double = 0.0, Optional ByRef position As Integer = 0)
    ''' <summary>
    ''' Forty-one required values: target and nine Integers from dimid to dimno, twenty-six Doubles
    ''' from xdim1 to rtext, then genten, value, text, bMakeRefPackage and position. Here
    ''' bMakeRefPackage must be supplied, whereas DraInsertLeader makes it optional at -1.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(473)> Sub DraInsertDim(ByRef target As Integer, ByRef dimid As Integer, ByRef dimflag As Integer, ByRef dimflag2 As Integer, ByRef arrowstyle1 As Integer, ByRef arrowdir1 As Integer, ByRef arrowstyle2 As Integer, ByRef arrowdir2 As Integer, ByRef textpos As Integer, ByRef dimno As Integer, ByRef xdim1 As Double, ByRef ydim1 As Double, ByRef xdim2 As Double, ByRef ydim2 As Double, ByRef xext1 As Double, ByRef yext1 As Double, ByRef xext2 As Double, ByRef yext2 As Double, ByRef xdim0 As Double, ByRef ydim0 As Double, ByRef dimext1 As Double, ByRef dimext2 As Double, ByRef ext1offset As Double, ByRef ext2offset As Double, ByRef ext1ext As Double, ByRef ext2ext As Double, ByRef s1arr1 As Double, ByRef s2arr1 As Double, ByRef s1arr2 As Double, ByRef s2arr2 As Double, ByRef textoffset As Double, ByRef rotate As Double, ByRef oblique As Double, ByRef xtext As Double, ByRef ytext As Double, ByRef rtext As Double, ByRef genten As Integer, ByRef value As Double, ByRef text As String, ByRef bMakeRefPackage As Integer, ByRef position As Integer)
    ''' <summary>
    ''' nPoint precedes the single x1, y1 pair and xs, ys. After bMakeRefPackage, result is optional
    ''' with a default of 0.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(474)> Sub DraInsertLeader(ByRef target As Integer, ByRef leadid As Integer, ByRef leadflag As Integer, ByRef arrowstyle As Integer, ByRef textpos As Integer, ByRef nPoint As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef xs As Double, ByRef ys As Double, ByRef rotate As Double, ByRef sarr1 As Double, ByRef sarr2 As Double, ByRef xtext As Double, ByRef ytext As Double, ByRef rtext As Double, ByRef genten As Integer, ByRef text As String, Optional ByRef bMakeRefPackage As Integer = -1, Optional ByRef result As Integer = 0)
    <System.Runtime.InteropServices.DispId(475)> Sub DraInsertBlock3(ByRef blockName As String, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xscale As Double, ByRef yscale As Double, ByRef rotate As Double, ByRef xrotate As Double, ByRef yrotate As Double, ByRef zscale As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(476)> Sub DraCoordinates2(ByRef id As Integer, ByRef getset As Integer, ByRef px As Double, ByRef py As Double, ByRef pz As Double)
    ''' <summary>
    ''' Twelve Doubles in two sets, the 3-suffixed set first, each listing max before min for every
    ''' axis: xmax3, xmin3, ymax3, ymin3, zmax3, zmin3, then the same for the 2-suffixed set.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(477)> Sub DraGet2DMinMax(ByRef xmax3 As Double, ByRef xmin3 As Double, ByRef ymax3 As Double, ByRef ymin3 As Double, ByRef zmax3 As Double, ByRef zmin3 As Double, ByRef xmax2 As Double, ByRef xmin2 As Double, ByRef ymax2 As Double, ByRef ymin2 As Double, ByRef zmax2 As Double, ByRef zmin2 As Double)
    <System.Runtime.InteropServices.DispId(478)> Sub DraSimple3DCommand(ByRef nID As Integer, ByRef nPara As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(479)> Sub DraSimpleCommandString(ByRef nID As Integer, ByRef para1 As Integer, ByRef para2 As Integer, ByRef str1 As String, ByRef str2 As String, ByRef result As Integer)
    <System.Runtime.InteropServices.DispId(480)> Sub DraGetSetData5(ByRef getset As Integer, ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef l01 As Integer, ByRef l02 As Integer, ByRef l03 As Integer, ByRef l04 As Integer, ByRef l05 As Integer, ByRef l06 As Integer, ByRef l07 As Integer, ByRef l08 As Integer, ByRef l09 As Integer, ByRef l10 As Integer, ByRef l11 As Integer, ByRef l12 As Integer, ByRef l13 As Integer, ByRef l14 As Integer, ByRef l15 As Integer, ByRef l16 As Integer, ByRef l17 As Integer, ByRef l18 As Integer, ByRef l19 As Integer, ByRef l20 As Integer, ByRef l21 As Integer, ByRef l22 As Integer, ByRef l23 As Integer, ByRef l24 As Integer, ByRef d01 As Double, ByRef d02 As Double, ByRef d03 As Double, ByRef d04 As Double, ByRef d05 As Double, ByRef d06 As Double, ByRef d07 As Double, ByRef d08 As Double, ByRef d09 As Double, ByRef d10 As Double, ByRef d11 As Double, ByRef d12 As Double, ByRef d13 As Double, ByRef d14 As Double, ByRef d15 As Double, ByRef d16 As Double, ByRef d17 As Double, ByRef d18 As Double, ByRef s01 As String, ByRef s02 As String, ByRef s03 As String, ByRef s04 As String)
    <System.Runtime.InteropServices.DispId(481)> Sub DraSimpleCommand5(ByRef nID As Integer, ByRef para1 As Integer, ByRef para2 As Integer, ByRef para3 As Integer, ByRef para4 As Integer, ByRef para5 As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef str1 As String, ByRef str2 As String, ByRef result As Integer)




    ''' <summary>
    ''' Visual Basic names are case-insensitive, so the DRA spelling cannot set this member apart
    ''' from one spelled with Dra. Its list runs target, n, the name, five Integers from LightId to
    ''' Specular, Doubles from ShadowCoefficient through Intense, and an Integer result.
    ''' </summary>
    <System.Runtime.InteropServices.DispId(482)> Sub DRALightProperty(ByRef target As Integer, ByRef n As Integer, ByRef Name_Renamed As String, ByRef LightId As Integer, ByRef Enable As Integer, ByRef Shadow As Integer, ByRef Diffuse As Integer, ByRef Specular As Integer, ByRef ShadowCoefficient As Double, ByRef Ambient As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef a As Double, ByRef b As Double, ByRef kc As Double, ByRef kl As Double, ByRef kq As Double, ByRef Intense As Double, ByRef result As Integer)

End Interface
