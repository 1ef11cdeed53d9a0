' Each nested class here is an EventArgs subtype inside the DraOptCmd500 user control, and each
' one only carries public fields: coordinate triples, counts, indices, strings and usually a
' result slot. Every constructor takes its arguments ByRef but copies each value into the field of
' the same name, so after construction the field and the caller's variable are separate. Data
' enters through the constructor, a handler reads or overwrites the public fields, and the code
' that raised the event must read those fields back from the same instance to see any output. No
' class computes or checks anything, so ranges, integer codes and units are settled between
' whoever raises and whoever handles each event. All but the first class carry a ProgId attribute,
' which gives them a COM programmatic identifier.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.io
Imports vb = Microsoft.VisualBasic
Imports ai.Conv3D.CadSystem
Imports ai.Conv3D.CadFunc
Imports ai.Conv3D.Drawing3D
Imports ai.Conv3D.Drainage
Imports ai.Conv3D.DraFileUtil
Imports ai.Conv3D.FileUtil
Imports ai.Conv3D.Vectors2D
Imports ai.Conv3D.Projector3D
Imports ai.Conv3D.Shading
Imports ai.Conv3D.Solid3D
Imports ai.Conv3D.Solid3D.DraLineExtrude3D
Imports ai.Conv3D.Primitives
Imports ai.Conv3D.Spline3D

Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl
    Implements DraOptCmd500Method

    Partial Public NotInheritable Class DraRotateXYZtoPlaneEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Copies the four ByRef arguments into x, y, z and result. Because the values are copied,
        ''' a handler that assigns e.result does not reach the caller's variable, so the raiser has
        ''' to read e.result from this instance after the event returns. Unlike the classes below,
        ''' this one has no ProgId attribute.
        ''' </summary>
        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Integer)
            Me.x = x
            Me.y = y
            Me.z = z
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraInitRotateXYZtoPlaneEventArgs_NET.DraInitRotateXYZtoPlaneEventArgs")> _
    Public NotInheritable Class DraInitRotateXYZtoPlaneEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' px, py, pz and nx, ny, nz form two independent coordinate triples. The class neither
        ''' checks nor scales either triple, so a zero-length n triple is stored as given.
        ''' </summary>
        Public px As Double
        Public py As Double
        Public pz As Double
        Public nx As Double
        Public ny As Double
        Public nz As Double
        ''' <summary>
        ''' result is seeded from the constructor argument. If no handler assigns it, the raiser
        ''' reads back exactly what it passed: pass 0 and you get 0.
        ''' </summary>
        Public result As Integer

        ''' <summary>
        ''' Me. is needed on every left-hand side because each parameter has the same name as its
        ''' field. Without it, the line would assign the parameter to itself and leave the field at
        ''' its default of 0.
        ''' </summary>
        Public Sub New(ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef result As Integer)
            Me.px = px
            Me.py = py
            Me.pz = pz
            Me.nx = nx
            Me.ny = ny
            Me.nz = nz
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraProjectXYZtoPlaneEventArgs_NET.DraProjectXYZtoPlaneEventArgs")> _
    Public NotInheritable Class DraProjectXYZtoPlaneEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The point x, y, z comes first, followed by the p and n triples with the same names and
        ''' types as in DraInitRotateXYZtoPlaneEventArgs, so values can be copied field by field
        ''' between the two.
        ''' </summary>
        Public x As Double
        Public y As Double
        Public z As Double
        Public px As Double
        Public py As Double
        Public pz As Double
        Public nx As Double
        Public ny As Double
        Public nz As Double
        ''' <summary>
        ''' result is Integer. With Option Strict Off, a Double that a handler assigns here is
        ''' converted implicitly: it is rounded to the nearest integer with halves going to the even
        ''' one, so 2.5 becomes 2 and 3.5 becomes 4. A value outside the Integer range throws
        ''' OverflowException.
        ''' </summary>
        Public result As Integer

        ''' <summary>
        ''' All ten coordinate parameters are Double and positional. A call that swaps the p and n
        ''' triples still compiles and only gives wrong values at run time.
        ''' </summary>
        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef result As Integer)
            Me.x = x
            Me.y = y
            Me.z = z
            Me.px = px
            Me.py = py
            Me.pz = pz
            Me.nx = nx
            Me.ny = ny
            Me.nz = nz
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraIs3dPackageEventArgs_NET.DraIs3dPackageEventArgs")> _
    Public NotInheritable Class DraIs3dPackageEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' n and result are plain Integers with no bounds check. Zero, negative or out-of-range n
        ''' values pass through unchanged to the handler.
        ''' </summary>
        Public n As Integer
        Public result As Integer

        ''' <summary>
        ''' Both arguments are copied in. The only way an answer travels back is through e.result on
        ''' this same object.
        ''' </summary>
        Public Sub New(ByRef n As Integer, ByRef result As Integer)
            Me.n = n
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraIs2dPackageEventArgs_NET.DraIs2dPackageEventArgs")> _
    Public NotInheritable Class DraIs2dPackageEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The field layout is identical to DraIs3dPackageEventArgs. Only the argument type tells a
        ''' handler which request it is serving.
        ''' </summary>
        Public n As Integer
        Public result As Integer

        ''' <summary>
        ''' Same copy-in pattern as the other n/result classes. The raiser keeps its own n even if a
        ''' handler changes e.n.
        ''' </summary>
        Public Sub New(ByRef n As Integer, ByRef result As Integer)
            Me.n = n
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraCheckPackage2d3dEventArgs_NET.DraCheckPackage2d3dEventArgs")> _
    Public NotInheritable Class DraCheckPackage2d3dEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' A third class with the n/result shape, kept as a separate type so it can have its own
        ''' ProgId and its own handler signature.
        ''' </summary>
        Public n As Integer
        Public result As Integer

        Public Sub New(ByRef n As Integer, ByRef result As Integer)
            Me.n = n
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraOuterProduct3EventArgs_NET.DraOuterProduct3EventArgs")> _
    Public NotInheritable Class DraOuterProduct3EventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The x, y, z triple is declared before the two input-looking triples x1..z1 and x2..z2.
        ''' Field order has no effect on behaviour; only the names link arguments to fields.
        ''' </summary>
        Public x As Double
        Public y As Double
        Public z As Double
        Public x1 As Double
        Public y1 As Double
        Public z1 As Double
        Public x2 As Double
        Public y2 As Double
        Public z2 As Double
        ''' <summary>
        ''' result is Double here, unlike the Integer result most classes in this file use. A
        ''' fractional value set by a handler is therefore kept without rounding.
        ''' </summary>
        Public result As Double

        ''' <summary>
        ''' Ten ByRef Doubles, listed one per continuation line. The order is x, y, z, then the 1
        ''' triple, then the 2 triple, then result, and callers must follow it exactly.
        ''' </summary>
        Public Sub New( _
            ByRef x As Double, _
            ByRef y As Double, _
            ByRef z As Double, _
            ByRef x1 As Double, _
            ByRef y1 As Double, _
            ByRef z1 As Double, _
            ByRef x2 As Double, _
            ByRef y2 As Double, _
            ByRef z2 As Double, _
            ByRef result As Double)
            Me.x = x
            Me.y = y
            Me.z = z
            Me.x1 = x1
            Me.y1 = y1
            Me.z1 = z1
            Me.x2 = x2
            Me.y2 = y2
            Me.z2 = z2
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraInnerProduct3EventArgs_NET.DraInnerProduct3EventArgs")> _
    Public NotInheritable Class DraInnerProduct3EventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Two coordinate triples and a Double result, with no output triple. Compared with
        ''' DraOuterProduct3EventArgs, any answer here comes back as the single number in result.
        ''' </summary>
        Public x1 As Double
        Public y1 As Double
        Public z1 As Double
        Public x2 As Double
        Public y2 As Double
        Public z2 As Double
        Public result As Double

        ''' <summary>
        ''' Seven positional Doubles. result is seeded from the caller, so it should be given a
        ''' known starting value if the raiser cannot tell whether a handler ran.
        ''' </summary>
        Public Sub New( _
            ByRef x1 As Double, _
            ByRef y1 As Double, _
            ByRef z1 As Double, _
            ByRef x2 As Double, _
            ByRef y2 As Double, _
            ByRef z2 As Double, _
            ByRef result As Double)
            Me.x1 = x1
            Me.y1 = y1
            Me.z1 = z1
            Me.x2 = x2
            Me.y2 = y2
            Me.z2 = z2
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraNormalizeVectorEventArgs_NET.DraNormalizeVectorEventArgs")> _
    Public NotInheritable Class DraNormalizeVectorEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' One triple serves as both input and output. The raiser must copy e.x, e.y, e.z back
        ''' after the event, and if no handler changes them it gets its original values back.
        ''' </summary>
        Public x As Double
        Public y As Double
        Public z As Double

        ''' <summary>
        ''' There is no result field. With an input such as 0, 0, 0, nothing here signals failure,
        ''' so any such convention must live in the handler and the raiser.
        ''' </summary>
        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef z As Double)
            Me.x = x
            Me.y = y
            Me.z = z
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraGetIntersection3EventArgs_NET.DraGetIntersection3EventArgs")> _
    Public NotInheritable Class DraGetIntersection3EventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Four input triples numbered 1 to 4, followed by an output triple and an Integer result:
        ''' sixteen fields in all.
        ''' </summary>
        Public x1 As Double
        Public y1 As Double
        Public z1 As Double
        Public x2 As Double
        Public y2 As Double
        Public z2 As Double
        Public x3 As Double
        Public y3 As Double
        Public z3 As Double
        Public x4 As Double
        Public y4 As Double
        Public z4 As Double
        Public x As Double
        Public y As Double
        Public z As Double
        ''' <summary>
        ''' The output triple x, y, z is seeded from the caller's values. A handler that sets only
        ''' result leaves those coordinates exactly as passed in, and the raiser should check result
        ''' before trusting them.
        ''' </summary>
        Public result As Integer

        ''' <summary>
        ''' The sixteen arguments are positional: x1..z4 first, then x, y, z, then result. Inserting
        ''' a field means updating this list, the field list and every call site together.
        ''' </summary>
        Public Sub New( _
            ByRef x1 As Double, _
            ByRef y1 As Double, _
            ByRef z1 As Double, _
            ByRef x2 As Double, _
            ByRef y2 As Double, _
            ByRef z2 As Double, _
            ByRef x3 As Double, _
            ByRef y3 As Double, _
            ByRef z3 As Double, _
            ByRef x4 As Double, _
            ByRef y4 As Double, _
            ByRef z4 As Double, _
            ByRef x As Double, _
            ByRef y As Double, _
            ByRef z As Double, _
            ByRef result As Integer)
            Me.x1 = x1
            Me.y1 = y1
            Me.z1 = z1
            Me.x2 = x2
            Me.y2 = y2
            Me.z2 = z2
            Me.x3 = x3
            Me.y3 = y3
            Me.z3 = z3
            Me.x4 = x4
            Me.y4 = y4
            Me.z4 = z4
            Me.x = x
            Me.y = y
            Me.z = z
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraGetPerpend3EventArgs_NET.DraGetPerpend3EventArgs")> _
    Public NotInheritable Class DraGetPerpend3EventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The x0 triple is separate from the numbered triples x1 and x2. The x, y, z triple and
        ''' result follow, with the same seed-from-caller behaviour as the other output fields.
        ''' </summary>
        Public x0 As Double
        Public y0 As Double
        Public z0 As Double
        Public x1 As Double
        Public y1 As Double
        Public z1 As Double
        Public x2 As Double
        Public y2 As Double
        Public z2 As Double
        Public x As Double
        Public y As Double
        Public z As Double
        Public result As Integer

        ''' <summary>
        ''' Thirteen ByRef arguments copied one-to-one. The assignment order below mirrors the
        ''' parameter order, but each line is independent.
        ''' </summary>
        Public Sub New( _
            ByRef x0 As Double, _
            ByRef y0 As Double, _
            ByRef z0 As Double, _
            ByRef x1 As Double, _
            ByRef y1 As Double, _
            ByRef z1 As Double, _
            ByRef x2 As Double, _
            ByRef y2 As Double, _
            ByRef z2 As Double, _
            ByRef x As Double, _
            ByRef y As Double, _
            ByRef z As Double, _
            ByRef result As Integer)
            Me.x0 = x0
            Me.y0 = y0
            Me.z0 = z0
            Me.x1 = x1
            Me.y1 = y1
            Me.z1 = z1
            Me.x2 = x2
            Me.y2 = y2
            Me.z2 = z2
            Me.x = x
            Me.y = y
            Me.z = z
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraParallel3EventArgs_NET.DraParallel3EventArgs")> _
    Public NotInheritable Class DraParallel3EventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Four input triples and an Integer result, with no output coordinates. The only answer a
        ''' handler can return is through result.
        ''' </summary>
        Public x1 As Double
        Public y1 As Double
        Public z1 As Double
        Public x2 As Double
        Public y2 As Double
        Public z2 As Double
        Public x3 As Double
        Public y3 As Double
        Public z3 As Double
        Public x4 As Double
        Public y4 As Double
        Public z4 As Double
        Public result As Integer

        ''' <summary>
        ''' Thirteen positional arguments: four Double triples, then the Integer result.
        ''' </summary>
        Public Sub New( _
            ByRef x1 As Double, _
            ByRef y1 As Double, _
            ByRef z1 As Double, _
            ByRef x2 As Double, _
            ByRef y2 As Double, _
            ByRef z2 As Double, _
            ByRef x3 As Double, _
            ByRef y3 As Double, _
            ByRef z3 As Double, _
            ByRef x4 As Double, _
            ByRef y4 As Double, _
            ByRef z4 As Double, _
            ByRef result As Integer)
            Me.x1 = x1
            Me.y1 = y1
            Me.z1 = z1
            Me.x2 = x2
            Me.y2 = y2
            Me.z2 = z2
            Me.x3 = x3
            Me.y3 = y3
            Me.z3 = z3
            Me.x4 = x4
            Me.y4 = y4
            Me.z4 = z4
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraRotateXYZEventArgs_NET.DraRotateXYZEventArgs")> _
    Public NotInheritable Class DraRotateXYZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' A point x, y, z, a second triple xo, yo, zo, a third triple nx, ny, nz and angle, with
        ''' no result field. Any outcome can only come back by overwriting x, y, z.
        ''' </summary>
        Public x As Double
        Public y As Double
        Public z As Double
        Public xo As Double
        Public yo As Double
        Public zo As Double
        Public nx As Double
        Public ny As Double
        Public nz As Double
        ''' <summary>
        ''' The unit of angle is not fixed by this class. The raiser and the handler have to agree
        ''' on it.
        ''' </summary>
        Public angle As Double

        ''' <summary>
        ''' Ten Doubles copied in. x, y, z are the only fields the raiser needs to read back
        ''' afterwards if the handler writes its answer there.
        ''' </summary>
        Public Sub New( _
            ByRef x As Double, _
            ByRef y As Double, _
            ByRef z As Double, _
            ByRef xo As Double, _
            ByRef yo As Double, _
            ByRef zo As Double, _
            ByRef nx As Double, _
            ByRef ny As Double, _
            ByRef nz As Double, _
            ByRef angle As Double)
            Me.x = x
            Me.y = y
            Me.z = z
            Me.xo = xo
            Me.yo = yo
            Me.zo = zo
            Me.nx = nx
            Me.ny = ny
            Me.nz = nz
            Me.angle = angle
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraRotateDataArrayZWBZEventArgs_NET.DraRotateDataArrayZWBZEventArgs")> _
    Public NotInheritable Class DraRotateDataArrayZWBZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' n and ndata are Integers carried with the xo, yo, zo triple, angle, cs and ss. There is
        ''' no result field, so any effect happens outside this object.
        ''' </summary>
        Public n As Integer
        Public ndata As Integer
        Public xo As Double
        Public yo As Double
        Public zo As Double
        Public angle As Double
        ''' <summary>
        ''' cs and ss travel alongside angle, and nothing in this class ties them to it. Raiser and
        ''' handler must agree on which of angle or the cs/ss pair is used, and keep all three
        ''' consistent if both are.
        ''' </summary>
        Public cs As Double
        Public ss As Double

        ''' <summary>
        ''' Eight positional arguments in the order n, ndata, xo, yo, zo, angle, cs, ss. All six
        ''' DraRotateDataArray classes use this order.
        ''' </summary>
        Public Sub New( _
            ByRef n As Integer, _
            ByRef ndata As Integer, _
            ByRef xo As Double, _
            ByRef yo As Double, _
            ByRef zo As Double, _
            ByRef angle As Double, _
            ByRef cs As Double, _
            ByRef ss As Double)
            Me.n = n
            Me.ndata = ndata
            Me.xo = xo
            Me.yo = yo
            Me.zo = zo
            Me.angle = angle
            Me.cs = cs
            Me.ss = ss
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraRotateDataArrayYWBZEventArgs_NET.DraRotateDataArrayYWBZEventArgs")> _
    Public NotInheritable Class DraRotateDataArrayYWBZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Same eight fields in the same order as DraRotateDataArrayZWBZEventArgs. Only the type
        ''' tells the handler which variant was requested.
        ''' </summary>
        Public n As Integer
        Public ndata As Integer
        Public xo As Double
        Public yo As Double
        Public zo As Double
        Public angle As Double
        Public cs As Double
        Public ss As Double

        ''' <summary>
        ''' Same constructor shape as the ZWBZ variant, so the same call pattern works for both
        ''' types.
        ''' </summary>
        Public Sub New( _
            ByRef n As Integer, _
            ByRef ndata As Integer, _
            ByRef xo As Double, _
            ByRef yo As Double, _
            ByRef zo As Double, _
            ByRef angle As Double, _
            ByRef cs As Double, _
            ByRef ss As Double)
            Me.n = n
            Me.ndata = ndata
            Me.xo = xo
            Me.yo = yo
            Me.zo = zo
            Me.angle = angle
            Me.cs = cs
            Me.ss = ss
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraRotateDataArrayXWBZEventArgs_NET.DraRotateDataArrayXWBZEventArgs")> _
    Public NotInheritable Class DraRotateDataArrayXWBZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' A third copy of the n, ndata, centre, angle, cs, ss layout. A change to one of these six
        ''' classes has to be repeated in the others to keep them interchangeable at call sites.
        ''' </summary>
        Public n As Integer
        Public ndata As Integer
        Public xo As Double
        Public yo As Double
        Public zo As Double
        Public angle As Double
        Public cs As Double
        Public ss As Double

        ''' <summary>
        ''' A single-line form of the same eight-argument constructor, with the same order as the
        ''' multi-line versions above.
        ''' </summary>
        Public Sub New(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
            Me.n = n
            Me.ndata = ndata
            Me.xo = xo
            Me.yo = yo
            Me.zo = zo
            Me.angle = angle
            Me.cs = cs
            Me.ss = ss
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraRotateDataArrayZEventArgs_NET.DraRotateDataArrayZEventArgs")> _
    Public NotInheritable Class DraRotateDataArrayZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The same layout again, under its own ProgId and type name.
        ''' </summary>
        Public n As Integer
        Public ndata As Integer
        Public xo As Double
        Public yo As Double
        Public zo As Double
        Public angle As Double
        Public cs As Double
        Public ss As Double

        ''' <summary>
        ''' Copies all eight values. As elsewhere, e.n and e.ndata can be changed by a handler
        ''' without affecting the raiser's variables.
        ''' </summary>
        Public Sub New(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
            Me.n = n
            Me.ndata = ndata
            Me.xo = xo
            Me.yo = yo
            Me.zo = zo
            Me.angle = angle
            Me.cs = cs
            Me.ss = ss
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraRotateDataArrayYEventArgs_NET.DraRotateDataArrayYEventArgs")> _
    Public NotInheritable Class DraRotateDataArrayYEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Same layout as the other DraRotateDataArray classes.
        ''' </summary>
        Public n As Integer
        Public ndata As Integer
        Public xo As Double
        Public yo As Double
        Public zo As Double
        Public angle As Double
        Public cs As Double
        Public ss As Double

        Public Sub New(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
            Me.n = n
            Me.ndata = ndata
            Me.xo = xo
            Me.yo = yo
            Me.zo = zo
            Me.angle = angle
            Me.cs = cs
            Me.ss = ss
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraRotateDataArrayXEventArgs_NET.DraRotateDataArrayXEventArgs")> _
    Public NotInheritable Class DraRotateDataArrayXEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The last of the six DraRotateDataArray classes, with identical fields and order.
        ''' </summary>
        Public n As Integer
        Public ndata As Integer
        Public xo As Double
        Public yo As Double
        Public zo As Double
        Public angle As Double
        Public cs As Double
        Public ss As Double

        ''' <summary>
        ''' Eight-argument copy constructor, matching its five siblings exactly.
        ''' </summary>
        Public Sub New(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
            Me.n = n
            Me.ndata = ndata
            Me.xo = xo
            Me.yo = yo
            Me.zo = zo
            Me.angle = angle
            Me.cs = cs
            Me.ss = ss
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraRotatePrimitiveZWBZEventArgs_NET.DraRotatePrimitiveZWBZEventArgs")> _
    Public NotInheritable Class DraRotatePrimitiveZWBZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The DraRotateDataArray layout without ndata: n, the xo, yo, zo triple, angle, cs and ss.
        ''' </summary>
        Public n As Integer
        Public xo As Double
        Public yo As Double
        Public zo As Double
        Public angle As Double
        Public cs As Double
        Public ss As Double

        ''' <summary>
        ''' Seven positional arguments. Callers moving between the DraRotateDataArray and
        ''' DraRotatePrimitive types must drop or add ndata in the second position.
        ''' </summary>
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

    '********** イベント宣言 *********************************************
    <ProgId("DraRotatePrimitiveYWBZEventArgs_NET.DraRotatePrimitiveYWBZEventArgs")> _
    Public NotInheritable Class DraRotatePrimitiveYWBZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Same seven fields as DraRotatePrimitiveZWBZEventArgs. Only the type distinguishes the
        ''' variant.
        ''' </summary>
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

    '********** イベント宣言 *********************************************
    <ProgId("DraRotatePrimitiveXWBZEventArgs_NET.DraRotatePrimitiveXWBZEventArgs")> _
    Public NotInheritable Class DraRotatePrimitiveXWBZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Same seven-field layout. As with the DraRotateDataArray classes, cs and ss are not
        ''' derived from angle here.
        ''' </summary>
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

    '********** イベント宣言 *********************************************
    <ProgId("DraRotatePrimitiveZEventArgs_NET.DraRotatePrimitiveZEventArgs")> _
    Public NotInheritable Class DraRotatePrimitiveZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Same layout, with its own ProgId.
        ''' </summary>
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

    '********** イベント宣言 *********************************************
    <ProgId("DraRotatePrimitiveYEventArgs_NET.DraRotatePrimitiveYEventArgs")> _
    Public NotInheritable Class DraRotatePrimitiveYEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Same layout as the other DraRotatePrimitive classes.
        ''' </summary>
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

    '********** イベント宣言 *********************************************
    <ProgId("DraRotatePrimitiveXEventArgs_NET.DraRotatePrimitiveXEventArgs")> _
    Public NotInheritable Class DraRotatePrimitiveXEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The last of the six DraRotatePrimitive classes, with identical fields and order.
        ''' </summary>
        Public n As Integer
        Public xo As Double
        Public yo As Double
        Public zo As Double
        Public angle As Double
        Public cs As Double
        Public ss As Double

        ''' <summary>
        ''' Seven-argument copy constructor, matching its five siblings.
        ''' </summary>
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

    '********** イベント宣言 *********************************************
    <ProgId("DraClipCode3DEventArgs_NET.DraClipCode3DEventArgs")> _
    Public NotInheritable Class DraClipCode3DEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' A single point and an Integer result. Only result carries an answer unless a handler
        ''' also overwrites the coordinates.
        ''' </summary>
        Public x As Double
        Public y As Double
        Public z As Double
        Public result As Integer

        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Integer)
            Me.x = x
            Me.y = y
            Me.z = z
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraPersTransEventArgs_NET.DraPersTransEventArgs")> _
    Public NotInheritable Class DraPersTransEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Three Doubles used for both input and output, with no result field. The raiser must read
        ''' e.x, e.y, e.z back after the event.
        ''' </summary>
        Public x As Double
        Public y As Double
        Public z As Double

        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef z As Double)
            Me.x = x
            Me.y = y
            Me.z = z
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraClipPersEventArgs_NET.DraClipPersEventArgs")> _
    Public NotInheritable Class DraClipPersEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Two points and an Integer result. Either endpoint can be overwritten by a handler, so
        ''' the raiser should reread all six coordinates as well as result.
        ''' </summary>
        Public x1 As Double
        Public y1 As Double
        Public z1 As Double
        Public x2 As Double
        Public y2 As Double
        Public z2 As Double
        Public result As Integer

        Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef result As Integer)
            Me.x1 = x1
            Me.y1 = y1
            Me.z1 = z1
            Me.x2 = x2
            Me.y2 = y2
            Me.z2 = z2
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraTransCoordEventArgs_NET.DraTransCoordEventArgs")> _
    Public NotInheritable Class DraTransCoordEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The 1 and 2 triples with no result field. Whatever a handler produces can only come back
        ''' through these six Doubles.
        ''' </summary>
        Public x1 As Double
        Public y1 As Double
        Public z1 As Double
        Public x2 As Double
        Public y2 As Double
        Public z2 As Double

        Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double)
            Me.x1 = x1
            Me.y1 = y1
            Me.z1 = z1
            Me.x2 = x2
            Me.y2 = y2
            Me.z2 = z2
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraCoordinatesEventArgs_NET.DraCoordinatesEventArgs")> _
    Public NotInheritable Class DraCoordinatesEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The id and getset Integers accompany a single px, py, pz triple. Whatever a handler
        ''' writes into that triple replaces what the raiser passed.
        ''' </summary>
        Public id As Integer
        Public getset As Integer
        Public px As Double
        Public py As Double
        Public pz As Double

        ''' <summary>
        ''' Five positional arguments, the two Integers first. The constructor takes getset as given
        ''' and does not check its value.
        ''' </summary>
        Public Sub New(ByRef id As Integer, ByRef getset As Integer, ByRef px As Double, ByRef py As Double, ByRef pz As Double)
            Me.id = id
            Me.getset = getset
            Me.px = px
            Me.py = py
            Me.pz = pz
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraReversePolylineEventArgs_NET.DraReversePolylineEventArgs")> _
    Public NotInheritable Class DraReversePolylineEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' ndata and result, both Integer. This object holds no coordinates, so any data the
        ''' handler works on is reached through other means.
        ''' </summary>
        Public ndata As Integer
        Public result As Integer

        Public Sub New(ByRef ndata As Integer, ByRef result As Integer)
            Me.ndata = ndata
            Me.result = result
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraGetNormalVectorEventArgs_NET.DraGetNormalVectorEventArgs")> _
    Public NotInheritable Class DraGetNormalVectorEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' ndata is the only input field, and rx, ry, rz are seeded from the caller. A handler that
        ''' does not assign them leaves the raiser's starting values in place.
        ''' </summary>
        Public ndata As Integer
        Public rx As Double
        Public ry As Double
        Public rz As Double

        Public Sub New(ByRef ndata As Integer, ByRef rx As Double, ByRef ry As Double, ByRef rz As Double)
            Me.ndata = ndata
            Me.rx = rx
            Me.ry = ry
            Me.rz = rz
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraMakeSimpleGCINDragEventArgs_NET.DraMakeSimpleGCINDragEventArgs")> _
    Public NotInheritable Class DraMakeSimpleGCINDragEventArgs

        Inherits EventArgs

        ''' <summary>
        ''' A single Integer, start. There is no result slot, so the raiser gets nothing back here
        ''' except what a handler may write into start.
        ''' </summary>
        Public start As Integer

        Public Sub New(ByRef start As Integer)
            Me.start = start
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraSaveRayTraceEventArgs_NET.DraSaveRayTraceEventArgs")> _
    Public NotInheritable Class DraSaveRayTraceEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Copying a String copies its reference. A handler that reassigns e.filename does not
        ''' change the raiser's variable, and a Nothing filename is stored without any check.
        ''' </summary>
        Public filename As String
        Public result As Integer

        Public Sub New(ByRef filename As String, ByRef result As Integer)
            Me.filename = filename
            Me.result = result
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraRayTraceEventArgs_NET.DraRayTraceEventArgs")> _
    Public NotInheritable Class DraRayTraceEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Mode is declared with a capital M. Visual Basic names are case-insensitive, so Me. is
        ''' what separates the field from the parameter in the constructor.
        ''' </summary>
        Public Mode As Integer
        Public result As Integer

        ''' <summary>
        ''' Both values are copied, so the caller's Mode and result variables stay as they were
        ''' whatever a handler does.
        ''' </summary>
        Public Sub New(ByRef Mode As Integer, ByRef result As Integer)
            Me.Mode = Mode
            Me.result = result
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraMakeSimpleWBZEventArgs_NET.DraMakeSimpleWBZEventArgs")> _
    Public NotInheritable Class DraMakeSimpleWBZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Same single-field shape as DraMakeSimpleGCINDragEventArgs, kept as a separate type with
        ''' its own ProgId.
        ''' </summary>
        Public start As Integer

        Public Sub New(ByRef start As Integer)
            Me.start = start
        End Sub

    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("Drawp2absEventArgs_NET.Drawp2absEventArgs")> _
    Public NotInheritable Class Drawp2absEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Two Double triples, xabs..zabs and xwp..zwp, plus the Integer nTrans. Both triples are
        ''' seeded from the caller, so untouched fields come back unchanged.
        ''' </summary>
        Public xabs As Double
        Public yabs As Double
        Public zabs As Double
        Public xwp As Double
        Public ywp As Double
        Public zwp As Double
        ''' <summary>
        ''' nTrans is stored as passed. This class gives its value no meaning, and no range is
        ''' enforced.
        ''' </summary>
        Public nTrans As Integer

        ''' <summary>
        ''' Seven positional arguments: the abs triple, then the wp triple, then nTrans.
        ''' </summary>
        Public Sub New(ByRef xabs As Double, ByRef yabs As Double, ByRef zabs As Double, ByRef xwp As Double, ByRef ywp As Double, ByRef zwp As Double, ByRef nTrans As Integer)
            Me.xabs = xabs
            Me.yabs = yabs
            Me.zabs = zabs
            Me.xwp = xwp
            Me.ywp = ywp
            Me.zwp = zwp
            Me.nTrans = nTrans
        End Sub

    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("Draabs2wpEventArgs_NET.Draabs2wpEventArgs")> _
    Public NotInheritable Class Draabs2wpEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' The seven fields have the same names, types and order as Drawp2absEventArgs. The two
        ''' classes differ only by type and ProgId.
        ''' </summary>
        Public xabs As Double
        Public yabs As Double
        Public zabs As Double
        Public xwp As Double
        Public ywp As Double
        Public zwp As Double
        Public nTrans As Integer

        ''' <summary>
        ''' Identical constructor shape to Drawp2absEventArgs, so a caller can switch types without
        ''' reordering arguments.
        ''' </summary>
        Public Sub New(ByRef xabs As Double, ByRef yabs As Double, ByRef zabs As Double, ByRef xwp As Double, ByRef ywp As Double, ByRef zwp As Double, ByRef nTrans As Integer)
            Me.xabs = xabs
            Me.yabs = yabs
            Me.zabs = zabs
            Me.xwp = xwp
            Me.ywp = ywp
            Me.zwp = zwp
            Me.nTrans = nTrans
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraSet3DPolyEventArgs_NET.DraSet3DPolyEventArgs")> _
    Public NotInheritable Class DraSet3DPolyEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Four Integers: target, ndata, flag and result. None is range-checked, and flag is taken
        ''' as given.
        ''' </summary>
        Public target As Integer
        Public ndata As Integer
        Public flag As Integer
        Public result As Integer

        ''' <summary>
        ''' All four values are copied. The raiser reads e.result afterwards for any answer.
        ''' </summary>
        Public Sub New(ByRef target As Integer, ByRef ndata As Integer, ByRef flag As Integer, ByRef result As Integer)
            Me.target = target
            Me.ndata = ndata
            Me.flag = flag
            Me.result = result
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraSet3DLineWBZEventArgs_NET.DraSet3DLineWBZEventArgs")> _
    Public NotInheritable Class DraSet3DLineWBZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Two points and an Integer position, with no result field.
        ''' </summary>
        Public x1 As Double
        Public y1 As Double
        Public z1 As Double
        Public x2 As Double
        Public y2 As Double
        Public z2 As Double
        Public position As Integer

        ''' <summary>
        ''' Seven positional arguments: the 1 triple, the 2 triple, then position.
        ''' </summary>
        Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef position As Integer)
            Me.x1 = x1
            Me.y1 = y1
            Me.z1 = z1
            Me.x2 = x2
            Me.y2 = y2
            Me.z2 = z2
            Me.position = position
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraSet3DLineEventArgs_NET.DraSet3DLineEventArgs")> _
    Public NotInheritable Class DraSet3DLineEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Same fields and order as DraSet3DLineWBZEventArgs. Only the type separates the two
        ''' requests.
        ''' </summary>
        Public x1 As Double
        Public y1 As Double
        Public z1 As Double
        Public x2 As Double
        Public y2 As Double
        Public z2 As Double
        Public position As Integer

        ''' <summary>
        ''' Identical constructor shape to the WBZ variant.
        ''' </summary>
        Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef position As Integer)
            Me.x1 = x1
            Me.y1 = y1
            Me.z1 = z1
            Me.x2 = x2
            Me.y2 = y2
            Me.z2 = z2
            Me.position = position
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraPrintHeaderFooterEventArgs_NET.DraPrintHeaderFooterEventArgs")> _
    Public NotInheritable Class DraPrintHeaderFooterEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Integers and Strings interleave: nSetGet, nHeaderFooter, sHeaderFooter, nPos, FontName,
        ''' family, charset, then takasa.
        ''' </summary>
        Public nSetGet As Integer
        Public nHeaderFooter As Integer
        Public sHeaderFooter As String
        Public nPos As Integer
        Public FontName As String
        Public family As Integer
        Public charset As Integer
        ''' <summary>
        ''' takasa is the only Double in this class. A handler writing a fractional value keeps it
        ''' unrounded.
        ''' </summary>
        Public takasa As Double

        ''' <summary>
        ''' The two String arguments copy references only. A handler that reassigns sHeaderFooter or
        ''' FontName leaves the raiser's variables untouched, so the raiser must read them back from
        ''' the instance.
        ''' </summary>
        Public Sub New(ByRef nSetGet As Integer, ByRef nHeaderFooter As Integer, ByRef sHeaderFooter As String, ByRef nPos As Integer, ByRef FontName As String, ByRef family As Integer, ByRef charset As Integer, ByRef takasa As Double)
            Me.nSetGet = nSetGet
            Me.nHeaderFooter = nHeaderFooter
            Me.sHeaderFooter = sHeaderFooter
            Me.nPos = nPos
            Me.FontName = FontName
            Me.family = family
            Me.charset = charset
            Me.takasa = takasa
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraExecCommandEventArgs_NET.DraExecCommandEventArgs")> _
    Public NotInheritable Class DraExecCommandEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' A single Integer, id, with no result field.
        ''' </summary>
        Public id As Integer

        Public Sub New(ByRef id As Integer)
            Me.id = id
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraGetRestFromDrawingEndEventArgs_NET.DraGetRestFromDrawingEndEventArgs")> _
    Public NotInheritable Class DraGetRestFromDrawingEndEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Six FDvc values in x/y pairs indexed 0 to 2, then three FDgcz values indexed 0 to 2. The
        ''' index links FDvcx0, FDvcy0 and FDgcz0, and likewise for 1 and 2.
        ''' </summary>
        Public FDvcx0 As Double
        Public FDvcy0 As Double
        Public FDvcx1 As Double
        Public FDvcy1 As Double
        Public FDvcx2 As Double
        Public FDvcy2 As Double
        Public FDgcz0 As Double
        Public FDgcz1 As Double
        Public FDgcz2 As Double

        ''' <summary>
        ''' The parameter list continues onto a second line for the three FDgcz arguments. The order
        ''' is FDvcx0, FDvcy0, FDvcx1, FDvcy1, FDvcx2, FDvcy2, then FDgcz0, FDgcz1, FDgcz2.
        ''' </summary>
        Public Sub New(ByRef FDvcx0 As Double, ByRef FDvcy0 As Double, ByRef FDvcx1 As Double, ByRef FDvcy1 As Double, ByRef FDvcx2 As Double, ByRef FDvcy2 As Double, _
        ByRef FDgcz0 As Double, ByRef FDgcz1 As Double, ByRef FDgcz2 As Double)
            Me.FDvcx0 = FDvcx0
            Me.FDvcy0 = FDvcy0
            Me.FDvcx1 = FDvcx1
            Me.FDvcy1 = FDvcy1
            Me.FDvcx2 = FDvcx2
            Me.FDvcy2 = FDvcy2
            Me.FDgcz0 = FDgcz0
            Me.FDgcz1 = FDgcz1
            Me.FDgcz2 = FDgcz2
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraSearchPrimitive2EventArgs_NET.DraSearchPrimitive2EventArgs")> _
    Public NotInheritable Class DraSearchPrimitive2EventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Eleven fields, with only x and y as Doubles. There is no z, so this search input carries
        ''' a two-value position.
        ''' </summary>
        Public target As Integer
        Public Mode As Integer
        Public x As Double
        Public y As Double
        Public sel As Integer
        Public nLock As Integer
        Public range As Integer
        Public start As Integer
        Public nPackage As Integer
        Public lock2d3d As Integer
        ''' <summary>
        ''' position is the last field, seeded from the caller like every other one. A handler that
        ''' finds nothing can leave it at the raiser's starting value.
        ''' </summary>
        Public position As Integer

        ''' <summary>
        ''' Eleven positional arguments, all ByRef. The order here must match the field assignments
        ''' below and every call site.
        ''' </summary>
        Public Sub New(ByRef target As Integer, _
                        ByRef Mode As Integer, _
                        ByRef x As Double, _
                        ByRef y As Double, _
                        ByRef sel As Integer, _
                        ByRef nLock As Integer, _
                        ByRef range As Integer, _
                        ByRef start As Integer, _
                        ByRef nPackage As Integer, _
                        ByRef lock2d3d As Integer, _
                        ByRef position As Integer)
            Me.target = target
            Me.Mode = Mode
            Me.x = x
            Me.y = y
            Me.sel = sel
            Me.nLock = nLock
            Me.range = range
            Me.start = start
            Me.nPackage = nPackage
            Me.lock2d3d = lock2d3d
            Me.position = position
        End Sub
    End Class

    ''********** イベント宣言 *********************************************
    <ProgId("DraGetSelectedDataEventArgs_NET.DraGetSelectedDataEventArgs")> _
   Public NotInheritable Class DraGetSelectedDataEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' target, nStart, nEnd and result are all Integer. Nothing checks that nStart is no
        ''' greater than nEnd.
        ''' </summary>
        Public target As Integer
        Public nStart As Integer
        Public nEnd As Integer
        Public result As Integer

        ''' <summary>
        ''' Copies the four Integers. Any range a handler returns has to be read from e.nStart and
        ''' e.nEnd on this instance.
        ''' </summary>
        Public Sub New(ByRef target As Integer, ByRef nStart As Integer, ByRef nEnd As Integer, ByRef result As Integer)
            Me.target = target
            Me.nStart = nStart
            Me.nEnd = nEnd
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************

    <ProgId("DraSearchByCoordEventArgs_NET.DraSearchByCoordEventArgs")> _
    Public NotInheritable Class DraSearchByCoordEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' bx, by, bz are Integers that pair by letter with the Double fields dx, dy, dz. The
        ''' Integer and Double triples are stored independently.
        ''' </summary>
        Public target As Integer
        Public bx As Integer
        Public by As Integer
        Public bz As Integer
        Public dx As Double
        Public dy As Double
        Public dz As Double
        Public pos As Integer
        Public nStart As Integer
        Public nEnd As Integer
        ''' <summary>
        ''' result follows the pos, nStart and nEnd fields. All four are seeded from the caller and
        ''' come back unchanged if no handler writes them.
        ''' </summary>
        Public result As Integer

        ''' <summary>
        ''' Eleven positional arguments: target, the b triple, the d triple, pos, nStart, nEnd,
        ''' result.
        ''' </summary>
        Public Sub New(ByRef target As Integer, _
            ByRef bx As Integer, _
            ByRef by As Integer, _
            ByRef bz As Integer, _
            ByRef dx As Double, _
            ByRef dy As Double, _
            ByRef dz As Double, _
            ByRef pos As Integer, _
            ByRef nStart As Integer, _
            ByRef nEnd As Integer, _
            ByRef result As Integer)
            Me.target = target
            Me.bx = bx
            Me.by = by
            Me.bz = bz
            Me.dx = dx
            Me.dy = dy
            Me.dz = dz
            Me.pos = pos
            Me.nStart = nStart
            Me.nEnd = nEnd
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraGetNdataWBZEventArgs_NET.DraGetNdataWBZEventArgs")> _
    Public NotInheritable Class DraGetNdataWBZEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Same n/result Integer pair as DraIs3dPackageEventArgs, under a different type and
        ''' ProgId.
        ''' </summary>
        Public n As Integer
        Public result As Integer

        Public Sub New(ByRef n As Integer, ByRef result As Integer)
            Me.n = n
            Me.result = result
        End Sub
    End Class
    '********** イベント宣言 *********************************************
    <ProgId("DraIsSelectedEventArgs_NET.DraIsSelectedEventArgs")> _
    Public NotInheritable Class DraIsSelectedEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Another n/result pair. result starts at whatever the raiser passed in.
        ''' </summary>
        Public n As Integer
        Public result As Integer

        Public Sub New(ByRef n As Integer, ByRef result As Integer)
            Me.n = n
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraIsUndoEventArgs_NET.DraIsUndoEventArgs")> _
   Public NotInheritable Class DraIsUndoEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Same two-Integer layout as DraIsSelectedEventArgs.
        ''' </summary>
        Public n As Integer
        Public result As Integer

        Public Sub New(ByRef n As Integer, ByRef result As Integer)
            Me.n = n
            Me.result = result
        End Sub
    End Class

    '********** イベント宣言 *********************************************
    <ProgId("DraGetProfileDoubleEventArgs_NET.DraGetProfileDoubleEventArgs")> _
    Public NotInheritable Class DraGetProfileDoubleEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' section and key are String references copied from the caller. A Nothing value is stored
        ''' as is, without any check.
        ''' </summary>
        Public section As String
        Public key As String
        ''' <summary>
        ''' default_Renamed and result are separate Doubles. Because result is seeded from the
        ''' caller, a handler that never assigns it returns the raiser's starting result, not
        ''' default_Renamed. For example, passing default 1.5 and result 0 gives back 0.
        ''' </summary>
        Public default_Renamed As Double
        Public result As Double

        ''' <summary>
        ''' Four positional arguments: section, key, default_Renamed, then result.
        ''' </summary>
        Public Sub New(ByRef section As String, ByRef key As String, ByRef default_Renamed As Double, ByRef result As Double)
            Me.section = section
            Me.key = key
            Me.default_Renamed = default_Renamed
            Me.result = result
        End Sub
    End Class

End Class
