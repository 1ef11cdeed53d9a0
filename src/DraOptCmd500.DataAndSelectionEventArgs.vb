' Declares data-only EventArgs subclasses nested in the DraOptCmd500 user control. Each
' constructor copies its parameters one-to-one into public fields of the same name and does
' nothing else: no value is validated, converted or derived, so every range and meaning is set by
' the code that builds or reads the object. The fields stay public and writable after
' construction, so code holding an instance can read inputs from it and also leave results in
' fields such as result, m_nSelect or the min/max bounds. Two wide record shapes recur, one with a
' leading n and one with a trailing position. Every class except the partial
' DraGetDataWBZEventArgs carries a ProgId for COM registration.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Partial Public Class DraOptCmd500
Inherits System.Windows.Forms.UserControl
	
    Partial Public NotInheritable Class DraGetDataWBZEventArgs
        Inherits System.EventArgs
		
		''' <summary>
		''' Copies each argument into the field of the same name, in parameter order, and nothing
		''' more. Its parameter list matches DraGetDataEventArgs's constructor exactly, so one set
		''' of variables can build either type. The ByRef parameters are only read, so constructing
		''' the object never changes the caller's variables. Later edits to the fields are not
		''' written back to those variables either, because value types are copied into the fields.
		''' </summary>
		Public Sub New(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef h As Double, ByRef t As Double, ByRef r As Double, ByRef sdeg As Double, ByRef edeg As Double, ByRef fillcolor As Integer, ByRef fillrgb As Integer, ByRef text_Renamed As String, ByRef style As Short, ByRef genten As Short, ByRef cx1 As Double, ByRef cy1 As Double, ByRef cx2 As Double, ByRef cy2 As Double, ByRef kaiten As Double, ByRef ExtraDouble01 As Double, ByRef ExtraDouble02 As Double, ByRef ExtraDouble03 As Double, ByRef ExtraDouble04 As Double, ByRef ExtraDouble05 As Double, ByRef ExtraShort01 As Short, ByRef ExtraShort02 As Short, ByRef ExtraShort03 As Short, ByRef ExtraShort04 As Short, ByRef ExtraShort05 As Short, ByRef ExtraShort06 As Short, ByRef ExtraShort07 As Short, ByRef ExtraShort08 As Short, ByRef ExtraShort09 As Short, ByRef ExtraShort10 As Short, ByRef ExtraShort11 As Short, ByRef ExtraShort12 As Short, ByRef ExtraShort13 As Short, ByRef ExtraShort14 As Short, ByRef ExtraShort15 As Short, ByRef ExtraShort16 As Short, ByRef ExtraShort17 As Short, ByRef ExtraShort18 As Short, ByRef ExtraShort19 As Short, ByRef ExtraShort20 As Short, ByRef ExtraShort21 As Short, ByRef ExtraAttribute01 As String)
			' n comes before the record fields. DraAddDataEventArgs has no n and takes position at
			' the end instead, so the two argument lists line up only from id onward.
			Me.n = n
			Me.id = id
			Me.flag = flag
			Me.layer = layer
			Me.segment = segment
			Me.color = color
			Me.ltype = ltype
			Me.width_Renamed = width_Renamed
			Me.page = page
			Me.ndata = ndata
			Me.Group = Group
			Me.undo = undo
			Me.dimension = dimension
			' Coordinates and angles are stored as Double exactly as given. No ordering between x1
			' and x2, or between sdeg and edeg, is enforced here.
			Me.x1 = x1
			Me.y1 = y1
			Me.x2 = x2
			Me.y2 = y2
			Me.h = h
			Me.t = t
			Me.r = r
			Me.sdeg = sdeg
			Me.edeg = edeg
			Me.fillcolor = fillcolor
			Me.fillrgb = fillrgb
			' Only the String reference is copied. Nothing is accepted and stored unchanged, and
			' because .NET strings are immutable, neither the field nor the caller's variable can
			' alter the other's text.
			Me.text_Renamed = text_Renamed
			' style and genten are Short, so they hold -32768 to 32767. DraSetTextEventArgs keeps
			' genten as Integer, so under Option Strict Off assigning 40000 from there into this
			' field compiles but throws OverflowException at run time.
			Me.style = style
			Me.genten = genten
			Me.cx1 = cx1
			Me.cy1 = cy1
			Me.cx2 = cx2
			Me.cy2 = cy2
			Me.kaiten = kaiten
			' The many same-typed parameters are bound only by position. A call that swaps
			' ExtraDouble02 and ExtraDouble03, or any two ExtraShort arguments, compiles and
			' stores them swapped; named arguments at the call site avoid this.
			Me.ExtraDouble01 = ExtraDouble01
			Me.ExtraDouble02 = ExtraDouble02
			Me.ExtraDouble03 = ExtraDouble03
			Me.ExtraDouble04 = ExtraDouble04
			Me.ExtraDouble05 = ExtraDouble05
			Me.ExtraShort01 = ExtraShort01
			Me.ExtraShort02 = ExtraShort02
			Me.ExtraShort03 = ExtraShort03
			Me.ExtraShort04 = ExtraShort04
			Me.ExtraShort05 = ExtraShort05
			Me.ExtraShort06 = ExtraShort06
			Me.ExtraShort07 = ExtraShort07
			Me.ExtraShort08 = ExtraShort08
			Me.ExtraShort09 = ExtraShort09
			Me.ExtraShort10 = ExtraShort10
			Me.ExtraShort11 = ExtraShort11
			Me.ExtraShort12 = ExtraShort12
			Me.ExtraShort13 = ExtraShort13
			Me.ExtraShort14 = ExtraShort14
			Me.ExtraShort15 = ExtraShort15
			Me.ExtraShort16 = ExtraShort16
			Me.ExtraShort17 = ExtraShort17
			Me.ExtraShort18 = ExtraShort18
			Me.ExtraShort19 = ExtraShort19
			Me.ExtraShort20 = ExtraShort20
			Me.ExtraShort21 = ExtraShort21
			' ExtraAttribute01 is the second String in the record and, like text_Renamed, may be
			' Nothing.
			Me.ExtraAttribute01 = ExtraAttribute01
		End Sub
	End Class
	
    ''' <summary>
    ''' ProgId, from System.Runtime.InteropServices, names the class for COM registration. Every
    ''' ProgId in this file follows the pattern TypeName_NET.TypeName, so renaming a class leaves
    ''' its old ProgId in place until the string is edited by hand.
    ''' </summary>
    <ProgId("DraGetnWBZEventArgs_NET.DraGetnWBZEventArgs")>
    Public NotInheritable Class DraGetnWBZEventArgs
        Inherits System.EventArgs
		''' <summary>
		''' The field is public and writable, so any value stored in it replaces the one the
		''' constructor set. DraGetnSelectEventArgs has the identical single-Integer shape; only the
		''' type tells them apart.
		''' </summary>
		Public m_nSelect As Integer
		Public Sub New(ByRef m_nSelect As Integer)
			Me.m_nSelect = m_nSelect
		End Sub
	End Class
	
    ''' <summary>
    ''' amount is a single Integer, stored as passed with no sign or range check.
    ''' </summary>
    <ProgId("DraCopySelectedDataWBZEventArgs_NET.DraCopySelectedDataWBZEventArgs")>
    Public NotInheritable Class DraCopySelectedDataWBZEventArgs
        Inherits System.EventArgs
		Public amount As Integer
		Public Sub New(ByRef amount As Integer)
			Me.amount = amount
		End Sub
	End Class
	
    ''' <summary>
    ''' Draw is a Short, not a Boolean, so any Short value is accepted. It holds whatever convention
    ''' the raising and handling code share.
    ''' </summary>
    <ProgId("DraDrawSelectedBoundEventArgs_NET.DraDrawSelectedBoundEventArgs")>
    Public NotInheritable Class DraDrawSelectedBoundEventArgs
        Inherits System.EventArgs
		Public Draw As Short
		Public Sub New(ByRef Draw As Short)
			Me.Draw = Draw
		End Sub
	End Class
	
    ''' <summary>
    ''' The constructor order is Highlight, Draw, nStart. Both flags are Short and sit next to each
    ''' other, so swapping them at a call site compiles unnoticed.
    ''' </summary>
    <ProgId("DraDrawSelectedDataEventArgs_NET.DraDrawSelectedDataEventArgs")>
    Public NotInheritable Class DraDrawSelectedDataEventArgs
        Inherits System.EventArgs
		Public Highlight As Short
		Public Draw As Short
		Public nStart As Integer
		Public Sub New(ByRef Highlight As Short, ByRef Draw As Short, ByRef nStart As Integer)
			Me.Highlight = Highlight
			Me.Draw = Draw
			Me.nStart = nStart
		End Sub
	End Class
	
    ''' <summary>
    ''' nPack and position are both Integer and adjacent, so they are bound only by order.
    ''' </summary>
    <ProgId("DraDupSelectedDataEventArgs_NET.DraDupSelectedDataEventArgs")>
    Public NotInheritable Class DraDupSelectedDataEventArgs
        Inherits System.EventArgs
		Public nPack As Integer
		Public position As Integer
		Public Sub New(ByRef nPack As Integer, ByRef position As Integer)
			Me.nPack = nPack
			Me.position = position
		End Sub
	End Class
	
    ''' <summary>
    ''' nStart is stored as given; zero and negative values are not rejected here.
    ''' </summary>
    <ProgId("DraDeleteSelectedDataEventArgs_NET.DraDeleteSelectedDataEventArgs")>
    Public NotInheritable Class DraDeleteSelectedDataEventArgs
        Inherits System.EventArgs
		Public nStart As Integer
		Public Sub New(ByRef nStart As Integer)
			Me.nStart = nStart
		End Sub
	End Class
	
    ''' <summary>
    ''' angle, cs and ss are three independent fields. Nothing here computes cs or ss from angle, so
    ''' whatever three values the caller passes are kept, even if they disagree.
    ''' </summary>
    <ProgId("DraRotateSelectedDataEventArgs_NET.DraRotateSelectedDataEventArgs")>
    Public NotInheritable Class DraRotateSelectedDataEventArgs
        Inherits System.EventArgs
		Public xo As Double
		Public yo As Double
		Public zo As Double
		Public angle As Double
		Public cs As Double
		Public ss As Double
		Public nStart As Integer
		Public Sub New(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double, ByRef nStart As Integer)
			Me.xo = xo
			Me.yo = yo
			Me.zo = zo
			Me.angle = angle
			Me.cs = cs
			Me.ss = ss
			Me.nStart = nStart
		End Sub
	End Class
	
    ''' <summary>
    ''' xs, ys and zs are stored unchecked, so zero or negative factors pass through unchanged.
    ''' Constructor order is the origin triple, then the factor triple, then nStart.
    ''' </summary>
    <ProgId("DraScaleSelectedDataEventArgs_NET.DraScaleSelectedDataEventArgs")>
    Public NotInheritable Class DraScaleSelectedDataEventArgs
        Inherits System.EventArgs
		Public xo As Double
		Public yo As Double
		Public zo As Double
		Public xs As Double
		Public ys As Double
		Public zs As Double
		Public nStart As Integer
		Public Sub New(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double, ByRef nStart As Integer)
			Me.xo = xo
			Me.yo = yo
			Me.zo = zo
			Me.xs = xs
			Me.ys = ys
			Me.zs = zs
			Me.nStart = nStart
		End Sub
	End Class
	
    ''' <summary>
    ''' x, y and z are stored as passed; nStart comes last, as in the other selection transform
    ''' classes.
    ''' </summary>
    <ProgId("DraMoveSelectedDataEventArgs_NET.DraMoveSelectedDataEventArgs")>
    Public NotInheritable Class DraMoveSelectedDataEventArgs
        Inherits System.EventArgs
		Public x As Double
		Public y As Double
		Public z As Double
		Public nStart As Integer
		Public Sub New(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef nStart As Integer)
			Me.x = x
			Me.y = y
			Me.z = z
			Me.nStart = nStart
		End Sub
	End Class
	
    ''' <summary>
    ''' The bounds are not checked against each other, so an instance may hold xmin greater than
    ''' xmax. Because the fields are writable, the box can be replaced wholesale after construction.
    ''' </summary>
    <ProgId("DraGetMinmaxSelectedEventArgs_NET.DraGetMinmaxSelectedEventArgs")>
    Public NotInheritable Class DraGetMinmaxSelectedEventArgs
        Inherits System.EventArgs
		
		Public xmin As Double
		Public ymin As Double
		Public zmin As Double
		Public xmax As Double
		Public ymax As Double
		Public zmax As Double
		Public nStart As Integer
		
		Public Sub New(ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double, ByRef nStart As Integer)
			Me.xmin = xmin
			Me.ymin = ymin
			Me.zmin = zmin
			Me.xmax = xmax
			Me.ymax = ymax
			Me.zmax = zmax
			Me.nStart = nStart
		End Sub
	End Class
	
    ''' <summary>
    ''' Same shape as DraGetnWBZEventArgs: one writable Integer named m_nSelect.
    ''' </summary>
    <ProgId("DraGetnSelectEventArgs_NET.DraGetnSelectEventArgs")>
    Public NotInheritable Class DraGetnSelectEventArgs
        Inherits System.EventArgs
		Public m_nSelect As Integer
		Public Sub New(ByRef m_nSelect As Integer)
			Me.m_nSelect = m_nSelect
		End Sub
	End Class
	
    ''' <summary>
    ''' n and mdate are both Integer and adjacent. The constructor order n, mdate is the only thing
    ''' that binds them.
    ''' </summary>
    <ProgId("DraSetDeleteDateEventArgs_NET.DraSetDeleteDateEventArgs")>
    Public NotInheritable Class DraSetDeleteDateEventArgs
        Inherits System.EventArgs
		Public n As Integer
		Public mdate As Integer
		Public Sub New(ByRef n As Integer, ByRef mdate As Integer)
			Me.n = n
			Me.mdate = mdate
		End Sub
	End Class
	
    ''' <summary>
    ''' Field-for-field identical to DraSetDeleteDateEventArgs; only the type distinguishes the two.
    ''' </summary>
    <ProgId("DraSetCreateDateEventArgs_NET.DraSetCreateDateEventArgs")>
    Public NotInheritable Class DraSetCreateDateEventArgs
        Inherits System.EventArgs
		Public n As Integer
		Public mdate As Integer
		Public Sub New(ByRef n As Integer, ByRef mdate As Integer)
			Me.n = n
			Me.mdate = mdate
		End Sub
	End Class
	
    ''' <summary>
    ''' result is a writable Short set first by the constructor. DraPushActiveAtrEventArgs has the
    ''' same shape.
    ''' </summary>
    <ProgId("DraPopActiveAtrEventArgs_NET.DraPopActiveAtrEventArgs")>
    Public NotInheritable Class DraPopActiveAtrEventArgs
        Inherits EventArgs
		Public result As Short
		Public Sub New(ByRef result As Short)
			Me.result = result
		End Sub
	End Class
	
    ''' <summary>
    ''' Same single-Short layout as DraPopActiveAtrEventArgs.
    ''' </summary>
    <ProgId("DraPushActiveAtrEventArgs_NET.DraPushActiveAtrEventArgs")>
    Public NotInheritable Class DraPushActiveAtrEventArgs
        Inherits EventArgs
		Public result As Short
		Public Sub New(ByRef result As Short)
			Me.result = result
		End Sub
	End Class
	
    ''' <summary>
    ''' Holds one point as three Doubles, stored exactly as passed.
    ''' </summary>
    <ProgId("DraCheckMinmaxXYZEventArgs_NET.DraCheckMinmaxXYZEventArgs")>
    Public NotInheritable Class DraCheckMinmaxXYZEventArgs
        Inherits System.EventArgs
		Public x As Double
		Public y As Double
		Public z As Double
		Public Sub New(ByRef x As Double, ByRef y As Double, ByRef z As Double)
			Me.x = x
			Me.y = y
			Me.z = z
		End Sub
	End Class
	
    ''' <summary>
    ''' The constructor takes the three Short flags with nStart in second place, then the six
    ''' bounds. DraGetMinmaxSelectedEventArgs puts nStart last, so the two argument orders cannot be
    ''' shared.
    ''' </summary>
    <ProgId("DraCheckMinmaxEventArgs_NET.DraCheckMinmaxEventArgs")>
    Public NotInheritable Class DraCheckMinmaxEventArgs
        Inherits System.EventArgs
		''' <summary>
		''' bLayer, bArcCenter and bBlockIns are Short, so any Short value is stored; no Boolean
		''' conversion happens here.
		''' </summary>
		Public bLayer As Short
		Public nStart As Integer
		Public bArcCenter As Short
		Public bBlockIns As Short
		Public xmin As Double
		Public ymin As Double
		Public zmin As Double
		Public xmax As Double
		Public ymax As Double
		Public zmax As Double
		Public Sub New(ByRef bLayer As Short, ByRef nStart As Integer, ByRef bArcCenter As Short, ByRef bBlockIns As Short, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)
			Me.bLayer = bLayer
			Me.nStart = nStart
			Me.bArcCenter = bArcCenter
			Me.bBlockIns = bBlockIns
			Me.xmin = xmin
			Me.ymin = ymin
			Me.zmin = zmin
			Me.xmax = xmax
			Me.ymax = ymax
			Me.zmax = zmax
		End Sub
	End Class
	
    ''' <summary>
    ''' DraDrawCtrlBoxEventArgs, DraDrawHighlightEventArgs and DraDrawObjectEventArgs all hold n
    ''' then Draw with the same types; only the type distinguishes them.
    ''' </summary>
    <ProgId("DraDrawCtrlBoxEventArgs_NET.DraDrawCtrlBoxEventArgs")>
    Public NotInheritable Class DraDrawCtrlBoxEventArgs
        Inherits System.EventArgs
		Public n As Integer
		Public Draw As Short
		Public Sub New(ByRef n As Integer, ByRef Draw As Short)
			Me.n = n
			Me.Draw = Draw
		End Sub
	End Class
	
    ''' <summary>
    ''' Same n, Draw layout as DraDrawCtrlBoxEventArgs.
    ''' </summary>
    <ProgId("DraDrawHighlightEventArgs_NET.DraDrawHighlightEventArgs")>
    Public NotInheritable Class DraDrawHighlightEventArgs
        Inherits System.EventArgs
		Public n As Integer
		Public Draw As Short
		Public Sub New(ByRef n As Integer, ByRef Draw As Short)
			Me.n = n
			Me.Draw = Draw
		End Sub
	End Class
	
    ''' <summary>
    ''' Same n, Draw layout as DraDrawCtrlBoxEventArgs.
    ''' </summary>
    <ProgId("DraDrawObjectEventArgs_NET.DraDrawObjectEventArgs")>
    Public NotInheritable Class DraDrawObjectEventArgs
        Inherits System.EventArgs
		Public n As Integer
		Public Draw As Short
		Public Sub New(ByRef n As Integer, ByRef Draw As Short)
			Me.n = n
			Me.Draw = Draw
		End Sub
	End Class
	
    ''' <summary>
    ''' FlagBit is an Integer and result a Short. Both are stored as given, and result stays
    ''' writable, so a value placed there after construction replaces the one passed in.
    ''' </summary>
    <ProgId("DraCheckFlagEventArgs_NET.DraCheckFlagEventArgs")>
    Public NotInheritable Class DraCheckFlagEventArgs
        Inherits System.EventArgs
		Public n As Integer
		Public FlagBit As Integer
		Public result As Short
		Public Sub New(ByRef n As Integer, ByRef FlagBit As Integer, ByRef result As Short)
			Me.n = n
			Me.FlagBit = FlagBit
			Me.result = result
		End Sub
	End Class
	
    ''' <summary>
    ''' nAfter, flag and amount are Integer while Switch_Renamed is Short. The mixed types mean
    ''' swapping Switch_Renamed with an Integer compiles under Option Strict Off, but it overflows
    ''' at run time once a value leaves the Short range.
    ''' </summary>
    <ProgId("DraSetFlagAfterEventArgs_NET.DraSetFlagAfterEventArgs")>
    Public NotInheritable Class DraSetFlagAfterEventArgs
        Inherits System.EventArgs
		Public nAfter As Integer
		Public flag As Integer
		Public Switch_Renamed As Short
		Public amount As Integer
		Public Sub New(ByRef nAfter As Integer, ByRef flag As Integer, ByRef Switch_Renamed As Short, ByRef amount As Integer)
			Me.nAfter = nAfter
			Me.flag = flag
			Me.Switch_Renamed = Switch_Renamed
			Me.amount = amount
		End Sub
	End Class
	
    ''' <summary>
    ''' Same n, FlagBit pairing as DraCheckFlagEventArgs, but with Switch_Renamed in place of
    ''' result.
    ''' </summary>
    <ProgId("DraSetFlagEventArgs_NET.DraSetFlagEventArgs")>
    Public NotInheritable Class DraSetFlagEventArgs
        Inherits System.EventArgs
		Public n As Integer
		Public FlagBit As Integer
		Public Switch_Renamed As Short
		Public Sub New(ByRef n As Integer, ByRef FlagBit As Integer, ByRef Switch_Renamed As Short)
			Me.n = n
			Me.FlagBit = FlagBit
			Me.Switch_Renamed = Switch_Renamed
		End Sub
	End Class
	
    ''' <summary>
    ''' n comes first here, whereas DraRotateSelectedDataEventArgs puts nStart last. The remaining
    ''' six parameters share the same order, xo, yo, zo, angle, cs, ss.
    ''' </summary>
    <ProgId("DraRotatePrimitiveEventArgs_NET.DraRotatePrimitiveEventArgs")>
    Public NotInheritable Class DraRotatePrimitiveEventArgs
        Inherits System.EventArgs
		Public n As Integer
		Public xo As Double
		Public yo As Double
		Public zo As Double
		Public angle As Double
		Public cs As Double
		Public ss As Double
		Public Sub New(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
			Me.n = n
			Me.xo = xo
			Me.yo = yo
			Me.zo = zo
			Me.angle = angle
			Me.cs = cs
			Me.ss = ss
		End Sub
	End Class
	
    ''' <summary>
    ''' Mirrors DraScaleSelectedDataEventArgs with n moved to the front; the factors are again
    ''' stored without any zero check.
    ''' </summary>
    <ProgId("DraScalePrimitiveEventArgs_NET.DraScalePrimitiveEventArgs")>
    Public NotInheritable Class DraScalePrimitiveEventArgs
        Inherits System.EventArgs
		Public n As Integer
		Public xo As Double
		Public yo As Double
		Public zo As Double
		Public xs As Double
		Public ys As Double
		Public zs As Double
		Public Sub New(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double)
			Me.n = n
			Me.xo = xo
			Me.yo = yo
			Me.zo = zo
			Me.xs = xs
			Me.ys = ys
			Me.zs = zs
		End Sub
	End Class
	
    ''' <summary>
    ''' Mirrors DraMoveSelectedDataEventArgs with n moved to the front.
    ''' </summary>
    <ProgId("DraMovePrimitiveEventArgs_NET.DraMovePrimitiveEventArgs")>
    Public NotInheritable Class DraMovePrimitiveEventArgs
        Inherits System.EventArgs
		Public n As Integer
		Public x As Double
		Public y As Double
		Public z As Double
		Public Sub New(ByRef n As Integer, ByRef x As Double, ByRef y As Double, ByRef z As Double)
			Me.n = n
			Me.x = x
			Me.y = y
			Me.z = z
		End Sub
	End Class
	
    ''' <summary>
    ''' genten is Integer here but Short in the record classes. kaiten is a Double in both, so only
    ''' genten needs a narrowing conversion when copied across.
    ''' </summary>
    <ProgId("DraSetTextEventArgs_NET.DraSetTextEventArgs")>
    Public NotInheritable Class DraSetTextEventArgs
        Inherits System.EventArgs
		Public text_Renamed As String
		Public x0 As Double
		Public y0 As Double
		Public h As Double
		Public kaiten As Double
		Public genten As Integer
		Public position As Integer
		''' <summary>
		''' Seven parameters of three types. x0, y0, h and kaiten are adjacent Doubles, so their
		''' order is the only binding.
		''' </summary>
		Public Sub New(ByRef text_Renamed As String, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef position As Integer)
			Me.text_Renamed = text_Renamed
			Me.x0 = x0
			Me.y0 = y0
			Me.h = h
			Me.kaiten = kaiten
			Me.genten = genten
			Me.position = position
		End Sub
	End Class
	
    ''' <summary>
    ''' s and e are stored as given; neither is normalised or ordered against the other.
    ''' </summary>
    <ProgId("DraSetArcEventArgs_NET.DraSetArcEventArgs")>
    Public NotInheritable Class DraSetArcEventArgs
        Inherits System.EventArgs
		Public x As Double
		Public y As Double
		Public r As Double
		Public s As Double
		Public e As Double
		Public takasa As Double
		Public atumi As Double
		Public position As Integer
		''' <summary>
		''' Eight parameters. x, y, r, s, e, takasa and atumi are consecutive Doubles, so any two
		''' can be swapped at a call site without a compile error.
		''' </summary>
		Public Sub New(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
			Me.x = x
			Me.y = y
			Me.r = r
			Me.s = s
			Me.e = e
			Me.takasa = takasa
			Me.atumi = atumi
			Me.position = position
		End Sub
	End Class
	
    ''' <summary>
    ''' r is not checked for sign or zero. takasa and atumi follow in the same relative order as in
    ''' the line and arc classes.
    ''' </summary>
    <ProgId("DraSetCircleEventArgs_NET.DraSetCircleEventArgs")>
    Public NotInheritable Class DraSetCircleEventArgs
        Inherits System.EventArgs
		Public x As Double
		Public y As Double
		Public r As Double
		Public takasa As Double
		Public atumi As Double
		Public position As Integer
		Public Sub New(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
			Me.x = x
			Me.y = y
			Me.r = r
			Me.takasa = takasa
			Me.atumi = atumi
			Me.position = position
		End Sub
	End Class
	
    ''' <summary>
    ''' Same trailing takasa, atumi, position sequence as DraSetArcEventArgs and
    ''' DraSetCircleEventArgs.
    ''' </summary>
    <ProgId("DraSetLineEventArgs_NET.DraSetLineEventArgs")>
    Public NotInheritable Class DraSetLineEventArgs
        Inherits System.EventArgs
		Public x1 As Double
		Public y1 As Double
		Public x2 As Double
		Public y2 As Double
		Public takasa As Double
		Public atumi As Double
		Public position As Integer
		Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
			Me.x1 = x1
			Me.y1 = y1
			Me.x2 = x2
			Me.y2 = y2
			Me.takasa = takasa
			Me.atumi = atumi
			Me.position = position
		End Sub
	End Class
	
    ''' <summary>
    ''' Unlike the line, circle and arc classes, there is no atumi field; takasa is followed
    ''' directly by position.
    ''' </summary>
    <ProgId("DraSetPointEventArgs_NET.DraSetPointEventArgs")>
    Public NotInheritable Class DraSetPointEventArgs
        Inherits System.EventArgs
		Public x As Double
		Public y As Double
		Public takasa As Double
		Public position As Integer
		Public Sub New(ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
			Me.x = x
			Me.y = y
			Me.takasa = takasa
			Me.position = position
		End Sub
	End Class
	
    ''' <summary>
    ''' OnOff is Short here but Integer in the layer classes below, so values are not
    ''' interchangeable without conversion.
    ''' </summary>
    <ProgId("DraAllSelectEventArgs_NET.DraAllSelectEventArgs")>
    Public NotInheritable Class DraAllSelectEventArgs
        Inherits System.EventArgs
		Public OnOff As Short
		Public Draw As Short
		Public Sub New(ByRef OnOff As Short, ByRef Draw As Short)
			Me.OnOff = OnOff
			Me.Draw = Draw
		End Sub
	End Class
	
    ''' <summary>
    ''' Holds seven Integer attributes, all stored as passed. The same seven names appear in the
    ''' record classes, where they sit among other fields in a different order.
    ''' </summary>
    <ProgId("DraGetActiveAtrEventArgs_NET.DraGetActiveAtrEventArgs")>
    Public NotInheritable Class DraGetActiveAtrEventArgs
        Inherits System.EventArgs
		Public layer As Integer
		Public segment As Integer
		Public color As Integer
		Public ltype As Integer
		Public width_Renamed As Integer
		Public page As Integer
		Public Group As Integer
		Public Sub New(ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef Group As Integer)
			Me.layer = layer
			Me.segment = segment
			Me.color = color
			Me.ltype = ltype
			Me.width_Renamed = width_Renamed
			Me.page = page
			Me.Group = Group
		End Sub
	End Class
	
    ''' <summary>
    ''' The wide record layout without a leading n. position is the final field and is set last by
    ''' the constructor.
    ''' </summary>
    <ProgId("DraAddDataEventArgs_NET.DraAddDataEventArgs")>
    Public NotInheritable Class DraAddDataEventArgs
        Inherits System.EventArgs
		
		Public id As Integer
		Public flag As Integer
		Public layer As Integer
		Public segment As Integer
		Public color As Integer
		Public ltype As Integer
		Public width_Renamed As Integer
		Public page As Integer
		Public ndata As Integer
		Public Group As Integer
		Public undo As Integer
		Public dimension As Integer
		
		Public x1 As Double
		Public y1 As Double
		Public x2 As Double
		Public y2 As Double
		Public h As Double
		Public t As Double
		Public r As Double
		Public sdeg As Double
		Public edeg As Double
		
		Public fillcolor As Integer
		Public fillrgb As Integer
		
		Public text_Renamed As String
		Public style As Short
		Public genten As Short
		Public cx1 As Double
		Public cy1 As Double
		Public cx2 As Double
		Public cy2 As Double
		Public kaiten As Double
		Public ExtraDouble01 As Double
		Public ExtraDouble02 As Double
		Public ExtraDouble03 As Double
		Public ExtraDouble04 As Double
		Public ExtraDouble05 As Double
		Public ExtraShort01 As Short
		Public ExtraShort02 As Short
		Public ExtraShort03 As Short
		Public ExtraShort04 As Short
		Public ExtraShort05 As Short
		Public ExtraShort06 As Short
		Public ExtraShort07 As Short
		Public ExtraShort08 As Short
		Public ExtraShort09 As Short
		Public ExtraShort10 As Short
		Public ExtraShort11 As Short
		Public ExtraShort12 As Short
		Public ExtraShort13 As Short
		Public ExtraShort14 As Short
		Public ExtraShort15 As Short
		Public ExtraShort16 As Short
		Public ExtraShort17 As Short
		Public ExtraShort18 As Short
		Public ExtraShort19 As Short
		Public ExtraShort20 As Short
		Public ExtraShort21 As Short
		Public ExtraAttribute01 As String
		Public position As Integer
		
		''' <summary>
		''' Copies each argument into the same-named field, in parameter order. The list runs from
		''' id to ExtraAttribute01 exactly as in DraGetDataEventArgs, then adds position, so a call
		''' site must supply one more trailing argument and no n.
		''' </summary>
		Public Sub New(ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef h As Double, ByRef t As Double, ByRef r As Double, ByRef sdeg As Double, ByRef edeg As Double, ByRef fillcolor As Integer, ByRef fillrgb As Integer, ByRef text_Renamed As String, ByRef style As Short, ByRef genten As Short, ByRef cx1 As Double, ByRef cy1 As Double, ByRef cx2 As Double, ByRef cy2 As Double, ByRef kaiten As Double, ByRef ExtraDouble01 As Double, ByRef ExtraDouble02 As Double, ByRef ExtraDouble03 As Double, ByRef ExtraDouble04 As Double, ByRef ExtraDouble05 As Double, ByRef ExtraShort01 As Short, ByRef ExtraShort02 As Short, ByRef ExtraShort03 As Short, ByRef ExtraShort04 As Short, ByRef ExtraShort05 As Short, ByRef ExtraShort06 As Short, ByRef ExtraShort07 As Short, ByRef ExtraShort08 As Short, ByRef ExtraShort09 As Short, ByRef ExtraShort10 As Short, ByRef ExtraShort11 As Short, ByRef ExtraShort12 As Short, ByRef ExtraShort13 As Short, ByRef ExtraShort14 As Short, ByRef ExtraShort15 As Short, ByRef ExtraShort16 As Short, ByRef ExtraShort17 As Short, ByRef ExtraShort18 As Short, ByRef ExtraShort19 As Short, ByRef ExtraShort20 As Short, ByRef ExtraShort21 As Short, ByRef ExtraAttribute01 As String, ByRef position As Integer)
			Me.id = id
			Me.flag = flag
			Me.layer = layer
			Me.segment = segment
			Me.color = color
			Me.ltype = ltype
			Me.width_Renamed = width_Renamed
			Me.page = page
			Me.ndata = ndata
			Me.Group = Group
			Me.undo = undo
			Me.dimension = dimension
			Me.x1 = x1
			Me.y1 = y1
			Me.x2 = x2
			Me.y2 = y2
			Me.h = h
			Me.t = t
			Me.r = r
			Me.sdeg = sdeg
			Me.edeg = edeg
			Me.fillcolor = fillcolor
			Me.fillrgb = fillrgb
			Me.text_Renamed = text_Renamed
			Me.style = style
			Me.genten = genten
			Me.cx1 = cx1
			Me.cy1 = cy1
			Me.cx2 = cx2
			Me.cy2 = cy2
			Me.kaiten = kaiten
			Me.ExtraDouble01 = ExtraDouble01
			Me.ExtraDouble02 = ExtraDouble02
			Me.ExtraDouble03 = ExtraDouble03
			Me.ExtraDouble04 = ExtraDouble04
			Me.ExtraDouble05 = ExtraDouble05
			Me.ExtraShort01 = ExtraShort01
			Me.ExtraShort02 = ExtraShort02
			Me.ExtraShort03 = ExtraShort03
			Me.ExtraShort04 = ExtraShort04
			Me.ExtraShort05 = ExtraShort05
			Me.ExtraShort06 = ExtraShort06
			Me.ExtraShort07 = ExtraShort07
			Me.ExtraShort08 = ExtraShort08
			Me.ExtraShort09 = ExtraShort09
			Me.ExtraShort10 = ExtraShort10
			Me.ExtraShort11 = ExtraShort11
			Me.ExtraShort12 = ExtraShort12
			Me.ExtraShort13 = ExtraShort13
			Me.ExtraShort14 = ExtraShort14
			Me.ExtraShort15 = ExtraShort15
			Me.ExtraShort16 = ExtraShort16
			Me.ExtraShort17 = ExtraShort17
			Me.ExtraShort18 = ExtraShort18
			Me.ExtraShort19 = ExtraShort19
			Me.ExtraShort20 = ExtraShort20
			Me.ExtraShort21 = ExtraShort21
			Me.ExtraAttribute01 = ExtraAttribute01
			' position is the only field this class adds beyond the shared record layout.
			Me.position = position
		End Sub
	End Class
	
    ''' <summary>
    ''' Carries the full record with n ahead of it. Every field is public and writable, so the whole
    ''' record can be overwritten in place after construction.
    ''' </summary>
    <ProgId("DraGetDataEventArgs_NET.DraGetDataEventArgs")>
    Public NotInheritable Class DraGetDataEventArgs
        Inherits System.EventArgs
		Public n As Integer
		Public id As Integer
		Public flag As Integer
		Public layer As Integer
		Public segment As Integer
		Public color As Integer
		Public ltype As Integer
		Public width_Renamed As Integer
		Public page As Integer
		Public ndata As Integer
		Public Group As Integer
		Public undo As Integer
		Public dimension As Integer
		
		Public x1 As Double
		Public y1 As Double
		Public x2 As Double
		Public y2 As Double
		Public h As Double
		Public t As Double
		Public r As Double
		Public sdeg As Double
		Public edeg As Double
		
		Public fillcolor As Integer
		Public fillrgb As Integer
		
		Public text_Renamed As String
		Public style As Short
		Public genten As Short
		Public cx1 As Double
		Public cy1 As Double
		Public cx2 As Double
		Public cy2 As Double
		Public kaiten As Double
		Public ExtraDouble01 As Double
		Public ExtraDouble02 As Double
		Public ExtraDouble03 As Double
		Public ExtraDouble04 As Double
		Public ExtraDouble05 As Double
		Public ExtraShort01 As Short
		Public ExtraShort02 As Short
		Public ExtraShort03 As Short
		Public ExtraShort04 As Short
		Public ExtraShort05 As Short
		Public ExtraShort06 As Short
		Public ExtraShort07 As Short
		Public ExtraShort08 As Short
		Public ExtraShort09 As Short
		Public ExtraShort10 As Short
		Public ExtraShort11 As Short
		Public ExtraShort12 As Short
		Public ExtraShort13 As Short
		Public ExtraShort14 As Short
		Public ExtraShort15 As Short
		Public ExtraShort16 As Short
		Public ExtraShort17 As Short
		Public ExtraShort18 As Short
		Public ExtraShort19 As Short
		Public ExtraShort20 As Short
		Public ExtraShort21 As Short
		Public ExtraAttribute01 As String
		
		''' <summary>
		''' Copies each argument into the same-named field in parameter order. The ByRef parameters
		''' are only read, so the caller's variables change only if that code copies field values
		''' back itself.
		''' </summary>
		Public Sub New(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef h As Double, ByRef t As Double, ByRef r As Double, ByRef sdeg As Double, ByRef edeg As Double, ByRef fillcolor As Integer, ByRef fillrgb As Integer, ByRef text_Renamed As String, ByRef style As Short, ByRef genten As Short, ByRef cx1 As Double, ByRef cy1 As Double, ByRef cx2 As Double, ByRef cy2 As Double, ByRef kaiten As Double, ByRef ExtraDouble01 As Double, ByRef ExtraDouble02 As Double, ByRef ExtraDouble03 As Double, ByRef ExtraDouble04 As Double, ByRef ExtraDouble05 As Double, ByRef ExtraShort01 As Short, ByRef ExtraShort02 As Short, ByRef ExtraShort03 As Short, ByRef ExtraShort04 As Short, ByRef ExtraShort05 As Short, ByRef ExtraShort06 As Short, ByRef ExtraShort07 As Short, ByRef ExtraShort08 As Short, ByRef ExtraShort09 As Short, ByRef ExtraShort10 As Short, ByRef ExtraShort11 As Short, ByRef ExtraShort12 As Short, ByRef ExtraShort13 As Short, ByRef ExtraShort14 As Short, ByRef ExtraShort15 As Short, ByRef ExtraShort16 As Short, ByRef ExtraShort17 As Short, ByRef ExtraShort18 As Short, ByRef ExtraShort19 As Short, ByRef ExtraShort20 As Short, ByRef ExtraShort21 As Short, ByRef ExtraAttribute01 As String)
			Me.n = n
			Me.id = id
			Me.flag = flag
			Me.layer = layer
			Me.segment = segment
			Me.color = color
			Me.ltype = ltype
			Me.width_Renamed = width_Renamed
			Me.page = page
			Me.ndata = ndata
			Me.Group = Group
			Me.undo = undo
			Me.dimension = dimension
			Me.x1 = x1
			Me.y1 = y1
			Me.x2 = x2
			Me.y2 = y2
			Me.h = h
			Me.t = t
			Me.r = r
			Me.sdeg = sdeg
			Me.edeg = edeg
			Me.fillcolor = fillcolor
			Me.fillrgb = fillrgb
			Me.text_Renamed = text_Renamed
			Me.style = style
			Me.genten = genten
			Me.cx1 = cx1
			Me.cy1 = cy1
			Me.cx2 = cx2
			Me.cy2 = cy2
			Me.kaiten = kaiten
			Me.ExtraDouble01 = ExtraDouble01
			Me.ExtraDouble02 = ExtraDouble02
			Me.ExtraDouble03 = ExtraDouble03
			Me.ExtraDouble04 = ExtraDouble04
			Me.ExtraDouble05 = ExtraDouble05
			Me.ExtraShort01 = ExtraShort01
			Me.ExtraShort02 = ExtraShort02
			Me.ExtraShort03 = ExtraShort03
			Me.ExtraShort04 = ExtraShort04
			Me.ExtraShort05 = ExtraShort05
			Me.ExtraShort06 = ExtraShort06
			Me.ExtraShort07 = ExtraShort07
			Me.ExtraShort08 = ExtraShort08
			Me.ExtraShort09 = ExtraShort09
			Me.ExtraShort10 = ExtraShort10
			Me.ExtraShort11 = ExtraShort11
			Me.ExtraShort12 = ExtraShort12
			Me.ExtraShort13 = ExtraShort13
			Me.ExtraShort14 = ExtraShort14
			Me.ExtraShort15 = ExtraShort15
			Me.ExtraShort16 = ExtraShort16
			Me.ExtraShort17 = ExtraShort17
			Me.ExtraShort18 = ExtraShort18
			Me.ExtraShort19 = ExtraShort19
			Me.ExtraShort20 = ExtraShort20
			Me.ExtraShort21 = ExtraShort21
			Me.ExtraAttribute01 = ExtraAttribute01
		End Sub
	End Class
	
    ''' <summary>
    ''' A single writable Integer, stored as passed.
    ''' </summary>
    <ProgId("DraGetiendpEventArgs_NET.DraGetiendpEventArgs")>
    Public NotInheritable Class DraGetiendpEventArgs
        Inherits System.EventArgs
		Public iendp As Integer
		Public Sub New(ByRef iendp As Integer)
			Me.iendp = iendp
		End Sub
	End Class
	
    ''' <summary>
    ''' no and newSegment are both Integer. DraNewGroupEventArgs and DraNewLayerEventArgs use the
    ''' same no-then-new pattern.
    ''' </summary>
    <ProgId("DraNewSegmentEventArgs_NET.DraNewSegmentEventArgs")>
    Public NotInheritable Class DraNewSegmentEventArgs
        Inherits System.EventArgs
		Public no As Integer
		Public newSegment As Integer
		Public Sub New(ByRef no As Integer, ByRef newSegment As Integer)
			Me.no = no
			Me.newSegment = newSegment
		End Sub
	End Class
	
    ''' <summary>
    ''' Same two-Integer layout as DraNewSegmentEventArgs.
    ''' </summary>
    <ProgId("DraNewGroupEventArgs_NET.DraNewGroupEventArgs")>
    Public NotInheritable Class DraNewGroupEventArgs
        Inherits System.EventArgs
		Public no As Integer
		Public newGroup As Integer
		Public Sub New(ByRef no As Integer, ByRef newGroup As Integer)
			Me.no = no
			Me.newGroup = newGroup
		End Sub
	End Class
	
    ''' <summary>
    ''' Same two-Integer layout as DraNewSegmentEventArgs.
    ''' </summary>
    <ProgId("DraNewLayerEventArgs_NET.DraNewLayerEventArgs")>
    Public NotInheritable Class DraNewLayerEventArgs
        Inherits System.EventArgs
		Public no As Integer
		Public newLayer As Integer
		Public Sub New(ByRef no As Integer, ByRef newLayer As Integer)
			Me.no = no
			Me.newLayer = newLayer
		End Sub
	End Class
	
    ''' <summary>
    ''' A single writable Short result, matching DraPushLayerEventArgs.
    ''' </summary>
    <ProgId("DraPopLayerEventArgs_NET.DraPopLayerEventArgs")>
    Public NotInheritable Class DraPopLayerEventArgs
        Inherits System.EventArgs
		Public result As Short
		Public Sub New(ByRef result As Short)
			Me.result = result
		End Sub
	End Class
	
    ''' <summary>
    ''' Same single-Short layout as DraPopLayerEventArgs.
    ''' </summary>
    <ProgId("DraPushLayerEventArgs_NET.DraPushLayerEventArgs")>
    Public NotInheritable Class DraPushLayerEventArgs
        Inherits System.EventArgs
		Public result As Short
		Public Sub New(ByRef result As Short)
			Me.result = result
		End Sub
	End Class
	
    ''' <summary>
    ''' no and OnOff are Integer while Disp and result are Short. DraLayerOnEventArgs has the same
    ''' four fields in the same order.
    ''' </summary>
    <ProgId("DraLayerLockEventArgs_NET.DraLayerLockEventArgs")>
    Public NotInheritable Class DraLayerLockEventArgs
        Inherits System.EventArgs
		Public no As Integer
		Public OnOff As Integer
		Public Disp As Short
		Public result As Short
		Public Sub New(ByRef no As Integer, ByRef OnOff As Integer, ByRef Disp As Short, ByRef result As Short)
			Me.no = no
			Me.OnOff = OnOff
			Me.Disp = Disp
			Me.result = result
		End Sub
	End Class
	
    ''' <summary>
    ''' Identical field layout to DraLayerLockEventArgs; only the type tells them apart.
    ''' </summary>
    <ProgId("DraLayerOnEventArgs_NET.DraLayerOnEventArgs")>
    Public NotInheritable Class DraLayerOnEventArgs
        Inherits System.EventArgs
		Public no As Integer
		Public OnOff As Integer
		Public Disp As Short
		Public result As Short
		Public Sub New(ByRef no As Integer, ByRef OnOff As Integer, ByRef Disp As Short, ByRef result As Short)
			Me.no = no
			Me.OnOff = OnOff
			Me.Disp = Disp
			Me.result = result
		End Sub
	End Class
	
    ''' <summary>
    ''' no then result, with result writable. DraAskLayerEventArgs is identical.
    ''' </summary>
    <ProgId("DraAskLayerLockEventArgs_NET.DraAskLayerLockEventArgs")>
    Public NotInheritable Class DraAskLayerLockEventArgs
        Inherits System.EventArgs
		Public no As Integer
		Public result As Short
		Public Sub New(ByRef no As Integer, ByRef result As Short)
			Me.no = no
			Me.result = result
		End Sub
	End Class
	
    ''' <summary>
    ''' Same layout as DraAskLayerLockEventArgs.
    ''' </summary>
    <ProgId("DraAskLayerEventArgs_NET.DraAskLayerEventArgs")>
    Public NotInheritable Class DraAskLayerEventArgs
        Inherits System.EventArgs
		Public no As Integer
		Public result As Short
		Public Sub New(ByRef no As Integer, ByRef result As Short)
			Me.no = no
			Me.result = result
		End Sub
	End Class
	
    ''' <summary>
    ''' The layer classes without no: OnOff Integer then Disp Short. DraAllLayerEventArgs has the
    ''' same two fields.
    ''' </summary>
    <ProgId("DraAllLayerLockEventArgs_NET.DraAllLayerLockEventArgs")>
    Public NotInheritable Class DraAllLayerLockEventArgs
        Inherits System.EventArgs
		Public OnOff As Integer
		Public Disp As Short
		Public Sub New(ByRef OnOff As Integer, ByRef Disp As Short)
			Me.OnOff = OnOff
			Me.Disp = Disp
		End Sub
	End Class
	
    ''' <summary>
    ''' Same OnOff, Disp layout as DraAllLayerLockEventArgs.
    ''' </summary>
    <ProgId("DraAllLayerEventArgs_NET.DraAllLayerEventArgs")>
    Public NotInheritable Class DraAllLayerEventArgs
        Inherits System.EventArgs
		Public OnOff As Integer
		Public Disp As Short
		Public Sub New(ByRef OnOff As Integer, ByRef Disp As Short)
			Me.OnOff = OnOff
			Me.Disp = Disp
		End Sub
	End Class
End Class
