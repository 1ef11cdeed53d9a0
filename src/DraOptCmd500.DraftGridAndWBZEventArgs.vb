' Defines the argument objects the DraOptCmd500 user control passes to and from its event
' handlers: search and snap points, grid and draft settings, coordinate conversions, clipping and
' window rectangles, and records for the data it adds, selects, flags, moves, rotates, scales and
' draws. Every type here inherits EventArgs and holds its state in public, writable fields. Each
' constructor takes its arguments ByRef but only reads them, copying each into a member. A value a
' handler changes therefore reaches the raising code only if that code reads the field back after
' the event. Every class except DraSearchPrimitiveEventArgs carries a ProgId for COM callers, and
' several Set and Get pairs share the same field layout.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Partial Public Class DraOptCmd500
	Inherits System.Windows.Forms.UserControl
	Implements DraOptCmd500Method
    Partial Public NotInheritable Class DraSearchPrimitiveEventArgs
		Inherits EventArgs
        ''' <summary>
        ''' Stores the seven arguments in members of the same names and does nothing else. The
        ''' caller's variables come back unchanged, because no parameter is assigned here. With
        ''' Option Strict Off, a caller may pass a Double for range. It is narrowed to Short with
        ''' round-half-to-even, so 2.5 becomes 2, and a value outside -32768 to 32767 throws
        ''' OverflowException at the call.
        ''' </summary>
        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef position As Integer)
            MyBase.New()
            ' Me. is required on each of these assignments. Each parameter has the same name as
            ' its member and shadows it, and VB ignores case. A bare x = x would assign the
            ' parameter to itself and leave the member at its default of 0.
            Me.x = x
            Me.y = y
            Me.sel = sel
            Me.locklayer = locklayer
            Me.range = range
            Me.start = start
            Me.position = position
        End Sub
    End Class
    ''' <summary>
    ''' The ProgId string is independent of the class name. Renaming the class leaves COM clients
    ''' creating it under this string until the attribute is changed too.
    ''' </summary>
    <ProgId("DraMakeShiftRectSnapEventArgs_NET.DraMakeShiftRectSnapEventArgs")>
    Public NotInheritable Class DraMakeShiftRectSnapEventArgs
		Inherits EventArgs
		''' <summary>
		''' These are plain fields, not properties, so a handler can overwrite any of them. After
		''' the event, the raiser sees whatever the last handler wrote.
		''' </summary>
		Public x0 As Double
		Public y0 As Double
		Public x1 As Double
		Public y1 As Double
		Public x As Double
		Public y As Double
        ''' <summary>
        ''' The arguments map by position in the order x0, y0, x1, y1, x, y. Since all six are
        ''' Double, swapping two arguments still compiles and silently swaps the stored values.
        ''' </summary>
        Public Sub New(ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x As Double, ByRef y As Double)
            MyBase.New()
            Me.x0 = x0
            Me.y0 = y0
            Me.x1 = x1
            Me.y1 = y1
            Me.x = x
            Me.y = y
        End Sub
    End Class
    ''' <summary>
    ''' Has the same six Double fields and constructor order as DraMakeShiftRectSnapEventArgs. One
    ''' argument list therefore fills either type, but the two are unrelated classes and neither can
    ''' stand in for the other in a handler signature.
    ''' </summary>
    <ProgId("DraMakeShiftRubberSnapEventArgs_NET.DraMakeShiftRubberSnapEventArgs")>
    Public NotInheritable Class DraMakeShiftRubberSnapEventArgs
		Inherits EventArgs
		Public x0 As Double
		Public y0 As Double
		Public x1 As Double
		Public y1 As Double
		Public x As Double
		Public y As Double
        Public Sub New(ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x As Double, ByRef y As Double)
            MyBase.New()
            Me.x0 = x0
            Me.y0 = y0
            Me.x1 = x1
            Me.y1 = y1
            Me.x = x
            Me.y = y
        End Sub
    End Class
    ''' <summary>
    ''' Stores the points (x1, y1) and (x2, y2) as given, with no ordering imposed. x1 may exceed
    ''' x2, so a handler that needs a normalized rectangle must compare the values itself.
    ''' </summary>
    <ProgId("DraGRectangleDraftEventArgs_NET.DraGRectangleDraftEventArgs")>
    Public NotInheritable Class DraGRectangleDraftEventArgs
		Inherits EventArgs
		Public x1 As Double
		Public y1 As Double
		Public x2 As Double
		Public y2 As Double
        Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double)
            MyBase.New()
            Me.x1 = x1
            Me.y1 = y1
            Me.x2 = x2
            Me.y2 = y2
        End Sub
    End Class
    ''' <summary>
    ''' Fields and constructor run dx, dy, wx, wy, the reverse of DraWDConvEventArgs. Building one
    ''' type from the other's values needs the pairs reordered, for example New
    ''' DraWDConvEventArgs(a.wx, a.wy, a.dx, a.dy).
    ''' </summary>
    <ProgId("DraDWConvEventArgs_NET.DraDWConvEventArgs")>
    Public NotInheritable Class DraDWConvEventArgs
		Inherits EventArgs
		Public dx As Double
		Public dy As Double
		Public wx As Double
		Public wy As Double
        ''' <summary>
        ''' The caller must still pass variables or values for all four coordinates. The constructor
        ''' copies them but writes nothing back, so the pair a handler fills in has to be read from
        ''' the fields afterwards.
        ''' </summary>
        Public Sub New(ByRef dx As Double, ByRef dy As Double, ByRef wx As Double, ByRef wy As Double)
            MyBase.New()
            Me.dx = dx
            Me.dy = dy
            Me.wx = wx
            Me.wy = wy
        End Sub
    End Class
    ''' <summary>
    ''' Fields and constructor run wx, wy, dx, dy, the mirror of DraDWConvEventArgs. Passing
    ''' arguments in that other type's order compiles but stores the pairs swapped.
    ''' </summary>
    <ProgId("DraWDConvEventArgs_NET.DraWDConvEventArgs")>
    Public NotInheritable Class DraWDConvEventArgs
		Inherits EventArgs
		Public wx As Double
		Public wy As Double
		Public dx As Double
		Public dy As Double
        Public Sub New(ByRef wx As Double, ByRef wy As Double, ByRef dx As Double, ByRef dy As Double)
            MyBase.New()
            Me.wx = wx
            Me.wy = wy
            Me.dx = dx
            Me.dy = dy
        End Sub
    End Class
    ''' <summary>
    ''' Carries one Integer with no range check. Any Integer value, including negative ones, is
    ''' stored unchanged.
    ''' </summary>
    <ProgId("DraSettransEventArgs_NET.DraSettransEventArgs")>
    Public NotInheritable Class DraSettransEventArgs
		Inherits EventArgs
		Public trans As Integer
        Public Sub New(ByRef trans As Integer)
            MyBase.New()
            Me.trans = trans
        End Sub
    End Class
    ''' <summary>
    ''' Same layout as DraSettransEventArgs. The field starts as the caller's current value and
    ''' keeps it unless a handler assigns it, so an unhandled event returns the input unchanged.
    ''' </summary>
    <ProgId("DraGettransEventArgs_NET.DraGettransEventArgs")>
    Public NotInheritable Class DraGettransEventArgs
		Inherits EventArgs
		Public trans As Integer
        Public Sub New(ByRef trans As Integer)
            MyBase.New()
            Me.trans = trans
        End Sub
    End Class
    <ProgId("DraSetDraftAngleEventArgs_NET.DraSetDraftAngleEventArgs")>
    Public NotInheritable Class DraSetDraftAngleEventArgs
		Inherits EventArgs
		''' <summary>
		''' The field keeps the m_ prefix of the parameter it copies. In the constructor,
		''' Me.m_DraftAngle is the field and the bare name is the shadowing parameter.
		''' </summary>
		Public m_DraftAngle As Double
        Public Sub New(ByRef m_DraftAngle As Double)
            MyBase.New()
            Me.m_DraftAngle = m_DraftAngle
        End Sub
    End Class
    ''' <summary>
    ''' Starts from the caller's value like the other Get types here. Reading the field after the
    ''' event gives the input back when no handler sets it.
    ''' </summary>
    <ProgId("DraGetDraftAngleEventArgs_NET.DraGetDraftAngleEventArgs")>
    Public NotInheritable Class DraGetDraftAngleEventArgs
		Inherits EventArgs
		Public m_DraftAngle As Double
        Public Sub New(ByRef m_DraftAngle As Double)
            MyBase.New()
            Me.m_DraftAngle = m_DraftAngle
        End Sub
    End Class
    ''' <summary>
    ''' m_csDraft comes before m_ssDraft in both the fields and the constructor. Both are Double, so
    ''' reversing the arguments compiles and stores them crossed.
    ''' </summary>
    <ProgId("DraSetDraftEventArgs_NET.DraSetDraftEventArgs")>
    Public NotInheritable Class DraSetDraftEventArgs
		Inherits EventArgs
		Public m_csDraft As Double
		Public m_ssDraft As Double
        Public Sub New(ByRef m_csDraft As Double, ByRef m_ssDraft As Double)
            MyBase.New()
            Me.m_csDraft = m_csDraft
            Me.m_ssDraft = m_ssDraft
        End Sub
    End Class
    ''' <summary>
    ''' Identical layout and argument order to DraSetDraftEventArgs, so one call shape serves both.
    ''' </summary>
    <ProgId("DraGetDraftEventArgs_NET.DraGetDraftEventArgs")>
    Public NotInheritable Class DraGetDraftEventArgs
		Inherits EventArgs
		Public m_csDraft As Double
		Public m_ssDraft As Double
        Public Sub New(ByRef m_csDraft As Double, ByRef m_ssDraft As Double)
            MyBase.New()
            Me.m_csDraft = m_csDraft
            Me.m_ssDraft = m_ssDraft
        End Sub
    End Class
    ''' <summary>
    ''' The enable value is a Short, not a Boolean, and is stored as is. Nothing here limits it to
    ''' particular values.
    ''' </summary>
    <ProgId("DraSetDraftEnableEventArgs_NET.DraSetDraftEnableEventArgs")>
    Public NotInheritable Class DraSetDraftEnableEventArgs
		Inherits EventArgs
		Public m_DraftEnable As Short
        Public Sub New(ByRef m_DraftEnable As Short)
            MyBase.New()
            Me.m_DraftEnable = m_DraftEnable
        End Sub
    End Class
    ''' <summary>
    ''' Mirrors DraSetDraftEnableEventArgs. With Option Strict Off, a caller passing a Boolean True
    ''' has it converted to Short -1, not 1.
    ''' </summary>
    <ProgId("DraGetDraftEnableEventArgs_NET.DraGetDraftEnableEventArgs")>
    Public NotInheritable Class DraGetDraftEnableEventArgs
		Inherits EventArgs
		Public m_DraftEnable As Short
        Public Sub New(ByRef m_DraftEnable As Short)
            MyBase.New()
            Me.m_DraftEnable = m_DraftEnable
        End Sub
    End Class
    ''' <summary>
    ''' Another single-Short carrier, stored without a check. A Double passed here is rounded to
    ''' even and range-checked by the narrowing conversion at the call.
    ''' </summary>
    <ProgId("DraSetGridDispEventArgs_NET.DraSetGridDispEventArgs")>
    Public NotInheritable Class DraSetGridDispEventArgs
		Inherits EventArgs
		Public m_GridDisp As Short
        Public Sub New(ByRef m_GridDisp As Short)
            MyBase.New()
            Me.m_GridDisp = m_GridDisp
        End Sub
    End Class
    ''' <summary>
    ''' Same single Short as DraSetGridDispEventArgs. The value passed in stays in the field unless
    ''' a handler replaces it.
    ''' </summary>
    <ProgId("DraGetGridDispEventArgs_NET.DraGetGridDispEventArgs")>
    Public NotInheritable Class DraGetGridDispEventArgs
		Inherits EventArgs
		Public m_GridDisp As Short
        Public Sub New(ByRef m_GridDisp As Short)
            MyBase.New()
            Me.m_GridDisp = m_GridDisp
        End Sub
    End Class
    ''' <summary>
    ''' The color travels as a plain Integer, copied without conversion or validation.
    ''' </summary>
    <ProgId("DraSetGridColorEventArgs_NET.DraSetGridColorEventArgs")>
    Public NotInheritable Class DraSetGridColorEventArgs
		Inherits EventArgs
		Public m_GridColor As Integer
        Public Sub New(ByRef m_GridColor As Integer)
            MyBase.New()
            Me.m_GridColor = m_GridColor
        End Sub
    End Class
    ''' <summary>
    ''' Mirrors DraSetGridColorEventArgs field for field.
    ''' </summary>
    <ProgId("DraGetGridColorEventArgs_NET.DraGetGridColorEventArgs")>
    Public NotInheritable Class DraGetGridColorEventArgs
		Inherits EventArgs
		Public m_GridColor As Integer
        Public Sub New(ByRef m_GridColor As Integer)
            MyBase.New()
            Me.m_GridColor = m_GridColor
        End Sub
    End Class
    ''' <summary>
    ''' The two origin values are stored independently. Neither is checked against the other or
    ''' against the grid values carried by DraSetGridEventArgs.
    ''' </summary>
    <ProgId("DraSetGridOrgEventArgs_NET.DraSetGridOrgEventArgs")>
    Public NotInheritable Class DraSetGridOrgEventArgs
		Inherits EventArgs
		Public m_GridXOrg As Double
		Public m_GridYOrg As Double
        Public Sub New(ByRef m_GridXOrg As Double, ByRef m_GridYOrg As Double)
            MyBase.New()
            Me.m_GridXOrg = m_GridXOrg
            Me.m_GridYOrg = m_GridYOrg
        End Sub
    End Class
    ''' <summary>
    ''' Same two Doubles in the same order as DraSetGridOrgEventArgs.
    ''' </summary>
    <ProgId("DraGetGridOrgEventArgs_NET.DraGetGridOrgEventArgs")>
    Public NotInheritable Class DraGetGridOrgEventArgs
		Inherits EventArgs
		Public m_GridXOrg As Double
		Public m_GridYOrg As Double
        Public Sub New(ByRef m_GridXOrg As Double, ByRef m_GridYOrg As Double)
            MyBase.New()
            Me.m_GridXOrg = m_GridXOrg
            Me.m_GridYOrg = m_GridYOrg
        End Sub
    End Class
    ''' <summary>
    ''' m_GridX and m_GridY are not checked, so zero or negative values pass through unchanged.
    ''' </summary>
    <ProgId("DraSetGridEventArgs_NET.DraSetGridEventArgs")>
    Public NotInheritable Class DraSetGridEventArgs
		Inherits EventArgs
		Public m_GridX As Double
		Public m_GridY As Double
        Public Sub New(ByRef m_GridX As Double, ByRef m_GridY As Double)
            MyBase.New()
            Me.m_GridX = m_GridX
            Me.m_GridY = m_GridY
        End Sub
    End Class
    ''' <summary>
    ''' Same layout as DraSetGridEventArgs. An unhandled event leaves the caller's input values in
    ''' both fields.
    ''' </summary>
    <ProgId("DraGetGridEventArgs_NET.DraGetGridEventArgs")>
    Public NotInheritable Class DraGetGridEventArgs
		Inherits EventArgs
		Public m_GridX As Double
		Public m_GridY As Double
        Public Sub New(ByRef m_GridX As Double, ByRef m_GridY As Double)
            MyBase.New()
            Me.m_GridX = m_GridX
            Me.m_GridY = m_GridY
        End Sub
    End Class
    ''' <summary>
    ''' The argument order is xcl, ycb, xcr, yct. That is not the same as the window-rectangle types
    ''' below, whose second argument is iywt or ywt. Code converting between them must reorder the y
    ''' values by name, not by position.
    ''' </summary>
    <ProgId("DraGetClippingRectEventArgs_NET.DraGetClippingRectEventArgs")>
    Public NotInheritable Class DraGetClippingRectEventArgs
		Inherits EventArgs
		Public xcl As Double
		Public ycb As Double
		Public xcr As Double
		Public yct As Double
        Public Sub New(ByRef xcl As Double, ByRef ycb As Double, ByRef xcr As Double, ByRef yct As Double)
            MyBase.New()
            Me.xcl = xcl
            Me.ycb = ycb
            Me.xcr = xcr
            Me.yct = yct
        End Sub
    End Class
    ''' <summary>
    ''' Two Doubles, sv1 then sv2. They share a shape with DraGetVSEventArgs but are a separate
    ''' type.
    ''' </summary>
    <ProgId("DraGetSVEventArgs_NET.DraGetSVEventArgs")>
    Public NotInheritable Class DraGetSVEventArgs
		Inherits EventArgs
		Public sv1 As Double
		Public sv2 As Double
        Public Sub New(ByRef sv1 As Double, ByRef sv2 As Double)
            MyBase.New()
            Me.sv1 = sv1
            Me.sv2 = sv2
        End Sub
    End Class
    ''' <summary>
    ''' Same shape as DraGetSVEventArgs, with fields vs1 and vs2 in that order.
    ''' </summary>
    <ProgId("DraGetVSEventArgs_NET.DraGetVSEventArgs")>
    Public NotInheritable Class DraGetVSEventArgs
		Inherits EventArgs
		Public vs1 As Double
		Public vs2 As Double
        Public Sub New(ByRef vs1 As Double, ByRef vs2 As Double)
            MyBase.New()
            Me.vs1 = vs1
            Me.vs2 = vs2
        End Sub
    End Class
    ''' <summary>
    ''' Holds one Double with no check for zero or sign. A handler or caller dividing by it must
    ''' guard that case itself.
    ''' </summary>
    <ProgId("DraGetratioEventArgs_NET.DraGetratioEventArgs")>
    Public NotInheritable Class DraGetratioEventArgs
		Inherits EventArgs
		Public ratio As Double
        Public Sub New(ByRef ratio As Double)
            MyBase.New()
            Me.ratio = ratio
        End Sub
    End Class
    ''' <summary>
    ''' The four values are Double and run ixwl, iywt, ixwr, iywb. Their order and types match
    ''' DraGetWindowVRectEventArgs field for field.
    ''' </summary>
    <ProgId("DraGetWindowSRectEventArgs_NET.DraGetWindowSRectEventArgs")>
    Public NotInheritable Class DraGetWindowSRectEventArgs
		Inherits EventArgs
		Public ixwl As Double
		Public iywt As Double
		Public ixwr As Double
		Public iywb As Double
        Public Sub New(ByRef ixwl As Double, ByRef iywt As Double, ByRef ixwr As Double, ByRef iywb As Double)
            MyBase.New()
            Me.ixwl = ixwl
            Me.iywt = iywt
            Me.ixwr = ixwr
            Me.iywb = iywb
        End Sub
    End Class
    ''' <summary>
    ''' Same order as DraGetWindowSRectEventArgs: xwl, ywt, xwr, ywb. A value can be copied across
    ''' by position between these two types.
    ''' </summary>
    <ProgId("DraGetWindowVRectEventArgs_NET.DraGetWindowVRectEventArgs")>
    Public NotInheritable Class DraGetWindowVRectEventArgs
		Inherits EventArgs
		Public xwl As Double
		Public ywt As Double
		Public xwr As Double
		Public ywb As Double
        Public Sub New(ByRef xwl As Double, ByRef ywt As Double, ByRef xwr As Double, ByRef ywb As Double)
            MyBase.New()
            Me.xwl = xwl
            Me.ywt = ywt
            Me.xwr = xwr
            Me.ywb = ywb
        End Sub
    End Class
    ''' <summary>
    ''' Draw is a Short and DrawMode an Integer. Their different types make swapped arguments a
    ''' conversion rather than a silent swap, but with Option Strict Off a DrawMode above 32767
    ''' passed into Draw throws OverflowException.
    ''' </summary>
    <ProgId("DraWBZDrawSelectedBoundEventArgs_NET.DraWBZDrawSelectedBoundEventArgs")>
    Public NotInheritable Class DraWBZDrawSelectedBoundEventArgs
		Inherits EventArgs
		Public Draw As Short
		Public DrawMode As Integer
        Public Sub New(ByRef Draw As Short, ByRef DrawMode As Integer)
            MyBase.New()
            Me.Draw = Draw
            Me.DrawMode = DrawMode
        End Sub
    End Class
    ''' <summary>
    ''' Highlight and Draw are adjacent Shorts, and nStart and DrawMode are adjacent Integers.
    ''' Swapping either pair compiles and stores the values crossed.
    ''' </summary>
    <ProgId("DraWBZDrawSelectedDataEventArgs_NET.DraWBZDrawSelectedDataEventArgs")>
    Public NotInheritable Class DraWBZDrawSelectedDataEventArgs
		Inherits EventArgs
		Public Highlight As Short
		Public Draw As Short
		Public nStart As Integer
		Public DrawMode As Integer
        Public Sub New(ByRef Highlight As Short, ByRef Draw As Short, ByRef nStart As Integer, ByRef DrawMode As Integer)
            MyBase.New()
            Me.Highlight = Highlight
            Me.Draw = Draw
            Me.nStart = nStart
            Me.DrawMode = DrawMode
        End Sub
    End Class
    ''' <summary>
    ''' nPack and position are both Integer and copied in that order, with no check on either.
    ''' </summary>
    <ProgId("DraWBZDupSelectedDataEventArgs_NET.DraWBZDupSelectedDataEventArgs")>
    Public NotInheritable Class DraWBZDupSelectedDataEventArgs
		Inherits EventArgs
		Public nPack As Integer
		Public position As Integer
        Public Sub New(ByRef nPack As Integer, ByRef position As Integer)
            MyBase.New()
            Me.nPack = nPack
            Me.position = position
        End Sub
    End Class
    ''' <summary>
    ''' Carries only nStart. It appears in several of the selected-data types here as an Integer in
    ''' the same role.
    ''' </summary>
    <ProgId("DraWBZDeleteSelectedDataEventArgs_NET.DraWBZDeleteSelectedDataEventArgs")>
    Public NotInheritable Class DraWBZDeleteSelectedDataEventArgs
		Inherits EventArgs
		Public nStart As Integer
        Public Sub New(ByRef nStart As Integer)
            MyBase.New()
            Me.nStart = nStart
        End Sub
    End Class
    ''' <summary>
    ''' Carries angle and also the separate cs and ss values. Nothing here derives one from the
    ''' others, so the raiser must supply all three consistently. Passing only angle leaves cs and
    ''' ss at whatever the caller's variables held.
    ''' </summary>
    <ProgId("DraWBZRotateSelectedDataEventArgs_NET.DraWBZRotateSelectedDataEventArgs")>
    Public NotInheritable Class DraWBZRotateSelectedDataEventArgs
		Inherits EventArgs
		Public xo As Double
		Public yo As Double
		Public zo As Double
		Public angle As Double
		Public cs As Double
		Public ss As Double
		Public nStart As Integer
        Public Sub New(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double, ByRef nStart As Integer)
            MyBase.New()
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
    ''' Has xs and ys but no zs, although zo is present. DraScaleWBZEventArgs carries zs as well, so
    ''' the two types cannot share an argument list.
    ''' </summary>
    <ProgId("DraWBZScaleSelectedDataEventArgs_NET.DraWBZScaleSelectedDataEventArgs")>
    Public NotInheritable Class DraWBZScaleSelectedDataEventArgs
		Inherits EventArgs
		Public xo As Double
		Public yo As Double
		Public zo As Double
		Public xs As Double
		Public ys As Double
		Public nStart As Integer
        Public Sub New(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef nStart As Integer)
            MyBase.New()
            Me.xo = xo
            Me.yo = yo
            Me.zo = zo
            Me.xs = xs
            Me.ys = ys
            Me.nStart = nStart
        End Sub
    End Class
    ''' <summary>
    ''' Holds x, y, z and then nStart. It is the same as DraMoveWBZEventArgs plus that trailing
    ''' nStart.
    ''' </summary>
    <ProgId("DraWBZMoveSelectedDataEventArgs_NET.DraWBZMoveSelectedDataEventArgs")>
    Public NotInheritable Class DraWBZMoveSelectedDataEventArgs
		Inherits EventArgs
		Public x As Double
		Public y As Double
		Public z As Double
		Public nStart As Integer
        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef nStart As Integer)
            MyBase.New()
            Me.x = x
            Me.y = y
            Me.z = z
            Me.nStart = nStart
        End Sub
    End Class
    ''' <summary>
    ''' Fields run xmin, ymin, zmin, then xmax, ymax, zmax, then nStart. DraCheckMinmaxWBZEventArgs
    ''' uses a different order, so the two cannot be filled from one positional list.
    ''' </summary>
    <ProgId("DraWBZGetMinmaxSelectedEventArgs_NET.DraWBZGetMinmaxSelectedEventArgs")>
    Public NotInheritable Class DraWBZGetMinmaxSelectedEventArgs
		Inherits EventArgs
		Public xmin As Double
		Public ymin As Double
		Public zmin As Double
		Public xmax As Double
		Public ymax As Double
		Public zmax As Double
		Public nStart As Integer
        Public Sub New(ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double, ByRef nStart As Integer)
            MyBase.New()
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
    ''' Holds one Integer, m_nSelect. Like the other Get types, it starts as the caller's value.
    ''' </summary>
    <ProgId("DraWBZGetnSelectEventArgs_NET.DraWBZGetnSelectEventArgs")>
    Public NotInheritable Class DraWBZGetnSelectEventArgs
		Inherits EventArgs
		Public m_nSelect As Integer
        Public Sub New(ByRef m_nSelect As Integer)
            MyBase.New()
            Me.m_nSelect = m_nSelect
        End Sub
    End Class
    ''' <summary>
    ''' cRef, cDim and cPac are Shorts and amount is an Integer. All four are copied unchecked in
    ''' this order.
    ''' </summary>
    <ProgId("DraAddWBZtoDataEventArgs_NET.DraAddWBZtoDataEventArgs")>
    Public NotInheritable Class DraAddWBZtoDataEventArgs
		Inherits EventArgs
		Public cRef As Short
		Public cDim As Short
		Public cPac As Short
		Public amount As Integer
        Public Sub New(ByRef cRef As Short, ByRef cDim As Short, ByRef cPac As Short, ByRef amount As Integer)
            MyBase.New()
            Me.cRef = cRef
            Me.cDim = cDim
            Me.cPac = cPac
            Me.amount = amount
        End Sub
    End Class
    ''' <summary>
    ''' The order is bLayer, nStart, then max before min for each axis: xmax, xmin, ymax, ymin.
    ''' Passing values in min-then-max order compiles but stores each pair swapped.
    ''' </summary>
    <ProgId("DraCheckMinmaxWBZEventArgs_NET.DraCheckMinmaxWBZEventArgs")>
    Public NotInheritable Class DraCheckMinmaxWBZEventArgs
		Inherits EventArgs
		Public bLayer As Short
		Public nStart As Integer
		Public xmax As Double
		Public xmin As Double
		Public ymax As Double
		Public ymin As Double
        Public Sub New(ByRef bLayer As Short, ByRef nStart As Integer, ByRef xmax As Double, ByRef xmin As Double, ByRef ymax As Double, ByRef ymin As Double)
            MyBase.New()
            Me.bLayer = bLayer
            Me.nStart = nStart
            Me.xmax = xmax
            Me.xmin = xmin
            Me.ymax = ymax
            Me.ymin = ymin
        End Sub
    End Class
    ''' <summary>
    ''' n is an Integer and Draw a Short, copied in that order.
    ''' </summary>
    <ProgId("DraDrawWBZEventArgs_NET.DraDrawWBZEventArgs")>
    Public NotInheritable Class DraDrawWBZEventArgs
		Inherits EventArgs
		Public n As Integer
		Public Draw As Short
        Public Sub New(ByRef n As Integer, ByRef Draw As Short)
            MyBase.New()
            Me.n = n
            Me.Draw = Draw
        End Sub
    End Class
    ''' <summary>
    ''' result is passed in and stored like any other field. After the event it still holds the
    ''' caller's own input unless a handler overwrote it.
    ''' </summary>
    <ProgId("DraCheckFlagWBZEventArgs_NET.DraCheckFlagWBZEventArgs")>
    Public NotInheritable Class DraCheckFlagWBZEventArgs
		Inherits EventArgs
		Public FlagBit As Integer
		Public result As Short
        Public Sub New(ByRef FlagBit As Integer, ByRef result As Short)
            MyBase.New()
            Me.FlagBit = FlagBit
            Me.result = result
        End Sub
    End Class
    ''' <summary>
    ''' Stores nAfter, flag, Switch_Renamed and amount in that order. Switch_Renamed is the only
    ''' Short among them.
    ''' </summary>
    <ProgId("DraSetFlagAfterWBZEventArgs_NET.DraSetFlagAfterWBZEventArgs")>
    Public NotInheritable Class DraSetFlagAfterWBZEventArgs
		Inherits EventArgs
		Public nAfter As Integer
		Public flag As Integer
		Public Switch_Renamed As Short
		Public amount As Integer
        Public Sub New(ByRef nAfter As Integer, ByRef flag As Integer, ByRef Switch_Renamed As Short, ByRef amount As Integer)
            MyBase.New()
            Me.nAfter = nAfter
            Me.flag = flag
            Me.Switch_Renamed = Switch_Renamed
            Me.amount = amount
        End Sub
    End Class
    ''' <summary>
    ''' ndata and flag are Integers and SetSw a Short. The constructor takes them in that order and
    ''' checks none.
    ''' </summary>
    <ProgId("DraSetFlagWBZEventArgs_NET.DraSetFlagWBZEventArgs")>
    Public NotInheritable Class DraSetFlagWBZEventArgs
		Inherits EventArgs
		Public ndata As Integer
		Public flag As Integer
		Public SetSw As Short
        Public Sub New(ByRef ndata As Integer, ByRef flag As Integer, ByRef SetSw As Short)
            MyBase.New()
            Me.ndata = ndata
            Me.flag = flag
            Me.SetSw = SetSw
        End Sub
    End Class
    ''' <summary>
    ''' Same fields and order as DraWBZRotateSelectedDataEventArgs minus nStart. angle, cs and ss
    ''' are likewise stored without being related to one another.
    ''' </summary>
    <ProgId("DraRotateWBZEventArgs_NET.DraRotateWBZEventArgs")>
    Public NotInheritable Class DraRotateWBZEventArgs
		Inherits EventArgs
		Public xo As Double
		Public yo As Double
		Public zo As Double
		Public angle As Double
		Public cs As Double
		Public ss As Double
        Public Sub New(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
            MyBase.New()
            Me.xo = xo
            Me.yo = yo
            Me.zo = zo
            Me.angle = angle
            Me.cs = cs
            Me.ss = ss
        End Sub
    End Class
    ''' <summary>
    ''' Carries zs in addition to xs and ys. This is the one scale type here with a third factor.
    ''' </summary>
    <ProgId("DraScaleWBZEventArgs_NET.DraScaleWBZEventArgs")>
    Public NotInheritable Class DraScaleWBZEventArgs
		Inherits EventArgs
		Public xo As Double
		Public yo As Double
		Public zo As Double
		Public xs As Double
		Public ys As Double
		Public zs As Double
        Public Sub New(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double)
            MyBase.New()
            Me.xo = xo
            Me.yo = yo
            Me.zo = zo
            Me.xs = xs
            Me.ys = ys
            Me.zs = zs
        End Sub
    End Class
    ''' <summary>
    ''' Three Doubles x, y, z, the same as DraWBZMoveSelectedDataEventArgs without nStart.
    ''' </summary>
    <ProgId("DraMoveWBZEventArgs_NET.DraMoveWBZEventArgs")>
    Public NotInheritable Class DraMoveWBZEventArgs
		Inherits EventArgs
		Public x As Double
		Public y As Double
		Public z As Double
        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef z As Double)
            MyBase.New()
            Me.x = x
            Me.y = y
            Me.z = z
        End Sub
    End Class
    ''' <summary>
    ''' text_Renamed holds the caller's string reference, and Nothing is stored as Nothing.
    ''' Reassigning the field cannot change the caller's variable. genten is an Integer here but a
    ''' Short in the two data-record types below.
    ''' </summary>
    <ProgId("DraSetTextWBZEventArgs_NET.DraSetTextWBZEventArgs")>
    Public NotInheritable Class DraSetTextWBZEventArgs
		Inherits EventArgs
		Public text_Renamed As String
		Public x0 As Double
		Public y0 As Double
		Public h As Double
		Public kaiten As Double
		Public genten As Integer
		Public position As Integer
        Public Sub New(ByRef text_Renamed As String, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef position As Integer)
            MyBase.New()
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
    ''' No field is range-checked. Any Double, including zero, negative or NaN values for r, s or e,
    ''' is stored as given.
    ''' </summary>
    <ProgId("DraSetArcWBZEventArgs_NET.DraSetArcWBZEventArgs")>
    Public NotInheritable Class DraSetArcWBZEventArgs
		Inherits EventArgs
		Public x As Double
		Public y As Double
		Public r As Double
		Public s As Double
		Public e As Double
		Public takasa As Double
		Public atumi As Double
		Public position As Integer
        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
            MyBase.New()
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
    ''' Same leading x, y, r and trailing takasa, atumi, position as DraSetArcWBZEventArgs, without
    ''' s and e.
    ''' </summary>
    <ProgId("DraSetCircleWBZEventArgs_NET.DraSetCircleWBZEventArgs")>
    Public NotInheritable Class DraSetCircleWBZEventArgs
		Inherits EventArgs
		Public x As Double
		Public y As Double
		Public r As Double
		Public takasa As Double
		Public atumi As Double
		Public position As Integer
        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
            MyBase.New()
            Me.x = x
            Me.y = y
            Me.r = r
            Me.takasa = takasa
            Me.atumi = atumi
            Me.position = position
        End Sub
    End Class
    ''' <summary>
    ''' Two points followed by takasa, atumi and position. All seven are copied unchecked.
    ''' </summary>
    <ProgId("DraSetLineWBZEventArgs_NET.DraSetLineWBZEventArgs")>
    Public NotInheritable Class DraSetLineWBZEventArgs
		Inherits EventArgs
		Public x1 As Double
		Public y1 As Double
		Public x2 As Double
		Public y2 As Double
		Public takasa As Double
		Public atumi As Double
		Public position As Integer
        Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
            MyBase.New()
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
    ''' Has takasa but no atumi, unlike the circle, line and arc types. position is the last Integer
    ''' parameter here, as it is in the text, arc, circle, line and add-data types.
    ''' </summary>
    <ProgId("DraSetPointWBZEventArgs_NET.DraSetPointWBZEventArgs")>
    Public NotInheritable Class DraSetPointWBZEventArgs
		Inherits EventArgs
		Public x As Double
		Public y As Double
		Public takasa As Double
		Public position As Integer
        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
            MyBase.New()
            Me.x = x
            Me.y = y
            Me.takasa = takasa
            Me.position = position
        End Sub
    End Class
    ''' <summary>
    ''' OnOff and Draw are adjacent Shorts, so swapping them at a call compiles and stores the
    ''' values crossed.
    ''' </summary>
    <ProgId("DraAllSelectWBZEventArgs_NET.DraAllSelectWBZEventArgs")>
    Public NotInheritable Class DraAllSelectWBZEventArgs
		Inherits EventArgs
		Public OnOff As Short
		Public Draw As Short
        Public Sub New(ByRef OnOff As Short, ByRef Draw As Short)
            MyBase.New()
            Me.OnOff = OnOff
            Me.Draw = Draw
        End Sub
    End Class
    ''' <summary>
    ''' Holds one full data record of 59 fields: identifiers and style Integers, coordinate and size
    ''' Doubles, two Strings, five spare Doubles, twenty-one spare Shorts, and a trailing position.
    ''' </summary>
    <ProgId("DraAddDataWBZEventArgs_NET.DraAddDataWBZEventArgs")>
    Public NotInheritable Class DraAddDataWBZEventArgs
		Inherits EventArgs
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
		''' <summary>
		''' style and genten are Shorts. Copying genten from DraSetTextWBZEventArgs, where it is an
		''' Integer, narrows implicitly under Option Strict Off and throws OverflowException above
		''' 32767.
		''' </summary>
		Public style As Short
		Public genten As Short
		Public cx1 As Double
		Public cy1 As Double
		Public cx2 As Double
		Public cy2 As Double
		Public kaiten As Double
		Public DoubleValue01 As Double
		Public DoubleValue02 As Double
		Public DoubleValue03 As Double
		Public DoubleValue04 As Double
		Public DoubleValue05 As Double
		Public IntValue01 As Short
		Public IntValue02 As Short
		Public IntValue03 As Short
		Public IntValue04 As Short
		Public IntValue05 As Short
		Public IntValue06 As Short
		Public IntValue07 As Short
		Public IntValue08 As Short
		Public IntValue09 As Short
		Public IntValue10 As Short
		Public IntValue11 As Short
		Public IntValue12 As Short
		Public IntValue13 As Short
		Public IntValue14 As Short
		Public IntValue15 As Short
		Public IntValue16 As Short
		Public IntValue17 As Short
		Public IntValue18 As Short
		Public IntValue19 As Short
		Public IntValue20 As Short
		Public IntValue21 As Short
		Public AttributeText01 As String
		Public position As Integer
        ''' <summary>
        ''' All 59 parameters are positional, with long runs of one type, such as the 21 Shorts
        ''' int01 to int21. A misplaced argument compiles silently. Named arguments such as int07:=v
        ''' make a call immune to that.
        ''' </summary>
        Public Sub New(ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef h As Double, ByRef t As Double, ByRef r As Double, ByRef sdeg As Double, ByRef edeg As Double, ByRef fillcolor As Integer, ByRef fillrgb As Integer, ByRef text_Renamed As String, ByRef style As Short, ByRef genten As Short, ByRef cx1 As Double, ByRef cy1 As Double, ByRef cx2 As Double, ByRef cy2 As Double, ByRef kaiten As Double, ByRef dbl01 As Double, ByRef dbl02 As Double, ByRef dbl03 As Double, ByRef dbl04 As Double, ByRef dbl05 As Double, ByRef int01 As Short, ByRef int02 As Short, ByRef int03 As Short, ByRef int04 As Short, ByRef int05 As Short, ByRef int06 As Short, ByRef int07 As Short, ByRef int08 As Short, ByRef int09 As Short, ByRef int10 As Short, ByRef int11 As Short, ByRef int12 As Short, ByRef int13 As Short, ByRef int14 As Short, ByRef int15 As Short, ByRef int16 As Short, ByRef int17 As Short, ByRef int18 As Short, ByRef int19 As Short, ByRef int20 As Short, ByRef int21 As Short, ByRef atr01 As String, ByRef position As Integer)
            MyBase.New()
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
            ' The dbl, int and atr parameters land in fields named DoubleValue, IntValue and
            ' AttributeText with the same two-digit suffix. Every other parameter matches its
            ' field's name.
            Me.DoubleValue01 = dbl01
            Me.DoubleValue02 = dbl02
            Me.DoubleValue03 = dbl03
            Me.DoubleValue04 = dbl04
            Me.DoubleValue05 = dbl05
            Me.IntValue01 = int01
            Me.IntValue02 = int02
            Me.IntValue03 = int03
            Me.IntValue04 = int04
            Me.IntValue05 = int05
            Me.IntValue06 = int06
            Me.IntValue07 = int07
            Me.IntValue08 = int08
            Me.IntValue09 = int09
            Me.IntValue10 = int10
            Me.IntValue11 = int11
            Me.IntValue12 = int12
            Me.IntValue13 = int13
            Me.IntValue14 = int14
            Me.IntValue15 = int15
            Me.IntValue16 = int16
            Me.IntValue17 = int17
            Me.IntValue18 = int18
            Me.IntValue19 = int19
            Me.IntValue20 = int20
            Me.IntValue21 = int21
            Me.AttributeText01 = atr01
            Me.position = position
        End Sub
    End Class
    <ProgId("DraGetDataWBZEventArgs_NET.DraGetDataWBZEventArgs")>
    Partial Public NotInheritable Class DraGetDataWBZEventArgs
		Inherits EventArgs
		''' <summary>
		''' n comes first and has no counterpart in DraAddDataWBZEventArgs, and there is no position
		''' field. The fields from id through kaiten, the five spare Doubles, the 21 spare Shorts
		''' and the spare String all follow that class's order and types.
		''' </summary>
		Public n As Integer
		''' <summary>
		''' None of these fields has an initializer. Each starts at 0, or at Nothing for the
		''' Strings, until something assigns it.
		''' </summary>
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
		''' <summary>
		''' The spare values are named ExtraDouble, ExtraShort and ExtraAttribute here, against
		''' DoubleValue, IntValue and AttributeText in DraAddDataWBZEventArgs. Copying a record
		''' between the two types means mapping names, for example ExtraShort07 to IntValue07.
		''' </summary>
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
		''' <summary>
		''' This field and text_Renamed can be Nothing. VB's Len returns 0 for Nothing, but calling
		''' .Length on it throws NullReferenceException.
		''' </summary>
		Public ExtraAttribute01 As String
    End Class
End Class
