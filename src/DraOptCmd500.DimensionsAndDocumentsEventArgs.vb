' Holds the event-argument classes nested inside the DraOptCmd500 user control, one sealed
' EventArgs subclass per request or notification, each a plain bag of public fields. Every class
' has exactly one constructor, which takes all of its fields as ByRef parameters in declaration
' order and copies each into the same-named field. Nothing is validated, computed or shared
' between instances. Many classes come in pairs with identical field layouts, such as the WBZ and
' plain variants or the Set and Get variants, so a change to one layout usually has a twin to
' update. Each class carries a COM ProgId so it can be reached through COM interop.
Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Carries nine values for a dimension text: the Integer dimension, five Doubles (value, x0,
    ''' y0, h, kaiten) and three Integers (genten, item, position). The ProgId attribute gives the
    ''' class its COM programmatic identifier. ProgIds are registered machine-wide, so two classes
    ''' sharing one would collide when registered. Its layout is identical to DraSetDimTextEventArgs
    ''' further down, so adding or reordering a field here normally means doing the same there.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDimTextWBZEventArgs_NET.DraSetDimTextWBZEventArgs")> _
    Public NotInheritable Class DraSetDimTextWBZEventArgs
        Inherits System.EventArgs

        Public dimension As Integer
        Public value As Double
        Public x0 As Double
        Public y0 As Double
        Public h As Double
        Public kaiten As Double
        Public genten As Integer
        Public item As Integer
        Public position As Integer
        ''' <summary>
        ''' All parameters are ByRef, yet the constructor only reads them: each value is copied into
        ''' a field once. A handler that later writes position changes the field, not the caller's
        ''' variable. For example, if the raiser passes a variable p holding 0 and a handler sets
        ''' position to 3, p stays 0 unless the raising code reads position back from this object.
        ''' Passing a literal or an expression to a ByRef parameter is allowed in Visual Basic,
        ''' which then passes a temporary.
        ''' </summary>
        Public Sub New(ByRef dimension As Integer, ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef item As Integer, ByRef position As Integer)
            ' Calls the parameterless EventArgs constructor; Visual Basic would insert the same
            ' call implicitly if the line were absent.
            MyBase.New()
            ' Me. is required on each assignment because the parameters share the fields' names. A
            ' bare dimension = dimension would assign the parameter to itself and leave the field
            ' at its default of 0.
            Me.dimension = dimension
            Me.value = value
            Me.x0 = x0
            Me.y0 = y0
            Me.h = h
            Me.kaiten = kaiten
            Me.genten = genten
            Me.item = item
            Me.position = position
        End Sub
    End Class

    ''' <summary>
    ''' Describes an arc dimension with nine values: the Integer dimension, seven Doubles from x
    ''' through atumi, and the Integer position. It matches DraSetDimArcEventArgs field for field.
    ''' No relation between the Doubles is enforced; the constructor stores s and e as given,
    ''' whether s is below, equal to or above e.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDimArcWBZEventArgs_NET.DraSetDimArcWBZEventArgs")> _
    Public NotInheritable Class DraSetDimArcWBZEventArgs
        Inherits System.EventArgs

        Public dimension As Integer
        Public x As Double
        Public y As Double
        Public r As Double
        Public s As Double
        Public e As Double
        Public takasa As Double
        Public atumi As Double
        Public position As Integer
        ''' <summary>
        ''' Arguments are positional and seven of them are Double. Passing s and e in swapped order
        ''' therefore compiles and simply stores them swapped, so callers must follow the order x,
        ''' y, r, s, e, takasa, atumi.
        ''' </summary>
        Public Sub New(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
            MyBase.New()
            Me.dimension = dimension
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
    ''' Same shape as the arc arguments minus s and e: dimension, x, y, r, takasa, atumi and
    ''' position. The constructor stores any Double unchanged, including zero, negative, NaN or
    ''' infinite values. Any range checks belong to whoever consumes the event.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDimCircleWBZEventArgs_NET.DraSetDimCircleWBZEventArgs")> _
    Public NotInheritable Class DraSetDimCircleWBZEventArgs
        Inherits System.EventArgs

        Public dimension As Integer
        Public x As Double
        Public y As Double
        Public r As Double
        Public takasa As Double
        Public atumi As Double
        Public position As Integer
        ''' <summary>
        ''' Copies the seven arguments into fields in the order they are declared. A call that
        ''' supplies two same-typed arguments in the wrong order is not detected.
        ''' </summary>
        Public Sub New(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
            MyBase.New()
            Me.dimension = dimension
            Me.x = x
            Me.y = y
            Me.r = r
            Me.takasa = takasa
            Me.atumi = atumi
            Me.position = position
        End Sub
    End Class

    ''' <summary>
    ''' Holds two coordinate pairs, (x1, y1) and (x2, y2), together with takasa, atumi, the Integer
    ''' dimension and the Integer position. Nothing here orders the pairs or rejects identical ones,
    ''' so (5, 5) and (5, 5) are stored like any other values.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDimLineWBZEventArgs_NET.DraSetDimLineWBZEventArgs")> _
    Public NotInheritable Class DraSetDimLineWBZEventArgs
        Inherits System.EventArgs

        Public dimension As Integer
        Public x1 As Double
        Public y1 As Double
        Public x2 As Double
        Public y2 As Double
        Public takasa As Double
        Public atumi As Double
        Public position As Integer
        ''' <summary>
        ''' The eight arguments arrive as dimension, x1, y1, x2, y2, takasa, atumi, position. All
        ''' four coordinates are Double, so giving x2 before y1 would place values in the wrong
        ''' fields without any error.
        ''' </summary>
        Public Sub New(ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
            MyBase.New()
            Me.dimension = dimension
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
    ''' Smallest of the dimension argument types: one pair (x, y), takasa, and the two Integers
    ''' dimension and position. It pairs with DraSetDimPointEventArgs, which has the same five
    ''' fields.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDimPointWBZEventArgs_NET.DraSetDimPointWBZEventArgs")> _
    Public NotInheritable Class DraSetDimPointWBZEventArgs
        Inherits System.EventArgs

        Public dimension As Integer
        Public x As Double
        Public y As Double
        Public takasa As Double
        Public position As Integer
        ''' <summary>
        ''' Five ByRef arguments are stored as given. The object keeps its own copies, so the
        ''' caller's variables are untouched by anything handlers later do to these fields.
        ''' </summary>
        Public Sub New(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
            MyBase.New()
            Me.dimension = dimension
            Me.x = x
            Me.y = y
            Me.takasa = takasa
            Me.position = position
        End Sub
    End Class

    ''' <summary>
    ''' Plain counterpart of DraSetDimTextWBZEventArgs, with the same nine fields in the same order.
    ''' The two are distinct types, so a handler declared for one cannot receive the other. An
    ''' argument list that constructs one will construct the other unchanged.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDimTextEventArgs_NET.DraSetDimTextEventArgs")> _
    Public NotInheritable Class DraSetDimTextEventArgs
        Inherits System.EventArgs

        Public dimension As Integer
        Public value As Double
        Public x0 As Double
        Public y0 As Double
        Public h As Double
        Public kaiten As Double
        Public genten As Integer
        Public item As Integer
        Public position As Integer
        ''' <summary>
        ''' Nothing is derived here: value and the coordinates are stored exactly as passed, with no
        ''' rounding. For example, a value of 12.345 stays 12.345 in the field.
        ''' </summary>
        Public Sub New(ByRef dimension As Integer, ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef item As Integer, ByRef position As Integer)
            MyBase.New()
            Me.dimension = dimension
            Me.value = value
            Me.x0 = x0
            Me.y0 = y0
            Me.h = h
            Me.kaiten = kaiten
            Me.genten = genten
            Me.item = item
            Me.position = position
        End Sub
    End Class

    ''' <summary>
    ''' Same nine fields as DraSetDimArcWBZEventArgs. The fields are public and mutable, and every
    ''' handler attached to one raised event receives this same object. A later handler therefore
    ''' sees whatever an earlier handler wrote into x, r or position.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDimArcEventArgs_NET.DraSetDimArcEventArgs")> _
    Public NotInheritable Class DraSetDimArcEventArgs
        Inherits System.EventArgs

        Public dimension As Integer
        Public x As Double
        Public y As Double
        Public r As Double
        Public s As Double
        Public e As Double
        Public takasa As Double
        Public atumi As Double
        Public position As Integer
        ''' <summary>
        ''' The argument order x, y, r, s, e, takasa, atumi mirrors the field declarations above,
        ''' which keeps this signature interchangeable with the WBZ arc constructor.
        ''' </summary>
        Public Sub New(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
            MyBase.New()
            Me.dimension = dimension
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
    ''' Mirror of DraSetDimCircleWBZEventArgs. The fields have no property logic behind them, so
    ''' reading a field returns the last value written, whether that came from the constructor or
    ''' from a handler.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDimCircleEventArgs_NET.DraSetDimCircleEventArgs")> _
    Public NotInheritable Class DraSetDimCircleEventArgs
        Inherits System.EventArgs

        Public dimension As Integer
        Public x As Double
        Public y As Double
        Public r As Double
        Public takasa As Double
        Public atumi As Double
        Public position As Integer
        Public Sub New(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
            MyBase.New()
            Me.dimension = dimension
            Me.x = x
            Me.y = y
            Me.r = r
            Me.takasa = takasa
            Me.atumi = atumi
            Me.position = position
        End Sub
    End Class

    ''' <summary>
    ''' Mirror of DraSetDimLineWBZEventArgs with the same eight fields. A field added to one needs
    ''' adding to the other at the same position for both constructors to keep one signature.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDimLineEventArgs_NET.DraSetDimLineEventArgs")> _
    Public NotInheritable Class DraSetDimLineEventArgs
        Inherits System.EventArgs

        Public dimension As Integer
        Public x1 As Double
        Public y1 As Double
        Public x2 As Double
        Public y2 As Double
        Public takasa As Double
        Public atumi As Double
        Public position As Integer
        Public Sub New(ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
            MyBase.New()
            Me.dimension = dimension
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
    ''' Plain twin of the WBZ point arguments: dimension, x, y, takasa and position, in that order.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDimPointEventArgs_NET.DraSetDimPointEventArgs")> _
    Public NotInheritable Class DraSetDimPointEventArgs
        Inherits System.EventArgs

        Public dimension As Integer
        Public x As Double
        Public y As Double
        Public takasa As Double
        Public position As Integer
        Public Sub New(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
            MyBase.New()
            Me.dimension = dimension
            Me.x = x
            Me.y = y
            Me.takasa = takasa
            Me.position = position
        End Sub
    End Class

    ''' <summary>
    ''' Carries thirteen Integer values, from n through dimension. The same thirteen-field layout is
    ''' repeated in DraGetAttributeWBZEventArgs, DraSetAttributeEventArgs and
    ''' DraGetAttributeEventArgs. All four need to change together to keep one argument list.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetAttributeWBZEventArgs_NET.DraSetAttributeWBZEventArgs")> _
    Public NotInheritable Class DraSetAttributeWBZEventArgs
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
        ''' All thirteen parameters are Integer, so the compiler cannot catch two arguments given in
        ''' the wrong order. Swapping color and layer, for instance, would store the layer value in
        ''' color. The order must be exactly n, id, flag, layer, segment, color, ltype,
        ''' width_Renamed, page, ndata, Group, undo, dimension.
        ''' </summary>
        Public Sub New(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
            MyBase.New()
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
    ''' Same thirteen Integers as the Set variant, and the object starts with whatever the caller
    ''' passed in. Any value meant to travel back must be written into these fields and read from
    ''' the object, because the ByRef parameters are never updated.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetAttributeWBZEventArgs_NET.DraGetAttributeWBZEventArgs")> _
    Public NotInheritable Class DraGetAttributeWBZEventArgs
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
            MyBase.New()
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
    ''' Plain Set counterpart of the WBZ attribute arguments, identical in fields and constructor.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetAttributeEventArgs_NET.DraSetAttributeEventArgs")> _
    Public NotInheritable Class DraSetAttributeEventArgs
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
            MyBase.New()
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
    ''' Plain Get counterpart. As with the other Get classes, values travel only through this
    ''' object's public fields, never back through the constructor's ByRef parameters.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetAttributeEventArgs_NET.DraGetAttributeEventArgs")> _
    Public NotInheritable Class DraGetAttributeEventArgs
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
            MyBase.New()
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
    ''' Wraps a single Short, nEditCheck. Short holds only -32768 to 32767, so any wider value must
    ''' be narrowed before it can be passed in.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetEditCheckEventArgs_NET.DraGetEditCheckEventArgs")> _
    Public NotInheritable Class DraGetEditCheckEventArgs
        Inherits System.EventArgs

        Public nEditCheck As Short
        Public Sub New(ByRef nEditCheck As Short)
            MyBase.New()
            Me.nEditCheck = nEditCheck
        End Sub
    End Class

    ''' <summary>
    ''' Single Short field nDimDraft, stored as passed. Like nEditCheck it is a 16-bit value, so its
    ''' range stops at 32767.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetDimDraftEventArgs_NET.DraGetDimDraftEventArgs")> _
    Public NotInheritable Class DraGetDimDraftEventArgs
        Inherits System.EventArgs

        Public nDimDraft As Short
        Public Sub New(ByRef nDimDraft As Short)
            MyBase.New()
            Me.nDimDraft = nDimDraft
        End Sub
    End Class

    ''' <summary>
    ''' Holds two Integers, nStart and nFind, both set by the constructor. The class does no
    ''' searching itself, so nFind holds only the caller's initial value until something writes to
    ''' it.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSearchNewDimNoEventArgs_NET.DraSearchNewDimNoEventArgs")> _
    Public NotInheritable Class DraSearchNewDimNoEventArgs
        Inherits System.EventArgs

        Public nStart As Integer
        Public nFind As Integer
        Public Sub New(ByRef nStart As Integer, ByRef nFind As Integer)
            MyBase.New()
            Me.nStart = nStart
            Me.nFind = nFind
        End Sub
    End Class

    ''' <summary>
    ''' Same as the dimension-text layout without dimension and item, leaving value, x0, y0, h,
    ''' kaiten, genten and position. It is laid out exactly like DraSetNumTextEventArgs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetNumTextWBZEventArgs_NET.DraSetNumTextWBZEventArgs")> _
    Public NotInheritable Class DraSetNumTextWBZEventArgs
        Inherits System.EventArgs

        Public value As Double
        Public x0 As Double
        Public y0 As Double
        Public h As Double
        Public kaiten As Double
        Public genten As Integer
        Public position As Integer
        ''' <summary>
        ''' Seven arguments, in which the Integer genten sits between the Double kaiten and the
        ''' Integer position. The last two arguments are therefore both Integer and can be swapped
        ''' unnoticed.
        ''' </summary>
        Public Sub New(ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef position As Integer)
            MyBase.New()
            Me.value = value
            Me.x0 = x0
            Me.y0 = y0
            Me.h = h
            Me.kaiten = kaiten
            Me.genten = genten
            Me.position = position
        End Sub
    End Class

    ''' <summary>
    ''' Plain twin of DraSetNumTextWBZEventArgs with identical fields and constructor.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetNumTextEventArgs_NET.DraSetNumTextEventArgs")> _
    Public NotInheritable Class DraSetNumTextEventArgs
        Inherits System.EventArgs

        Public value As Double
        Public x0 As Double
        Public y0 As Double
        Public h As Double
        Public kaiten As Double
        Public genten As Integer
        Public position As Integer
        Public Sub New(ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef position As Integer)
            MyBase.New()
            Me.value = value
            Me.x0 = x0
            Me.y0 = y0
            Me.h = h
            Me.kaiten = kaiten
            Me.genten = genten
            Me.position = position
        End Sub
    End Class

    ''' <summary>
    ''' Bundles fourteen Doubles as seven pairs, each value with an Up partner, under the prefixes
    ''' vc, dc, gc and sc. Every field is a Double, so the constructor offers no type check against
    ''' misordered arguments.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetRestGCINEventArgs_NET.DraGetRestGCINEventArgs")> _
    Public NotInheritable Class DraGetRestGCINEventArgs
        Inherits System.EventArgs

        Public vcx As Double
        Public vcy As Double
        Public vcxUp As Double
        Public vcyUp As Double
        Public dcz As Double
        Public dczUp As Double
        Public gcz As Double
        Public gczUp As Double
        Public scx As Double
        Public scy As Double
        Public scz As Double
        Public scxUp As Double
        Public scyUp As Double
        Public sczUp As Double
        ''' <summary>
        ''' The parameter order differs by group. The vc and sc groups list all plain values before
        ''' their Up values, while dc and gc follow each value directly with its Up. For example,
        ''' the third argument is vcxUp, the fifth is dcz and the sixth is dczUp.
        ''' </summary>
        Public Sub New(ByRef vcx As Double, ByRef vcy As Double, ByRef vcxUp As Double, ByRef vcyUp As Double, ByRef dcz As Double, ByRef dczUp As Double, ByRef gcz As Double, ByRef gczUp As Double, ByRef scx As Double, ByRef scy As Double, ByRef scz As Double, ByRef scxUp As Double, ByRef scyUp As Double, ByRef sczUp As Double)
            MyBase.New()
            Me.vcx = vcx
            Me.vcy = vcy
            Me.vcxUp = vcxUp
            Me.vcyUp = vcyUp
            Me.dcz = dcz
            Me.dczUp = dczUp
            Me.gcz = gcz
            Me.gczUp = gczUp
            Me.scx = scx
            Me.scy = scy
            Me.scz = scz
            Me.scxUp = scxUp
            Me.scyUp = scyUp
            Me.sczUp = sczUp
        End Sub
    End Class

    ''' <summary>
    ''' Carries two triples of Doubles, (x3, y3, z3) and (x4, y4, z4), followed by three Short
    ''' values: nNoDoc, nNoView and nAutoRotate.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraPreGCINStartEventArgs_NET.DraPreGCINStartEventArgs")> _
    Public NotInheritable Class DraPreGCINStartEventArgs
        Inherits System.EventArgs

        Public x3 As Double
        Public y3 As Double
        Public z3 As Double
        Public x4 As Double
        Public y4 As Double
        Public z4 As Double
        Public nNoDoc As Short
        Public nNoView As Short
        Public nAutoRotate As Short
        ''' <summary>
        ''' The six Doubles come first and the three Shorts last. The two triples are stored
        ''' independently, and nothing relates one to the other.
        ''' </summary>
        Public Sub New(ByRef x3 As Double, ByRef y3 As Double, ByRef z3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef z4 As Double, ByRef nNoDoc As Short, ByRef nNoView As Short, ByRef nAutoRotate As Short)
            MyBase.New()
            Me.x3 = x3
            Me.y3 = y3
            Me.z3 = z3
            Me.x4 = x4
            Me.y4 = y4
            Me.z4 = z4
            Me.nNoDoc = nNoDoc
            Me.nNoView = nNoView
            Me.nAutoRotate = nAutoRotate
        End Sub
    End Class

    ''' <summary>
    ''' Pairs an Integer n and a point (x0, y0) with a Short result field. The constructor copies
    ''' result from its argument like any other field. Result therefore begins with the caller's
    ''' value, for example 0 if the caller passed a zero variable, and changes only when code
    ''' assigns it afterwards.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraPtInPolylineWBZEventArgs_NET.DraPtInPolylineWBZEventArgs")> _
    Public NotInheritable Class DraPtInPolylineWBZEventArgs
        Inherits System.EventArgs

        Public n As Integer
        Public x0 As Double
        Public y0 As Double
        Public result As Short
        Public Sub New(ByRef n As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef result As Short)
            MyBase.New()
            Me.n = n
            Me.x0 = x0
            Me.y0 = y0
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Same four fields as the WBZ variant: n, x0, y0 and the Short result.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraPtInPolylineEventArgs_NET.DraPtInPolylineEventArgs")> _
    Public NotInheritable Class DraPtInPolylineEventArgs
        Inherits System.EventArgs

        Public n As Integer
        Public x0 As Double
        Public y0 As Double
        Public result As Short
        Public Sub New(ByRef n As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef result As Short)
            MyBase.New()
            Me.n = n
            Me.x0 = x0
            Me.y0 = y0
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Holds an Integer n and a Double length. The object only stores values, so length holds the
    ''' caller's starting value, such as 0.0, until it is overwritten on the object.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetLengthPrimitiveWBZEventArgs_NET.DraGetLengthPrimitiveWBZEventArgs")> _
    Public NotInheritable Class DraGetLengthPrimitiveWBZEventArgs
        Inherits System.EventArgs

        Public n As Integer
        Public length As Double
        Public Sub New(ByRef n As Integer, ByRef length As Double)
            MyBase.New()
            Me.n = n
            Me.length = length
        End Sub
    End Class

    ''' <summary>
    ''' Structured like the length arguments but with area in place of length. The Double accepts
    ''' any value, including negative numbers or NaN.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetAreaPrimitiveWBZEventArgs_NET.DraGetAreaPrimitiveWBZEventArgs")> _
    Public NotInheritable Class DraGetAreaPrimitiveWBZEventArgs
        Inherits System.EventArgs

        Public n As Integer
        Public area As Double
        Public Sub New(ByRef n As Integer, ByRef area As Double)
            MyBase.New()
            Me.n = n
            Me.area = area
        End Sub
    End Class

    ''' <summary>
    ''' Plain twin of DraGetLengthPrimitiveWBZEventArgs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetLengthPrimitiveEventArgs_NET.DraGetLengthPrimitiveEventArgs")> _
    Public NotInheritable Class DraGetLengthPrimitiveEventArgs
        Inherits System.EventArgs

        Public n As Integer
        Public length As Double
        Public Sub New(ByRef n As Integer, ByRef length As Double)
            MyBase.New()
            Me.n = n
            Me.length = length
        End Sub
    End Class

    ''' <summary>
    ''' Plain twin of DraGetAreaPrimitiveWBZEventArgs; n and area are its only state.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetAreaPrimitiveEventArgs_NET.DraGetAreaPrimitiveEventArgs")> _
    Public NotInheritable Class DraGetAreaPrimitiveEventArgs
        Inherits System.EventArgs

        Public n As Integer
        Public area As Double
        Public Sub New(ByRef n As Integer, ByRef area As Double)
            MyBase.New()
            Me.n = n
            Me.area = area
        End Sub
    End Class

    ''' <summary>
    ''' Holds two strings, DocTitle and VwTitle, plus the Shorts vShow and result. A string passed
    ''' in as Nothing stays Nothing in its field, so reading its Length property would throw.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetActiveDrawinTitleEventArgs_NET.DraSetActiveDrawinTitleEventArgs")> _
    Public NotInheritable Class DraSetActiveDrawinTitleEventArgs
        Inherits System.EventArgs

        Public DocTitle As String
        Public VwTitle As String
        Public vShow As Short
        Public result As Short
        ''' <summary>
        ''' .NET strings are immutable, so keeping the reference is enough. A later assignment to
        ''' the caller's variable points that variable elsewhere and leaves DocTitle and VwTitle as
        ''' they were.
        ''' </summary>
        Public Sub New(ByRef DocTitle As String, ByRef VwTitle As String, ByRef vShow As Short, ByRef result As Short)
            MyBase.New()
            Me.DocTitle = DocTitle
            Me.VwTitle = VwTitle
            Me.vShow = vShow
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Same as the Set title arguments minus vShow: DocTitle, VwTitle and result.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetActiveDrawinTitleEventArgs_NET.DraGetActiveDrawinTitleEventArgs")> _
    Public NotInheritable Class DraGetActiveDrawinTitleEventArgs
        Inherits System.EventArgs

        Public DocTitle As String
        Public VwTitle As String
        Public result As Short
        Public Sub New(ByRef DocTitle As String, ByRef VwTitle As String, ByRef result As Short)
            MyBase.New()
            Me.DocTitle = DocTitle
            Me.VwTitle = VwTitle
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Carries a filename string and a Short result. The constructor does not inspect filename;
    ''' whatever string or Nothing the caller passes is stored as is.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSaveAsDrawinDocEventArgs_NET.DraSaveAsDrawinDocEventArgs")> _
    Public NotInheritable Class DraSaveAsDrawinDocEventArgs
        Inherits System.EventArgs

        Public filename As String
        Public result As Short
        Public Sub New(ByRef filename As String, ByRef result As Short)
            MyBase.New()
            Me.filename = filename
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Same two fields as the save-as arguments, filename and result, in the same order.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSaveDrawinDocEventArgs_NET.DraSaveDrawinDocEventArgs")> _
    Public NotInheritable Class DraSaveDrawinDocEventArgs
        Inherits System.EventArgs

        Public filename As String
        Public result As Short
        Public Sub New(ByRef filename As String, ByRef result As Short)
            MyBase.New()
            Me.filename = filename
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Adds the two Shorts bDialog and bView between filename and result. They are Short, not
    ''' Boolean, so any value from -32768 to 32767 fits.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraOpenDrawinDocEventArgs_NET.DraOpenDrawinDocEventArgs")> _
    Public NotInheritable Class DraOpenDrawinDocEventArgs
        Inherits System.EventArgs

        Public filename As String
        Public bDialog As Short
        Public bView As Short
        Public result As Short
        ''' <summary>
        ''' The order is filename, bDialog, bView, result. The three Shorts are adjacent and can be
        ''' swapped without a compile error.
        ''' </summary>
        Public Sub New(ByRef filename As String, ByRef bDialog As Short, ByRef bView As Short, ByRef result As Short)
            MyBase.New()
            Me.filename = filename
            Me.bDialog = bDialog
            Me.bView = bView
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Holds two coordinate pairs, sx/sy and x/y, plus an Integer nFlag. It mirrors
    ''' DraVSConvEventArgs, but with the pairs in the opposite order.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSVConvEventArgs_NET.DraSVConvEventArgs")> _
    Public NotInheritable Class DraSVConvEventArgs
        Inherits System.EventArgs

        Public sx As Double
        Public sy As Double
        Public x As Double
        Public y As Double
        Public nFlag As Integer
        ''' <summary>
        ''' Argument order is sx, sy, x, y, nFlag. New DraSVConvEventArgs(1, 2, 3, 4, 0) therefore
        ''' sets sx = 1, sy = 2, x = 3 and y = 4. The same numbers given to DraVSConvEventArgs set x
        ''' = 1, y = 2, sx = 3 and sy = 4.
        ''' </summary>
        Public Sub New(ByRef sx As Double, ByRef sy As Double, ByRef x As Double, ByRef y As Double, ByRef nFlag As Integer)
            MyBase.New()
            Me.sx = sx
            Me.sy = sy
            Me.x = x
            Me.y = y
            Me.nFlag = nFlag
        End Sub
    End Class

    ''' <summary>
    ''' Same five fields as DraSVConvEventArgs but declared with x and y first. Handlers use the
    ''' field names, not their positions, so only constructor calls depend on the order.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraVSConvEventArgs_NET.DraVSConvEventArgs")> _
    Public NotInheritable Class DraVSConvEventArgs
        Inherits System.EventArgs

        Public x As Double
        Public y As Double
        Public sx As Double
        Public sy As Double
        Public nFlag As Integer
        ''' <summary>
        ''' The order here is x, y, sx, sy, nFlag. Code that moves between this class and
        ''' DraSVConvEventArgs must reorder its first four arguments.
        ''' </summary>
        Public Sub New(ByRef x As Double, ByRef y As Double, ByRef sx As Double, ByRef sy As Double, ByRef nFlag As Integer)
            MyBase.New()
            Me.x = x
            Me.y = y
            Me.sx = sx
            Me.sy = sy
            Me.nFlag = nFlag
        End Sub
    End Class

    ''' <summary>
    ''' Wraps one Integer, DraftObject, copied from the constructor's argument.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDraftObjectEventArgs_NET.DraSetDraftObjectEventArgs")> _
    Public NotInheritable Class DraSetDraftObjectEventArgs
        Inherits System.EventArgs

        Public DraftObject As Integer
        Public Sub New(ByRef DraftObject As Integer)
            MyBase.New()
            Me.DraftObject = DraftObject
        End Sub
    End Class

    ''' <summary>
    ''' Get counterpart with the same single Integer. The field starts at the caller's value and is
    ''' the only place a new value can be carried back.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetDraftObjectEventArgs_NET.DraGetDraftObjectEventArgs")> _
    Public NotInheritable Class DraGetDraftObjectEventArgs
        Inherits System.EventArgs

        Public DraftObject As Integer
        Public Sub New(ByRef DraftObject As Integer)
            MyBase.New()
            Me.DraftObject = DraftObject
        End Sub
    End Class

    ''' <summary>
    ''' Single Integer IconSize. No bounds are applied, so 0 or a negative size is stored like any
    ''' other value.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetIconSizeEventArgs_NET.DraSetIconSizeEventArgs")> _
    Public NotInheritable Class DraSetIconSizeEventArgs
        Inherits System.EventArgs

        Public IconSize As Integer
        Public Sub New(ByRef IconSize As Integer)
            MyBase.New()
            Me.IconSize = IconSize
        End Sub
    End Class

    ''' <summary>
    ''' Get counterpart of the icon-size arguments, with the same single Integer field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetIconSizeEventArgs_NET.DraGetIconSizeEventArgs")> _
    Public NotInheritable Class DraGetIconSizeEventArgs
        Inherits System.EventArgs

        Public IconSize As Integer
        Public Sub New(ByRef IconSize As Integer)
            MyBase.New()
            Me.IconSize = IconSize
        End Sub
    End Class

    ''' <summary>
    ''' Carries a section and key string pair, an Integer default_Renamed and an Integer result.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetProfileIntEventArgs_NET.DraGetProfileIntEventArgs")> _
    Public NotInheritable Class DraGetProfileIntEventArgs
        Inherits System.EventArgs

        Public section As String
        Public key As String
        ''' <summary>
        ''' A bare Default would need brackets here, because Default is a Visual Basic keyword.
        ''' </summary>
        Public default_Renamed As Integer
        Public result As Integer
        ''' <summary>
        ''' Parameters follow section, key, default_Renamed, result. The last two are both Integer,
        ''' so swapping them compiles and stores the default in result.
        ''' </summary>
        Public Sub New(ByRef section As String, ByRef key As String, ByRef default_Renamed As Integer, ByRef result As Integer)
            MyBase.New()
            Me.section = section
            Me.key = key
            Me.default_Renamed = default_Renamed
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Section and key strings with an Integer setting. There is no result field, so this layout
    ''' carries nothing back through the object.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetProfileIntEventArgs_NET.DraSetProfileIntEventArgs")> _
    Public NotInheritable Class DraSetProfileIntEventArgs
        Inherits System.EventArgs

        Public section As String
        Public key As String
        Public setting As Integer
        Public Sub New(ByRef section As String, ByRef key As String, ByRef setting As Integer)
            MyBase.New()
            Me.section = section
            Me.key = key
            Me.setting = setting
        End Sub
    End Class

    ''' <summary>
    ''' String counterpart of the Integer profile lookup. Section, key, default_Renamed and result
    ''' are all String, so any two of the four constructor arguments can be swapped unnoticed.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetProfileStringEventArgs_NET.DraGetProfileStringEventArgs")> _
    Public NotInheritable Class DraGetProfileStringEventArgs
        Inherits System.EventArgs

        Public section As String
        Public key As String
        Public default_Renamed As String
        Public result As String
        Public Sub New(ByRef section As String, ByRef key As String, ByRef default_Renamed As String, ByRef result As String)
            MyBase.New()
            Me.section = section
            Me.key = key
            Me.default_Renamed = default_Renamed
            Me.result = result
        End Sub
    End Class

    ''' <summary>
    ''' Section, key and setting, all String; compared with DraSetProfileIntEventArgs, only the type
    ''' of setting differs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetProfileStringEventArgs_NET.DraSetProfileStringEventArgs")> _
    Public NotInheritable Class DraSetProfileStringEventArgs
        Inherits System.EventArgs

        Public section As String
        Public key As String
        Public setting As String
        Public Sub New(ByRef section As String, ByRef key As String, ByRef setting As String)
            MyBase.New()
            Me.section = section
            Me.key = key
            Me.setting = setting
        End Sub
    End Class

    ''' <summary>
    ''' The largest argument type here has twenty-eight fields: the Short style, five Doubles from
    ''' ts_takasa through ts_pitch, twenty-one Shorts from ts_fonttype through ts_nodec, and the
    ''' String ts_Fontname last. DraGetCurrentTextAtrEventArgs repeats the layout exactly, so the
    ''' two are edited together to keep one signature.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCurrentTextAtrEventArgs_NET.DraSetCurrentTextAtrEventArgs")> _
    Public NotInheritable Class DraSetCurrentTextAtrEventArgs
        Inherits System.EventArgs

        Public style As Short
        Public ts_takasa As Double
        Public ts_haba As Double
        Public ts_kankaku As Double
        Public ts_katamuki As Double
        Public ts_pitch As Double
        ''' <summary>
        ''' Several of the following Shorts have flag in their names, yet they are Short rather than
        ''' Boolean. The class stores any 16-bit value and leaves its meaning to handlers.
        ''' </summary>
        Public ts_fonttype As Short
        Public ts_rectflag As Short
        Public ts_pitchflag As Short
        Public ts_pointflag As Short
        Public ts_scaleflag As Short
        Public ts_tateflag As Short
        Public ts_charset As Short
        Public ts_family As Short
        Public ts_italic As Short
        Public ts_bold As Short
        Public ts_underline As Short
        Public ts_strikeout As Short
        Public ts_unit As Short
        Public ts_unitdisp As Short
        Public ts_item As Short
        Public ts_hi5 As Short
        Public ts_textflag As Short
        Public ts_dgsymbol As Short
        Public ts_decsymbol As Short
        Public ts_nodg As Short
        Public ts_nodec As Short
        Public ts_Fontname As String
        ''' <summary>
        ''' Takes twenty-eight positional ByRef arguments, twenty-two of them Short and mostly side
        ''' by side. A skipped argument shifts the rest silently as long as the count still matches.
        ''' For example, leaving out ts_italic while adding an extra Short just before the font name
        ''' would put the bold value into ts_italic.
        ''' </summary>
        Public Sub New(ByRef style As Short, ByRef ts_takasa As Double, ByRef ts_haba As Double, ByRef ts_kankaku As Double, ByRef ts_katamuki As Double, ByRef ts_pitch As Double, ByRef ts_fonttype As Short, ByRef ts_rectflag As Short, ByRef ts_pitchflag As Short, ByRef ts_pointflag As Short, ByRef ts_scaleflag As Short, ByRef ts_tateflag As Short, ByRef ts_charset As Short, ByRef ts_family As Short, ByRef ts_italic As Short, ByRef ts_bold As Short, ByRef ts_underline As Short, ByRef ts_strikeout As Short, ByRef ts_unit As Short, ByRef ts_unitdisp As Short, ByRef ts_item As Short, ByRef ts_hi5 As Short, ByRef ts_textflag As Short, ByRef ts_dgsymbol As Short, ByRef ts_decsymbol As Short, ByRef ts_nodg As Short, ByRef ts_nodec As Short, ByRef ts_Fontname As String)
            MyBase.New()
            Me.style = style
            Me.ts_takasa = ts_takasa
            Me.ts_haba = ts_haba
            Me.ts_kankaku = ts_kankaku
            Me.ts_katamuki = ts_katamuki
            Me.ts_pitch = ts_pitch
            Me.ts_fonttype = ts_fonttype
            Me.ts_rectflag = ts_rectflag
            Me.ts_pitchflag = ts_pitchflag
            Me.ts_pointflag = ts_pointflag
            Me.ts_scaleflag = ts_scaleflag
            Me.ts_tateflag = ts_tateflag
            Me.ts_charset = ts_charset
            Me.ts_family = ts_family
            Me.ts_italic = ts_italic
            Me.ts_bold = ts_bold
            Me.ts_underline = ts_underline
            Me.ts_strikeout = ts_strikeout
            Me.ts_unit = ts_unit
            Me.ts_unitdisp = ts_unitdisp
            Me.ts_item = ts_item
            Me.ts_hi5 = ts_hi5
            Me.ts_textflag = ts_textflag
            Me.ts_dgsymbol = ts_dgsymbol
            Me.ts_decsymbol = ts_decsymbol
            Me.ts_nodg = ts_nodg
            Me.ts_nodec = ts_nodec
            Me.ts_Fontname = ts_Fontname
        End Sub
    End Class

    ''' <summary>
    ''' Get twin of the text-attribute arguments, with the same twenty-eight fields. Every field
    ''' starts with the caller's value, so fields nobody writes report back whatever was passed in
    ''' rather than a default.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetCurrentTextAtrEventArgs_NET.DraGetCurrentTextAtrEventArgs")> _
    Public NotInheritable Class DraGetCurrentTextAtrEventArgs
        Inherits System.EventArgs

        Public style As Short
        Public ts_takasa As Double
        Public ts_haba As Double
        Public ts_kankaku As Double
        Public ts_katamuki As Double
        Public ts_pitch As Double
        Public ts_fonttype As Short
        Public ts_rectflag As Short
        Public ts_pitchflag As Short
        Public ts_pointflag As Short
        Public ts_scaleflag As Short
        Public ts_tateflag As Short
        Public ts_charset As Short
        Public ts_family As Short
        Public ts_italic As Short
        Public ts_bold As Short
        Public ts_underline As Short
        Public ts_strikeout As Short
        Public ts_unit As Short
        Public ts_unitdisp As Short
        Public ts_item As Short
        Public ts_hi5 As Short
        Public ts_textflag As Short
        Public ts_dgsymbol As Short
        Public ts_decsymbol As Short
        Public ts_nodg As Short
        Public ts_nodec As Short
        Public ts_Fontname As String
        ''' <summary>
        ''' Same parameter list as the Set constructor, so one argument list serves both. As
        ''' elsewhere, the ByRef parameters are only read.
        ''' </summary>
        Public Sub New(ByRef style As Short, ByRef ts_takasa As Double, ByRef ts_haba As Double, ByRef ts_kankaku As Double, ByRef ts_katamuki As Double, ByRef ts_pitch As Double, ByRef ts_fonttype As Short, ByRef ts_rectflag As Short, ByRef ts_pitchflag As Short, ByRef ts_pointflag As Short, ByRef ts_scaleflag As Short, ByRef ts_tateflag As Short, ByRef ts_charset As Short, ByRef ts_family As Short, ByRef ts_italic As Short, ByRef ts_bold As Short, ByRef ts_underline As Short, ByRef ts_strikeout As Short, ByRef ts_unit As Short, ByRef ts_unitdisp As Short, ByRef ts_item As Short, ByRef ts_hi5 As Short, ByRef ts_textflag As Short, ByRef ts_dgsymbol As Short, ByRef ts_decsymbol As Short, ByRef ts_nodg As Short, ByRef ts_nodec As Short, ByRef ts_Fontname As String)
            MyBase.New()
            Me.style = style
            Me.ts_takasa = ts_takasa
            Me.ts_haba = ts_haba
            Me.ts_kankaku = ts_kankaku
            Me.ts_katamuki = ts_katamuki
            Me.ts_pitch = ts_pitch
            Me.ts_fonttype = ts_fonttype
            Me.ts_rectflag = ts_rectflag
            Me.ts_pitchflag = ts_pitchflag
            Me.ts_pointflag = ts_pointflag
            Me.ts_scaleflag = ts_scaleflag
            Me.ts_tateflag = ts_tateflag
            Me.ts_charset = ts_charset
            Me.ts_family = ts_family
            Me.ts_italic = ts_italic
            Me.ts_bold = ts_bold
            Me.ts_underline = ts_underline
            Me.ts_strikeout = ts_strikeout
            Me.ts_unit = ts_unit
            Me.ts_unitdisp = ts_unitdisp
            Me.ts_item = ts_item
            Me.ts_hi5 = ts_hi5
            Me.ts_textflag = ts_textflag
            Me.ts_dgsymbol = ts_dgsymbol
            Me.ts_decsymbol = ts_decsymbol
            Me.ts_nodg = ts_nodg
            Me.ts_nodec = ts_nodec
            Me.ts_Fontname = ts_Fontname
        End Sub
    End Class

End Class
