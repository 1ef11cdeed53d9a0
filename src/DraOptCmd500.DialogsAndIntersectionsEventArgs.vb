' Declares the EventArgs-derived classes nested in DraOptCmd500, each a sealed set of public
' fields named for dialog attributes, Str lookups, drawing input, selection, dates and 2D
' geometry. Every constructor here copies each ByRef argument into the field of the same name and
' does nothing else, so the object holds a snapshot of the caller's variables at the moment it is
' built. Whoever receives the object reads the public fields and may overwrite them, but nothing
' flows back to the original variables. Any value meant as output has to be read from the fields
' after the receiver is done. The classes share no state with one another or with the control, so
' the only order they need is construct, hand over, then read back.
Option Strict Off
Option Explicit On

Imports System.math
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json
Imports System.Windows.Forms

Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Carries one text-attribute record in 29 fields: style, five Double ts_ measurements, a run
    ''' of 21 Short ts_ fields, the font name and an Integer result. Every ProgId in these classes
    ''' follows the pattern ClassName_NET.ClassName. COM clients that create an object by ProgId
    ''' depend on that exact string, and two classes given the same ProgId would collide, so a new
    ''' class should keep the pattern and a unique name.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraTextAtrFromDialogEventArgs_NET.DraTextAtrFromDialogEventArgs")> _
        Public NotInheritable Class DraTextAtrFromDialogEventArgs
            Inherits System.EventArgs
            ''' <summary>
            ''' style is a Short, like the ts_ flags below, so any value stored in it must fit
            ''' -32768 to 32767. With VB's default overflow checking, converting a wider value such
            ''' as an Integer 40000 into it throws OverflowException rather than wrapping.
            ''' </summary>
            Public style As Short
            ''' <summary>
            ''' The five Doubles ts_takasa through ts_pitch come right after style in both the field
            ''' list and the constructor, so they are arguments 2 to 6 of a positional call.
            ''' </summary>
            Public ts_takasa As Double
            Public ts_haba As Double
            Public ts_kankaku As Double
            Public ts_katamuki As Double
            Public ts_pitch As Double
            ''' <summary>
            ''' ts_fonttype opens an unbroken run of 21 Short fields that ends at ts_nodec,
            ''' arguments 7 to 27. ts_Fontname is argument 28 and result is argument 29.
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
            ''' <summary>
            ''' ts_Fontname is stored exactly as given, including Nothing, because the constructor
            ''' applies no check. Reassigning the field later does not change the caller's string
            ''' variable.
            ''' </summary>
            Public ts_Fontname As String
            ''' <summary>
            ''' result is an Integer here, unlike the Short result of DraAtrfromDialogEventArgs, so
            ''' code reading both must not assume one width. Like every other field, it starts with
            ''' whatever value the caller passed in.
            ''' </summary>
            Public result As Integer
            ''' <summary>
            ''' All 29 parameters are ByRef, yet the body only reads them. If a handler sets
            ''' e.ts_bold = 1, only the field changes, and the caller's own ts_bold variable keeps
            ''' its old value until the caller copies the field back. Neighbouring parameters share
            ''' types, so swapping ts_italic and ts_bold in a call compiles and silently stores each
            ''' value in the other's field.
            ''' </summary>
            Public Sub New(ByRef style As Short, ByRef ts_takasa As Double, ByRef ts_haba As Double, ByRef ts_kankaku As Double, ByRef ts_katamuki As Double, ByRef ts_pitch As Double, ByRef ts_fonttype As Short, ByRef ts_rectflag As Short, ByRef ts_pitchflag As Short, ByRef ts_pointflag As Short, ByRef ts_scaleflag As Short, ByRef ts_tateflag As Short, ByRef ts_charset As Short, ByRef ts_family As Short, ByRef ts_italic As Short, ByRef ts_bold As Short, ByRef ts_underline As Short, ByRef ts_strikeout As Short, ByRef ts_unit As Short, ByRef ts_unitdisp As Short, ByRef ts_item As Short, ByRef ts_hi5 As Short, ByRef ts_textflag As Short, ByRef ts_dgsymbol As Short, ByRef ts_decsymbol As Short, ByRef ts_nodg As Short, ByRef ts_nodec As Short, ByRef ts_Fontname As String, ByRef result As Integer)
                ' Calls the parameterless EventArgs constructor. VB would insert the same call if
                ' this line were absent, so it has no further effect.
                MyBase.New()
                ' The Me. prefix is required because each parameter shadows the field of the same
                ' name. Written as style = style, the line would assign the ByRef parameter to
                ' itself and leave the field at zero.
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
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Holds an Integer nPoint and a Short bsnap. Trace: if the object is built with nPoint = 3,
    ''' e.nPoint reads 3. If a handler then sets e.nPoint = 5, the variable passed to the
    ''' constructor still holds 3, because the constructor copied the value rather than keeping a
    ''' link to the variable.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraFromDrawingStartEventArgs_NET.DraFromDrawingStartEventArgs")> _
        Public NotInheritable Class DraFromDrawingStartEventArgs
            Inherits System.EventArgs
            Public nPoint As Integer
            ''' <summary>
            ''' bsnap is Short while nPoint is Integer, so the two positions are not
            ''' interchangeable. An Integer above 32767 passed as the second argument either fails
            ''' to compile under Option Strict On or throws OverflowException at run time under
            ''' default checking.
            ''' </summary>
            Public bsnap As Short
            Public Sub New(ByRef nPoint As Integer, ByRef bsnap As Short)
                MyBase.New()
                Me.nPoint = nPoint
                Me.bsnap = bsnap
            End Sub
        End Class

    ''' <summary>
    ''' Carries an attribute set of twelve fields: eight Integers, two Doubles, a String and a Short
    ''' result. The constructor order is layer, color, ltype, width_Renamed, Group, segment, then
    ''' the two Doubles, then fillcolor, page, Name_Renamed and result. DraSetActiveAtrEventArgs
    ''' orders the shared names differently, so values moving between the two classes must be
    ''' matched by name, never by position.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraAtrfromDialogEventArgs_NET.DraAtrfromDialogEventArgs")> _
        Public NotInheritable Class DraAtrfromDialogEventArgs
            Inherits System.EventArgs
            Public layer As Integer
            Public color As Integer
            Public ltype As Integer
            Public width_Renamed As Integer
            Public Group As Integer
            Public segment As Integer
            ''' <summary>
            ''' Height_Renamed and Thickness are the only Doubles in this class and sit at arguments
            ''' 7 and 8, between segment and fillcolor.
            ''' </summary>
            Public Height_Renamed As Double
            Public Thickness As Double
            Public fillcolor As Integer
            Public page As Integer
            Public Name_Renamed As String
            ''' <summary>
            ''' result is a Short here. Assigning it a value outside -32768 to 32767 throws
            ''' OverflowException under default checking rather than truncating.
            ''' </summary>
            Public result As Short
            Public Sub New(ByRef layer As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef Group As Integer, ByRef segment As Integer, ByRef Height_Renamed As Double, ByRef Thickness As Double, ByRef fillcolor As Integer, ByRef page As Integer, ByRef Name_Renamed As String, ByRef result As Short)
                MyBase.New()
                Me.layer = layer
                Me.color = color
                Me.ltype = ltype
                Me.width_Renamed = width_Renamed
                Me.Group = Group
                Me.segment = segment
                Me.Height_Renamed = Height_Renamed
                Me.Thickness = Thickness
                Me.fillcolor = fillcolor
                Me.page = page
                Me.Name_Renamed = Name_Renamed
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Holds three Integers, x, y and no, in that constructor order. DraGetLtypefromDialogEventArgs
    ''' and DraGetLayerfromDialogEventArgs have exactly the same fields and constructor, so code
    ''' handling all three can copy them field for field, and only the declared type tells them
    ''' apart.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetWidthfromDialogEventArgs_NET.DraGetWidthfromDialogEventArgs")> _
        Public NotInheritable Class DraGetWidthfromDialogEventArgs
            Inherits System.EventArgs
            Public x As Integer
            Public y As Integer
            Public no As Integer
            Public Sub New(ByRef x As Integer, ByRef y As Integer, ByRef no As Integer)
                MyBase.New()
                Me.x = x
                Me.y = y
                Me.no = no
            End Sub
        End Class

    ''' <summary>
    ''' Same three-Integer layout as DraGetWidthfromDialogEventArgs. Under Option Strict Off, a
    ''' Double variable passed ByRef to one of these Integer parameters is converted in and back
    ''' out, with rounding half to even. A caller's x of 12.5 arrives as 12 and is written back to
    ''' the caller's variable as 12.0, and 13.5 becomes 14.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetLtypefromDialogEventArgs_NET.DraGetLtypefromDialogEventArgs")> _
        Public NotInheritable Class DraGetLtypefromDialogEventArgs
            Inherits System.EventArgs
            Public x As Integer
            Public y As Integer
            Public no As Integer
            Public Sub New(ByRef x As Integer, ByRef y As Integer, ByRef no As Integer)
                MyBase.New()
                Me.x = x
                Me.y = y
                Me.no = no
            End Sub
        End Class

    ''' <summary>
    ''' Five Integers in the order x, y, sw, rgb_Renamed, no. It shares x, y and no with the other
    ''' fromDialog classes, but sw and rgb_Renamed sit between y and no. As a result, no is the
    ''' fifth argument here and the third in those classes.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetColorfromDialogEventArgs_NET.DraGetColorfromDialogEventArgs")> _
        Public NotInheritable Class DraGetColorfromDialogEventArgs
            Inherits System.EventArgs
            Public x As Integer
            Public y As Integer
            Public sw As Integer
            ''' <summary>
            ''' rgb_Renamed is a plain Integer. Nothing here packs or splits it into parts, so its
            ''' layout is whatever the caller stores.
            ''' </summary>
            Public rgb_Renamed As Integer
            Public no As Integer
            Public Sub New(ByRef x As Integer, ByRef y As Integer, ByRef sw As Integer, ByRef rgb_Renamed As Integer, ByRef no As Integer)
                MyBase.New()
                Me.x = x
                Me.y = y
                Me.sw = sw
                Me.rgb_Renamed = rgb_Renamed
                Me.no = no
            End Sub
        End Class

    ''' <summary>
    ''' Identical in fields and constructor to DraGetWidthfromDialogEventArgs and
    ''' DraGetLtypefromDialogEventArgs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetLayerfromDialogEventArgs_NET.DraGetLayerfromDialogEventArgs")> _
        Public NotInheritable Class DraGetLayerfromDialogEventArgs
            Inherits System.EventArgs
            Public x As Integer
            Public y As Integer
            Public no As Integer
            Public Sub New(ByRef x As Integer, ByRef y As Integer, ByRef no As Integer)
                MyBase.New()
                Me.x = x
                Me.y = y
                Me.no = no
            End Sub
        End Class

    ''' <summary>
    ''' One of four classes named with Str that begin with the Integers no, id and flag and end with
    ''' the String Name_Renamed; between them this one holds PenWidth and PenWidthDot. A helper that
    ''' fills the shared leading and trailing fields can serve all four. The middle fields, however,
    ''' differ in count and type.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetWidthStrEventArgs_NET.DraGetWidthStrEventArgs")> _
        Public NotInheritable Class DraGetWidthStrEventArgs
            Inherits System.EventArgs
            Public no As Integer
            Public id As Integer
            Public flag As Integer
            Public PenWidth As Integer
            Public PenWidthDot As Integer
            Public Name_Renamed As String
            Public Sub New(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef PenWidthDot As Integer, ByRef Name_Renamed As String)
                MyBase.New()
                Me.no = no
                Me.id = id
                Me.flag = flag
                Me.PenWidth = PenWidth
                Me.PenWidthDot = PenWidthDot
                Me.Name_Renamed = Name_Renamed
            End Sub
        End Class

    ''' <summary>
    ''' Holds no, id, flag, PenStyle, fourteen Integers Pen00 to Pen13 and Name_Renamed, 19 fields
    ''' in all. The fourteen are separate fields rather than an array, so there is no index to loop
    ''' over and each must be named in turn. Pen05, for instance, is the sixth of the run and the
    ''' tenth constructor argument.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetLtypeStrEventArgs_NET.DraGetLtypeStrEventArgs")> _
        Public NotInheritable Class DraGetLtypeStrEventArgs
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
            ''' <summary>
            ''' Every parameter but the last is an Integer. A call that swaps two Pen values
            ''' therefore compiles and stores each in the other's field, with no error to reveal it.
            ''' </summary>
            Public Sub New(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenStyle As Integer, ByRef Pen00 As Integer, ByRef Pen01 As Integer, ByRef Pen02 As Integer, ByRef Pen03 As Integer, ByRef Pen04 As Integer, ByRef Pen05 As Integer, ByRef Pen06 As Integer, ByRef Pen07 As Integer, ByRef Pen08 As Integer, ByRef Pen09 As Integer, ByRef Pen10 As Integer, ByRef Pen11 As Integer, ByRef Pen12 As Integer, ByRef Pen13 As Integer, ByRef Name_Renamed As String)
                MyBase.New()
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
    ''' Holds no, id, flag, PenWidth, rgb_Renamed, rgbOutput and Name_Renamed. PenWidth is the
    ''' fourth argument here, as in DraGetWidthStrEventArgs, so code filling the first four fields
    ''' of either class can use one order.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetColorStrEventArgs_NET.DraGetColorStrEventArgs")> _
        Public NotInheritable Class DraGetColorStrEventArgs
            Inherits System.EventArgs
            Public no As Integer
            Public id As Integer
            Public flag As Integer
            Public PenWidth As Integer
            Public rgb_Renamed As Integer
            ''' <summary>
            ''' rgbOutput is a separate Integer from rgb_Renamed. The constructor sets each from its
            ''' own argument, so neither value is derived from the other.
            ''' </summary>
            Public rgbOutput As Integer
            Public Name_Renamed As String
            Public Sub New(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef rgb_Renamed As Integer, ByRef rgbOutput As Integer, ByRef Name_Renamed As String)
                MyBase.New()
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
    ''' Holds the shared no, id and flag, then Priority, ColorNo and LTypeNo as Integers, the
    ''' Doubles Height_Renamed and Thickness, and Name_Renamed. It is the only Str class with Double
    ''' fields, so an all-Integer copying helper written for the other three does not fit it.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetLayerStrEventArgs_NET.DraGetLayerStrEventArgs")> _
        Public NotInheritable Class DraGetLayerStrEventArgs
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
                MyBase.New()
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
    ''' Wraps a single String, Serial, which the constructor stores as given, Nothing included.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetDraSerialEventArgs_NET.DraGetDraSerialEventArgs")> _
        Public NotInheritable Class DraGetDraSerialEventArgs
            Inherits System.EventArgs
            Public Serial As String
            Public Sub New(ByRef Serial As String)
                MyBase.New()
                Me.Serial = Serial
            End Sub
        End Class

    ''' <summary>
    ''' Same one-String shape as DraGetDraSerialEventArgs, with the field named ver.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetDraVersionEventArgs_NET.DraGetDraVersionEventArgs")> _
        Public NotInheritable Class DraGetDraVersionEventArgs
            Inherits System.EventArgs
            Public ver As String
            Public Sub New(ByRef ver As String)
                MyBase.New()
                Me.ver = ver
            End Sub
        End Class

    ''' <summary>
    ''' Carries one String, text_Renamed. Nothing here limits its length or checks its content.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraDebugPrintEventArgs_NET.DraDebugPrintEventArgs")> _
        Public NotInheritable Class DraDebugPrintEventArgs
            Inherits System.EventArgs
            Public text_Renamed As String
            Public Sub New(ByRef text_Renamed As String)
                MyBase.New()
                Me.text_Renamed = text_Renamed
            End Sub
        End Class

    ''' <summary>
    ''' Holds two Integers, nPack and nSelect, and a Short result. The caller passes result in just
    ''' like the inputs, so its starting value is the caller's choice and remains until the receiver
    ''' overwrites the field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSelect2EventArgs_NET.DraSelect2EventArgs")> _
        Public NotInheritable Class DraSelect2EventArgs
            Inherits System.EventArgs
            Public nPack As Integer
            Public nSelect As Integer
            Public result As Short
            Public Sub New(ByRef nPack As Integer, ByRef nSelect As Integer, ByRef result As Short)
                MyBase.New()
                Me.nPack = nPack
                Me.nSelect = nSelect
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Holds 24 fields: the String msg, the Shorts nSnap and nButtonUp, twelve Integers, six
    ''' Doubles and three trailing Shorts. The nine Integers after nDrag come as Color, Style, Width
    ''' triples in the order Cursor, Rubber, Drag. CursorWidth, argument 9, is therefore followed
    ''' directly by RubberColor, argument 10.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGCIN2EventArgs_NET.DraGCIN2EventArgs")> _
        Public NotInheritable Class DraGCIN2EventArgs
            Inherits System.EventArgs
            Public msg As String
            Public nSnap As Short
            Public nButtonUp As Short
            Public Cursor_Renamed As Integer
            Public Rubber As Integer
            Public nDrag As Integer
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
            ''' sizeX and sizeY precede the coordinate pairs x0, y0 and x1, y1. All six are Doubles
            ''' at arguments 16 to 21, so any two of them can be swapped in a call without a compile
            ''' error.
            ''' </summary>
            Public sizeX As Double
            Public sizeY As Double
            Public x0 As Double
            Public y0 As Double
            Public x1 As Double
            Public y1 As Double
            ''' <summary>
            ''' nCTRLIgnoreStrictSnap, nStream and nAutoDrag are Shorts, the same type as nSnap and
            ''' nButtonUp near the start, and are arguments 22 to 24.
            ''' </summary>
            Public nCTRLIgnoreStrictSnap As Short
            Public nStream As Short
            Public nAutoDrag As Short
            Public Sub New(ByRef msg As String, ByRef nSnap As Short, ByRef nButtonUp As Short, ByRef Cursor_Renamed As Integer, ByRef Rubber As Integer, ByRef nDrag As Integer, ByRef CursorColor As Integer, ByRef CursorStyle As Integer, ByRef CursorWidth As Integer, ByRef RubberColor As Integer, ByRef RubberStyle As Integer, ByRef RubberWidth As Integer, ByRef DragColor As Integer, ByRef DragStyle As Integer, ByRef DragWidth As Integer, ByRef sizeX As Double, ByRef sizeY As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef nCTRLIgnoreStrictSnap As Short, ByRef nStream As Short, ByRef nAutoDrag As Short)
                MyBase.New()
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
                Me.x0 = x0
                Me.y0 = y0
                Me.x1 = x1
                Me.y1 = y1
                Me.nCTRLIgnoreStrictSnap = nCTRLIgnoreStrictSnap
                Me.nStream = nStream
                Me.nAutoDrag = nAutoDrag
            End Sub
        End Class

    ''' <summary>
    ''' Seven Integers in the order layer, segment, color, ltype, width_Renamed, page, Group. The
    ''' names overlap DraAtrfromDialogEventArgs, but the order differs. There is also no Height,
    ''' Thickness, fillcolor, name or result field, so the receiver has no slot to report an
    ''' outcome.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetActiveAtrEventArgs_NET.DraSetActiveAtrEventArgs")> _
        Public NotInheritable Class DraSetActiveAtrEventArgs
            Inherits System.EventArgs
            Public layer As Integer
            Public segment As Integer
            Public color As Integer
            Public ltype As Integer
            Public width_Renamed As Integer
            Public page As Integer
            Public Group As Integer
            Public Sub New(ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef Group As Integer)
                MyBase.New()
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
    ''' Holds an Integer n and a Short result, pairing one Integer input with a Short result in the
    ''' same way DraSelect2EventArgs does with two inputs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraDeleteDataEventArgs_NET.DraDeleteDataEventArgs")> _
        Public NotInheritable Class DraDeleteDataEventArgs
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
    ''' Holds a single Integer, ndate. Unlike the two DateAfter classes below, it keeps no start
    ''' field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDeleteDateSelectedDataEventArgs_NET.DraSetDeleteDateSelectedDataEventArgs")> _
        Public NotInheritable Class DraSetDeleteDateSelectedDataEventArgs
            Inherits System.EventArgs
            Public ndate As Integer
            Public Sub New(ByRef ndate As Integer)
                MyBase.New()
                Me.ndate = ndate
            End Sub
        End Class

    ''' <summary>
    ''' Holds start and mdate, both Integers, in that order. DraSetCreateDateAfterEventArgs has the
    ''' identical layout, so the same code can fill both, but they are distinct types and cannot be
    ''' passed one for the other.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetDeleteDateAfterEventArgs_NET.DraSetDeleteDateAfterEventArgs")> _
        Public NotInheritable Class DraSetDeleteDateAfterEventArgs
            Inherits System.EventArgs
            Public start As Integer
            Public mdate As Integer
            Public Sub New(ByRef start As Integer, ByRef mdate As Integer)
                MyBase.New()
                Me.start = start
                Me.mdate = mdate
            End Sub
        End Class

    ''' <summary>
    ''' Same start and mdate pair as DraSetDeleteDateAfterEventArgs. Because both are Integers,
    ''' passing them in the wrong order compiles and simply swaps the stored values.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSetCreateDateAfterEventArgs_NET.DraSetCreateDateAfterEventArgs")> _
        Public NotInheritable Class DraSetCreateDateAfterEventArgs
            Inherits System.EventArgs
            Public start As Integer
            Public mdate As Integer
            Public Sub New(ByRef start As Integer, ByRef mdate As Integer)
                MyBase.New()
                Me.start = start
                Me.mdate = mdate
            End Sub
        End Class

    ''' <summary>
    ''' Holds three Shorts, cRef, cDim and cPac, followed by the Integer amount. Each Short must fit
    ''' -32768 to 32767, whereas amount takes the full Integer range.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraAddGCINDragtoDataEventArgs_NET.DraAddGCINDragtoDataEventArgs")> _
        Public NotInheritable Class DraAddGCINDragtoDataEventArgs
            Inherits System.EventArgs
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
    ''' Holds only the Integer amount. DraCopyWBZtoGCINDragEventArgs has the same single field, so
    ''' the type, not the content, distinguishes the two.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraCopyGCINDragtoWBZEventArgs_NET.DraCopyGCINDragtoWBZEventArgs")> _
        Public NotInheritable Class DraCopyGCINDragtoWBZEventArgs
            Inherits System.EventArgs
            Public amount As Integer
            Public Sub New(ByRef amount As Integer)
                MyBase.New()
                Me.amount = amount
            End Sub
        End Class

    ''' <summary>
    ''' Mirror of DraCopyGCINDragtoWBZEventArgs, with the same lone amount field and constructor.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraCopyWBZtoGCINDragEventArgs_NET.DraCopyWBZtoGCINDragEventArgs")> _
        Public NotInheritable Class DraCopyWBZtoGCINDragEventArgs
            Inherits System.EventArgs
            Public amount As Integer
            Public Sub New(ByRef amount As Integer)
                MyBase.New()
                Me.amount = amount
            End Sub
        End Class

    ''' <summary>
    ''' Six Doubles in the order x0, y0, r, d, x, y, with no result field. Anything the receiver
    ''' produces has to be written into these fields and read from them once the handler returns.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetArcPointEventArgs_NET.DraGetArcPointEventArgs")> _
        Public NotInheritable Class DraGetArcPointEventArgs
            Inherits System.EventArgs
            Public x0 As Double
            Public y0 As Double
            Public r As Double
            Public d As Double
            Public x As Double
            Public y As Double
            Public Sub New(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef d As Double, ByRef x As Double, ByRef y As Double)
                MyBase.New()
                Me.x0 = x0
                Me.y0 = y0
                Me.r = r
                Me.d = d
                Me.x = x
                Me.y = y
            End Sub
        End Class

    ''' <summary>
    ''' Holds the Doubles x, y, x1, x2, y1, y2 and an Integer result. The constructor takes both x
    ''' bounds before both y bounds, unlike the x1, y1, x2, y2 order of the intersection classes.
    ''' New(px, py, 0, 10, 0, 5, r) stores x1 = 0, x2 = 10, y1 = 0 and y2 = 5, while passing two
    ''' points in x1, y1, x2, y2 order would compile and mix the bounds.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraClipCodeEventArgs_NET.DraClipCodeEventArgs")> _
        Public NotInheritable Class DraClipCodeEventArgs
            Inherits System.EventArgs
            Public x As Double
            Public y As Double
            Public x1 As Double
            Public x2 As Double
            Public y1 As Double
            Public y2 As Double
            Public result As Integer
            Public Sub New(ByRef x As Double, ByRef y As Double, ByRef x1 As Double, ByRef x2 As Double, ByRef y1 As Double, ByRef y2 As Double, ByRef result As Integer)
                MyBase.New()
                Me.x = x
                Me.y = y
                Me.x1 = x1
                Me.x2 = x2
                Me.y1 = y1
                Me.y2 = y2
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Three Doubles, s, e and d, and a Short result. The Short result is narrower than the Integer
    ''' results of the intersection classes below.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraOnArcCheckEventArgs_NET.DraOnArcCheckEventArgs")> _
        Public NotInheritable Class DraOnArcCheckEventArgs
            Inherits System.EventArgs
            Public s As Double
            Public e As Double
            Public d As Double
            Public result As Short
            Public Sub New(ByRef s As Double, ByRef e As Double, ByRef d As Double, ByRef result As Short)
                MyBase.New()
                Me.s = s
                Me.e = e
                Me.d = d
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Ten Doubles and an Integer result: two x, y, r triples followed by the pairs rx1, ry1 and
    ''' rx2, ry2. With ten of the eleven positional parameters sharing one type, argument order is
    ''' the only thing keeping each value in its intended field.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetInterCircleCircleEventArgs_NET.DraGetInterCircleCircleEventArgs")> _
        Public NotInheritable Class DraGetInterCircleCircleEventArgs
            Inherits System.EventArgs
            Public x1 As Double
            Public y1 As Double
            Public r1 As Double
            Public x2 As Double
            Public y2 As Double
            Public r2 As Double
            Public rx1 As Double
            Public ry1 As Double
            Public rx2 As Double
            Public ry2 As Double
            Public result As Integer
            Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef r1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef r2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
                MyBase.New()
                Me.x1 = x1
                Me.y1 = y1
                Me.r1 = r1
                Me.x2 = x2
                Me.y2 = y2
                Me.r2 = r2
                Me.rx1 = rx1
                Me.ry1 = ry1
                Me.rx2 = rx2
                Me.ry2 = ry2
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Extends the DraGetInterCircleCircleEventArgs layout by adding s2 and e2 after r2. The second
    ''' group therefore has five values, and rx1 moves from argument 7 to argument 9.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetInterCircleArcEventArgs_NET.DraGetInterCircleArcEventArgs")> _
        Public NotInheritable Class DraGetInterCircleArcEventArgs
            Inherits System.EventArgs
            Public x1 As Double
            Public y1 As Double
            Public r1 As Double
            Public x2 As Double
            Public y2 As Double
            Public r2 As Double
            Public s2 As Double
            Public e2 As Double
            Public rx1 As Double
            Public ry1 As Double
            Public rx2 As Double
            Public ry2 As Double
            Public result As Integer
            Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef r1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef r2 As Double, ByRef s2 As Double, ByRef e2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
                MyBase.New()
                Me.x1 = x1
                Me.y1 = y1
                Me.r1 = r1
                Me.x2 = x2
                Me.y2 = y2
                Me.r2 = r2
                Me.s2 = s2
                Me.e2 = e2
                Me.rx1 = rx1
                Me.ry1 = ry1
                Me.rx2 = rx2
                Me.ry2 = ry2
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Both groups carry s and e here, giving 14 Doubles: x1, y1, r1, s1, e1, then x2, y2, r2, s2,
    ''' e2, then the two rx/ry pairs. result is argument 15.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetInterArcArcEventArgs_NET.DraGetInterArcArcEventArgs")> _
        Public NotInheritable Class DraGetInterArcArcEventArgs
            Inherits System.EventArgs
            Public x1 As Double
            Public y1 As Double
            Public r1 As Double
            Public s1 As Double
            Public e1 As Double
            Public x2 As Double
            Public y2 As Double
            Public r2 As Double
            Public s2 As Double
            Public e2 As Double
            Public rx1 As Double
            Public ry1 As Double
            Public rx2 As Double
            Public ry2 As Double
            Public result As Integer
            Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef r1 As Double, ByRef s1 As Double, ByRef e1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef r2 As Double, ByRef s2 As Double, ByRef e2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
                MyBase.New()
                Me.x1 = x1
                Me.y1 = y1
                Me.r1 = r1
                Me.s1 = s1
                Me.e1 = e1
                Me.x2 = x2
                Me.y2 = y2
                Me.r2 = r2
                Me.s2 = s2
                Me.e2 = e2
                Me.rx1 = rx1
                Me.ry1 = ry1
                Me.rx2 = rx2
                Me.ry2 = ry2
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Thirteen Doubles: x0, y0, r, s, e, then the points x1, y1 and x2, y2, then rx1, ry1, rx2,
    ''' ry2, plus an Integer result. DraGetInterArcLineEventArgs has the identical field list and
    ''' constructor.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetInterArcSegmentEventArgs_NET.DraGetInterArcSegmentEventArgs")> _
        Public NotInheritable Class DraGetInterArcSegmentEventArgs
            Inherits System.EventArgs
            Public x0 As Double
            Public y0 As Double
            Public r As Double
            Public s As Double
            Public e As Double
            Public x1 As Double
            Public y1 As Double
            Public x2 As Double
            Public y2 As Double
            Public rx1 As Double
            Public ry1 As Double
            Public rx2 As Double
            Public ry2 As Double
            Public result As Integer
            Public Sub New(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
                MyBase.New()
                Me.x0 = x0
                Me.y0 = y0
                Me.r = r
                Me.s = s
                Me.e = e
                Me.x1 = x1
                Me.y1 = y1
                Me.x2 = x2
                Me.y2 = y2
                Me.rx1 = rx1
                Me.ry1 = ry1
                Me.rx2 = rx2
                Me.ry2 = ry2
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Same layout as DraGetInterArcSegmentEventArgs. One routine can fill either, but a receiver
    ''' can only tell them apart by type.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetInterArcLineEventArgs_NET.DraGetInterArcLineEventArgs")> _
        Public NotInheritable Class DraGetInterArcLineEventArgs
            Inherits System.EventArgs
            Public x0 As Double
            Public y0 As Double
            Public r As Double
            Public s As Double
            Public e As Double
            Public x1 As Double
            Public y1 As Double
            Public x2 As Double
            Public y2 As Double
            Public rx1 As Double
            Public ry1 As Double
            Public rx2 As Double
            Public ry2 As Double
            Public result As Integer
            Public Sub New(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
                MyBase.New()
                Me.x0 = x0
                Me.y0 = y0
                Me.r = r
                Me.s = s
                Me.e = e
                Me.x1 = x1
                Me.y1 = y1
                Me.x2 = x2
                Me.y2 = y2
                Me.rx1 = rx1
                Me.ry1 = ry1
                Me.rx2 = rx2
                Me.ry2 = ry2
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Eleven Doubles and an Integer result: x0, y0, r0, two points, then two rx/ry pairs. The
    ''' third field is r0 here but r in the two arc classes above, so code copying between them
    ''' cannot rely on matching names.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetInterCircleSegmentEventArgs_NET.DraGetInterCircleSegmentEventArgs")> _
        Public NotInheritable Class DraGetInterCircleSegmentEventArgs
            Inherits System.EventArgs
            Public x0 As Double
            Public y0 As Double
            Public r0 As Double
            Public x1 As Double
            Public y1 As Double
            Public x2 As Double
            Public y2 As Double
            Public rx1 As Double
            Public ry1 As Double
            Public rx2 As Double
            Public ry2 As Double
            Public result As Integer
            Public Sub New(ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
                MyBase.New()
                Me.x0 = x0
                Me.y0 = y0
                Me.r0 = r0
                Me.x1 = x1
                Me.y1 = y1
                Me.x2 = x2
                Me.y2 = y2
                Me.rx1 = rx1
                Me.ry1 = ry1
                Me.rx2 = rx2
                Me.ry2 = ry2
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Field for field the same as DraGetInterCircleSegmentEventArgs, including the name r0.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetInterCircleLineEventArgs_NET.DraGetInterCircleLineEventArgs")> _
        Public NotInheritable Class DraGetInterCircleLineEventArgs
            Inherits System.EventArgs
            Public x0 As Double
            Public y0 As Double
            Public r0 As Double
            Public x1 As Double
            Public y1 As Double
            Public x2 As Double
            Public y2 As Double
            Public rx1 As Double
            Public ry1 As Double
            Public rx2 As Double
            Public ry2 As Double
            Public result As Integer
            Public Sub New(ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double, ByRef result As Integer)
                MyBase.New()
                Me.x0 = x0
                Me.y0 = y0
                Me.r0 = r0
                Me.x1 = x1
                Me.y1 = y1
                Me.x2 = x2
                Me.y2 = y2
                Me.rx1 = rx1
                Me.ry1 = ry1
                Me.rx2 = rx2
                Me.ry2 = ry2
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Eight Doubles for the four points x1, y1 through x4, y4, then the pair x, y and an Integer
    ''' result. Unlike the GetInter classes, it ends with a single x, y pair rather than two rx/ry
    ''' pairs.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetIntersectionEventArgs_NET.DraGetIntersectionEventArgs")> _
        Public NotInheritable Class DraGetIntersectionEventArgs
            Inherits System.EventArgs
            Public x1 As Double
            Public y1 As Double
            Public x2 As Double
            Public y2 As Double
            Public x3 As Double
            Public y3 As Double
            Public x4 As Double
            Public y4 As Double
            Public x As Double
            Public y As Double
            Public result As Integer
            Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef x As Double, ByRef y As Double, ByRef result As Integer)
                MyBase.New()
                Me.x1 = x1
                Me.y1 = y1
                Me.x2 = x2
                Me.y2 = y2
                Me.x3 = x3
                Me.y3 = y3
                Me.x4 = x4
                Me.y4 = y4
                Me.x = x
                Me.y = y
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Eight Doubles, x0, y0, then x1, y1 and x2, y2, then x, y, with a Short result where
    ''' DraGetIntersectionEventArgs uses an Integer.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraGetPerpendEventArgs_NET.DraGetPerpendEventArgs")> _
        Public NotInheritable Class DraGetPerpendEventArgs
            Inherits System.EventArgs
            Public x0 As Double
            Public y0 As Double
            Public x1 As Double
            Public y1 As Double
            Public x2 As Double
            Public y2 As Double
            Public x As Double
            Public y As Double
            Public result As Short
            Public Sub New(ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x As Double, ByRef y As Double, ByRef result As Short)
                MyBase.New()
                Me.x0 = x0
                Me.y0 = y0
                Me.x1 = x1
                Me.y1 = y1
                Me.x2 = x2
                Me.y2 = y2
                Me.x = x
                Me.y = y
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Four points, x1, y1 to x4, y4, and a Short result. The field list ends there, with no
    ''' further x, y pair.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraParallelEventArgs_NET.DraParallelEventArgs")> _
        Public NotInheritable Class DraParallelEventArgs
            Inherits System.EventArgs
            Public x1 As Double
            Public y1 As Double
            Public x2 As Double
            Public y2 As Double
            Public x3 As Double
            Public y3 As Double
            Public x4 As Double
            Public y4 As Double
            Public result As Short
            Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef result As Short)
                MyBase.New()
                Me.x1 = x1
                Me.y1 = y1
                Me.x2 = x2
                Me.y2 = y2
                Me.x3 = x3
                Me.y3 = y3
                Me.x4 = x4
                Me.y4 = y4
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Two Doubles, a and result. Here result is a Double, unlike the Short and Integer results of
    ''' the other classes, so it can hold a fractional value.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraNormalizeDegreeEventArgs_NET.DraNormalizeDegreeEventArgs")> _
        Public NotInheritable Class DraNormalizeDegreeEventArgs
            Inherits System.EventArgs
            Public a As Double
            Public result As Double
            Public Sub New(ByRef a As Double, ByRef result As Double)
                MyBase.New()
                Me.a = a
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Holds dx, dy and result, all Doubles. DraSubKakudoEventArgs below has exactly the same
    ''' fields and constructor, and only the class name separates the two.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSubKakudoDEventArgs_NET.DraSubKakudoDEventArgs")> _
        Public NotInheritable Class DraSubKakudoDEventArgs
            Inherits System.EventArgs
            Public dx As Double
            Public dy As Double
            Public result As Double
            Public Sub New(ByRef dx As Double, ByRef dy As Double, ByRef result As Double)
                MyBase.New()
                Me.dx = dx
                Me.dy = dy
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Same three Doubles as DraSubKakudoDEventArgs. Passing dy before dx compiles, since both are
    ''' Doubles, and stores the two values swapped.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSubKakudoEventArgs_NET.DraSubKakudoEventArgs")> _
        Public NotInheritable Class DraSubKakudoEventArgs
            Inherits System.EventArgs
            Public dx As Double
            Public dy As Double
            Public result As Double
            Public Sub New(ByRef dx As Double, ByRef dy As Double, ByRef result As Double)
                MyBase.New()
                Me.dx = dx
                Me.dy = dy
                Me.result = result
            End Sub
        End Class

    ''' <summary>
    ''' Eight fields in the order Mode, x, y, sel, locklayer, range, start, position. All are
    ''' Integers except the Doubles x and y and the Short range. Because range is the only Short, a
    ''' value above 32767 passed for it either fails to compile under Option Strict On or throws
    ''' OverflowException under default checking.
    ''' </summary>
    <System.Runtime.InteropServices.ProgId("DraSearchPrimitiveModeEventArgs_NET.DraSearchPrimitiveModeEventArgs")> _
        Public NotInheritable Class DraSearchPrimitiveModeEventArgs
            Inherits System.EventArgs
            Public Mode As Integer
            Public x As Double
            Public y As Double
            Public sel As Integer
            Public locklayer As Integer
            Public range As Short
            Public start As Integer
            Public position As Integer
            Public Sub New(ByRef Mode As Integer, ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef position As Integer)
                MyBase.New()
                Me.Mode = Mode
                Me.x = x
                Me.y = y
                Me.sel = sel
                Me.locklayer = locklayer
                Me.range = range
                Me.start = start
                Me.position = position
            End Sub
        End Class

    <System.Runtime.InteropServices.ProgId("DraSearchPrimitiveEventArgs_NET.DraSearchPrimitiveEventArgs")> _
        Partial Public NotInheritable Class DraSearchPrimitiveEventArgs
            Inherits System.EventArgs
            ''' <summary>
            ''' DraSearchPrimitiveEventArgs lists the same seven fields as
            ''' DraSearchPrimitiveModeEventArgs without Mode, in the same order and with the same
            ''' types.
            ''' </summary>
            Public x As Double
            Public y As Double
            Public sel As Integer
            Public locklayer As Integer
            ''' <summary>
            ''' range is a Short here too, matching DraSearchPrimitiveModeEventArgs, so values can
            ''' be copied field for field between the two classes without conversion.
            ''' </summary>
            Public range As Short
            Public start As Integer
            Public position As Integer
        End Class

    End Class
