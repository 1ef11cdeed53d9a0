' Defines the argument objects that DraOptCmd500 passes with its events. Each nested class derives
' from System.EventArgs, holds public fields, and has one constructor that copies its ByRef
' parameters into those fields in declaration order. Code that raises an event builds one of these
' from local values and hands it to the handlers. Any value a handler sends back, such as a result
' field, exists only on that object afterwards, because the constructor copies the caller's
' variables rather than binding to them. No class shares state with another class or with the
' control. Several classes have identical field layouts under different names, but they remain
' distinct types, so handler signatures cannot use them interchangeably.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Partial Public Class DraOptCmd500
  Inherits System.Windows.Forms.UserControl

  ''' <summary>
  ''' ProgId sets the COM programmatic identifier used if this class is registered for COM interop.
  ''' Every class below follows the same Name_NET.Name pattern, so renaming a class does not rename
  ''' its ProgId string along with it.
  ''' </summary>
  <ProgId("DraSetProfileDoubleEventArgs_NET.DraSetProfileDoubleEventArgs")>
  Public NotInheritable Class DraSetProfileDoubleEventArgs
    Inherits System.EventArgs
    ''' <summary>
    ''' Section and key are stored as the references passed in. A Nothing or empty string is kept as
    ''' is, because nothing here checks them.
    ''' </summary>
    Public section As String
    Public key As String
    Public setting As Double
    ''' <summary>
    ''' The parameters are ByRef, but New only reads them and never assigns one. A caller's
    ''' same-typed variables are therefore left unchanged, and a handler writing to these fields
    ''' later does not reach those variables.
    ''' </summary>
    Public Sub New(ByRef section As String, ByRef key As String, ByRef setting As Double)
      Me.section = section
      Me.key = key
      Me.setting = setting
    End Sub
  End Class

  ''' <summary>
  ''' Built with x = 3, y = 4, result = 0, this object keeps result at 0 until some handler assigns
  ''' it. The caller's own result variable stays 0 either way, so the raising code must read
  ''' e.result after the event returns to see any value a handler produced.
  ''' </summary>
  <ProgId("DraGetVectorLength2EventArgs_NET.DraGetVectorLength2EventArgs")>
  Public NotInheritable Class DraGetVectorLength2EventArgs
    Inherits System.EventArgs
    Public x As Double
    Public y As Double
    ''' <summary>
    ''' This holds whatever the caller passed as its starting value; the constructor gives it no
    ''' default of its own.
    ''' </summary>
    Public result As Double
    Public Sub New(ByRef x As Double, ByRef y As Double, ByRef result As Double)
      Me.x = x
      Me.y = y
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' This has the same five Double fields in the same order as DraInnerProduct2EventArgs below, but
  ''' it is a separate sealed type. Code cannot pass one where the other is expected, and changing
  ''' the layout of one does not change the other.
  ''' </summary>
  <ProgId("DraOuterProduct2EventArgs_NET.DraOuterProduct2EventArgs")>
  Public NotInheritable Class DraOuterProduct2EventArgs
    Inherits System.EventArgs
    Public x1 As Double
    Public y1 As Double
    Public x2 As Double
    Public y2 As Double
    Public result As Double
    ''' <summary>
    ''' All five parameters are Double, so swapping two arguments, for example x2 and y1, compiles
    ''' silently and only shows up as a wrong value in the handler.
    ''' </summary>
    Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef result As Double)
      Me.x1 = x1
      Me.y1 = y1
      Me.x2 = x2
      Me.y2 = y2
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' Its layout matches the outer-product arguments above field for field. The result field follows
  ''' the same read-after-raise rule as the vector-length arguments.
  ''' </summary>
  <ProgId("DraInnerProduct2EventArgs_NET.DraInnerProduct2EventArgs")>
  Public NotInheritable Class DraInnerProduct2EventArgs
    Inherits System.EventArgs
    Public x1 As Double
    Public y1 As Double
    Public x2 As Double
    Public y2 As Double
    Public result As Double
    Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef result As Double)
      Me.x1 = x1
      Me.y1 = y1
      Me.x2 = x2
      Me.y2 = y2
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' Its layout matches DraScaleDataArrayEventArgs field for field. Both carry two Integer counts,
  ''' two Double triples and an Integer bMagFactor, which is stored as the raw Integer given, not as
  ''' a Boolean.
  ''' </summary>
  <ProgId("DraScaleDataArrayWBZEventArgs_NET.DraScaleDataArrayWBZEventArgs")>
  Public NotInheritable Class DraScaleDataArrayWBZEventArgs
    Inherits System.EventArgs
    Public n As Integer
    Public ndata As Integer
    Public xo As Double
    Public yo As Double
    Public zo As Double
    Public xs As Double
    Public ys As Double
    Public zs As Double
    Public bMagFactor As Integer
    ''' <summary>
    ''' Under Strict Off, a Double variable holding 2.5 can be passed as n. It enters as 2, because
    ''' the implicit conversion rounds half to even, and since VB copies a mismatched ByRef
    ''' temporary back after the call, the caller's variable reads 2.0 once New returns.
    ''' </summary>
    Public Sub New(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double, ByRef bMagFactor As Integer)
      Me.n = n
      Me.ndata = ndata
      Me.xo = xo
      Me.yo = yo
      Me.zo = zo
      Me.xs = xs
      Me.ys = ys
      Me.zs = zs
      Me.bMagFactor = bMagFactor
    End Sub
  End Class

  ''' <summary>
  ''' This is a separate type with the same nine fields as the WBZ variant above, so edits to one
  ''' layout must be repeated in the other if the two are meant to stay alike.
  ''' </summary>
  <ProgId("DraScaleDataArrayEventArgs_NET.DraScaleDataArrayEventArgs")>
  Public NotInheritable Class DraScaleDataArrayEventArgs
    Inherits System.EventArgs
    Public n As Integer
    Public ndata As Integer
    Public xo As Double
    Public yo As Double
    Public zo As Double
    Public xs As Double
    Public ys As Double
    Public zs As Double
    Public bMagFactor As Integer
    Public Sub New(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double, ByRef bMagFactor As Integer)
      Me.n = n
      Me.ndata = ndata
      Me.xo = xo
      Me.yo = yo
      Me.zo = zo
      Me.xs = xs
      Me.ys = ys
      Me.zs = zs
      Me.bMagFactor = bMagFactor
    End Sub
  End Class

  ''' <summary>
  ''' It carries the same n and ndata pair as the scale arguments, followed by a single Double
  ''' triple instead of two.
  ''' </summary>
  <ProgId("DraMoveDataArrayEventArgs_NET.DraMoveDataArrayEventArgs")>
  Public NotInheritable Class DraMoveDataArrayEventArgs
    Inherits System.EventArgs
    Public n As Integer
    Public ndata As Integer
    Public x As Double
    Public y As Double
    Public z As Double
    Public Sub New(ByRef n As Integer, ByRef ndata As Integer, ByRef x As Double, ByRef y As Double, ByRef z As Double)
      Me.n = n
      Me.ndata = ndata
      Me.x = x
      Me.y = y
      Me.z = z
    End Sub
  End Class

  ''' <summary>
  ''' It has four Double coordinates and an Integer result. The result holds the caller's starting
  ''' value until a handler overwrites it.
  ''' </summary>
  <ProgId("DraClipLineEventArgs_NET.DraClipLineEventArgs")>
  Public NotInheritable Class DraClipLineEventArgs
    Inherits System.EventArgs
    Public x1 As Double
    Public y1 As Double
    Public x2 As Double
    Public y2 As Double
    Public result As Integer
    ''' <summary>
    ''' The argument order is x1, y1, x2, y2. Passing the points as x1, x2, y1, y2 still compiles,
    ''' because all four are Double.
    ''' </summary>
    Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef result As Integer)
      Me.x1 = x1
      Me.y1 = y1
      Me.x2 = x2
      Me.y2 = y2
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' It has only two Integer fields, and both can be read and written by any handler.
  ''' </summary>
  <ProgId("DraSetCommandDimensionEventArgs_NET.DraSetCommandDimensionEventArgs")>
  Public NotInheritable Class DraSetCommandDimensionEventArgs
    Inherits System.EventArgs
    Public dimension As Integer
    Public result As Integer
    Public Sub New(ByRef dimension As Integer, ByRef result As Integer)
      Me.dimension = dimension
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' It mixes Integer and Double fields in an order that the constructor's positional parameters
  ''' must match exactly.
  ''' </summary>
  <ProgId("DraSearchCheckPrimitive2EventArgs_NET.DraSearchCheckPrimitive2EventArgs")>
  Public NotInheritable Class DraSearchCheckPrimitive2EventArgs
    Inherits System.EventArgs
    Public nn As Integer
    Public x As Double
    Public y As Double
    Public l As Double
    Public nOrg As Integer
    Public nOffset As Integer
    Public nSub As Integer
    Public result As Integer
    ''' <summary>
    ''' Under Strict Off, passing a Double such as 1.5 for nOrg converts it to 2 on entry and writes
    ''' 2.0 back to the caller's variable, because of ByRef copy-back.
    ''' </summary>
    Public Sub New(ByRef nn As Integer, ByRef x As Double, ByRef y As Double, ByRef l As Double, ByRef nOrg As Integer, ByRef nOffset As Integer, ByRef nSub As Integer, ByRef result As Integer)
      Me.nn = nn
      Me.x = x
      Me.y = y
      Me.l = l
      Me.nOrg = nOrg
      Me.nOffset = nOffset
      Me.nSub = nSub
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' Unlike most result fields here, result is a Short, so it can hold only values from -32768 to
  ''' 32767.
  ''' </summary>
  <ProgId("DraSnapNearPointDataEventArgs_NET.DraSnapNearPointDataEventArgs")>
  Public NotInheritable Class DraSnapNearPointDataEventArgs
    Inherits System.EventArgs
    Public nn As Integer
    Public noff As Integer
    Public x As Double
    Public y As Double
    Public px As Double
    Public py As Double
    Public pz As Double
    ''' <summary>
    ''' Under Strict Off, assigning an Integer to result compiles. At run time, a value such as
    ''' 40000 throws OverflowException rather than wrapping around.
    ''' </summary>
    Public result As Short
    Public Sub New(ByRef nn As Integer, ByRef noff As Integer, ByRef x As Double, ByRef y As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef result As Short)
      Me.nn = nn
      Me.noff = noff
      Me.x = x
      Me.y = y
      Me.px = px
      Me.py = py
      Me.pz = pz
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' It has the same two-Integer shape as DraAddDatatoWBZEventArgs below, but the two types are not
  ''' interchangeable.
  ''' </summary>
  <ProgId("DraDemodateEventArgs_NET.DraDemodateEventArgs")>
  Public NotInheritable Class DraDemodateEventArgs
    Inherits System.EventArgs
    Public n As Integer
    Public result As Integer
    Public Sub New(ByRef n As Integer, ByRef result As Integer)
      Me.n = n
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' The result starts at the caller's value. It reaches the caller only if the raising code reads
  ''' it back from the object.
  ''' </summary>
  <ProgId("DraAddDatatoWBZEventArgs_NET.DraAddDatatoWBZEventArgs")>
  Public NotInheritable Class DraAddDatatoWBZEventArgs
    Inherits System.EventArgs
    Public n As Integer
    Public result As Integer
    Public Sub New(ByRef n As Integer, ByRef result As Integer)
      Me.n = n
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' It has a single 32-bit Integer field, kept exactly as passed.
  ''' </summary>
  <ProgId("DraWindowCloseEventArgs_NET.DraWindowCloseEventArgs")>
  Public NotInheritable Class DraWindowCloseEventArgs
    Inherits System.EventArgs
    Public pView As Integer
    Public Sub New(ByRef pView As Integer)
      Me.pView = pView
    End Sub
  End Class

  ''' <summary>
  ''' It has the same single Integer layout as DraShowPopupMenuEventArgs further down.
  ''' </summary>
  <ProgId("DraWindowNewEventArgs_NET.DraWindowNewEventArgs")>
  Public NotInheritable Class DraWindowNewEventArgs
    Inherits System.EventArgs
    Public nShow As Integer
    Public Sub New(ByRef nShow As Integer)
      Me.nShow = nShow
    End Sub
  End Class

  ''' <summary>
  ''' Its shape is identical to DraGetAllViewEventArgs: an Integer n followed by an Integer pDoc.
  ''' Because the types differ, a handler written for one does not accept the other.
  ''' </summary>
  <ProgId("DraCountOpenedViewEventArgs_NET.DraCountOpenedViewEventArgs")>
  Public NotInheritable Class DraCountOpenedViewEventArgs
    Inherits System.EventArgs
    Public n As Integer
    Public pDoc As Integer
    Public Sub New(ByRef n As Integer, ByRef pDoc As Integer)
      Me.n = n
      Me.pDoc = pDoc
    End Sub
  End Class

  ''' <summary>
  ''' It carries one Integer, like DraGetAllDocumentEventArgs.
  ''' </summary>
  <ProgId("DraCountOpenedDocEventArgs_NET.DraCountOpenedDocEventArgs")>
  Public NotInheritable Class DraCountOpenedDocEventArgs
    Inherits System.EventArgs
    Public n As Integer
    Public Sub New(ByRef n As Integer)
      Me.n = n
    End Sub
  End Class

  ''' <summary>
  ''' It is the twin layout of DraCountOpenedViewEventArgs, with n first and pDoc second.
  ''' </summary>
  <ProgId("DraGetAllViewEventArgs_NET.DraGetAllViewEventArgs")>
  Public NotInheritable Class DraGetAllViewEventArgs
    Inherits System.EventArgs
    Public n As Integer
    Public pDoc As Integer
    Public Sub New(ByRef n As Integer, ByRef pDoc As Integer)
      Me.n = n
      Me.pDoc = pDoc
    End Sub
  End Class

  ''' <summary>
  ''' It has one Integer field, matching DraCountOpenedDocEventArgs.
  ''' </summary>
  <ProgId("DraGetAllDocumentEventArgs_NET.DraGetAllDocumentEventArgs")>
  Public NotInheritable Class DraGetAllDocumentEventArgs
    Inherits System.EventArgs
    Public n As Integer
    Public Sub New(ByRef n As Integer)
      Me.n = n
    End Sub
  End Class

  ''' <summary>
  ''' The only field keeps the m_ prefix yet is public, so handlers read and write it directly.
  ''' </summary>
  <ProgId("DraGetnSelectWBZEventArgs_NET.DraGetnSelectWBZEventArgs")>
  Public NotInheritable Class DraGetnSelectWBZEventArgs
    Inherits System.EventArgs
    Public m_nSelect As Integer
    Public Sub New(ByRef m_nSelect As Integer)
      Me.m_nSelect = m_nSelect
    End Sub
  End Class

  ''' <summary>
  ''' It has four Integer fields, three inputs and a result, all of the same type, so a shifted
  ''' argument compiles unnoticed.
  ''' </summary>
  <ProgId("DraClipByPolytoWBZEventArgs_NET.DraClipByPolytoWBZEventArgs")>
  Public NotInheritable Class DraClipByPolytoWBZEventArgs
    Inherits System.EventArgs
    Public ndata As Integer
    Public nSelect As Integer
    Public nCut As Integer
    Public result As Integer
    Public Sub New(ByRef ndata As Integer, ByRef nSelect As Integer, ByRef nCut As Integer, ByRef result As Integer)
      Me.ndata = ndata
      Me.nSelect = nSelect
      Me.nCut = nCut
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' The Integer comes last here, after six Doubles, while the Set and Get variants below put their
  ''' Integer first.
  ''' </summary>
  <ProgId("DraAddADoubleEventArgs_NET.DraAddADoubleEventArgs")>
  Public NotInheritable Class DraAddADoubleEventArgs
    Inherits System.EventArgs
    Public d1 As Double
    Public d2 As Double
    Public d3 As Double
    Public d4 As Double
    Public d5 As Double
    Public d6 As Double
    Public position As Integer
    ''' <summary>
    ''' Calling this constructor with a Set-style argument list, an Integer followed by six Doubles,
    ''' still compiles under Strict Off. The Integer widens into d1, and a final Double of 1.5
    ''' becomes position 2, which is then copied back into the caller's variable as 2.0.
    ''' </summary>
    Public Sub New(ByRef d1 As Double, ByRef d2 As Double, ByRef d3 As Double, ByRef d4 As Double, ByRef d5 As Double, ByRef d6 As Double, ByRef position As Integer)
      Me.d1 = d1
      Me.d2 = d2
      Me.d3 = d3
      Me.d4 = d4
      Me.d5 = d5
      Me.d6 = d6
      Me.position = position
    End Sub
  End Class

  ''' <summary>
  ''' Its layout matches DraGetADoubleEventArgs below exactly: the Integer n first, then six
  ''' Doubles.
  ''' </summary>
  <ProgId("DraSetADoubleEventArgs_NET.DraSetADoubleEventArgs")>
  Public NotInheritable Class DraSetADoubleEventArgs
    Inherits System.EventArgs
    Public n As Integer
    Public d1 As Double
    Public d2 As Double
    Public d3 As Double
    Public d4 As Double
    Public d5 As Double
    Public d6 As Double
    Public Sub New(ByRef n As Integer, ByRef d1 As Double, ByRef d2 As Double, ByRef d3 As Double, ByRef d4 As Double, ByRef d5 As Double, ByRef d6 As Double)
      Me.n = n
      Me.d1 = d1
      Me.d2 = d2
      Me.d3 = d3
      Me.d4 = d4
      Me.d5 = d5
      Me.d6 = d6
    End Sub
  End Class

  ''' <summary>
  ''' This is the same seven-field layout as the Set variant above, kept as a separate type.
  ''' </summary>
  <ProgId("DraGetADoubleEventArgs_NET.DraGetADoubleEventArgs")>
  Public NotInheritable Class DraGetADoubleEventArgs
    Inherits System.EventArgs
    Public n As Integer
    Public d1 As Double
    Public d2 As Double
    Public d3 As Double
    Public d4 As Double
    Public d5 As Double
    Public d6 As Double
    Public Sub New(ByRef n As Integer, ByRef d1 As Double, ByRef d2 As Double, ByRef d3 As Double, ByRef d4 As Double, ByRef d5 As Double, ByRef d6 As Double)
      Me.n = n
      Me.d1 = d1
      Me.d2 = d2
      Me.d3 = d3
      Me.d4 = d4
      Me.d5 = d5
      Me.d6 = d6
    End Sub
  End Class

  ''' <summary>
  ''' It has a single Integer field, stored as given.
  ''' </summary>
  <ProgId("DraGetnADoubleEventArgs_NET.DraGetnADoubleEventArgs")>
  Public NotInheritable Class DraGetnADoubleEventArgs
    Inherits System.EventArgs
    Public nArd As Integer
    Public Sub New(ByRef nArd As Integer)
      Me.nArd = nArd
    End Sub
  End Class

  ''' <summary>
  ''' It has the same seven fields as the two cross-selection argument classes at the end: four
  ''' Doubles, then the Integers Mode, Draw and result.
  ''' </summary>
  <ProgId("DraSelectWindowEndPointEventArgs_NET.DraSelectWindowEndPointEventArgs")>
  Public NotInheritable Class DraSelectWindowEndPointEventArgs
    Inherits System.EventArgs
    Public x1 As Double
    Public y1 As Double
    Public x2 As Double
    Public y2 As Double
    Public Mode As Integer
    Public Draw As Integer
    Public result As Integer
    Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef Mode As Integer, ByRef Draw As Integer, ByRef result As Integer)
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
  ''' This is the same as DraSearchPrimitiveWBZEventArgs below, with an extra Integer Mode in front.
  ''' Every later parameter therefore shifts by one position.
  ''' </summary>
  <ProgId("DraSearchPrimitiveModeWBZEventArgs_NET.DraSearchPrimitiveModeWBZEventArgs")>
  Public NotInheritable Class DraSearchPrimitiveModeWBZEventArgs
    Inherits System.EventArgs
    Public Mode As Integer
    Public x As Double
    Public y As Double
    Public sel As Integer
    Public locklayer As Integer
    ''' <summary>
    ''' The range field and nPackage are Short, so any Integer assigned to them must fit between
    ''' -32768 and 32767 or it throws OverflowException.
    ''' </summary>
    Public range As Short
    Public start As Integer
    Public nPackage As Short
    Public position As Integer
    Public Sub New(ByRef Mode As Integer, ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef nPackage As Short, ByRef position As Integer)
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
  ''' It has eight fields in the same order as the Mode variant after its first field.
  ''' </summary>
  <ProgId("DraSearchPrimitiveWBZEventArgs_NET.DraSearchPrimitiveWBZEventArgs")>
  Public NotInheritable Class DraSearchPrimitiveWBZEventArgs
    Inherits System.EventArgs
    Public x As Double
    Public y As Double
    Public sel As Integer
    Public locklayer As Integer
    Public range As Short
    Public start As Integer
    Public nPackage As Short
    Public position As Integer
    ''' <summary>
    ''' Passing the Mode variant's nine arguments here does not compile, because the parameter
    ''' counts differ (eight against nine).
    ''' </summary>
    Public Sub New(ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef nPackage As Short, ByRef position As Integer)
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
  ''' It has one Integer field, the same layout as DraWindowNewEventArgs.
  ''' </summary>
  <ProgId("DraShowPopupMenuEventArgs_NET.DraShowPopupMenuEventArgs")>
  Public NotInheritable Class DraShowPopupMenuEventArgs
    Inherits System.EventArgs
    Public nShow As Integer
    Public Sub New(ByRef nShow As Integer)
      Me.nShow = nShow
    End Sub
  End Class

  ''' <summary>
  ''' It has three Double fields copied in x, y, z order.
  ''' </summary>
  <ProgId("DraSetLPEventArgs_NET.DraSetLPEventArgs")>
  Public NotInheritable Class DraSetLPEventArgs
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
  ''' Its result is a String. A handler replaces the reference on this object, and the caller's
  ''' string variable keeps its old reference, which may be Nothing.
  ''' </summary>
  <ProgId("DraSetDimentionTextEventArgs_NET.DraSetDimentionTextEventArgs")>
  Public NotInheritable Class DraSetDimentionTextEventArgs
    Inherits System.EventArgs
    Public value As Double
    Public nRound As Integer
    Public nComma As Integer
    Public nHideZero As Integer
    Public nodec As Integer
    Public Unit As Integer
    Public result As String
    ''' <summary>
    ''' It takes one Double value, five Integers and the result String. With Strict Off, a Double
    ''' passed for one of the Integer slots is rounded half to even on entry.
    ''' </summary>
    Public Sub New(ByRef value As Double, ByRef nRound As Integer, ByRef nComma As Integer, ByRef nHideZero As Integer, ByRef nodec As Integer, ByRef Unit As Integer, ByRef result As String)
      Me.value = value
      Me.nRound = nRound
      Me.nComma = nComma
      Me.nHideZero = nHideZero
      Me.nodec = nodec
      Me.Unit = Unit
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' It holds twelve Integer fields, so any two of the eleven inputs can be swapped in a
  ''' constructor call without a compile error. Its layout matches the non-WBZ class below.
  ''' </summary>
  <ProgId("DraSearchByMultiAttribWBZEventArgs_NET.DraSearchByMultiAttribWBZEventArgs")>
  Public NotInheritable Class DraSearchByMultiAttribWBZEventArgs
    Inherits System.EventArgs
    Public nStart As Integer
    Public atrid As Integer
    Public atrflag As Integer
    Public atrlayer As Integer
    Public AtrSegment As Integer
    Public AtrColor As Integer
    Public AtrLtype As Integer
    Public AtrWidth As Integer
    Public AtrPage As Integer
    Public AtrGroup As Integer
    Public AtrDim As Integer
    Public result As Integer
    ''' <summary>
    ''' The parameter order is the field order: nStart, then atrid through AtrDim, then result.
    ''' Named arguments such as AtrColor:=5 avoid positional mistakes.
    ''' </summary>
    Public Sub New(ByRef nStart As Integer, ByRef atrid As Integer, ByRef atrflag As Integer, ByRef atrlayer As Integer, ByRef AtrSegment As Integer, ByRef AtrColor As Integer, ByRef AtrLtype As Integer, ByRef AtrWidth As Integer, ByRef AtrPage As Integer, ByRef AtrGroup As Integer, ByRef AtrDim As Integer, ByRef result As Integer)
      Me.nStart = nStart
      Me.atrid = atrid
      Me.atrflag = atrflag
      Me.atrlayer = atrlayer
      Me.AtrSegment = AtrSegment
      Me.AtrColor = AtrColor
      Me.AtrLtype = AtrLtype
      Me.AtrWidth = AtrWidth
      Me.AtrPage = AtrPage
      Me.AtrGroup = AtrGroup
      Me.AtrDim = AtrDim
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' It is field-for-field identical to the WBZ variant above, but it is a separate type.
  ''' </summary>
  <ProgId("DraSearchByMultiAttribEventArgs_NET.DraSearchByMultiAttribEventArgs")>
  Public NotInheritable Class DraSearchByMultiAttribEventArgs
    Inherits System.EventArgs
    Public nStart As Integer
    Public atrid As Integer
    Public atrflag As Integer
    Public atrlayer As Integer
    Public AtrSegment As Integer
    Public AtrColor As Integer
    Public AtrLtype As Integer
    Public AtrWidth As Integer
    Public AtrPage As Integer
    Public AtrGroup As Integer
    Public AtrDim As Integer
    Public result As Integer
    Public Sub New(ByRef nStart As Integer, ByRef atrid As Integer, ByRef atrflag As Integer, ByRef atrlayer As Integer, ByRef AtrSegment As Integer, ByRef AtrColor As Integer, ByRef AtrLtype As Integer, ByRef AtrWidth As Integer, ByRef AtrPage As Integer, ByRef AtrGroup As Integer, ByRef AtrDim As Integer, ByRef result As Integer)
      Me.nStart = nStart
      Me.atrid = atrid
      Me.atrflag = atrflag
      Me.atrlayer = atrlayer
      Me.AtrSegment = AtrSegment
      Me.AtrColor = AtrColor
      Me.AtrLtype = AtrLtype
      Me.AtrWidth = AtrWidth
      Me.AtrPage = AtrPage
      Me.AtrGroup = AtrGroup
      Me.AtrDim = AtrDim
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' It has four Integers, in the same order as the non-WBZ class that follows.
  ''' </summary>
  <ProgId("DraSearchByAttribWBZEventArgs_NET.DraSearchByAttribWBZEventArgs")>
  Public NotInheritable Class DraSearchByAttribWBZEventArgs
    Inherits System.EventArgs
    Public AtrMode As Integer
    Public AtrValue As Integer
    Public nStart As Integer
    Public result As Integer
    Public Sub New(ByRef AtrMode As Integer, ByRef AtrValue As Integer, ByRef nStart As Integer, ByRef result As Integer)
      Me.AtrMode = AtrMode
      Me.AtrValue = AtrValue
      Me.nStart = nStart
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' It is the same AtrMode, AtrValue, nStart, result layout as above, as a separate type.
  ''' </summary>
  <ProgId("DraSearchByAttribEventArgs_NET.DraSearchByAttribEventArgs")>
  Public NotInheritable Class DraSearchByAttribEventArgs
    Inherits System.EventArgs
    Public AtrMode As Integer
    Public AtrValue As Integer
    Public nStart As Integer
    Public result As Integer
    Public Sub New(ByRef AtrMode As Integer, ByRef AtrValue As Integer, ByRef nStart As Integer, ByRef result As Integer)
      Me.AtrMode = AtrMode
      Me.AtrValue = AtrValue
      Me.nStart = nStart
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' It carries 59 public fields: 13 Integers, Doubles for two coordinate sets and angles, two
  ''' Strings, and 23 Shorts. Its layout matches DraChangeDataEventArgs exactly.
  ''' </summary>
  <ProgId("DraChangeDataWBZEventArgs_NET.DraChangeDataWBZEventArgs")>
  Public NotInheritable Class DraChangeDataWBZEventArgs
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
    ''' <summary>
    ''' The value may be Nothing; New stores the reference unchanged.
    ''' </summary>
    Public text_Renamed As String
    Public style As Short
    Public genten As Short
    Public cx1 As Double
    Public cy1 As Double
    Public cx2 As Double
    Public cy2 As Double
    Public kaiten As Double
    Public dbl01 As Double
    Public dbl02 As Double
    Public dbl03 As Double
    Public dbl04 As Double
    Public dbl05 As Double
    ''' <summary>
    ''' int01 through int21 are all Short, so each accepts only values from -32768 to 32767, and
    ''' shifting one argument along this run still compiles.
    ''' </summary>
    Public int01 As Short
    Public int02 As Short
    Public int03 As Short
    Public int04 As Short
    Public int05 As Short
    Public int06 As Short
    Public int07 As Short
    Public int08 As Short
    Public int09 As Short
    Public int10 As Short
    Public int11 As Short
    Public int12 As Short
    Public int13 As Short
    Public int14 As Short
    Public int15 As Short
    Public int16 As Short
    Public int17 As Short
    Public int18 As Short
    Public int19 As Short
    Public int20 As Short
    Public int21 As Short
    Public atr01 As String
    ''' <summary>
    ''' All 59 parameters are required and ByRef, and New never assigns one. Under Strict Off,
    ''' passing an Integer of 70000 into any Short slot throws OverflowException during the call.
    ''' </summary>
    Public Sub New(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef h As Double, ByRef t As Double, ByRef r As Double, ByRef sdeg As Double, ByRef edeg As Double, ByRef fillcolor As Integer, ByRef fillrgb As Integer, ByRef text_Renamed As String, ByRef style As Short, ByRef genten As Short, ByRef cx1 As Double, ByRef cy1 As Double, ByRef cx2 As Double, ByRef cy2 As Double, ByRef kaiten As Double, ByRef dbl01 As Double, ByRef dbl02 As Double, ByRef dbl03 As Double, ByRef dbl04 As Double, ByRef dbl05 As Double, ByRef int01 As Short, ByRef int02 As Short, ByRef int03 As Short, ByRef int04 As Short, ByRef int05 As Short, ByRef int06 As Short, ByRef int07 As Short, ByRef int08 As Short, ByRef int09 As Short, ByRef int10 As Short, ByRef int11 As Short, ByRef int12 As Short, ByRef int13 As Short, ByRef int14 As Short, ByRef int15 As Short, ByRef int16 As Short, ByRef int17 As Short, ByRef int18 As Short, ByRef int19 As Short, ByRef int20 As Short, ByRef int21 As Short, ByRef atr01 As String)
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
      Me.dbl01 = dbl01
      Me.dbl02 = dbl02
      Me.dbl03 = dbl03
      Me.dbl04 = dbl04
      Me.dbl05 = dbl05
      Me.int01 = int01
      Me.int02 = int02
      Me.int03 = int03
      Me.int04 = int04
      Me.int05 = int05
      Me.int06 = int06
      Me.int07 = int07
      Me.int08 = int08
      Me.int09 = int09
      Me.int10 = int10
      Me.int11 = int11
      Me.int12 = int12
      Me.int13 = int13
      Me.int14 = int14
      Me.int15 = int15
      Me.int16 = int16
      Me.int17 = int17
      Me.int18 = int18
      Me.int19 = int19
      Me.int20 = int20
      Me.int21 = int21
      Me.atr01 = atr01
    End Sub
  End Class

  ''' <summary>
  ''' It has the same 59 fields in the same order as the WBZ variant above. Changing one layout
  ''' without the other makes them diverge.
  ''' </summary>
  <ProgId("DraChangeDataEventArgs_NET.DraChangeDataEventArgs")>
  Public NotInheritable Class DraChangeDataEventArgs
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
    Public dbl01 As Double
    Public dbl02 As Double
    Public dbl03 As Double
    Public dbl04 As Double
    Public dbl05 As Double
    Public int01 As Short
    Public int02 As Short
    Public int03 As Short
    Public int04 As Short
    Public int05 As Short
    Public int06 As Short
    Public int07 As Short
    Public int08 As Short
    Public int09 As Short
    Public int10 As Short
    Public int11 As Short
    Public int12 As Short
    Public int13 As Short
    Public int14 As Short
    Public int15 As Short
    Public int16 As Short
    Public int17 As Short
    Public int18 As Short
    Public int19 As Short
    Public int20 As Short
    Public int21 As Short
    Public atr01 As String
    ''' <summary>
    ''' Arguments bind by position unless named, so a list built for the WBZ variant also compiles
    ''' here, since the two parameter lists match.
    ''' </summary>
    Public Sub New(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef h As Double, ByRef t As Double, ByRef r As Double, ByRef sdeg As Double, ByRef edeg As Double, ByRef fillcolor As Integer, ByRef fillrgb As Integer, ByRef text_Renamed As String, ByRef style As Short, ByRef genten As Short, ByRef cx1 As Double, ByRef cy1 As Double, ByRef cx2 As Double, ByRef cy2 As Double, ByRef kaiten As Double, ByRef dbl01 As Double, ByRef dbl02 As Double, ByRef dbl03 As Double, ByRef dbl04 As Double, ByRef dbl05 As Double, ByRef int01 As Short, ByRef int02 As Short, ByRef int03 As Short, ByRef int04 As Short, ByRef int05 As Short, ByRef int06 As Short, ByRef int07 As Short, ByRef int08 As Short, ByRef int09 As Short, ByRef int10 As Short, ByRef int11 As Short, ByRef int12 As Short, ByRef int13 As Short, ByRef int14 As Short, ByRef int15 As Short, ByRef int16 As Short, ByRef int17 As Short, ByRef int18 As Short, ByRef int19 As Short, ByRef int20 As Short, ByRef int21 As Short, ByRef atr01 As String)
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
      Me.dbl01 = dbl01
      Me.dbl02 = dbl02
      Me.dbl03 = dbl03
      Me.dbl04 = dbl04
      Me.dbl05 = dbl05
      Me.int01 = int01
      Me.int02 = int02
      Me.int03 = int03
      Me.int04 = int04
      Me.int05 = int05
      Me.int06 = int06
      Me.int07 = int07
      Me.int08 = int08
      Me.int09 = int09
      Me.int10 = int10
      Me.int11 = int11
      Me.int12 = int12
      Me.int13 = int13
      Me.int14 = int14
      Me.int15 = int15
      Me.int16 = int16
      Me.int17 = int17
      Me.int18 = int18
      Me.int19 = int19
      Me.int20 = int20
      Me.int21 = int21
      Me.atr01 = atr01
    End Sub
  End Class

  ''' <summary>
  ''' It has two Integers, the same layout as the non-WBZ class below.
  ''' </summary>
  <ProgId("DraChangeSelectedAtrWBZEventArgs_NET.DraChangeSelectedAtrWBZEventArgs")>
  Public NotInheritable Class DraChangeSelectedAtrWBZEventArgs
    Inherits System.EventArgs
    Public AtrMode As Integer
    Public AtrValue As Integer
    Public Sub New(ByRef AtrMode As Integer, ByRef AtrValue As Integer)
      Me.AtrMode = AtrMode
      Me.AtrValue = AtrValue
    End Sub
  End Class

  ''' <summary>
  ''' It holds the same AtrMode and AtrValue pair as a separate type.
  ''' </summary>
  <ProgId("DraChangeSelectedAtrEventArgs_NET.DraChangeSelectedAtrEventArgs")>
  Public NotInheritable Class DraChangeSelectedAtrEventArgs
    Inherits System.EventArgs
    Public AtrMode As Integer
    Public AtrValue As Integer
    Public Sub New(ByRef AtrMode As Integer, ByRef AtrValue As Integer)
      Me.AtrMode = AtrMode
      Me.AtrValue = AtrValue
    End Sub
  End Class

  ''' <summary>
  ''' It has the same dimno, nStart, result layout as DraSearchTextDimAtrEventArgs, each an Integer.
  ''' </summary>
  <ProgId("DraSearchEntityDimAtrEventArgs_NET.DraSearchEntityDimAtrEventArgs")>
  Public NotInheritable Class DraSearchEntityDimAtrEventArgs
    Inherits System.EventArgs
    Public dimno As Integer
    Public nStart As Integer
    Public result As Integer
    Public Sub New(ByRef dimno As Integer, ByRef nStart As Integer, ByRef result As Integer)
      Me.dimno = dimno
      Me.nStart = nStart
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' It is identical in shape to the entity variant above.
  ''' </summary>
  <ProgId("DraSearchTextDimAtrEventArgs_NET.DraSearchTextDimAtrEventArgs")>
  Public NotInheritable Class DraSearchTextDimAtrEventArgs
    Inherits System.EventArgs
    Public dimno As Integer
    Public nStart As Integer
    Public result As Integer
    Public Sub New(ByRef dimno As Integer, ByRef nStart As Integer, ByRef result As Integer)
      Me.dimno = dimno
      Me.nStart = nStart
      Me.result = result
    End Sub
  End Class

  ''' <summary>
  ''' It has no result field, so any value a handler passes back must go through one of these four
  ''' Integers.
  ''' </summary>
  <ProgId("DraSetSelectFlagByAttribEventArgs_NET.DraSetSelectFlagByAttribEventArgs")>
  Public NotInheritable Class DraSetSelectFlagByAttribEventArgs
    Inherits System.EventArgs
    Public AtrMode As Integer
    Public AtrValue As Integer
    Public Mode As Integer
    Public Draw As Integer
    Public Sub New(ByRef AtrMode As Integer, ByRef AtrValue As Integer, ByRef Mode As Integer, ByRef Draw As Integer)
      Me.AtrMode = AtrMode
      Me.AtrValue = AtrValue
      Me.Mode = Mode
      Me.Draw = Draw
    End Sub
  End Class

  ''' <summary>
  ''' It has the same layout as DraSelectCrossEventArgs and DraSelectWindowEndPointEventArgs, and
  ''' all three are distinct types.
  ''' </summary>
  <ProgId("DraSelectCrossLineEventArgs_NET.DraSelectCrossLineEventArgs")>
  Public NotInheritable Class DraSelectCrossLineEventArgs
    Inherits System.EventArgs
    Public x1 As Double
    Public y1 As Double
    Public x2 As Double
    Public y2 As Double
    Public Mode As Integer
    Public Draw As Integer
    Public result As Integer
    Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef Mode As Integer, ByRef Draw As Integer, ByRef result As Integer)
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
  ''' Its seven fields match the two classes noted above, with result last and holding the caller's
  ''' starting value until a handler writes it.
  ''' </summary>
  <ProgId("DraSelectCrossEventArgs_NET.DraSelectCrossEventArgs")>
  Public NotInheritable Class DraSelectCrossEventArgs
    Inherits System.EventArgs
    Public x1 As Double
    Public y1 As Double
    Public x2 As Double
    Public y2 As Double
    Public Mode As Integer
    Public Draw As Integer
    Public result As Integer
    Public Sub New(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef Mode As Integer, ByRef Draw As Integer, ByRef result As Integer)
      Me.x1 = x1
      Me.y1 = y1
      Me.x2 = x2
      Me.y2 = y2
      Me.Mode = Mode
      Me.Draw = Draw
      Me.result = result
    End Sub
  End Class
End Class
