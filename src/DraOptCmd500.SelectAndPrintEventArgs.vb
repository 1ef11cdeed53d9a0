' Defines the argument objects for the DraOptCmd500 control's events, each one a small class
' nested inside the control. Every class derives from System.EventArgs, is NotInheritable, carries
' a ProgId attribute naming it for COM registration, and keeps its data in public fields. Each
' constructor takes one parameter per field, in field order, and copies it straight into the
' matching field without any check or conversion. The fields stay writable after construction, so
' a handler can change them, and any code that wants those results has to read them from the same
' instance. The classes share no state with one another or with the control.
Option Strict Off
Option Explicit On

Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl
    Implements DraOptCmd500Method

#Region "構造体"
    ''' <summary>
    ''' Holds two Double coordinate pairs, (x1, y1) and (x2, y2), plus the Integers Mode, Draw and
    ''' result. Nothing orders the pairs, so x1 may be larger than x2, and code that needs the lower
    ''' values has to compare them itself.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSelectWindowEventArgs_NET.DraSelectWindowEventArgs")> Public NotInheritable Class DraSelectWindowEventArgs
        Inherits System.EventArgs

        Public x1 As Double
        Public y1 As Double
        Public x2 As Double
        Public y2 As Double
        Public Mode As Integer
        Public Draw As Integer
        ''' <summary>
        ''' result is filled from the caller like every other field. If the caller passes a variable
        ''' holding 0 and a handler later sets e.result = 1, that variable still holds 0 until the
        ''' caller reads e.result back.
        ''' </summary>
        Public result As Integer
        ''' <summary>
        ''' The parameters are ByRef, but each value is copied into a field at once, so later writes
        ''' to the fields never reach the caller's variables. For arguments that are not plain
        ''' variables, VB passes a temporary instead.
        ''' </summary>
        Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, _
                        ByRef Mode As Integer, ByRef Draw As Integer, ByRef result As Integer)

            ' Runs the System.EventArgs constructor. VB would insert the same call if it were left
            ' out. It must stay the first statement, so any added initialisation goes after it.
            Call MyBase.New()
            Me.x1 = x1
            Me.y1 = y1
            Me.x2 = x2
            Me.y2 = y2
            Me.Mode = Mode
            Me.Draw = Draw
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Carries a path string and the Short AddToMRU. pathName is stored as given, so Nothing stays
    ''' Nothing, and no trimming or validation happens here.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetPathNameEventArgs_NET.DraSetPathNameEventArgs")> Public NotInheritable Class DraSetPathNameEventArgs
        Inherits System.EventArgs

        Public pathName As String
        ''' <summary>
        ''' Because Option Strict is Off, a wider value converts implicitly when assigned here. 1
        ''' stays 1, 2.5 becomes 2 under VB's round-half-to-even rule, and 40000 raises an
        ''' OverflowException, since Short holds only -32768 to 32767.
        ''' </summary>
        Public AddToMRU As Short
        Public Sub New(ByRef pathName As String, ByRef AddToMRU As Short)

            Call MyBase.New()
            Me.pathName = pathName
            Me.AddToMRU = AddToMRU
        End Sub
    End Class

    ''' <summary>
    ''' Carries three 32-bit Integers: message, nwParam and nlParam. DraSendMessageEventArgs further
    ''' down holds nwParam on its own, with the same name and type.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraWndSendMessageEventArgs_NET.DraWndSendMessageEventArgs")> Public NotInheritable Class DraWndSendMessageEventArgs
        Inherits System.EventArgs

        Public message As Integer
        Public nwParam As Integer
        Public nlParam As Integer

        Public Sub New(ByRef message As Integer, ByRef nwParam As Integer, ByRef nlParam As Integer)

            Call MyBase.New()
            Me.message = message
            Me.nwParam = nwParam
            Me.nlParam = nlParam
        End Sub
    End Class

    ''' <summary>
    ''' Holds a point (x, y) and three more Doubles, px, py and pz. The two groups are separate
    ''' fields, so filling one never updates the other.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSearchSnapEventArgs_NET.DraSearchSnapEventArgs")> Public NotInheritable Class DraSearchSnapEventArgs
        Inherits System.EventArgs

        Public x As Double
        Public y As Double
        Public px As Double
        Public py As Double
        Public pz As Double
        ''' <summary>
        ''' WakuIgnore is a Short rather than a Boolean, so any value from -32768 to 32767 is stored
        ''' as given.
        ''' </summary>
        Public WakuIgnore As Short

        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef WakuIgnore As Short)
            Call MyBase.New()
            Me.x = x
            Me.y = y
            Me.px = px
            Me.py = py
            Me.pz = pz
            Me.WakuIgnore = WakuIgnore
        End Sub
    End Class

    ''' <summary>
    ''' Has the same four Double coordinates and Mode as DraSelectWindowEventArgs, in the same
    ''' order, but lacks Draw and result. Code moving between the two classes must drop or supply
    ''' those two values.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSelectObjectEventArgs_NET.DraSelectObjectEventArgs")> Public NotInheritable Class DraSelectObjectEventArgs
        Inherits System.EventArgs

        Public x1 As Double
        Public y1 As Double
        Public x2 As Double
        Public y2 As Double
        Public Mode As Integer

        Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef Mode As Integer)

            Call MyBase.New()
            Me.x1 = x1
            Me.y1 = y1
            Me.x2 = x2
            Me.y2 = y2
            Me.Mode = Mode
        End Sub
    End Class

    ''' <summary>
    ''' Wraps a single Integer, target. The only constructor requires it, so there is no default
    ''' value.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraDumpDataEventArgs_NET.DraDumpDataEventArgs")> Public NotInheritable Class DraDumpDataEventArgs
        Inherits System.EventArgs
        Public target As Integer

        Public Sub New(ByRef target As Integer)

            Call MyBase.New()
            Me.target = target
        End Sub
    End Class

    '2014/1/16 DraOptカスタム・プロパティパネル対応 Start
    ''' <summary>
    ''' 文字列設定イベント用.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetStringEventArgs_NET.DraSetStringEventArgs")> Public NotInheritable Class DraSetStringEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' id travels with sparam without validation. DraGetStringEventArgs below uses the
        ''' identical id and sparam layout.
        ''' </summary>
        Public id As Integer
        Public sparam As String

        ''' <summary>
        ''' sparam may be Nothing and is stored as passed. Since String is immutable, assigning a
        ''' new string to e.sparam replaces the reference without touching the caller's string.
        ''' </summary>
        Public Sub New(ByRef id As Integer, ByRef sparam As String)

            Call MyBase.New()
            Me.id = id
            Me.sparam = sparam
        End Sub
    End Class

    ''' <summary>
    ''' 文字列取得イベント用.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetStringEventArgs_NET.DraGetStringEventArgs")> Public NotInheritable Class DraGetStringEventArgs
        Inherits System.EventArgs

        ''' <summary>
        ''' Has the same fields as DraSetStringEventArgs. Being a separate type, it lets a handler
        ''' tell the two events apart by argument type alone.
        ''' </summary>
        Public id As Integer
        Public sparam As String

        Public Sub New(ByRef id As Integer, ByRef sparam As String)
            Call MyBase.New()
            Me.id = id
            Me.sparam = sparam
        End Sub
    End Class

    ''' <summary>
    ''' 浮動小数点数設定イベント用.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDoubleEventArgs_NET.DraSetDoubleEventArgs")> Public NotInheritable Class DraSetDoubleEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' dparam is a Double, so an Integer passed in widens without loss, and NaN or infinity is
        ''' stored unchanged.
        ''' </summary>
        Public id As Integer
        Public dparam As Double

        Public Sub New(ByRef id As Integer, ByRef dparam As Double)

            Call MyBase.New()
            Me.id = id
            Me.dparam = dparam
        End Sub
    End Class

    ''' <summary>
    ''' 浮動小数点数取得イベント用.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetDoubleEventArgs_NET.DraGetDoubleEventArgs")> Public NotInheritable Class DraGetDoubleEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' Mirrors DraSetDoubleEventArgs field for field.
        ''' </summary>
        Public id As Integer
        Public dparam As Double

        Public Sub New(ByRef id As Integer, ByRef dparam As Double)

            Call MyBase.New()
            Me.id = id
            Me.dparam = dparam
        End Sub
    End Class

    ''' <summary>
    ''' 整数設定イベント用.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetLongEventArgs_NET.DraSetLongEventArgs")> Public NotInheritable Class DraSetLongEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' lparam is a 32-bit Integer, while the Integer-named classes further down hold a 16-bit
        ''' Short. Choose the class by its field type, not its name.
        ''' </summary>
        Public id As Integer
        Public lparam As Integer

        Public Sub New(ByRef id As Integer, ByRef lparam As Integer)

            Call MyBase.New()
            Me.id = id
            Me.lparam = lparam
        End Sub
    End Class

    ''' <summary>
    ''' 整数取得イベント用.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetLongEventArgs_NET.DraGetLongEventArgs")> Public NotInheritable Class DraGetLongEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' Uses the same id and lparam layout as DraSetLongEventArgs.
        ''' </summary>
        Public id As Integer
        Public lparam As Integer

        Public Sub New(ByRef id As Integer, ByRef lparam As Integer)

            Call MyBase.New()
            Me.id = id
            Me.lparam = lparam
        End Sub
    End Class

    ''' <summary>
    ''' 小整数設定イベント用.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetIntegerEventArgs_NET.DraSetIntegerEventArgs")> Public NotInheritable Class DraSetIntegerEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' iparam is a Short. An Integer variable passed here compiles under Option Strict Off, but
        ''' 70000 throws OverflowException at run time, and a Double of 1.5 rounds to 2.
        ''' </summary>
        Public id As Integer
        Public iparam As Short

        Public Sub New(ByRef id As Integer, ByRef iparam As Short)

            Call MyBase.New()
            Me.id = id
            Me.iparam = iparam
        End Sub
    End Class

    ''' <summary>
    ''' 小整数取得イベント用.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetIntegerEventArgs_NET.DraGetIntegerEventArgs")> Public NotInheritable Class DraGetIntegerEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' Uses the same id and iparam layout as DraSetIntegerEventArgs.
        ''' </summary>
        Public id As Integer
        Public iparam As Short

        Public Sub New(ByRef id As Integer, ByRef iparam As Short)

            Call MyBase.New()
            Me.id = id
            Me.iparam = iparam
        End Sub
    End Class
    '2014/1/16 DraOptカスタム・プロパティパネル対応 End

    <System.Runtime.InteropServices.ProgId("DraPrintAreaEventArgs_NET.DraPrintAreaEventArgs")> Public NotInheritable Class DraPrintAreaEventArgs
        Inherits System.EventArgs

        ''' <summary>
        ''' Mode is the first field in each of the six print classes here (area, position, mode,
        ''' scale, margin and color), so their constructors all start with the same parameter.
        ''' </summary>
        Public Mode As Integer
        ''' <summary>
        ''' nPrintArea is a Short and the four bounds are Doubles. The bounds are stored whatever
        ''' nPrintArea holds, and nothing here links them.
        ''' </summary>
        Public nPrintArea As Short
        Public dPrintX1 As Double
        Public dPrintY1 As Double
        Public dPrintX2 As Double
        Public dPrintY2 As Double

        ''' <summary>
        ''' The bounds are taken in the order X1, Y1, X2, Y2. Because all four are Double, a call
        ''' that passes them as (x1, x2, y1, y2) compiles without warning.
        ''' </summary>
        Public Sub New(ByRef Mode As Integer, ByRef nPrintArea As Short, ByRef dPrintX1 As Double, _
                        ByRef dPrintY1 As Double, ByRef dPrintX2 As Double, ByRef dPrintY2 As Double)

            Call MyBase.New()
            Me.Mode = Mode
            Me.nPrintArea = nPrintArea
            Me.dPrintX1 = dPrintX1
            Me.dPrintY1 = dPrintY1
            Me.dPrintX2 = dPrintX2
            Me.dPrintY2 = dPrintY2
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraPrintPositionEventArgs_NET.DraPrintPositionEventArgs")> Public NotInheritable Class DraPrintPositionEventArgs
        Inherits System.EventArgs

        ''' <summary>
        ''' Three Integers. PositionFlag and nPosition are kept separately, with no check that they
        ''' agree.
        ''' </summary>
        Public Mode As Integer
        Public PositionFlag As Integer
        Public nPosition As Integer
        Public Sub New(ByRef Mode As Integer, ByRef PositionFlag As Integer, ByRef nPosition As Integer)
            Call MyBase.New()
            Me.Mode = Mode
            Me.PositionFlag = PositionFlag
            Me.nPosition = nPosition
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraPrintModeEventArgs_NET.DraPrintModeEventArgs")> Public NotInheritable Class DraPrintModeEventArgs
        Inherits System.EventArgs

        ''' <summary>
        ''' Mode is the only Integer here; the four switches are Shorts. Under Option Strict Off, a
        ''' Boolean True passed to one of them is stored as -1 and False as 0.
        ''' </summary>
        Public Mode As Integer
        Public nNoPrintLock As Short
        Public nPrintReduce As Short
        Public nPrintQuick As Short
        Public nRotate90 As Short
        Public Sub New(ByRef Mode As Integer, ByRef nNoPrintLock As Short, ByRef nPrintReduce As Short, ByRef nPrintQuick As Short, ByRef nRotate90 As Short)
            Call MyBase.New()
            Me.Mode = Mode
            Me.nNoPrintLock = nNoPrintLock
            Me.nPrintReduce = nPrintReduce
            Me.nPrintQuick = nPrintQuick
            Me.nRotate90 = nRotate90
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraPrintScaleEventArgs_NET.DraPrintScaleEventArgs")> Public NotInheritable Class DraPrintScaleEventArgs
        Inherits System.EventArgs

        ''' <summary>
        ''' Mixes types: ScaleMode is an Integer, PlotScalePrint and OverWrapPrint are Doubles, and
        ''' nPrintDivide is a Short. The two Doubles sit on either side of nPrintDivide, so keep the
        ''' argument order exact.
        ''' </summary>
        Public Mode As Integer
        Public ScaleMode As Integer
        Public PlotScalePrint As Double
        Public nPrintDivide As Short
        Public OverWrapPrint As Double

        Public Sub New(ByRef Mode As Integer, ByRef ScaleMode As Integer, ByRef PlotScalePrint As Double, ByRef nPrintDivide As Short, ByRef OverWrapPrint As Double)
            Call MyBase.New()
            Me.Mode = Mode
            Me.ScaleMode = ScaleMode
            Me.PlotScalePrint = PlotScalePrint
            Me.nPrintDivide = nPrintDivide
            Me.OverWrapPrint = OverWrapPrint
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraPrintMarginEventArgs_NET.DraPrintMarginEventArgs")> Public NotInheritable Class DraPrintMarginEventArgs
        Inherits System.EventArgs

        ''' <summary>
        ''' The margins follow the constructor order bottom, left, right, top, which does not start
        ''' at the top. Since all four are Double, a swapped call compiles and stores values on the
        ''' wrong sides. nRoom is an Integer and is stored unchecked.
        ''' </summary>
        Public Mode As Integer
        Public nRoom As Integer
        Public dBottom As Double
        Public dLeft As Double
        Public dRight As Double
        Public dTop As Double
        Public Sub New(ByRef Mode As Integer, ByRef nRoom As Integer, ByRef dBottom As Double, ByRef dLeft As Double, ByRef dRight As Double, ByRef dTop As Double)
            Call MyBase.New()
            Me.Mode = Mode
            Me.nRoom = nRoom
            Me.dBottom = dBottom
            Me.dLeft = dLeft
            Me.dRight = dRight
            Me.dTop = dTop
        End Sub
    End Class

    ''' <summary>
    ''' Mode and ColorMode are independent Integers, and nWidthColor is a Short. No field is derived
    ''' from another.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraPrintColorEventArgs_NET.DraPrintColorEventArgs")> Public NotInheritable Class DraPrintColorEventArgs
        Inherits System.EventArgs

        Public Mode As Integer
        Public ColorMode As Integer
        Public nWidthColor As Short
        Public Sub New(ByRef Mode As Integer, ByRef ColorMode As Integer, ByRef nWidthColor As Short)
            Call MyBase.New()
            Me.Mode = Mode
            Me.ColorMode = ColorMode
            Me.nWidthColor = nWidthColor
        End Sub
    End Class

    ''' <summary>
    ''' Holds nwParam alone, with the same name and Integer type as in DraWndSendMessageEventArgs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSendMessageEventArgs_NET.DraSendMessageEventArgs")> Public NotInheritable Class DraSendMessageEventArgs
        Inherits System.EventArgs
        Public nwParam As Integer

        Public Sub New(ByRef nwParam As Integer)
            Call MyBase.New()
            Me.nwParam = nwParam
        End Sub
    End Class

    ''' <summary>
    ''' pView is a 32-bit Integer, and nShow and result are Shorts. result starts with whatever the
    ''' caller passed and keeps it until someone overwrites the field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetActiveViewEventArgs_NET.DraSetActiveViewEventArgs")> Public NotInheritable Class DraSetActiveViewEventArgs
        Inherits System.EventArgs

        Public pView As Integer
        Public nShow As Short
        Public result As Short
        Public Sub New(ByRef pView As Integer, ByRef nShow As Short, ByRef result As Short)
            Call MyBase.New()
            Me.pView = pView
            Me.nShow = nShow
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Follows the same pattern as DraSetActiveViewEventArgs without nShow: an Integer pDoc and a
    ''' Short result.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetActiveDocumentEventArgs_NET.DraSetActiveDocumentEventArgs")> Public NotInheritable Class DraSetActiveDocumentEventArgs
        Inherits System.EventArgs

        Public pDoc As Integer
        Public result As Short
        Public Sub New(ByRef pDoc As Integer, ByRef result As Short)
            Call MyBase.New()
            Me.pDoc = pDoc
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Holds a single Integer, pView. DraGetDocumentEventArgs below has the same shape, holding
    ''' pDoc instead.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetViewEventArgs_NET.DraGetViewEventArgs")> Public NotInheritable Class DraGetViewEventArgs
        Inherits System.EventArgs

        Public pView As Integer
        Public Sub New(ByRef pView As Integer)
            Call MyBase.New()
            Me.pView = pView
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraGetDocumentEventArgs_NET.DraGetDocumentEventArgs")> Public NotInheritable Class DraGetDocumentEventArgs
        Inherits System.EventArgs

        Public pDoc As Integer
        Public Sub New(ByRef pDoc As Integer)
            Call MyBase.New()
            Me.pDoc = pDoc
        End Sub
    End Class

    ''' <summary>
    ''' Uses Integer coordinates, unlike the Doubles in DraSetWindowEventArgs. A Double variable
    ''' passed here converts with round-half-to-even, so 10.5 becomes 10 and 11.5 becomes 12.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetViewPortEventArgs_NET.DraSetViewPortEventArgs")> Public NotInheritable Class DraSetViewPortEventArgs
        Inherits System.EventArgs

        Public x1 As Integer
        Public y1 As Integer
        Public x2 As Integer
        Public y2 As Integer
        Public Sub New(ByRef x1 As Integer, ByRef y1 As Integer, ByRef x2 As Integer, ByRef y2 As Integer)
            Call MyBase.New()
            Me.x1 = x1
            Me.y1 = y1
            Me.x2 = x2
            Me.y2 = y2
        End Sub
    End Class

    ''' <summary>
    ''' This is the one constructor here that takes its argument ByVal, so it accepts any Integer
    ''' expression directly. The stored hDC is still a public, writable field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraMPZDisplayEventArgs_NET.DraMPZDisplayEventArgs")> Public NotInheritable Class DraMPZDisplayEventArgs
        Inherits System.EventArgs
        Public hDC As Integer

        Public Sub New(ByVal hDC As Integer)
            ' Written as MyBase.New() without Call, which behaves the same as the Call form used
            ' in the other constructors.
            MyBase.New()
            Me.hDC = hDC
        End Sub
    End Class

    ''' <summary>
    ''' The points here are numbered from 0, as (x0, y0) and (x1, y1). In this class x1 is therefore
    ''' the second point, while in the other classes it is the first.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraClipByRecttoWBZEventArgs_NET.DraClipByRecttoWBZEventArgs")> Public NotInheritable Class DraClipByRecttoWBZEventArgs
        Inherits System.EventArgs

        Public ndata As Integer
        Public x0 As Double
        Public y0 As Double
        Public x1 As Double
        Public y1 As Double
        ''' <summary>
        ''' nSelect and nCut are independent Shorts, and any combination of values is stored as
        ''' given.
        ''' </summary>
        Public nSelect As Short
        Public nCut As Short
        Public Sub New(ByRef ndata As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef nSelect As Short, ByRef nCut As Short)
            Call MyBase.New()
            Me.ndata = ndata
            Me.x0 = x0
            Me.y0 = y0
            Me.x1 = x1
            Me.y1 = y1
            Me.nSelect = nSelect
            Me.nCut = nCut
        End Sub
    End Class

    ''' <summary>
    ''' Seventeen fields in groups: the Integers mcx and mcy with mcxUp and mcyUp; the Doubles gcx
    ''' and gcy with gcxUp and gcyUp; the Doubles dcx and dcy with dcxUp and dcyUp; then sw, nFlags,
    ''' nFlagsUp and key as Integers, and the String str_Renamed. Every value has an Up partner
    ''' except sw, key and the string.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetGCIN2ValueEventArgs_NET.DraGetGCIN2ValueEventArgs")> Public NotInheritable Class DraGetGCIN2ValueEventArgs
        Inherits System.EventArgs

        Public mcx As Integer
        Public mcy As Integer
        Public mcxUp As Integer
        Public mcyUp As Integer
        Public gcx As Double
        Public gcy As Double
        Public gcxUp As Double
        Public gcyUp As Double
        Public dcx As Double
        Public dcy As Double
        Public dcxUp As Double
        Public dcyUp As Double
        Public sw As Integer
        Public nFlags As Integer
        Public nFlagsUp As Integer
        Public key As Integer
        Public str_Renamed As String
        ''' <summary>
        ''' All seventeen values are taken by position. Many neighbours share a type, so swapping
        ''' gcx with dcx, for example, compiles and goes unnoticed.
        ''' </summary>
        Public Sub New(ByRef mcx As Integer, ByRef mcy As Integer, ByRef mcxUp As Integer, ByRef mcyUp As Integer, ByRef gcx As Double, ByRef gcy As Double, ByRef gcxUp As Double, ByRef gcyUp As Double, ByRef dcx As Double, ByRef dcy As Double, ByRef dcxUp As Double, ByRef dcyUp As Double, ByRef sw As Integer, ByRef nFlags As Integer, ByRef nFlagsUp As Integer, ByRef key As Integer, ByRef str_Renamed As String)
            Call MyBase.New()
            Me.mcx = mcx
            Me.mcy = mcy
            Me.mcxUp = mcxUp
            Me.mcyUp = mcyUp
            Me.gcx = gcx
            Me.gcy = gcy
            Me.gcxUp = gcxUp
            Me.gcyUp = gcyUp
            Me.dcx = dcx
            Me.dcy = dcy
            Me.dcxUp = dcxUp
            Me.dcyUp = dcyUp
            Me.sw = sw
            Me.nFlags = nFlags
            Me.nFlagsUp = nFlagsUp
            Me.key = key
            Me.str_Renamed = str_Renamed
        End Sub
    End Class

    ''' <summary>
    ''' Has the same fields as DraSearchPrimitivePackageEventArgs below, with Mode added in front.
    ''' Every later parameter keeps the same order and type.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSearchPrimitiveModePackageEventArgs_NET.DraSearchPrimitiveModePackageEventArgs")> Public NotInheritable Class DraSearchPrimitiveModePackageEventArgs
        Inherits System.EventArgs

        Public Mode As Integer
        Public x As Double
        Public y As Double
        Public sel As Integer
        Public locklayer As Integer
        ''' <summary>
        ''' range is a Short, as is nPackage further down, among otherwise Integer and Double
        ''' fields. Passing an Integer above 32767 to either of them overflows at run time.
        ''' </summary>
        Public range As Short
        Public start As Integer
        Public nPackage As Short
        Public position As Integer

        Public Sub New(ByRef Mode As Integer, ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef nPackage As Short, ByRef position As Integer)
            Call MyBase.New()
            Me.Mode = Mode
            Me.x = x
            Me.y = y
            Me.sel = sel
            Me.locklayer = locklayer
            Me.range = range
            Me.start = start
            Me.nPackage = nPackage
            Me.position = position
        End Sub

    End Class

    ''' <summary>
    ''' The variant without Mode: x and y as Doubles, then sel, locklayer, range, start, nPackage
    ''' and position.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSearchPrimitivePackageEventArgs_NET.DraSearchPrimitivePackageEventArgs")> Public NotInheritable Class DraSearchPrimitivePackageEventArgs
        Inherits System.EventArgs

        Public x As Double
        Public y As Double
        Public sel As Integer
        Public locklayer As Integer
        Public range As Short
        Public start As Integer
        Public nPackage As Short
        Public position As Integer
        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef nPackage As Short, ByRef position As Integer)
            Call MyBase.New()
            Me.x = x
            Me.y = y
            Me.sel = sel
            Me.locklayer = locklayer
            Me.range = range
            Me.start = start
            Me.nPackage = nPackage
            Me.position = position
        End Sub
    End Class

    ''' <summary>
    ''' The four Set*Str classes from here share leading Integers no, id and flag and a trailing
    ''' String, Name_Renamed; only their middle fields differ. Here the middle fields are two
    ''' Integers, PenWidth and PenWidthDot.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetWidthStrEventArgs_NET.DraSetWidthStrEventArgs")> Public NotInheritable Class DraSetWidthStrEventArgs
        Inherits System.EventArgs

        Public no As Integer
        Public id As Integer
        Public flag As Integer
        Public PenWidth As Integer
        Public PenWidthDot As Integer
        Public Name_Renamed As String

        Public Sub New(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef PenWidthDot As Integer, ByRef Name_Renamed As String)
            Call MyBase.New()
            Me.no = no
            Me.id = id
            Me.flag = flag
            Me.PenWidth = PenWidth
            Me.PenWidthDot = PenWidthDot
            Me.Name_Renamed = Name_Renamed
        End Sub

    End Class

    ''' <summary>
    ''' Fourteen Integer fields, Pen00 through Pen13, follow PenStyle. They are separate fields, not
    ''' an array, so code that reads all of them must name each one.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetLtypeStrEventArgs_NET.DraSetLtypeStrEventArgs")> Public NotInheritable Class DraSetLtypeStrEventArgs
        Inherits System.EventArgs

        Public no As Integer
        Public id As Integer
        Public flag As Integer
        Public PenStyle As Integer
        Public Pen00 As Integer
        Public Pen01 As Integer
        Public Pen02 As Integer
        Public Pen03 As Integer
        Public Pen04 As Integer
        Public Pen05 As Integer
        Public Pen06 As Integer
        Public Pen07 As Integer
        Public Pen08 As Integer
        Public Pen09 As Integer
        Public Pen10 As Integer
        Public Pen11 As Integer
        Public Pen12 As Integer
        Public Pen13 As Integer
        Public Name_Renamed As String

        Public Sub New(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenStyle As Integer, ByRef Pen00 As Integer, ByRef Pen01 As Integer, ByRef Pen02 As Integer, ByRef Pen03 As Integer, ByRef Pen04 As Integer, ByRef Pen05 As Integer, ByRef Pen06 As Integer, ByRef Pen07 As Integer, ByRef Pen08 As Integer, ByRef Pen09 As Integer, ByRef Pen10 As Integer, ByRef Pen11 As Integer, ByRef Pen12 As Integer, ByRef Pen13 As Integer, ByRef Name_Renamed As String)
            Call MyBase.New()
            Me.no = no
            Me.id = id
            Me.flag = flag
            Me.PenStyle = PenStyle
            Me.Pen00 = Pen00
            Me.Pen01 = Pen01
            Me.Pen02 = Pen02
            Me.Pen03 = Pen03
            Me.Pen04 = Pen04
            Me.Pen05 = Pen05
            Me.Pen06 = Pen06
            Me.Pen07 = Pen07
            Me.Pen08 = Pen08
            Me.Pen09 = Pen09
            Me.Pen10 = Pen10
            Me.Pen11 = Pen11
            Me.Pen12 = Pen12
            Me.Pen13 = Pen13
            Me.Name_Renamed = Name_Renamed
        End Sub

    End Class

    ''' <summary>
    ''' The middle fields are PenWidth, rgb_Renamed and rgbOutput, all Integers. rgb_Renamed and
    ''' rgbOutput are stored separately, and neither is derived from the other here.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetColorStrEventArgs_NET.DraSetColorStrEventArgs")> Public NotInheritable Class DraSetColorStrEventArgs
        Inherits System.EventArgs

        Public no As Integer
        Public id As Integer
        Public flag As Integer
        Public PenWidth As Integer
        Public rgb_Renamed As Integer
        Public rgbOutput As Integer
        Public Name_Renamed As String

        Public Sub New(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef rgb_Renamed As Integer, ByRef rgbOutput As Integer, ByRef Name_Renamed As String)
            Call MyBase.New()
            Me.no = no
            Me.id = id
            Me.flag = flag
            Me.PenWidth = PenWidth
            Me.rgb_Renamed = rgb_Renamed
            Me.rgbOutput = rgbOutput
            Me.Name_Renamed = Name_Renamed
        End Sub

    End Class

    ''' <summary>
    ''' The middle fields mix the Integers Priority, ColorNo and LTypeNo with the Doubles
    ''' Height_Renamed and Thickness.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetLayerStrEventArgs_NET.DraSetLayerStrEventArgs")> Public NotInheritable Class DraSetLayerStrEventArgs
        Inherits System.EventArgs

        Public no As Integer
        Public id As Integer
        Public flag As Integer
        Public Priority As Integer
        Public ColorNo As Integer
        Public LTypeNo As Integer
        Public Height_Renamed As Double
        Public Thickness As Double
        Public Name_Renamed As String

        Public Sub New(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef Priority As Integer, ByRef ColorNo As Integer, ByRef LTypeNo As Integer, ByRef Height_Renamed As Double, ByRef Thickness As Double, ByRef Name_Renamed As String)
            Call MyBase.New()
            Me.no = no
            Me.id = id
            Me.flag = flag
            Me.Priority = Priority
            Me.ColorNo = ColorNo
            Me.LTypeNo = LTypeNo
            Me.Height_Renamed = Height_Renamed
            Me.Thickness = Thickness
            Me.Name_Renamed = Name_Renamed
        End Sub

    End Class
    ''' <summary>
    ''' Holds m_xOrg and m_yOrg as Doubles. DraGetOrgEventArgs below has an identical layout.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetOrgEventArgs_NET.DraSetOrgEventArgs")> Public NotInheritable Class DraSetOrgEventArgs
        Inherits System.EventArgs

        Public m_xOrg As Double
        Public m_yOrg As Double

        Public Sub New(ByRef m_xOrg As Double, ByRef m_yOrg As Double)
            Call MyBase.New()
            Me.m_xOrg = m_xOrg
            Me.m_yOrg = m_yOrg
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraGetOrgEventArgs_NET.DraGetOrgEventArgs")> Public NotInheritable Class DraGetOrgEventArgs
        Inherits System.EventArgs

        Public m_xOrg As Double
        Public m_yOrg As Double
        Public Sub New(ByRef m_xOrg As Double, ByRef m_yOrg As Double)
            Call MyBase.New()
            Me.m_xOrg = m_xOrg
            Me.m_yOrg = m_yOrg
        End Sub
    End Class

    ''' <summary>
    ''' filename is stored as given, and nOpen and nVisible are independent Shorts.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraOpenedFileEventArgs_NET.DraOpenedFileEventArgs")> Public NotInheritable Class DraOpenedFileEventArgs
        Inherits System.EventArgs

        Public filename As String
        Public nOpen As Short
        Public nVisible As Short
        Public Sub New(ByRef filename As String, ByRef nOpen As Short, ByRef nVisible As Short)
            Call MyBase.New()
            Me.filename = filename
            Me.nOpen = nOpen
            Me.nVisible = nVisible
        End Sub
    End Class

    ''' <summary>
    ''' Mode comes last here, whereas the print classes put it first, so positional calls must
    ''' follow each class's own order.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraInterruptExecEventArgs_NET.DraInterruptExecEventArgs")> Public NotInheritable Class DraInterruptExecEventArgs
        Inherits System.EventArgs

        Public CommandName As String
        Public nExit As Short
        Public Mode As Integer
        Public Sub New(ByRef CommandName As String, ByRef nExit As Short, ByRef Mode As Integer)
            Call MyBase.New()
            Me.CommandName = CommandName
            Me.nExit = nExit
            Me.Mode = Mode
        End Sub
    End Class

    ''' <summary>
    ''' m_bGetKeyEvent is a Short, not a Boolean. DraGetMouseEventEventArgs below has the same
    ''' single-Short shape.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetKeyEventEventArgs_NET.DraGetKeyEventEventArgs")> Public NotInheritable Class DraGetKeyEventEventArgs
        Inherits System.EventArgs

        Public m_bGetKeyEvent As Short
        Public Sub New(ByRef m_bGetKeyEvent As Short)

            Call MyBase.New()
            Me.m_bGetKeyEvent = m_bGetKeyEvent
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraGetMouseEventEventArgs_NET.DraGetMouseEventEventArgs")> Public NotInheritable Class DraGetMouseEventEventArgs
        Inherits System.EventArgs

        Public m_bGetMouseEvent As Short
        Public Sub New(ByRef m_bGetMouseEvent As Short)
            Call MyBase.New()
            Me.m_bGetMouseEvent = m_bGetMouseEvent
        End Sub
    End Class

    ''' <summary>
    ''' m_SelectKakunin is an Integer, wider than the Short fields of the neighbouring key and mouse
    ''' classes. DraGetSelectKakuninEventArgs has the same layout.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetSelectKakuninEventArgs_NET.DraSetSelectKakuninEventArgs")> Public NotInheritable Class DraSetSelectKakuninEventArgs
        Inherits System.EventArgs

        Public m_SelectKakunin As Integer
        Public Sub New(ByRef m_SelectKakunin As Integer)
            Call MyBase.New()
            Me.m_SelectKakunin = m_SelectKakunin
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraGetSelectKakuninEventArgs_NET.DraGetSelectKakuninEventArgs")> Public NotInheritable Class DraGetSelectKakuninEventArgs
        Inherits System.EventArgs

        Public m_SelectKakunin As Integer
        Public Sub New(ByRef m_SelectKakunin As Integer)
            Call MyBase.New()
            Me.m_SelectKakunin = m_SelectKakunin
        End Sub
    End Class

    ''' <summary>
    ''' nVirtKey and result are both Shorts, so a value outside -32768 to 32767 cannot be stored in
    ''' either.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetAsyncKeyStateEventArgs_NET.DraGetAsyncKeyStateEventArgs")> Public NotInheritable Class DraGetAsyncKeyStateEventArgs
        Inherits System.EventArgs

        Public nVirtKey As Short
        Public result As Short
        Public Sub New(ByRef nVirtKey As Short, ByRef result As Short)

            Call MyBase.New()
            Me.nVirtKey = nVirtKey
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Pairs pathName with a Short result, whereas DraSetPathNameEventArgs pairs it with AddToMRU.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetPathNameEventArgs_NET.DraGetPathNameEventArgs")> Public NotInheritable Class DraGetPathNameEventArgs
        Inherits System.EventArgs

        Public pathName As String
        Public result As Short
        Public Sub New(ByRef pathName As String, ByRef result As Short)
            Call MyBase.New()
            Me.pathName = pathName
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' sw is a Short here but an Integer in DraGetGCIN2ValueEventArgs. Values moved between the two
    ''' are subject to narrowing.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraWaitCursorEventArgs_NET.DraWaitCursorEventArgs")> Public NotInheritable Class DraWaitCursorEventArgs
        Inherits System.EventArgs

        Public sw As Short

        Public Sub New(ByRef sw As Short)
            Call MyBase.New()
            Me.sw = sw
        End Sub
    End Class

    ''' <summary>
    ''' Six Doubles in the order xmin, ymin, zmin, xmax, ymax, zmax, grouped by minimum and maximum
    ''' rather than by axis. Nothing checks that each minimum is no greater than its maximum.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetWindowExtentsEventArgs_NET.DraGetWindowExtentsEventArgs")> Public NotInheritable Class DraGetWindowExtentsEventArgs
        Inherits System.EventArgs

        Public xmin As Double
        Public ymin As Double
        Public zmin As Double
        Public xmax As Double
        Public ymax As Double
        Public zmax As Double

        Public Sub New(ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)
            Call MyBase.New()
            Me.xmin = xmin
            Me.ymin = ymin
            Me.zmin = zmin
            Me.xmax = xmax
            Me.ymax = ymax
            Me.zmax = zmax
        End Sub
    End Class

    ''' <summary>
    ''' Thirteen Integer fields, n through dimension. DraGetAtributeEventArgs below has the same
    ''' names, types and order, so values can be copied across field by field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetAtributeEventArgs_NET.DraSetAtributeEventArgs")> Public NotInheritable Class DraSetAtributeEventArgs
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

        ''' <summary>
        ''' With thirteen Integer parameters in a row, a misplaced argument still compiles. Match
        ''' the order n, id, flag, layer, segment, color, ltype, width_Renamed, page, ndata, Group,
        ''' undo, dimension.
        ''' </summary>
        Public Sub New(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
            Call MyBase.New()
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
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraGetAtributeEventArgs_NET.DraGetAtributeEventArgs")> Public NotInheritable Class DraGetAtributeEventArgs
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
        Public Sub New(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
            Call MyBase.New()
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
        End Sub
    End Class

    ''' <summary>
    ''' The six classes from here on form Set/Get pairs for m_PaintOR, m_DrawOR and m_FillPoly, and
    ''' each pair holds a single Short.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetPaintOREventArgs_NET.DraSetPaintOREventArgs")> Public NotInheritable Class DraSetPaintOREventArgs
        Inherits System.EventArgs

        Public m_PaintOR As Short
        Public Sub New(ByRef m_PaintOR As Short)
            Call MyBase.New()
            Me.m_PaintOR = m_PaintOR
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraGetPaintOREventArgs_NET.DraGetPaintOREventArgs")> Public NotInheritable Class DraGetPaintOREventArgs
        Inherits System.EventArgs

        Public m_PaintOR As Short
        Public Sub New(ByRef m_PaintOR As Short)
            Call MyBase.New()
            Me.m_PaintOR = m_PaintOR
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraSetDrawOREventArgs_NET.DraSetDrawOREventArgs")> Public NotInheritable Class DraSetDrawOREventArgs
        Inherits System.EventArgs

        Public m_DrawOR As Short
        Public Sub New(ByRef m_DrawOR As Short)
            Call MyBase.New()
            Me.m_DrawOR = m_DrawOR
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraGetDrawOREventArgs_NET.DraGetDrawOREventArgs")> Public NotInheritable Class DraGetDrawOREventArgs
        Inherits System.EventArgs

        Public m_DrawOR As Short
        Public Sub New(ByRef m_DrawOR As Short)
            Call MyBase.New()
            Me.m_DrawOR = m_DrawOR
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraSetFillPolyEventArgs_NET.DraSetFillPolyEventArgs")> Public NotInheritable Class DraSetFillPolyEventArgs
        Inherits System.EventArgs

        Public m_FillPoly As Short
        Public Sub New(ByRef m_FillPoly As Short)
            Call MyBase.New()
            Me.m_FillPoly = m_FillPoly
        End Sub
    End Class

    <System.Runtime.InteropServices.ProgId("DraGetFillPolyEventArgs_NET.DraGetFillPolyEventArgs")> Public NotInheritable Class DraGetFillPolyEventArgs
        Inherits System.EventArgs
        Public m_FillPoly As Short
        Public Sub New(ByRef m_FillPoly As Short)
            Call MyBase.New()
            Me.m_FillPoly = m_FillPoly
        End Sub
    End Class

    ''' <summary>
    ''' n is an Integer and result is a Short. Both are filled from the caller like every other
    ''' field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraDeleteDataWBZEventArgs_NET.DraDeleteDataWBZEventArgs")> Public NotInheritable Class DraDeleteDataWBZEventArgs
        Inherits System.EventArgs

        Public n As Integer
        Public result As Short

        Public Sub New(ByRef n As Integer, ByRef result As Short)
            MyBase.New()
            Me.n = n
            Me.result = result
        End Sub
    End Class


    ''' <summary>
    ''' Extends the six minimum and maximum Doubles of DraGetWindowExtentsEventArgs with a leading
    ''' Integer, n, and the trailing Shorts ArcCenter and BlockIns.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetMinmaxPrimitiveEventArgs_NET.DraGetMinmaxPrimitiveEventArgs")> Public NotInheritable Class DraGetMinmaxPrimitiveEventArgs
        Inherits System.EventArgs

        Public n As Integer
        Public xmin As Double
        Public ymin As Double
        Public zmin As Double
        Public xmax As Double
        Public ymax As Double
        Public zmax As Double
        Public ArcCenter As Short
        Public BlockIns As Short

        Public Sub New(ByRef n As Integer, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double, ByRef ArcCenter As Short, ByRef BlockIns As Short)
            MyBase.New()
            Me.n = n
            Me.xmin = xmin
            Me.ymin = ymin
            Me.zmin = zmin
            Me.xmax = xmax
            Me.ymax = ymax
            Me.zmax = zmax
            Me.ArcCenter = ArcCenter
            Me.BlockIns = BlockIns
        End Sub
    End Class


    ''' <summary>
    ''' Four Double coordinates in x1, y1, x2, y2 order. This matches the Double layout of
    ''' DraSelectWindowEventArgs rather than the Integer layout of DraSetViewPortEventArgs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetWindowEventArgs_NET.DraSetWindowEventArgs")> Public NotInheritable Class DraSetWindowEventArgs
        Inherits System.EventArgs

        Public x1 As Double
        Public y1 As Double
        Public x2 As Double
        Public y2 As Double
        Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double)
            Call MyBase.New()
            Me.x1 = x1
            Me.y1 = y1
            Me.x2 = x2
            Me.y2 = y2
        End Sub
    End Class

#End Region


End Class
