' Declares sealed EventArgs subclasses nested inside the DraOptCmd500 user control, one per
' setting, nearly all in Set/Get pairs of identical shape. DraSetStartDrvEventArgs is the one
' class without a Get twin. Each class keeps its value in public fields that its constructor fills
' once from ByRef arguments, with no validation, clamping or side effect. After construction, a
' field and the variable handed to New are independent, so code that wants a handler's change must
' read it back from the args object. Option Strict Off lets callers pass other numeric types, and
' Visual Basic converts them implicitly at the call.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl
    Implements DraOptCmd500Method

    ''' <summary>
    ''' The ProgId attribute fixes the COM programmatic identifier used when the type is registered
    ''' for COM interop. NotInheritable blocks subclassing. Because the class is nested, outside
    ''' code names it DraOptCmd500.DraSetCFillRGBEventArgs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCFillRGBEventArgs_NET.DraSetCFillRGBEventArgs")> Public NotInheritable Class DraSetCFillRGBEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' This is a public field rather than a property, so handlers read and assign it directly
        ''' and no change notification fires. Its value is whatever New copied in until a handler
        ''' overwrites it.
        ''' </summary>
        Public cFillRGB As Integer
        ''' <summary>
        ''' The parameter is ByRef, but the body only reads it. If the caller passes a Double
        ''' variable holding 2.5, Option Strict Off converts it to Integer with banker's rounding,
        ''' so 2 is stored, and Visual Basic copies the converted 2 back into the caller's variable
        ''' after New returns. A Double above the Integer range raises OverflowException before the
        ''' body runs.
        ''' </summary>
        Sub New(ByRef cFillRGB As Integer)
            ' A call to the base constructor must be the first statement of a derived constructor,
            ' which is why it comes before the field copy. EventArgs itself holds no data.
            MyBase.New()
            ' The Me. qualifier is required because the parameter has the same name as the field.
            ' Without it the statement would assign the parameter to itself and leave the field at
            ' 0.
            Me.cFillRGB = cFillRGB
        End Sub
    End Class
    ''' <summary>
    ''' This has the same shape as the Set class above, but it is a distinct type, so a handler
    ''' declared for one event cannot be given the other's args object.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCFillRGBEventArgs_NET.DraGetCFillRGBEventArgs")> Public NotInheritable Class DraGetCFillRGBEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' A handler may assign this field. The change lives only in this object and never reaches
        ''' the variable originally passed to New.
        ''' </summary>
        Public cFillRGB As Integer
        Sub New(ByRef cFillRGB As Integer)
            MyBase.New()
            Me.cFillRGB = cFillRGB
        End Sub
    End Class
    ''' <summary>
    ''' The fill colour is carried separately from cFillRGB above. Nothing in these classes relates
    ''' the two values or converts one into the other.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCFillColorEventArgs_NET.DraSetCFillColorEventArgs")> Public NotInheritable Class DraSetCFillColorEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' The Integer is stored exactly as received, with no split into channels or range check.
        ''' </summary>
        Public cFillColor As Integer
        Sub New(ByRef cFillColor As Integer)
            MyBase.New()
            Me.cFillColor = cFillColor
        End Sub
    End Class
    ''' <summary>
    ''' This is the read-side twin of the fill-colour event, and its constructor copies the value
    ''' the same way.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCFillColorEventArgs_NET.DraGetCFillColorEventArgs")> Public NotInheritable Class DraGetCFillColorEventArgs
        Inherits EventArgs
        Public cFillColor As Integer
        Sub New(ByRef cFillColor As Integer)
            MyBase.New()
            Me.cFillColor = cFillColor
        End Sub
    End Class
    ''' <summary>
    ''' This is the first Double-valued pair. An Integer argument widens to Double without loss, so
    ''' thick 3 is stored as 3.0 and no rounding occurs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCThicknessEventArgs_NET.DraSetCThicknessEventArgs")> Public NotInheritable Class DraSetCThicknessEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' There is no lower bound, so zero or negative thickness is kept as given.
        ''' </summary>
        Public thick As Double
        ''' <summary>
        ''' A literal or computed expression passed to a ByRef parameter goes into a hidden
        ''' temporary, so nothing is written back to the caller in that case.
        ''' </summary>
        Sub New(ByRef thick As Double)
            MyBase.New()
            Me.thick = thick
        End Sub
    End Class
    ''' <summary>
    ''' The Get counterpart carries one Double in the same field name, thick.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCThicknessEventArgs_NET.DraGetCThicknessEventArgs")> Public NotInheritable Class DraGetCThicknessEventArgs
        Inherits EventArgs
        Public thick As Double
        Sub New(ByRef thick As Double)
            MyBase.New()
            Me.thick = thick
        End Sub
    End Class
    ''' <summary>
    ''' The field keeps the name Height_Renamed as it stands. Code reading it must use that exact
    ''' identifier, because no Height property exists on these args.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCHeightEventArgs_NET.DraSetCHeightEventArgs")> Public NotInheritable Class DraSetCHeightEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' This is a Double, unlike width_Renamed in the width pair, which is Integer. A height of
        ''' 12.5 survives unchanged, while the same value passed as a width from a Double variable
        ''' becomes 12.
        ''' </summary>
        Public Height_Renamed As Double
        Sub New(ByRef Height_Renamed As Double)
            MyBase.New()
            Me.Height_Renamed = Height_Renamed
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin stores a Double as well.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCHeightEventArgs_NET.DraGetCHeightEventArgs")> Public NotInheritable Class DraGetCHeightEventArgs
        Inherits EventArgs
        Public Height_Renamed As Double
        Sub New(ByRef Height_Renamed As Double)
            MyBase.New()
            Me.Height_Renamed = Height_Renamed
        End Sub
    End Class
    ''' <summary>
    ''' Any Integer is accepted, and zero or negative seg values are stored unchanged.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCSegmentEventArgs_NET.DraSetCSegmentEventArgs")> Public NotInheritable Class DraSetCSegmentEventArgs
        Inherits EventArgs
        Public seg As Integer
        Sub New(ByRef seg As Integer)
            MyBase.New()
            Me.seg = seg
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin has an identical single Integer field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCSegmentEventArgs_NET.DraGetCSegmentEventArgs")> Public NotInheritable Class DraGetCSegmentEventArgs
        Inherits EventArgs
        Public seg As Integer
        Sub New(ByRef seg As Integer)
            MyBase.New()
            Me.seg = seg
        End Sub
    End Class
    ''' <summary>
    ''' Group is an Integer with no range check. Duplicates across events are not detected here,
    ''' because each args object is independent.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCGroupEventArgs_NET.DraSetCGroupEventArgs")> Public NotInheritable Class DraSetCGroupEventArgs
        Inherits EventArgs
        Public Group As Integer
        Sub New(ByRef Group As Integer)
            MyBase.New()
            Me.Group = Group
        End Sub
    End Class
    ''' <summary>
    ''' This is the read-side variant of the group event, and its constructor only copies the value.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCGroupEventArgs_NET.DraGetCGroupEventArgs")> Public NotInheritable Class DraGetCGroupEventArgs
        Inherits EventArgs
        Public Group As Integer
        Sub New(ByRef Group As Integer)
            MyBase.New()
            Me.Group = Group
        End Sub
    End Class
    ''' <summary>
    ''' The width pair uses Integer, so fractional widths cannot be represented. Under Option Strict
    ''' Off, a Double 7.5 rounds to 8 (banker's rounding, toward the even neighbour).
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCWidthEventArgs_NET.DraSetCWidthEventArgs")> Public NotInheritable Class DraSetCWidthEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' The field carries the suffixed name width_Renamed, which callers must use verbatim.
        ''' </summary>
        Public width_Renamed As Integer
        Sub New(ByRef width_Renamed As Integer)
            MyBase.New()
            Me.width_Renamed = width_Renamed
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin is also Integer-valued, so a value read back from it can never be fractional.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCWidthEventArgs_NET.DraGetCWidthEventArgs")> Public NotInheritable Class DraGetCWidthEventArgs
        Inherits EventArgs
        Public width_Renamed As Integer
        Sub New(ByRef width_Renamed As Integer)
            MyBase.New()
            Me.width_Renamed = width_Renamed
        End Sub
    End Class
    ''' <summary>
    ''' The ltype value is an Integer copied verbatim, and nothing maps it to a set of allowed
    ''' values.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCLTypeEventArgs_NET.DraSetCLTypeEventArgs")> Public NotInheritable Class DraSetCLTypeEventArgs
        Inherits EventArgs
        Public ltype As Integer
        Sub New(ByRef ltype As Integer)
            MyBase.New()
            Me.ltype = ltype
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin copies an Integer ltype.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCLTypeEventArgs_NET.DraGetCLTypeEventArgs")> Public NotInheritable Class DraGetCLTypeEventArgs
        Inherits EventArgs
        Public ltype As Integer
        Sub New(ByRef ltype As Integer)
            MyBase.New()
            Me.ltype = ltype
        End Sub
    End Class
    ''' <summary>
    ''' This pair carries a single Integer colour, distinct from the fill colour and RGB pairs
    ''' above.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCColorEventArgs_NET.DraSetCColorEventArgs")> Public NotInheritable Class DraSetCColorEventArgs
        Inherits EventArgs
        Public color As Integer
        Sub New(ByRef color As Integer)
            MyBase.New()
            Me.color = color
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin copies the colour in the same way.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCColorEventArgs_NET.DraGetCColorEventArgs")> Public NotInheritable Class DraGetCColorEventArgs
        Inherits EventArgs
        Public color As Integer
        Sub New(ByRef color As Integer)
            MyBase.New()
            Me.color = color
        End Sub
    End Class
    ''' <summary>
    ''' The layer number is an Integer, and negative values are not rejected.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCLayerEventArgs_NET.DraSetCLayerEventArgs")> Public NotInheritable Class DraSetCLayerEventArgs
        Inherits EventArgs
        Public layer As Integer
        Sub New(ByRef layer As Integer)
            MyBase.New()
            Me.layer = layer
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin for the layer copies the value without checks.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCLayerEventArgs_NET.DraGetCLayerEventArgs")> Public NotInheritable Class DraGetCLayerEventArgs
        Inherits EventArgs
        Public layer As Integer
        Sub New(ByRef layer As Integer)
            MyBase.New()
            Me.layer = layer
        End Sub
    End Class
    ''' <summary>
    ''' The field name matches the parameter name, so the Me. qualifier in the constructor is what
    ''' reaches the field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetWakuColorEventArgs_NET.DraSetWakuColorEventArgs")> Public NotInheritable Class DraSetWakuColorEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' The colour is kept as a raw Integer.
        ''' </summary>
        Public m_WakuColor As Integer
        Sub New(ByRef m_WakuColor As Integer)
            MyBase.New()
            Me.m_WakuColor = m_WakuColor
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin of the colour event above has one Integer field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetWakuColorEventArgs_NET.DraGetWakuColorEventArgs")> Public NotInheritable Class DraGetWakuColorEventArgs
        Inherits EventArgs
        Public m_WakuColor As Integer
        Sub New(ByRef m_WakuColor As Integer)
            MyBase.New()
            Me.m_WakuColor = m_WakuColor
        End Sub
    End Class
    ''' <summary>
    ''' The width is an Integer here, so a fractional argument from a Double variable is rounded at
    ''' the call.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetWakuWidthEventArgs_NET.DraSetWakuWidthEventArgs")> Public NotInheritable Class DraSetWakuWidthEventArgs
        Inherits EventArgs
        Public m_WakuWidth As Integer
        Sub New(ByRef m_WakuWidth As Integer)
            MyBase.New()
            Me.m_WakuWidth = m_WakuWidth
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin also holds an Integer width.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetWakuWidthEventArgs_NET.DraGetWakuWidthEventArgs")> Public NotInheritable Class DraGetWakuWidthEventArgs
        Inherits EventArgs
        Public m_WakuWidth As Integer
        Sub New(ByRef m_WakuWidth As Integer)
            MyBase.New()
            Me.m_WakuWidth = m_WakuWidth
        End Sub
    End Class
    ''' <summary>
    ''' The style value is stored without interpretation, and nothing here checks it against a list.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetWakuStyleEventArgs_NET.DraSetWakuStyleEventArgs")> Public NotInheritable Class DraSetWakuStyleEventArgs
        Inherits EventArgs
        Public m_WakuStyle As Integer
        Sub New(ByRef m_WakuStyle As Integer)
            MyBase.New()
            Me.m_WakuStyle = m_WakuStyle
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin copies the style value.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetWakuStyleEventArgs_NET.DraGetWakuStyleEventArgs")> Public NotInheritable Class DraGetWakuStyleEventArgs
        Inherits EventArgs
        Public m_WakuStyle As Integer
        Sub New(ByRef m_WakuStyle As Integer)
            MyBase.New()
            Me.m_WakuStyle = m_WakuStyle
        End Sub
    End Class
    ''' <summary>
    ''' PlotFactor is a Double and is accepted as-is, including 0 or negative numbers, since nothing
    ''' in this class divides by it.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetPlotFactorEventArgs_NET.DraSetPlotFactorEventArgs")> Public NotInheritable Class DraSetPlotFactorEventArgs
        Inherits EventArgs
        Public m_PlotFactor As Double
        Sub New(ByRef m_PlotFactor As Double)
            MyBase.New()
            Me.m_PlotFactor = m_PlotFactor
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin holds the same Double.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetPlotFactorEventArgs_NET.DraGetPlotFactorEventArgs")> Public NotInheritable Class DraGetPlotFactorEventArgs
        Inherits EventArgs
        Public m_PlotFactor As Double
        Sub New(ByRef m_PlotFactor As Double)
            MyBase.New()
            Me.m_PlotFactor = m_PlotFactor
        End Sub
    End Class
    ''' <summary>
    ''' This pair carries only the Y coordinate. The combined PaperOrg pair below carries X and Y
    ''' together, so a change to both needs that class.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetPaperOrgYEventArgs_NET.DraSetPaperOrgYEventArgs")> Public NotInheritable Class DraSetPaperOrgYEventArgs
        Inherits EventArgs
        Public m_PaperOrgY As Double
        Sub New(ByRef m_PaperOrgY As Double)
            MyBase.New()
            Me.m_PaperOrgY = m_PaperOrgY
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin holds one Double, m_PaperOrgY.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetPaperOrgYEventArgs_NET.DraGetPaperOrgYEventArgs")> Public NotInheritable Class DraGetPaperOrgYEventArgs
        Inherits EventArgs
        Public m_PaperOrgY As Double
        Sub New(ByRef m_PaperOrgY As Double)
            MyBase.New()
            Me.m_PaperOrgY = m_PaperOrgY
        End Sub
    End Class
    ''' <summary>
    ''' This pair carries both origin coordinates in one object, so a handler sees X and Y from the
    ''' same moment.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetPaperOrgEventArgs_NET.DraSetPaperOrgEventArgs")> Public NotInheritable Class DraSetPaperOrgEventArgs
        Inherits EventArgs
        Public m_PaperOrgX As Double
        Public m_PaperOrgY As Double
        ''' <summary>
        ''' Arguments are positional, X first, then Y. New(10.0, 20.0) stores X = 10 and Y = 20.
        ''' Both are Double, so swapped arguments compile and are stored swapped without complaint.
        ''' </summary>
        Sub New(ByRef m_PaperOrgX As Double, ByRef m_PaperOrgY As Double)
            MyBase.New()
            Me.m_PaperOrgX = m_PaperOrgX
            Me.m_PaperOrgY = m_PaperOrgY
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin of the combined origin has the same field order and constructor
    ''' signature.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetPaperOrgEventArgs_NET.DraGetPaperOrgEventArgs")> Public NotInheritable Class DraGetPaperOrgEventArgs
        Inherits EventArgs
        Public m_PaperOrgX As Double
        Public m_PaperOrgY As Double
        Sub New(ByRef m_PaperOrgX As Double, ByRef m_PaperOrgY As Double)
            MyBase.New()
            Me.m_PaperOrgX = m_PaperOrgX
            Me.m_PaperOrgY = m_PaperOrgY
        End Sub
    End Class
    ''' <summary>
    ''' The Y-only paper size pair stands alongside the combined X/Y pair that follows.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetPaperSizeYEventArgs_NET.DraSetPaperSizeYEventArgs")> Public NotInheritable Class DraSetPaperSizeYEventArgs
        Inherits EventArgs
        Public m_PaperSizeY As Double
        Sub New(ByRef m_PaperSizeY As Double)
            MyBase.New()
            Me.m_PaperSizeY = m_PaperSizeY
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin holds only m_PaperSizeY.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetPaperSizeYEventArgs_NET.DraGetPaperSizeYEventArgs")> Public NotInheritable Class DraGetPaperSizeYEventArgs
        Inherits EventArgs
        Public m_PaperSizeY As Double
        Sub New(ByRef m_PaperSizeY As Double)
            MyBase.New()
            Me.m_PaperSizeY = m_PaperSizeY
        End Sub
    End Class
    ''' <summary>
    ''' This class holds both paper dimensions. No check ensures that either is positive.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetPaperSizeEventArgs_NET.DraSetPaperSizeEventArgs")> Public NotInheritable Class DraSetPaperSizeEventArgs
        Inherits EventArgs
        Public m_PaperSizeX As Double
        Public m_PaperSizeY As Double
        ''' <summary>
        ''' The order is X then Y. New(297.0, 210.0) stores m_PaperSizeX = 297 and m_PaperSizeY =
        ''' 210.
        ''' </summary>
        Sub New(ByRef m_PaperSizeX As Double, ByRef m_PaperSizeY As Double)
            MyBase.New()
            Me.m_PaperSizeX = m_PaperSizeX
            Me.m_PaperSizeY = m_PaperSizeY
        End Sub
    End Class
    ''' <summary>
    ''' The combined read-side twin has the same two-Double layout.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetPaperSizeEventArgs_NET.DraGetPaperSizeEventArgs")> Public NotInheritable Class DraGetPaperSizeEventArgs
        Inherits EventArgs
        Public m_PaperSizeX As Double
        Public m_PaperSizeY As Double
        Sub New(ByRef m_PaperSizeX As Double, ByRef m_PaperSizeY As Double)
            MyBase.New()
            Me.m_PaperSizeX = m_PaperSizeX
            Me.m_PaperSizeY = m_PaperSizeY
        End Sub
    End Class
    ''' <summary>
    ''' The direction is an Integer, stored as given, with no mapping to named orientations.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetPaperDirectionEventArgs_NET.DraSetPaperDirectionEventArgs")> Public NotInheritable Class DraSetPaperDirectionEventArgs
        Inherits EventArgs
        Public m_PaperDirection As Integer
        Sub New(ByRef m_PaperDirection As Integer)
            MyBase.New()
            Me.m_PaperDirection = m_PaperDirection
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin holds the direction Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetPaperDirectionEventArgs_NET.DraGetPaperDirectionEventArgs")> Public NotInheritable Class DraGetPaperDirectionEventArgs
        Inherits EventArgs
        Public m_PaperDirection As Integer
        Sub New(ByRef m_PaperDirection As Integer)
            MyBase.New()
            Me.m_PaperDirection = m_PaperDirection
        End Sub
    End Class
    ''' <summary>
    ''' The paper type is an Integer copied without lookup or validation.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetPaperTypeEventArgs_NET.DraSetPaperTypeEventArgs")> Public NotInheritable Class DraSetPaperTypeEventArgs
        Inherits EventArgs
        Public m_PaperType As Integer
        Sub New(ByRef m_PaperType As Integer)
            MyBase.New()
            Me.m_PaperType = m_PaperType
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin copies the paper type in the same way.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetPaperTypeEventArgs_NET.DraGetPaperTypeEventArgs")> Public NotInheritable Class DraGetPaperTypeEventArgs
        Inherits EventArgs
        Public m_PaperType As Integer
        Sub New(ByRef m_PaperType As Integer)
            MyBase.New()
            Me.m_PaperType = m_PaperType
        End Sub
    End Class
    ''' <summary>
    ''' The plot scale is a Double held separately from PlotFactor. Nothing here ties one to the
    ''' other.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetPlotScaleEventArgs_NET.DraSetPlotScaleEventArgs")> Public NotInheritable Class DraSetPlotScaleEventArgs
        Inherits EventArgs
        Public m_PlotScale As Double
        Sub New(ByRef m_PlotScale As Double)
            MyBase.New()
            Me.m_PlotScale = m_PlotScale
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin holds the scale Double.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetPlotScaleEventArgs_NET.DraGetPlotScaleEventArgs")> Public NotInheritable Class DraGetPlotScaleEventArgs
        Inherits EventArgs
        Public m_PlotScale As Double
        Sub New(ByRef m_PlotScale As Double)
            MyBase.New()
            Me.m_PlotScale = m_PlotScale
        End Sub
    End Class
    ''' <summary>
    ''' This pair carries two points as four Doubles.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetSelectXYEventArgs_NET.DraSetSelectXYEventArgs")> Public NotInheritable Class DraSetSelectXYEventArgs
        Inherits EventArgs
        Public m_SelectX1 As Double
        Public m_SelectY1 As Double
        Public m_SelectX2 As Double
        Public m_SelectY2 As Double
        ''' <summary>
        ''' Arguments fill fields in the order X1, Y1, X2, Y2, so New(1, 2, 3, 4) gives X1 = 1, Y1 =
        ''' 2, X2 = 3, Y2 = 4. They are not interleaved as X1, X2. No normalisation occurs, so X1
        ''' may exceed X2 and Y1 may exceed Y2.
        ''' </summary>
        Sub New(ByRef m_SelectX1 As Double, ByRef m_SelectY1 As Double, ByRef m_SelectX2 As Double, ByRef m_SelectY2 As Double)
            MyBase.New()
            Me.m_SelectX1 = m_SelectX1
            Me.m_SelectY1 = m_SelectY1
            Me.m_SelectX2 = m_SelectX2
            Me.m_SelectY2 = m_SelectY2
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin has the same four fields and the same argument order.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetSelectXYEventArgs_NET.DraGetSelectXYEventArgs")> Public NotInheritable Class DraGetSelectXYEventArgs
        Inherits EventArgs
        Public m_SelectX1 As Double
        Public m_SelectY1 As Double
        Public m_SelectX2 As Double
        Public m_SelectY2 As Double
        Sub New(ByRef m_SelectX1 As Double, ByRef m_SelectY1 As Double, ByRef m_SelectX2 As Double, ByRef m_SelectY2 As Double)
            MyBase.New()
            Me.m_SelectX1 = m_SelectX1
            Me.m_SelectY1 = m_SelectY1
            Me.m_SelectX2 = m_SelectX2
            Me.m_SelectY2 = m_SelectY2
        End Sub
    End Class
    ''' <summary>
    ''' The first Short-valued pair holds -32768 to 32767. An Integer variable holding 40000 raises
    ''' OverflowException at the call, and a Boolean True converts to -1, False to 0.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetSelectMultiEventArgs_NET.DraSetSelectMultiEventArgs")> Public NotInheritable Class DraSetSelectMultiEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' The value is stored as a Short, not a Boolean, so any value in range is kept, not only 0
        ''' and -1.
        ''' </summary>
        Public m_SelectMulti As Short
        Sub New(ByRef m_SelectMulti As Short)
            MyBase.New()
            Me.m_SelectMulti = m_SelectMulti
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin also holds a Short.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetSelectMultiEventArgs_NET.DraGetSelectMultiEventArgs")> Public NotInheritable Class DraGetSelectMultiEventArgs
        Inherits EventArgs
        Public m_SelectMulti As Short
        Sub New(ByRef m_SelectMulti As Short)
            MyBase.New()
            Me.m_SelectMulti = m_SelectMulti
        End Sub
    End Class
    ''' <summary>
    ''' The mode is an Integer with no list of allowed values enforced here.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetSelectModeEventArgs_NET.DraSetSelectModeEventArgs")> Public NotInheritable Class DraSetSelectModeEventArgs
        Inherits EventArgs
        Public m_SelectMode As Integer
        Sub New(ByRef m_SelectMode As Integer)
            MyBase.New()
            Me.m_SelectMode = m_SelectMode
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin copies the mode Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetSelectModeEventArgs_NET.DraGetSelectModeEventArgs")> Public NotInheritable Class DraGetSelectModeEventArgs
        Inherits EventArgs
        Public m_SelectMode As Integer
        Sub New(ByRef m_SelectMode As Integer)
            MyBase.New()
            Me.m_SelectMode = m_SelectMode
        End Sub
    End Class
    ''' <summary>
    ''' The selection type is an Integer copied as-is.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetSelectTypeEventArgs_NET.DraSetSelectTypeEventArgs")> Public NotInheritable Class DraSetSelectTypeEventArgs
        Inherits EventArgs
        Public m_SelectType As Integer
        Sub New(ByRef m_SelectType As Integer)
            MyBase.New()
            Me.m_SelectType = m_SelectType
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin for the type holds an Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetSelectTypeEventArgs_NET.DraGetSelectTypeEventArgs")> Public NotInheritable Class DraGetSelectTypeEventArgs
        Inherits EventArgs
        Public m_SelectType As Integer
        Sub New(ByRef m_SelectType As Integer)
            MyBase.New()
            Me.m_SelectType = m_SelectType
        End Sub
    End Class
    ''' <summary>
    ''' This is the first String-valued pair. The field refers to the same string instance the
    ''' caller passed, and because .NET strings are immutable a handler can only replace it, not
    ''' edit it in place.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetInitDrawingEventArgs_NET.DraSetInitDrawingEventArgs")> Public NotInheritable Class DraSetInitDrawingEventArgs
        Inherits EventArgs
        Public m_InitDrawing As String
        ''' <summary>
        ''' A Nothing argument is stored as Nothing, not as an empty string, so readers must be
        ''' ready for both.
        ''' </summary>
        Sub New(ByRef m_InitDrawing As String)
            MyBase.New()
            Me.m_InitDrawing = m_InitDrawing
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin holds a String field that may also be Nothing.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetInitDrawingEventArgs_NET.DraGetInitDrawingEventArgs")> Public NotInheritable Class DraGetInitDrawingEventArgs
        Inherits EventArgs
        Public m_InitDrawing As String
        Sub New(ByRef m_InitDrawing As String)
            MyBase.New()
            Me.m_InitDrawing = m_InitDrawing
        End Sub
    End Class
    ''' <summary>
    ''' The highlight setting is carried as a Short, so True passed from a Boolean is stored as -1.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetHighLightEventArgs_NET.DraSetHighLightEventArgs")> Public NotInheritable Class DraSetHighLightEventArgs
        Inherits EventArgs
        Public m_HighLight As Short
        Sub New(ByRef m_HighLight As Short)
            MyBase.New()
            Me.m_HighLight = m_HighLight
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin holds a Short.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetHighLightEventArgs_NET.DraGetHighLightEventArgs")> Public NotInheritable Class DraGetHighLightEventArgs
        Inherits EventArgs
        Public m_HighLight As Short
        Sub New(ByRef m_HighLight As Short)
            MyBase.New()
            Me.m_HighLight = m_HighLight
        End Sub
    End Class
    ''' <summary>
    ''' KeepSel is a Short with the same conversion rules as the other Short pairs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetKeepSelEventArgs_NET.DraSetKeepSelEventArgs")> Public NotInheritable Class DraSetKeepSelEventArgs
        Inherits EventArgs
        Public m_KeepSel As Short
        Sub New(ByRef m_KeepSel As Short)
            MyBase.New()
            Me.m_KeepSel = m_KeepSel
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin copies the Short value.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetKeepSelEventArgs_NET.DraGetKeepSelEventArgs")> Public NotInheritable Class DraGetKeepSelEventArgs
        Inherits EventArgs
        Public m_KeepSel As Short
        Sub New(ByRef m_KeepSel As Short)
            MyBase.New()
            Me.m_KeepSel = m_KeepSel
        End Sub
    End Class
    ''' <summary>
    ''' The value is a Short, stored as given.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetMSelectInCmdEventArgs_NET.DraSetMSelectInCmdEventArgs")> Public NotInheritable Class DraSetMSelectInCmdEventArgs
        Inherits EventArgs
        Public m_MSelectInCmd As Short
        Sub New(ByRef m_MSelectInCmd As Short)
            MyBase.New()
            Me.m_MSelectInCmd = m_MSelectInCmd
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin holds the Short field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetMSelectInCmdEventArgs_NET.DraGetMSelectInCmdEventArgs")> Public NotInheritable Class DraGetMSelectInCmdEventArgs
        Inherits EventArgs
        Public m_MSelectInCmd As Short
        Sub New(ByRef m_MSelectInCmd As Short)
            MyBase.New()
            Me.m_MSelectInCmd = m_MSelectInCmd
        End Sub
    End Class
    ''' <summary>
    ''' RButtonPMenu is a Short, and an out-of-range Integer argument throws at the call, before New
    ''' runs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetRButtonPMenuEventArgs_NET.DraSetRButtonPMenuEventArgs")> Public NotInheritable Class DraSetRButtonPMenuEventArgs
        Inherits EventArgs
        Public m_RButtonPMenu As Short
        Sub New(ByRef m_RButtonPMenu As Short)
            MyBase.New()
            Me.m_RButtonPMenu = m_RButtonPMenu
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin holds a Short.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetRButtonPMenuEventArgs_NET.DraGetRButtonPMenuEventArgs")> Public NotInheritable Class DraGetRButtonPMenuEventArgs
        Inherits EventArgs
        Public m_RButtonPMenu As Short
        Sub New(ByRef m_RButtonPMenu As Short)
            MyBase.New()
            Me.m_RButtonPMenu = m_RButtonPMenu
        End Sub
    End Class
    ''' <summary>
    ''' IdleSel is a Short, copied once.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetIdleSelEventArgs_NET.DraSetIdleSelEventArgs")> Public NotInheritable Class DraSetIdleSelEventArgs
        Inherits EventArgs
        Public m_IdleSel As Short
        Sub New(ByRef m_IdleSel As Short)
            MyBase.New()
            Me.m_IdleSel = m_IdleSel
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin holds the Short field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetIdleSelEventArgs_NET.DraGetIdleSelEventArgs")> Public NotInheritable Class DraGetIdleSelEventArgs
        Inherits EventArgs
        Public m_IdleSel As Short
        Sub New(ByRef m_IdleSel As Short)
            MyBase.New()
            Me.m_IdleSel = m_IdleSel
        End Sub
    End Class
    ''' <summary>
    ''' The field is a Short despite its b prefix. A Boolean argument arrives as -1 or 0, and any
    ''' other Short is kept too.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetFontWidthEventArgs_NET.DraSetFontWidthEventArgs")> Public NotInheritable Class DraSetFontWidthEventArgs
        Inherits EventArgs
        Public m_bFontWidth As Short
        Sub New(ByRef m_bFontWidth As Short)
            MyBase.New()
            Me.m_bFontWidth = m_bFontWidth
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin holds the same Short.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetFontWidthEventArgs_NET.DraGetFontWidthEventArgs")> Public NotInheritable Class DraGetFontWidthEventArgs
        Inherits EventArgs
        Public m_bFontWidth As Short
        Sub New(ByRef m_bFontWidth As Short)
            MyBase.New()
            Me.m_bFontWidth = m_bFontWidth
        End Sub
    End Class
    ''' <summary>
    ''' This is another Short setting, so True becomes -1 on conversion.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetBigIconEventArgs_NET.DraSetBigIconEventArgs")> Public NotInheritable Class DraSetBigIconEventArgs
        Inherits EventArgs
        Public m_bBigIcon As Short
        Sub New(ByRef m_bBigIcon As Short)
            MyBase.New()
            Me.m_bBigIcon = m_bBigIcon
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin copies the Short value.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetBigIconEventArgs_NET.DraGetBigIconEventArgs")> Public NotInheritable Class DraGetBigIconEventArgs
        Inherits EventArgs
        Public m_bBigIcon As Short
        Sub New(ByRef m_bBigIcon As Short)
            MyBase.New()
            Me.m_bBigIcon = m_bBigIcon
        End Sub
    End Class
    ''' <summary>
    ''' Unlike the neighbouring Short pairs, this one is Integer, so a value such as 40000 fits here
    ''' without overflow.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetESCCheckEventArgs_NET.DraSetESCCheckEventArgs")> Public NotInheritable Class DraSetESCCheckEventArgs
        Inherits EventArgs
        Public m_nESCCheck As Integer
        Sub New(ByRef m_nESCCheck As Integer)
            MyBase.New()
            Me.m_nESCCheck = m_nESCCheck
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin holds an Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetESCCheckEventArgs_NET.DraGetESCCheckEventArgs")> Public NotInheritable Class DraGetESCCheckEventArgs
        Inherits EventArgs
        Public m_nESCCheck As Integer
        Sub New(ByRef m_nESCCheck As Integer)
            MyBase.New()
            Me.m_nESCCheck = m_nESCCheck
        End Sub
    End Class
    ''' <summary>
    ''' CtrlBox returns to Short storage, with the Short range limits described above.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCtrlBoxEventArgs_NET.DraSetCtrlBoxEventArgs")> Public NotInheritable Class DraSetCtrlBoxEventArgs
        Inherits EventArgs
        Public m_CtrlBox As Short
        Sub New(ByRef m_CtrlBox As Short)
            MyBase.New()
            Me.m_CtrlBox = m_CtrlBox
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin holds a Short.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCtrlBoxEventArgs_NET.DraGetCtrlBoxEventArgs")> Public NotInheritable Class DraGetCtrlBoxEventArgs
        Inherits EventArgs
        Public m_CtrlBox As Short
        Sub New(ByRef m_CtrlBox As Short)
            MyBase.New()
            Me.m_CtrlBox = m_CtrlBox
        End Sub
    End Class
    ''' <summary>
    ''' The search value is an Integer with no bounds, so 0 or negative values are stored unchanged.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetSearchDotEventArgs_NET.DraSetSearchDotEventArgs")> Public NotInheritable Class DraSetSearchDotEventArgs
        Inherits EventArgs
        Public m_SearchDot As Integer
        Sub New(ByRef m_SearchDot As Integer)
            MyBase.New()
            Me.m_SearchDot = m_SearchDot
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin copies the Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetSearchDotEventArgs_NET.DraGetSearchDotEventArgs")> Public NotInheritable Class DraGetSearchDotEventArgs
        Inherits EventArgs
        Public m_SearchDot As Integer
        Sub New(ByRef m_SearchDot As Integer)
            MyBase.New()
            Me.m_SearchDot = m_SearchDot
        End Sub
    End Class
    ''' <summary>
    ''' The snap mode is an Integer, and combinations or unknown values pass through untouched.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetSnapModeEventArgs_NET.DraSetSnapModeEventArgs")> Public NotInheritable Class DraSetSnapModeEventArgs
        Inherits EventArgs
        Public m_SnapMode As Integer
        Sub New(ByRef m_SnapMode As Integer)
            MyBase.New()
            Me.m_SnapMode = m_SnapMode
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin holds the mode Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetSnapModeEventArgs_NET.DraGetSnapModeEventArgs")> Public NotInheritable Class DraGetSnapModeEventArgs
        Inherits EventArgs
        Public m_SnapMode As Integer
        Sub New(ByRef m_SnapMode As Integer)
            MyBase.New()
            Me.m_SnapMode = m_SnapMode
        End Sub
    End Class
    ''' <summary>
    ''' The cursor colour is a plain Integer, with no packing or validation done here.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCursorColorEventArgs_NET.DraSetCursorColorEventArgs")> Public NotInheritable Class DraSetCursorColorEventArgs
        Inherits EventArgs
        Public m_CursorColor As Integer
        Sub New(ByRef m_CursorColor As Integer)
            MyBase.New()
            Me.m_CursorColor = m_CursorColor
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin copies the colour Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCursorColorEventArgs_NET.DraGetCursorColorEventArgs")> Public NotInheritable Class DraGetCursorColorEventArgs
        Inherits EventArgs
        Public m_CursorColor As Integer
        Sub New(ByRef m_CursorColor As Integer)
            MyBase.New()
            Me.m_CursorColor = m_CursorColor
        End Sub
    End Class
    ''' <summary>
    ''' This Integer colour pair has the same shape as the cursor colour pair.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCtrlColorEventArgs_NET.DraSetCtrlColorEventArgs")> Public NotInheritable Class DraSetCtrlColorEventArgs
        Inherits EventArgs
        Public m_CtrlColor As Integer
        Sub New(ByRef m_CtrlColor As Integer)
            MyBase.New()
            Me.m_CtrlColor = m_CtrlColor
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin holds an Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCtrlColorEventArgs_NET.DraGetCtrlColorEventArgs")> Public NotInheritable Class DraGetCtrlColorEventArgs
        Inherits EventArgs
        Public m_CtrlColor As Integer
        Sub New(ByRef m_CtrlColor As Integer)
            MyBase.New()
            Me.m_CtrlColor = m_CtrlColor
        End Sub
    End Class
    ''' <summary>
    ''' The highlight colour is an Integer copied verbatim.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetHighColorEventArgs_NET.DraSetHighColorEventArgs")> Public NotInheritable Class DraSetHighColorEventArgs
        Inherits EventArgs
        Public m_HighColor As Integer
        Sub New(ByRef m_HighColor As Integer)
            MyBase.New()
            Me.m_HighColor = m_HighColor
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin for the highlight colour holds an Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetHighColorEventArgs_NET.DraGetHighColorEventArgs")> Public NotInheritable Class DraGetHighColorEventArgs
        Inherits EventArgs
        Public m_HighColor As Integer
        Sub New(ByRef m_HighColor As Integer)
            MyBase.New()
            Me.m_HighColor = m_HighColor
        End Sub
    End Class
    ''' <summary>
    ''' The background colour is carried as an Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetBackColorEventArgs_NET.DraSetBackColorEventArgs")> Public NotInheritable Class DraSetBackColorEventArgs
        Inherits EventArgs
        Public m_BackColor As Integer
        Sub New(ByRef m_BackColor As Integer)
            MyBase.New()
            Me.m_BackColor = m_BackColor
        End Sub
    End Class
    ''' <summary>
    ''' The read-side twin holds the background colour Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetBackColorEventArgs_NET.DraGetBackColorEventArgs")> Public NotInheritable Class DraGetBackColorEventArgs
        Inherits EventArgs
        Public m_BackColor As Integer
        Sub New(ByRef m_BackColor As Integer)
            MyBase.New()
            Me.m_BackColor = m_BackColor
        End Sub
    End Class
    ''' <summary>
    ''' The class is named for StartPath, but its field is m_ProgramPath, and code reading the args
    ''' must use that field name.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetStartPathEventArgs_NET.DraSetStartPathEventArgs")> Public NotInheritable Class DraSetStartPathEventArgs
        Inherits EventArgs
        Public m_ProgramPath As String
        ''' <summary>
        ''' This takes a ByRef String. A Nothing argument leaves the field as Nothing.
        ''' </summary>
        Sub New(ByRef m_ProgramPath As String)
            MyBase.New()
            Me.m_ProgramPath = m_ProgramPath
        End Sub
    End Class
    ''' <summary>
    ''' The Get twin uses the same field name, m_ProgramPath.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetStartPathEventArgs_NET.DraGetStartPathEventArgs")> Public NotInheritable Class DraGetStartPathEventArgs
        Inherits EventArgs
        Public m_ProgramPath As String
        Sub New(ByRef m_ProgramPath As String)
            MyBase.New()
            Me.m_ProgramPath = m_ProgramPath
        End Sub
    End Class
    ''' <summary>
    ''' The class is named for StartDrv, but it stores into m_ProgramDrv. Unlike every other setting
    ''' here, it has no Get twin declared alongside it.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetStartDrvEventArgs_NET.DraSetStartDrvEventArgs")> Public NotInheritable Class DraSetStartDrvEventArgs
        Inherits EventArgs
        Public m_ProgramDrv As String
        ''' <summary>
        ''' A literal argument goes through a temporary, so nothing flows back to the caller. A
        ''' String variable gets the same reference copied back unchanged.
        ''' </summary>
        Sub New(ByRef m_ProgramDrv As String)
            MyBase.New()
            Me.m_ProgramDrv = m_ProgramDrv
        End Sub
    End Class
End Class
