' Declares, inside the DraOptCmd500 user control, two EventArgs types and a long set of delegate
' signatures through which values pass between the code that invokes a delegate and its handlers.
' The EventArgs classes copy their constructor arguments into public fields, so a handler can read
' and change them on the object itself. Most operations come as a pair: an EventHandler delegate
' whose parameters are all ByRef, so a handler can overwrite them and the invoker reads the new
' values back once the call returns, and a parameterless Handler delegate. No state is held and no
' logic runs here, so behaviour depends entirely on the code that invokes and handles these
' delegates.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Partial Public Class DraOptCmd500
	Inherits System.Windows.Forms.UserControl
	Implements DraOptCmd500Method
	
	''' <summary>
	''' Wraps one string for subscribers. ProgId fixes the COM programmatic identifier used if the
	''' class is registered for COM, and NotInheritable rules out subclasses, so the single field is
	''' the whole payload.
	''' </summary>
	<ProgId("DraGetStartDrvEventArgs_NET.DraGetStartDrvEventArgs")> Public NotInheritable Class DraGetStartDrvEventArgs
		Inherits System.EventArgs
		
		''' <summary>
		''' Public field rather than a property, so a handler reads and replaces it directly; a
		''' write stays in this object and does not reach the variable passed to the constructor.
		''' </summary>
		Public m_ProgramDrv As String
		
		''' <summary>
		''' The parameter is ByRef but is only read, so the caller's variable comes back unchanged.
		''' </summary>
		Sub New(ByRef m_ProgramDrv As String)
			MyBase.New()
			' Me. is required because the parameter has the same name as the field; without it the
			' statement would assign the parameter to itself and the field would stay Nothing.
			Me.m_ProgramDrv = m_ProgramDrv
		End Sub
		
	End Class
	
	''' <summary>
	''' Holds the same argument list, in the same order, as DraGCIN2EventHandler and
	''' DraGCINStartEventHandler, so variables gathered for those delegates can be forwarded
	''' positionally to this constructor.
	''' </summary>
	<ProgId("DraGCINStartEventArgs_NET.DraGCINStartEventArgs")> Public NotInheritable Class DraGCINStartEventArgs
		Inherits System.EventArgs
		
		''' <summary>
		''' Every member is a public field, so whoever receives the object can change any setting in
		''' place; nothing re-validates the values after construction.
		''' </summary>
		Public msg As String
		''' <summary>
		''' Short fields hold -32768 to 32767; with Option Strict Off an Integer assigned here is
		''' narrowed at run time and throws OverflowException when out of range.
		''' </summary>
		Public nSnap As Short
		Public nButtonUp As Short
		Public Cursor_Renamed As Integer
		Public Rubber As Integer
		Public nDrag As Integer
		''' <summary>
		''' Cursor, rubber and drag each get a color, style and width field in that same order, and
		''' the constructor fills them positionally, so reordering a group here without reordering
		''' the parameters would swap values silently.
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
		''' Double pair set together from sizeX and sizeY; nothing checks them for zero or negative
		''' values.
		''' </summary>
		Public sizeX As Double
		Public sizeY As Double
		''' <summary>
		''' StartX, StartY, EndX and EndY take the constructor parameters x0, y0, x1 and y1, so code
		''' written against the delegate parameter names must map them onto these field names.
		''' </summary>
		Public StartX As Double
		Public StartY As Double
		Public EndX As Double
		Public EndY As Double
		''' <summary>
		''' The last three fields are Short like nSnap and nButtonUp, while the cursor, rubber and
		''' drag settings are Integer; a caller mixing them up gets a narrowing conversion, not a
		''' compile error, under Option Strict Off.
		''' </summary>
		Public nCTRLIgnoreStrictSnap As Short
		Public nStream As Short
		Public nAutoDrag As Short
		
		''' <summary>
		''' Every parameter is ByRef but only read, so unlike a ByRef delegate call nothing written
		''' to the fields later flows back to the caller's variables. Arguments bind by position and
		''' many neighbours share a type, so a swapped pair such as RubberColor and RubberStyle
		''' compiles silently.
		''' </summary>
		Sub New(ByRef msg As String, ByRef nSnap As Short, ByRef nButtonUp As Short, ByRef Cursor_Renamed As Integer, ByRef Rubber As Integer, ByRef nDrag As Integer, ByRef CursorColor As Integer, ByRef CursorStyle As Integer, ByRef CursorWidth As Integer, ByRef RubberColor As Integer, ByRef RubberStyle As Integer, ByRef RubberWidth As Integer, ByRef DragColor As Integer, ByRef DragStyle As Integer, ByRef DragWidth As Integer, ByRef sizeX As Double, ByRef sizeY As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef nCTRLIgnoreStrictSnap As Short, ByRef nStream As Short, ByRef nAutoDrag As Short)
			MyBase.New()
			' Me. is needed on each assignment because every parameter except the four coordinates
			' has the same name as its field.
			Me.msg = msg
			Me.nSnap = nSnap
			Me.nButtonUp = nButtonUp
			Me.Cursor_Renamed = Cursor_Renamed
			Me.Rubber = Rubber
			Me.nDrag = nDrag
			Me.CursorColor = CursorColor
			Me.CursorStyle = CursorStyle
			Me.CursorWidth = CursorWidth
			Me.RubberColor = RubberColor
			Me.RubberStyle = RubberStyle
			Me.RubberWidth = RubberWidth
			Me.DragColor = DragColor
			Me.DragStyle = DragStyle
			Me.DragWidth = DragWidth
			Me.sizeX = sizeX
			Me.sizeY = sizeY
			' Coordinates are renamed on the way in: passing x0:=1.5, y0:=2, x1:=10, y1:=4 gives
			' StartX=1.5, StartY=2, EndX=10 and EndY=4.
			Me.StartX = x0
			Me.StartY = y0
			Me.EndX = x1
			Me.EndY = y1
			Me.nCTRLIgnoreStrictSnap = nCTRLIgnoreStrictSnap
			Me.nStream = nStream
			Me.nAutoDrag = nAutoDrag
		End Sub
		
	End Class
	
	''' <summary>
	''' All parameters are ByRef, so a handler can overwrite any of them and the invoker sees the
	''' new values after the call, with result as the slot for the handler's answer. When several
	''' handlers are attached they run in subscription order, each sees the previous one's writes,
	''' and the last write wins.
	''' </summary>
	Public Delegate Sub DRALightPropertyEventHandler(ByRef target As Integer, ByRef n As Integer, ByRef Name_Renamed As String, ByRef LightId As Integer, ByRef Enable As Integer, ByRef Shadow As Integer, ByRef Diffuse As Integer, ByRef Specular As Integer, ByRef ShadowCoefficient As Double, ByRef Ambient As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef a As Double, ByRef b As Double, ByRef kc As Double, ByRef kl As Double, ByRef kq As Double, ByRef Intense As Double, ByRef result As Integer)
	
	''' <summary>
	''' Parameterless companion: it carries no data, so anything the handler needs must come from
	''' state outside the call.
	''' </summary>
	Public Delegate Sub DRALightPropertyHandler()
	
	''' <summary>
	''' Six Doubles come first and the Integer position last; DraGetADoubleEventHandler carries the
	''' same six Doubles but puts its Integer first, so argument lists cannot be copied between the
	''' two.
	''' </summary>
	Public Delegate Sub DraAddADoubleEventHandler(ByRef d1 As Double, ByRef d2 As Double, ByRef d3 As Double, ByRef d4 As Double, ByRef d5 As Double, ByRef d6 As Double, ByRef position As Integer)
	
	Public Delegate Sub DraAddADoubleHandler()
	
	''' <summary>
	''' One ByRef Integer serves both directions: the invoker supplies n and reads back whatever the
	''' handlers left in it.
	''' </summary>
	Public Delegate Sub DraAddDataEventHandler(ByRef n As Integer)
	
	Public Delegate Sub DraAddDataHandler()
	
	''' <summary>
	''' The second parameter is spelled resulut; binding is positional, so a handler method may use
	''' any parameter name without effect.
	''' </summary>
	Public Delegate Sub DraAddDatatoWBZEventHandler(ByRef n As Integer, ByRef resulut As Integer)
	
	Public Delegate Sub DraAddDatatoWBZHandler()
	
	''' <summary>
	''' Same signature as DraAddWBZtoDataEventHandler, yet the two are distinct delegate types: an
	''' instance of one cannot be stored as the other and must be wrapped, for example New
	''' DraAddWBZtoDataEventHandler(AddressOf h.Invoke).
	''' </summary>
	Public Delegate Sub DraAddGCINDragtoDataEventHandler(ByRef bRef As Short, ByRef bDim As Short, ByRef bPac As Short, ByRef amount As Integer)
	
	Public Delegate Sub DraAddGCINDragtoDataHandler()
	
	Public Delegate Sub DraAddWBZtoDataEventHandler(ByRef bRef As Short, ByRef bDim As Short, ByRef bPac As Short, ByRef amount As Integer)
	
	Public Delegate Sub DraAddWBZtoDataHandler()
	
	''' <summary>
	''' OnOff is Integer but the second flag is Short; the lock variant below has the same types in
	''' the same order, so one method can be bound to both through AddressOf.
	''' </summary>
	Public Delegate Sub DraAllLayerEventHandler(ByRef OnOff As Integer, ByRef Disp As Short)
	
	Public Delegate Sub DraAllLayerHandler()
	
	Public Delegate Sub DraAllLayerLockEventHandler(ByRef OnOff As Integer, ByRef nDisp As Short)
	
	Public Delegate Sub DraAllLayerLockHandler()
	
	''' <summary>
	''' Both flags are Short, unlike the Integer OnOff in the layer delegates. An Integer variable
	''' passed ByRef here is copied in, narrowed and copied back under Option Strict Off, and can
	''' throw OverflowException when out of the Short range.
	''' </summary>
	Public Delegate Sub DraAllSelectEventHandler(ByRef bOnOff As Short, ByRef bDraw As Short)
	
	Public Delegate Sub DraAllSelectHandler()
	
	Public Delegate Sub DraAllSelectWBZEventHandler(ByRef OnOff As Short, ByRef Draw As Short)
	
	Public Delegate Sub DraAllSelectWBZHandler()
	
	''' <summary>
	''' result is Short here but Integer in delegates such as DraCheckArcInPolyEventHandler, so the
	''' variable an invoker passes should match each signature to avoid an implicit conversion on
	''' the way back.
	''' </summary>
	Public Delegate Sub DraAskLayerEventHandler(ByRef no As Integer, ByRef result As Short)
	
	Public Delegate Sub DraAskLayerHandler()
	
	Public Delegate Sub DraAskLayerLockEventHandler(ByRef no As Integer, ByRef result As Short)
	
	Public Delegate Sub DraAskLayerLockHandler()
	
	''' <summary>
	''' Twelve ByRef slots mixing Integer, Double and String, with result last; a handler that
	''' returns without writing result leaves the invoker's own initial value in place.
	''' </summary>
	Public Delegate Sub DraAtrfromDialogEventHandler(ByRef layer As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef Group As Integer, ByRef segment As Integer, ByRef Height_Renamed As Double, ByRef Thickness As Double, ByRef fillcolor As Integer, ByRef page As Integer, ByRef Name_Renamed As String, ByRef result As Short)
	
	Public Delegate Sub DraAtrfromDialogHandler()
	
	''' <summary>
	''' getset travels in the same call as the name and the six extents, so one signature covers
	''' both reading and writing; because each slot is ByRef a handler can fill Name_Renamed and the
	''' extents in place.
	''' </summary>
	Public Delegate Sub DraBlockDEFEventHandler(ByRef getset As Integer, ByRef n As Integer, ByRef Name_Renamed As String, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double)
	
	Public Delegate Sub DraBlockDEFHandler()
	
	''' <summary>
	''' Very long positional list of Integers, Doubles, Shorts and Strings; swapping two neighbours
	''' of the same type, such as two of the int slots, compiles without warning, so invocations
	''' should be checked against this order. Its first thirteen parameters match
	''' DraGetAttributeEventHandler exactly.
	''' </summary>
	Public Delegate Sub DraChangeDataEventHandler(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef h As Double, ByRef T As Double, ByRef r As Double, ByRef sdeg As Double, ByRef edeg As Double, ByRef fillcolor As Integer, ByRef fillrgb As Integer, ByRef text_Renamed As String, ByRef style As Short, ByRef genten As Short, ByRef cx1 As Double, ByRef cy1 As Double, ByRef cx2 As Double, ByRef cy2 As Double, ByRef kaiten As Double, ByRef dbl01 As Double, ByRef dbl02 As Double, ByRef dbl03 As Double, ByRef dbl04 As Double, ByRef dbl05 As Double, ByRef int01 As Short, ByRef int02 As Short, ByRef int03 As Short, ByRef int04 As Short, ByRef int05 As Short, ByRef int06 As Short, ByRef int07 As Short, ByRef int08 As Short, ByRef int09 As Short, ByRef int10 As Short, ByRef int11 As Short, ByRef int12 As Short, ByRef int13 As Short, ByRef int14 As Short, ByRef int15 As Short, ByRef int16 As Short, ByRef int17 As Short, ByRef int18 As Short, ByRef int19 As Short, ByRef int20 As Short, ByRef int21 As Short, ByRef atr01 As String)
	
	Public Delegate Sub DraChangeDataHandler()
	
	''' <summary>
	''' Identical parameter list to DraChangeDataEventHandler; one handler method can be bound to
	''' both with AddressOf, but an instance of one delegate type cannot be assigned to the other.
	''' </summary>
	Public Delegate Sub DraChangeDataWBZEventHandler(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef h As Double, ByRef T As Double, ByRef r As Double, ByRef sdeg As Double, ByRef edeg As Double, ByRef fillcolor As Integer, ByRef fillrgb As Integer, ByRef text_Renamed As String, ByRef style As Short, ByRef genten As Short, ByRef cx1 As Double, ByRef cy1 As Double, ByRef cx2 As Double, ByRef cy2 As Double, ByRef kaiten As Double, ByRef dbl01 As Double, ByRef dbl02 As Double, ByRef dbl03 As Double, ByRef dbl04 As Double, ByRef dbl05 As Double, ByRef int01 As Short, ByRef int02 As Short, ByRef int03 As Short, ByRef int04 As Short, ByRef int05 As Short, ByRef int06 As Short, ByRef int07 As Short, ByRef int08 As Short, ByRef int09 As Short, ByRef int10 As Short, ByRef int11 As Short, ByRef int12 As Short, ByRef int13 As Short, ByRef int14 As Short, ByRef int15 As Short, ByRef int16 As Short, ByRef int17 As Short, ByRef int18 As Short, ByRef int19 As Short, ByRef int20 As Short, ByRef int21 As Short, ByRef atr01 As String)
	
	Public Delegate Sub DraChangeDataWBZHandler()
	
	''' <summary>
	''' Both values are ByRef Integers, so a handler may change either, and the invoker must read
	''' them after the call if it relies on them.
	''' </summary>
	Public Delegate Sub DraChangeSelectedAtrEventHandler(ByRef AtrMode As Integer, ByRef AtrValue As Integer)
	
	Public Delegate Sub DraChangeSelectedAtrHandler()
	
	Public Delegate Sub DraChangeSelectedAtrWBZEventHandler(ByRef AtrMode As Integer, ByRef AtrValue As Integer)
	
	Public Delegate Sub DraChangeSelectedAtrWBZHandler()
	
	''' <summary>
	''' target and n select what is tested and result carries the outcome; all three are ByRef, so a
	''' handler can also alter the selectors the invoker reads back.
	''' </summary>
	Public Delegate Sub DraCheckArcInPolyEventHandler(ByRef target As Integer, ByRef n As Integer, ByRef result As Integer)
	
	Public Delegate Sub DraCheckArcInPolyHandler()
	
	''' <summary>
	''' result here is Short while n and FlagBit are Integer.
	''' </summary>
	Public Delegate Sub DraCheckFlagEventHandler(ByRef n As Integer, ByRef FlagBit As Integer, ByRef result As Short)
	
	Public Delegate Sub DraCheckFlagHandler()
	
	''' <summary>
	''' Order is the four selectors, then min x, y, z, then max x, y, z.
	''' </summary>
	Public Delegate Sub DraCheckMinmaxEventHandler(ByRef bLayer As Short, ByRef nStart As Integer, ByRef bArcCenter As Short, ByRef bBlockIns As Short, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)
	
	Public Delegate Sub DraCheckMinmaxHandler()
	
	''' <summary>
	''' Bounds here run xmax, xmin, ymax, ymin with no z, so an invocation copied from
	''' DraCheckMinmaxEventHandler would swap minimum and maximum with no compile error.
	''' </summary>
	Public Delegate Sub DraCheckMinmaxWBZEventHandler(ByRef bLayer As Short, ByRef nStart As Integer, ByRef xmax As Double, ByRef xmin As Double, ByRef ymax As Double, ByRef ymin As Double)
	
	Public Delegate Sub DraCheckMinmaxWBZHandler()
	
	''' <summary>
	''' A single point, ByRef so a handler can adjust it in place.
	''' </summary>
	Public Delegate Sub DraCheckMinmaxXYZEventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double)
	
	Public Delegate Sub DraCheckMinmaxXYZHandler()
	
	Public Delegate Sub DraCheckPackage2d3dEventHandler(ByRef n As Integer, ByRef result As Integer)
	
	Public Delegate Sub DraCheckPackage2d3dHandler()
	
	''' <summary>
	''' Both forms take no parameters and so have the same shape, but they remain distinct delegate
	''' types.
	''' </summary>
	Public Delegate Sub DraClearKeyBufEventHandler()
	
	Public Delegate Sub DraClearKeyBufHandler()
	
	''' <summary>
	''' nSelect and nCut are Integer here but Short in the rectangle variant below, so shared
	''' variables need a conversion for one of them.
	''' </summary>
	Public Delegate Sub DraClipByPolytoWBZEventHandler(ByRef ndata As Integer, ByRef nSelect As Integer, ByRef nCut As Integer, ByRef result As Integer)
	
	Public Delegate Sub DraClipByPolytoWBZHandler()
	
	''' <summary>
	''' Rectangle given as two corners x0,y0 and x1,y1; nSelect and nCut are Short, so an Integer
	''' above 32767 passed here overflows under Option Strict Off.
	''' </summary>
	Public Delegate Sub DraClipByRecttoWBZEventHandler(ByRef ndata As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef nSelect As Short, ByRef nCut As Short)
	
	Public Delegate Sub DraClipByRecttoWBZHandler()
	
	''' <summary>
	''' x, y and z are ByRef as well as result, so a handler could change the point, not only report
	''' on it.
	''' </summary>
	Public Delegate Sub DraClipCode3DEventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Integer)
	
	Public Delegate Sub DraClipCode3DHandler()
	
	''' <summary>
	''' Bounds come as x1, x2 then y1, y2, not as corner pairs; a box from (0,0) to (10,5) is passed
	''' as x1=0, x2=10, y1=0, y2=5, and passing corner order here would mix up the axes.
	''' </summary>
	Public Delegate Sub DraClipCodeEventHandler(ByRef x As Double, ByRef y As Double, ByRef x1 As Double, ByRef x2 As Double, ByRef y1 As Double, ByRef y2 As Double, ByRef result As Integer)
	
	Public Delegate Sub DraClipCodeHandler()
	
	''' <summary>
	''' Endpoints are ByRef, so a handler can replace them in place; the invoker must read the
	''' coordinates after the call, together with result.
	''' </summary>
	Public Delegate Sub DraClipLineEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef result As Integer)
	
	Public Delegate Sub DraClipLineHandler()
	
	''' <summary>
	''' The 3D form of the line signature: each endpoint gains a z value and result still comes
	''' last.
	''' </summary>
	Public Delegate Sub DraClipPersEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef result As Integer)
	
	Public Delegate Sub DraClipPersHandler()
	
	Public Delegate Sub DraCloseDrawinDocEventHandler()
	
	Public Delegate Sub DraCloseDrawinDocHandler()
	
	''' <summary>
	''' Identical parameter list to DraCoordinatesEventHandler; getset sits before the point, so one
	''' signature serves both reading and writing px, py and pz.
	''' </summary>
	Public Delegate Sub DraCoordinates2EventHandler(ByRef id As Integer, ByRef getset As Integer, ByRef px As Double, ByRef py As Double, ByRef pz As Double)
	
	Public Delegate Sub DraCoordinates2Handler()
	
	Public Delegate Sub DraCoordinatesEventHandler(ByRef id As Integer, ByRef getset As Integer, ByRef px As Double, ByRef py As Double, ByRef pz As Double)
	
	Public Delegate Sub DraCoordinatesHandler()
	
	''' <summary>
	''' The GCINDrag and WBZ copy delegates each take one ByRef Integer amount, so a handler can
	''' report a count back through it.
	''' </summary>
	Public Delegate Sub DraCopyGCINDragtoWBZEventHandler(ByRef amount As Integer)
	
	Public Delegate Sub DraCopyGCINDragtoWBZHandler()
	
	Public Delegate Sub DraCopySelectedDataWBZEventHandler(ByRef amount As Integer)
	
	Public Delegate Sub DraCopySelectedDataWBZHandler()
	
	Public Delegate Sub DraCopyWBZtoGCINDragEventHandler(ByRef amount As Integer)
	
	Public Delegate Sub DraCopyWBZtoGCINDragHandler()
	
	''' <summary>
	''' n is both input and output; the invoker reads it back after the handlers run.
	''' </summary>
	Public Delegate Sub DraCountOpenedDocEventHandler(ByRef n As Integer)
	
	Public Delegate Sub DraCountOpenedDocHandler()
	
	''' <summary>
	''' pDoc follows n and is also an Integer, so swapping the two compiles silently.
	''' </summary>
	Public Delegate Sub DraCountOpenedViewEventHandler(ByRef n As Integer, ByRef pDoc As Integer)
	
	Public Delegate Sub DraCountOpenedViewHandler()
	
	''' <summary>
	''' Four ByRef Doubles, two prefixed d and two prefixed w; which pair a handler fills is decided
	''' by the handler, not by this signature.
	''' </summary>
	Public Delegate Sub DraDWConvEventHandler(ByRef dx As Double, ByRef dy As Double, ByRef wx As Double, ByRef wy As Double)
	
	Public Delegate Sub DraDWConvHandler()
	
	''' <summary>
	''' text is ByRef, so a handler may replace the string the invoker holds.
	''' </summary>
	Public Delegate Sub DraDebugPrintEventHandler(ByRef text As String)
	
	Public Delegate Sub DraDebugPrintHandler()
	
	''' <summary>
	''' result is Short; n is Integer and could be changed by a handler as well.
	''' </summary>
	Public Delegate Sub DraDeleteDataEventHandler(ByRef n As Integer, ByRef result As Short)
	
	Public Delegate Sub DraDeleteDataHandler()
	
	Public Delegate Sub DraDeleteDataWBZEventHandler(ByRef n As Integer, ByRef result As Short)
	
	Public Delegate Sub DraDeleteDataWBZHandler()
	
	''' <summary>
	''' nStart is the only slot and is ByRef, so the invoker's starting value may be changed on
	''' return.
	''' </summary>
	Public Delegate Sub DraDeleteSelectedDataEventHandler(ByRef nStart As Integer)
	
	Public Delegate Sub DraDeleteSelectedDataHandler()
	
	Public Delegate Sub DraDemodateEventHandler(ByRef n As Integer, ByRef result As Integer)
	
	Public Delegate Sub DraDemodateHandler()
	
	Public Delegate Sub DraDrawCtrlBoxEventHandler(ByRef n As Integer, ByRef Draw As Short)
	
	Public Delegate Sub DraDrawCtrlBoxHandler()
	
	''' <summary>
	''' Three selector Integers, a direction vector, two flags and result; the flags are Integer
	''' here but bDraw is Short in DraDrawNormalArrowEventHandler.
	''' </summary>
	Public Delegate Sub DraDrawDirectionArrowEventHandler(ByRef target As Integer, ByRef nStart As Integer, ByRef nEnd As Integer, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef bReverse As Integer, ByRef bDraw As Integer, ByRef result As Integer)
	
	Public Delegate Sub DraDrawDirectionArrowHandler()
	
	Public Delegate Sub DraDrawHighlightEventHandler(ByRef n As Integer, ByRef bDraw As Short)
	
	Public Delegate Sub DraDrawHighlightHandler()
	
	Public Delegate Sub DraDrawNormalArrowEventHandler(ByRef cx As Double, ByRef cy As Double, ByRef cz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef bDraw As Short, ByRef result As Integer)
	
	Public Delegate Sub DraDrawNormalArrowHandler()
	
	Public Delegate Sub DraDrawObjectEventHandler(ByRef n As Integer, ByRef bDraw As Short)
	
	Public Delegate Sub DraDrawObjectHandler()
	
	''' <summary>
	''' bReverse and bDraw are Integer here, unlike the Short bDraw used by the other draw
	''' delegates.
	''' </summary>
	Public Delegate Sub DraDrawReverseArrowEventHandler(ByRef n As Integer, ByRef bReverse As Integer, ByRef bDraw As Integer, ByRef result As Integer)
	
	Public Delegate Sub DraDrawReverseArrowHandler()
	
	''' <summary>
	''' nStart comes last here, after the two Short flags.
	''' </summary>
	Public Delegate Sub DraDrawSelectedDataEventHandler(ByRef bHighLight As Short, ByRef bDraw As Short, ByRef nStart As Integer)
	
	Public Delegate Sub DraDrawSelectedDataHandler()
	
	Public Delegate Sub DraDrawWBZEventHandler(ByRef n As Integer, ByRef bDraw As Short)
	
	Public Delegate Sub DraDrawWBZHandler()
	
	Public Delegate Sub DraDumpDataEventHandler(ByRef target As Integer)
	
	Public Delegate Sub DraDumpDataHandler()
	
	''' <summary>
	''' id is ByRef Integer; a handler may write to it.
	''' </summary>
	Public Delegate Sub DraExecCommandEventHandler(ByRef id As Integer)
	
	Public Delegate Sub DraExecCommandHandler()
	
	Public Delegate Sub DraExitCommandEventHandler()
	
	Public Delegate Sub DraExitCommandHandler()
	
	''' <summary>
	''' nPoint Integer followed by a Short Snap.
	''' </summary>
	Public Delegate Sub DraFromDrawingStartEventHandler(ByRef nPoint As Integer, ByRef Snap As Short)
	
	Public Delegate Sub DraFromDrawingStartHandler()
	
	''' <summary>
	''' Same positional list as DraGCINStartEventHandler and the DraGCINStartEventArgs constructor.
	''' Because this delegate is ByRef and the constructor copies, handler writes reach the
	''' invoker's variables only through the delegate form, not through the EventArgs object.
	''' </summary>
	Public Delegate Sub DraGCIN2EventHandler(ByRef msg As String, ByRef nSnap As Short, ByRef nButtonUp As Short, ByRef Cursor_Renamed As Integer, ByRef Rubber As Integer, ByRef nDrag As Integer, ByRef CursorColor As Integer, ByRef CursorStyle As Integer, ByRef CursorWidth As Integer, ByRef RubberColor As Integer, ByRef RubberStyle As Integer, ByRef RubberWidth As Integer, ByRef DragColor As Integer, ByRef DragStyle As Integer, ByRef DragWidth As Integer, ByRef sizeX As Double, ByRef sizeY As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef nCTRLIgnoreStrictSnap As Short, ByRef nStream As Short, ByRef nAutoDrag As Short)
	
	Public Delegate Sub DraGCIN2Handler()
	
	''' <summary>
	''' Identical list to DraGCIN2EventHandler; an instance of one type cannot be assigned to the
	''' other without wrapping.
	''' </summary>
	Public Delegate Sub DraGCINStartEventHandler(ByRef msg As String, ByRef nSnap As Short, ByRef nButtonUp As Short, ByRef Cursor_Renamed As Integer, ByRef Rubber As Integer, ByRef nDrag As Integer, ByRef CursorColor As Integer, ByRef CursorStyle As Integer, ByRef CursorWidth As Integer, ByRef RubberColor As Integer, ByRef RubberStyle As Integer, ByRef RubberWidth As Integer, ByRef DragColor As Integer, ByRef DragStyle As Integer, ByRef DragWidth As Integer, ByRef sizeX As Double, ByRef sizeY As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef nCTRLIgnoreStrictSnap As Short, ByRef nStream As Short, ByRef nAutoDrag As Short)
	
	Public Delegate Sub DraGCINStartHandler()
	
	Public Delegate Sub DraGRectangleDraftEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double)
	
	Public Delegate Sub DraGRectangleDraftHandler()
	
	''' <summary>
	''' Twelve Doubles ordered max then min for x, y and z, first the set suffixed 3, then the set
	''' suffixed 2.
	''' </summary>
	Public Delegate Sub DraGet2DMinMaxEventHandler(ByRef xmax3 As Double, ByRef xmin3 As Double, ByRef ymax3 As Double, ByRef ymin3 As Double, ByRef zmax3 As Double, ByRef zmin3 As Double, ByRef xmax2 As Double, ByRef xmin2 As Double, ByRef ymax2 As Double, ByRef ymin2 As Double, ByRef zmax2 As Double, ByRef zmin2 As Double)
	
	Public Delegate Sub DraGet2DMinMaxHandler()
	
	Public Delegate Sub DraGet4EventHandler(ByRef id As Integer, ByRef lparam As Integer)
	
	Public Delegate Sub DraGet4Handler()
	
	''' <summary>
	''' n comes first here, whereas DraAddADoubleEventHandler puts its Integer last after the same
	''' six Doubles.
	''' </summary>
	Public Delegate Sub DraGetADoubleEventHandler(ByRef n As Integer, ByRef d1 As Double, ByRef d2 As Double, ByRef d3 As Double, ByRef d4 As Double, ByRef d5 As Double, ByRef d6 As Double)
	
	Public Delegate Sub DraGetADoubleHandler()
	
	Public Delegate Sub DraGetActiveAtrEventHandler(ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef Group As Integer)
	
	Public Delegate Sub DraGetActiveAtrHandler()
	
	''' <summary>
	''' Two strings and a Short result, all ByRef so a handler fills both titles in place.
	''' </summary>
	Public Delegate Sub DraGetActiveDrawinTitleEventHandler(ByRef DocTitle As String, ByRef VwTitle As String, ByRef result As Short)
	
	Public Delegate Sub DraGetActiveDrawinTitleHandler()
	
	Public Delegate Sub DraGetAllDocumentEventHandler(ByRef n As Integer)
	
	Public Delegate Sub DraGetAllDocumentHandler()
	
	Public Delegate Sub DraGetAllViewEventHandler(ByRef n As Integer, ByRef pDoc As Integer)
	
	Public Delegate Sub DraGetAllViewHandler()
	
	''' <summary>
	''' Four inputs x0, y0, r and d come before the two output slots x and y; all six are ByRef.
	''' </summary>
	Public Delegate Sub DraGetArcPointEventHandler(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef d As Double, ByRef x As Double, ByRef y As Double)
	
	Public Delegate Sub DraGetArcPointHandler()
	
	Public Delegate Sub DraGetAreaPrimitiveEventHandler(ByRef n As Integer, ByRef area As Double)
	
	Public Delegate Sub DraGetAreaPrimitiveHandler()
	
	Public Delegate Sub DraGetAreaPrimitiveWBZEventHandler(ByRef n As Integer, ByRef area As Double)
	
	Public Delegate Sub DraGetAreaPrimitiveWBZHandler()
	
	''' <summary>
	''' Both the key code and the result are Short, so an Integer key code passed ByRef is narrowed
	''' under Option Strict Off.
	''' </summary>
	Public Delegate Sub DraGetAsyncKeyStateEventHandler(ByRef nVirtKey As Short, ByRef result As Short)
	
	Public Delegate Sub DraGetAsyncKeyStateHandler()
	
	''' <summary>
	''' DraGetAtributeEventHandler, DraGetAttributeEventHandler and DraGetAttributeWBZEventHandler
	''' share one parameter list, the same thirteen slots that open DraChangeDataEventHandler, so
	''' one handler method can serve all of them through AddressOf.
	''' </summary>
	Public Delegate Sub DraGetAtributeEventHandler(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
	
	Public Delegate Sub DraGetAtributeHandler()
	
	Public Delegate Sub DraGetAttributeEventHandler(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
	
	Public Delegate Sub DraGetAttributeHandler()
	
	Public Delegate Sub DraGetAttributeWBZEventHandler(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
	
	Public Delegate Sub DraGetAttributeWBZHandler()
	
	''' <summary>
	''' Each single-parameter getter from here on passes one ByRef slot that the handler writes for
	''' the invoker to read afterwards; the slot's type (Integer, Short, Double or String) should
	''' match the invoker's variable, or VB inserts a conversion on both the way in and the way
	''' back.
	''' </summary>
	Public Delegate Sub DraGetBackColorEventHandler(ByRef m_BackColor As Integer)
	
	Public Delegate Sub DraGetBackColorHandler()
	
	Public Delegate Sub DraGetCColorEventHandler(ByRef color As Integer)
	
	Public Delegate Sub DraGetCColorHandler()
	
	Public Delegate Sub DraGetCFillColorEventHandler(ByRef cFillColor As Integer)
	
	Public Delegate Sub DraGetCFillColorHandler()
	
	Public Delegate Sub DraGetCFillRGBEventHandler(ByRef cFillRGB As Integer)
	
	Public Delegate Sub DraGetCFillRGBHandler()
	
	Public Delegate Sub DraGetCGroupEventHandler(ByRef Group As Integer)
	
	Public Delegate Sub DraGetCGroupHandler()
	
	Public Delegate Sub DraGetCHeightEventHandler(ByRef Height_Renamed As Double)
	
	Public Delegate Sub DraGetCHeightHandler()
	
	Public Delegate Sub DraGetCLTypeEventHandler(ByRef ltype As Integer)
	
	Public Delegate Sub DraGetCLTypeHandler()
	
	Public Delegate Sub DraGetCLayerEventHandler(ByRef layer As Integer)
	
	Public Delegate Sub DraGetCLayerHandler()
	
	Public Delegate Sub DraGetCSegmentEventHandler(ByRef seg As Integer)
	
	Public Delegate Sub DraGetCSegmentHandler()
	
	Public Delegate Sub DraGetCThicknessEventHandler(ByRef thick As Double)
	
	Public Delegate Sub DraGetCThicknessHandler()
	
	Public Delegate Sub DraGetCWidthEventHandler(ByRef width_Renamed As Integer)
	
	Public Delegate Sub DraGetCWidthHandler()
	
	''' <summary>
	''' Order is xcl, ycb, xcr, yct, alternating x and y.
	''' </summary>
	Public Delegate Sub DraGetClippingRectEventHandler(ByRef xcl As Double, ByRef ycb As Double, ByRef xcr As Double, ByRef yct As Double)
	
	Public Delegate Sub DraGetClippingRectHandler()
	
	''' <summary>
	''' Six Integers then the name; no and the output values are all ByRef.
	''' </summary>
	Public Delegate Sub DraGetColorStrEventHandler(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef rgb_Renamed As Integer, ByRef rgbOutput As Integer, ByRef Name_Renamed As String)
	
	Public Delegate Sub DraGetColorStrHandler()
	
	''' <summary>
	''' x, y and sw come before the two outputs rgb_Renamed and no.
	''' </summary>
	Public Delegate Sub DraGetColorfromDialogEventHandler(ByRef x As Integer, ByRef y As Integer, ByRef sw As Integer, ByRef rgb_Renamed As Integer, ByRef no As Integer)
	
	Public Delegate Sub DraGetColorfromDialogHandler()
	
	Public Delegate Sub DraGetCtrlBoxEventHandler(ByRef m_CtrlBox As Short)
	
	Public Delegate Sub DraGetCtrlBoxHandler()
	
	Public Delegate Sub DraGetCtrlColorEventHandler(ByRef m_CtrlColor As Integer)
	
	Public Delegate Sub DraGetCtrlColorHandler()
	
	''' <summary>
	''' Long text attribute list: one Short style, five Doubles, a run of Shorts and the font name
	''' String last; positional binding makes the order binding for every invoker.
	''' </summary>
	Public Delegate Sub DraGetCurrentTextAtrEventHandler(ByRef style As Short, ByRef ts_takasa As Double, ByRef ts_haba As Double, ByRef ts_kankaku As Double, ByRef ts_katamuki As Double, ByRef ts_pitch As Double, ByRef ts_fonttype As Short, ByRef ts_rectflag As Short, ByRef ts_pitchflag As Short, ByRef ts_pointflag As Short, ByRef ts_scaleflag As Short, ByRef ts_tateflag As Short, ByRef ts_charset As Short, ByRef ts_family As Short, ByRef ts_italic As Short, ByRef ts_bold As Short, ByRef ts_underline As Short, ByRef ts_strikeout As Short, ByRef ts_unit As Short, ByRef ts_unitdisp As Short, ByRef ts_item As Short, ByRef ts_hi5 As Short, ByRef ts_textflag As Short, ByRef ts_dgsymbol As Short, ByRef ts_decsymbol As Short, ByRef ts_nodg As Short, ByRef ts_nodec As Short, ByRef ts_Fontname As String)
	
	Public Delegate Sub DraGetCurrentTextAtrHandler()
	
	Public Delegate Sub DraGetCursorColorEventHandler(ByRef m_CursorColor As Integer)
	
	Public Delegate Sub DraGetCursorColorHandler()
	
	Public Delegate Sub DraGetDimDraftEventHandler(ByRef nDimDraft As Short)
	
	Public Delegate Sub DraGetDimDraftHandler()
	
	Public Delegate Sub DraGetDocumentEventHandler(ByRef pDoc As Integer)
	
	Public Delegate Sub DraGetDocumentHandler()
	
	''' <summary>
	''' ID is ByRef too, so a handler could change the identifier as well as write dd.
	''' </summary>
	Public Delegate Sub DraGetDoubleEventHandler(ByRef ID As Integer, ByRef dd As Double)
	
	Public Delegate Sub DraGetDoubleHandler()
	
	Public Delegate Sub DraGetDraSerialEventHandler(ByRef Serial As String)
	
	Public Delegate Sub DraGetDraSerialHandler()
	
	''' <summary>
	''' Same single ByRef String slot as its Handler partner.
	''' </summary>
	Public Delegate Sub DraGetDraVersionEventHandler(ByRef ver As String)
	
	''' <summary>
	''' DraGetDraVersionHandler is the only Handler delegate in this file that takes a parameter, so
	''' code treating every Handler as parameterless must handle it separately.
	''' </summary>
	Public Delegate Sub DraGetDraVersionHandler(ByRef ver As String)
	
	Public Delegate Sub DraGetDraftAngleEventHandler(ByRef m_DraftAngle As Double)
	
	Public Delegate Sub DraGetDraftAngleHandler()
	
	Public Delegate Sub DraGetDraftEnableEventHandler(ByRef m_DraftEnable As Short)
	
	Public Delegate Sub DraGetDraftEnableHandler()
	
	Public Delegate Sub DraGetDraftObjectEventHandler(ByRef DraftObject As Integer)
	
	Public Delegate Sub DraGetDraftObjectHandler()
	
	Public Delegate Sub DraGetDrawOREventHandler(ByRef m_DrawOR As Short)
	
	Public Delegate Sub DraGetDrawORHandler()
	
	Public Delegate Sub DraGetESCCheckEventHandler(ByRef m_nESCCheck As Integer)
	
	Public Delegate Sub DraGetESCCheckHandler()
	
	Public Delegate Sub DraGetEditCheckEventHandler(ByRef nEditCheck As Short)
	
	Public Delegate Sub DraGetEditCheckHandler()
	
	Public Delegate Sub DraGetFillPolyEventHandler(ByRef m_FillPoly As Short)
	
	Public Delegate Sub DraGetFillPolyHandler()
	
	Public Delegate Sub DraGetFontWidthEventHandler(ByRef m_bFontWidth As Short)
	
	Public Delegate Sub DraGetFontWidthHandler()
	
	''' <summary>
	''' Integer mouse values first, then three groups of four Doubles, then sw, two flag Integers,
	''' key and the string last.
	''' </summary>
	Public Delegate Sub DraGetGCIN2ValueEventHandler(ByRef mcx As Integer, ByRef mcy As Integer, ByRef mcxUp As Integer, ByRef mcyUp As Integer, ByRef gcx As Double, ByRef gcy As Double, ByRef gcxUp As Double, ByRef gcyUp As Double, ByRef dcx As Double, ByRef dcy As Double, ByRef dcxUp As Double, ByRef dcyUp As Double, ByRef sw As Integer, ByRef nFlags As Integer, ByRef nFlagsUp As Integer, ByRef key As Integer, ByRef str_Renamed As String)
	
	Public Delegate Sub DraGetGCIN2ValueHandler()
	
	Public Delegate Sub DraGetGridColorEventHandler(ByRef m_GridColor As Integer)
	
	Public Delegate Sub DraGetGridColorHandler()
	
	Public Delegate Sub DraGetGridDispEventHandler(ByRef m_GridDisp As Short)
	
	Public Delegate Sub DraGetGridDispHandler()
	
	Public Delegate Sub DraGetHighColorEventHandler(ByRef m_BackColor As Integer)
	
	Public Delegate Sub DraGetHighColorHandler()
	
	Public Delegate Sub DraGetHighLightEventHandler(ByRef m_HighLight As Short)
	
	Public Delegate Sub DraGetHighLightHandler()
	
	Public Delegate Sub DraGetIconSizeEventHandler(ByRef IconSize As Integer)
	
	Public Delegate Sub DraGetIconSizeHandler()
	
	Public Delegate Sub DraGetIdleSelEventHandler(ByRef m_IdleSel As Short)
	
	Public Delegate Sub DraGetIdleSelHandler()
	
	Public Delegate Sub DraGetInitDrawingEventHandler(ByRef m_InitDrawing As String)
	
	Public Delegate Sub DraGetInitDrawingHandler()
	
	''' <summary>
	''' ID is Integer while the value slot is Short, unlike DraGetDoubleEventHandler whose value
	''' slot is Double.
	''' </summary>
	Public Delegate Sub DraGetIntegerEventHandler(ByRef ID As Integer, ByRef m_Modal As Short)
	
	Public Delegate Sub DraGetIntegerHandler()
	
	''' <summary>
	''' Inputs for both arcs come first, then two output points rx1,ry1 and rx2,ry2, then result.
	''' </summary>
	Public Delegate Sub DraGetInterArcArcEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef r1 As Double, ByRef s1 As Double, ByRef e1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef r2 As Double, ByRef s2 As Double, ByRef e2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
	
	Public Delegate Sub DraGetInterArcArcHandler()
	
	''' <summary>
	''' Same parameter list as DraGetInterArcSegmentEventHandler; one handler method can be bound to
	''' either.
	''' </summary>
	Public Delegate Sub DraGetInterArcLineEventHandler(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
	
	Public Delegate Sub DraGetInterArcLineHandler()
	
	Public Delegate Sub DraGetInterArcSegmentEventHandler(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
	
	Public Delegate Sub DraGetInterArcSegmentHandler()
	
	''' <summary>
	''' Circle inputs x1, y1, r1 precede the arc inputs, then the two output points and result.
	''' </summary>
	Public Delegate Sub DraGetInterCircleArcEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef r1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef r2 As Double, ByRef s2 As Double, ByRef e2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
	
	Public Delegate Sub DraGetInterCircleArcHandler()
	
	''' <summary>
	''' Two circles as centre and radius, then two output points and result.
	''' </summary>
	Public Delegate Sub DraGetInterCircleCircleEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef r1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef r2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
	
	Public Delegate Sub DraGetInterCircleCircleHandler()
	
	''' <summary>
	''' Same parameter list as DraGetInterCircleSegmentEventHandler.
	''' </summary>
	Public Delegate Sub DraGetInterCircleLineEventHandler(ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
	
	Public Delegate Sub DraGetInterCircleLineHandler()
	
	Public Delegate Sub DraGetInterCircleSegmentEventHandler(ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
	
	Public Delegate Sub DraGetInterCircleSegmentHandler()
	
	''' <summary>
	''' Four 3D points in, one point x, y, z out, then result.
	''' </summary>
	Public Delegate Sub DraGetIntersection3EventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef z3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef z4 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Integer)
	
	Public Delegate Sub DraGetIntersection3Handler()
	
	''' <summary>
	''' 2D form of the previous signature: four input points, one output point and result.
	''' </summary>
	Public Delegate Sub DraGetIntersectionEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef x As Double, ByRef y As Double, ByRef result As Integer)
	
	Public Delegate Sub DraGetIntersectionHandler()
	
	Public Delegate Sub DraGetKeepSelEventHandler(ByRef m_KeepSel As Short)
	
	Public Delegate Sub DraGetKeepSelHandler()
	
	''' <summary>
	''' The EventHandler form is DraGetKeyEventEventHandler and its partner is
	''' DraGetKeyEventHandler, so pairing delegates by suffix needs the doubled word.
	''' </summary>
	Public Delegate Sub DraGetKeyEventEventHandler(ByRef bGetKeyEvent As Short)
	
	Public Delegate Sub DraGetKeyEventHandler()
	
	''' <summary>
	''' Integers first, then two Doubles, then the name; every slot is ByRef.
	''' </summary>
	Public Delegate Sub DraGetLayerStrEventHandler(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef Priority As Integer, ByRef ColorNo As Integer, ByRef LTypeNo As Integer, ByRef Height_Renamed As Double, ByRef Thickness As Double, ByRef Name_Renamed As String)
	
	Public Delegate Sub DraGetLayerStrHandler()
	
	Public Delegate Sub DraGetLayerfromDialogEventHandler(ByRef x As Integer, ByRef y As Integer, ByRef no As Integer)
	
	Public Delegate Sub DraGetLayerfromDialogHandler()
	
	Public Delegate Sub DraGetLengthPrimitiveEventHandler(ByRef n As Integer, ByRef length As Double)
	
	Public Delegate Sub DraGetLengthPrimitiveHandler()
	
	Public Delegate Sub DraGetLengthPrimitiveWBZEventHandler(ByRef n As Integer, ByRef length As Double)
	
	Public Delegate Sub DraGetLengthPrimitiveWBZHandler()
	
	''' <summary>
	''' Fourteen pen Integers, Pen00 through Pen13, sit between PenStyle and the name.
	''' </summary>
	Public Delegate Sub DraGetLtypeStrEventHandler(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenStyle As Integer, ByRef Pen00 As Integer, ByRef Pen01 As Integer, ByRef Pen02 As Integer, ByRef Pen03 As Integer, ByRef Pen04 As Integer, ByRef Pen05 As Integer, ByRef Pen06 As Integer, ByRef Pen07 As Integer, ByRef Pen08 As Integer, ByRef Pen09 As Integer, ByRef Pen10 As Integer, ByRef Pen11 As Integer, ByRef Pen12 As Integer, ByRef Pen13 As Integer, ByRef Name_Renamed As String)
	
	Public Delegate Sub DraGetLtypeStrHandler()
	
	Public Delegate Sub DraGetLtypefromDialogEventHandler(ByRef x As Integer, ByRef y As Integer, ByRef no As Integer)
	
	Public Delegate Sub DraGetLtypefromDialogHandler()
	
	Public Delegate Sub DraGetMSelectInCmdEventHandler(ByRef m_MSelectInCmd As Short)
	
	Public Delegate Sub DraGetMSelectInCmdHandler()
	
	''' <summary>
	''' After the shared material values, four groups repeat one layout: enable Integer, path
	''' String, width, height, sphereX and sphereY Doubles, then a flag Integer, in the order tex,
	''' alpha, bump, reflect.
	''' </summary>
	Public Delegate Sub DraGetMaterialEventHandler(ByRef n As Integer, ByRef flag As Integer, ByRef Name_Renamed As String, ByRef Diffuse As Integer, ByRef Specular As Integer, ByRef SpecularPow As Double, ByRef Ambient As Double, ByRef Emission As Integer, ByRef Permeate As Double, ByRef Reflect As Double, ByRef nShadow As Integer, ByRef Refract As Double, ByRef rotate As Integer, ByRef OrgCoordX As Double, ByRef OrgCoordY As Double, ByRef OrgCoordZ As Double, ByRef nTexEnable As Integer, ByRef texPath As String, ByRef texWidth As Double, ByRef texHeight As Double, ByRef texSphereX As Double, ByRef texSphereY As Double, ByRef texFlag As Integer, ByRef nAlphaEnable As Integer, ByRef alphaPath As String, ByRef alphaWidth As Double, ByRef alphaHeight As Double, ByRef alphaSphereX As Double, ByRef alphaSphereY As Double, ByRef alphaFlag As Integer, ByRef nBumpEnable As Integer, ByRef bumpPath As String, ByRef bumpWidth As Double, ByRef bumpHeight As Double, ByRef bumpSphereX As Double, ByRef bumpSphereY As Double, ByRef bumpFlag As Integer, ByRef nReflectEnable As Integer, ByRef reflectPath As String, ByRef reflectWidth As Double, ByRef reflectHeight As Double, ByRef reflectSphereX As Double, ByRef reflectSphereY As Double, ByRef reflectFlag As Integer)
	
	Public Delegate Sub DraGetMaterialHandler()
	
	''' <summary>
	''' The fifth Double sits between zmin and ymax and is named p4; binding is positional, so
	''' invokers pass the value for that position whatever the name.
	''' </summary>
	Public Delegate Sub DraGetMinmaxPrimitiveEventHandler(ByRef n As Integer, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef p4 As Double, ByRef ymax As Double, ByRef zmax As Double, ByRef bArcCenter As Short, ByRef bBlockIns As Short)
	
	Public Delegate Sub DraGetMinmaxPrimitiveHandler()
	
	''' <summary>
	''' nStart comes last here, after the min and max values.
	''' </summary>
	Public Delegate Sub DraGetMinmaxSelectedEventHandler(ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double, ByRef nStart As Integer)
	
	Public Delegate Sub DraGetMinmaxSelectedHandler()
	
	Public Delegate Sub DraGetMouseEventEventHandler(ByRef bGetMouseEvent As Short)
	
	Public Delegate Sub DraGetMouseEventHandler()
	
	''' <summary>
	''' n and result are both Integer, so swapping them compiles without warning.
	''' </summary>
	Public Delegate Sub DraGetNdataEventHandler(ByRef n As Integer, ByRef result As Integer)
	
	Public Delegate Sub DraGetNdataHandler()
	
	Public Delegate Sub DraGetNdataWBZEventHandler(ByRef n As Integer, ByRef result As Integer)
	
	Public Delegate Sub DraGetNdataWBZHandler()
	
	''' <summary>
	''' target and n select the item; DraGetNormalVectorEventHandler below takes a single ndata
	''' instead.
	''' </summary>
	Public Delegate Sub DraGetNormalVector2EventHandler(ByRef target As Integer, ByRef n As Integer, ByRef rx As Double, ByRef ry As Double, ByRef rz As Double)
	
	Public Delegate Sub DraGetNormalVector2Handler()
	
	Public Delegate Sub DraGetNormalVectorEventHandler(ByRef ndata As Integer, ByRef rx As Double, ByRef ry As Double, ByRef rz As Double)
	
	Public Delegate Sub DraGetNormalVectorHandler()
	
	''' <summary>
	''' Origin returned as an x,y pair of ByRef Doubles.
	''' </summary>
	Public Delegate Sub DraGetOrgEventHandler(ByRef m_xOrg As Double, ByRef m_yOrg As Double)
	
	Public Delegate Sub DraGetOrgHandler()
	
	Public Delegate Sub DraGetPaintOREventHandler(ByRef m_PaintOR As Short)
	
	Public Delegate Sub DraGetPaintORHandler()
	
	Public Delegate Sub DraGetPaperDirectionEventHandler(ByRef m_PaperDirection As Integer)
	
	Public Delegate Sub DraGetPaperDirectionHandler()
	
	''' <summary>
	''' Paper origin and paper size each come as an X then Y Double pair.
	''' </summary>
	Public Delegate Sub DraGetPaperOrgEventHandler(ByRef m_PaperOrgX As Double, ByRef m_PaperOrgY As Double)
	
	Public Delegate Sub DraGetPaperOrgHandler()
	
	Public Delegate Sub DraGetPaperSizeEventHandler(ByRef m_PaperSizeX As Double, ByRef m_PaperSizeY As Double)
	
	Public Delegate Sub DraGetPaperSizeHandler()
	
	''' <summary>
	''' One ByRef Integer slot, written by the handler and read back by the invoker after the call.
	''' </summary>
	Public Delegate Sub DraGetPaperTypeEventHandler(ByRef m_PaperType As Integer)
	
End Class
