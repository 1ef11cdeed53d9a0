' Defines the event-argument types that the DraOptCmd500 user control uses to hand data to event
' handlers: dimension, image, overlay, symbol, block, material, text, arrow, polyline and vector
' values. Each nested class derives from EventArgs, cannot be inherited, and holds its data only
' in public mutable fields. A handler can therefore read inputs and overwrite fields such as
' result on the same instance, and any code holding that instance sees the change. Every
' constructor shown takes its values ByRef but only reads them, copying each one into its field in
' declaration order. Every nested class except DraInsertDimEventArgs carries a ProgId attribute,
' which gives it a fixed COM programmatic identifier.
Partial Public Class DraOptCmd500
	Inherits System.Windows.Forms.UserControl
#Region "Event Args for DIM System"

	Partial Public NotInheritable Class DraInsertDimEventArgs
		Inherits EventArgs
		''' <summary>
		''' Holds the values for one dimension insert, as 41 public fields. This is the only class
		''' here without a ProgId attribute, and it is declared Partial, so the same class may
		''' declare further members elsewhere. The fields run from Integer selectors, through Double
		''' coordinates and offsets, to genten, value, text_Renamed, nMakeRefPackage and position.
		''' The constructor takes its arguments in exactly this order.
		''' </summary>
		Public target As Integer
		Public dimid As Integer
		Public dimflag As Integer
		Public dimflag2 As Integer
		Public arrowstyle1 As Integer
		Public arrowdir1 As Integer
		Public arrowstyle2 As Integer
		Public arrowdir2 As Integer
		Public textpos As Integer
		Public dimno As Integer
		''' <summary>
		''' Coordinates come in x/y pairs: xdim1/ydim1, xdim2/ydim2, xext1/yext1, xext2/yext2 and
		''' xdim0/ydim0. All ten are Double, so swapping two of them in a constructor call compiles
		''' without error and stores a wrong point.
		''' </summary>
		Public xdim1 As Double
		Public ydim1 As Double
		Public xdim2 As Double
		Public ydim2 As Double
		Public xext1 As Double
		Public yext1 As Double
		Public xext2 As Double
		Public yext2 As Double
		Public xdim0 As Double
		Public ydim0 As Double
		Public dimext1 As Double
		Public dimext2 As Double
		Public ext1offset As Double
		Public ext2offset As Double
		Public ext1ext As Double
		Public ext2ext As Double
		''' <summary>
		''' The four arrow values are stored in the order s1arr1, s2arr1, s1arr2, s2arr2. Keep that
		''' order if a field is renamed, because the constructor parameters follow it one for one.
		''' </summary>
		Public s1arr1 As Double
		Public s2arr1 As Double
		Public s1arr2 As Double
		Public s2arr2 As Double
		Public textoffset As Double
		Public rotate As Double
		Public oblique As Double
		Public xtext As Double
		Public ytext As Double
		Public rtext As Double
		''' <summary>
		''' genten is an Integer among Double neighbours. Its constructor parameter is also Integer,
		''' so the two types must be changed together.
		''' </summary>
		Public genten As Integer
		Public value As Double
		''' <summary>
		''' Holds whatever String reference the caller passed. Nothing here trims, copies or
		''' replaces Nothing, so a Nothing argument stays Nothing in this field.
		''' </summary>
		Public text_Renamed As String
		Public nMakeRefPackage As Integer
		Public position As Integer
		''' <summary>
		''' Takes 41 arguments, all ByRef, and only reads them, so building the object never changes
		''' the caller's variables. Many neighbouring parameters share a type, for example
		''' twenty-six Doubles from xdim1 to s2arr2. Arguments shifted by one position within such a
		''' run still compile and land in the wrong fields.
		''' </summary>
		Public Sub New(ByRef target As Integer, ByRef dimid As Integer, ByRef dimflag As Integer, ByRef dimflag2 As Integer, ByRef arrowstyle1 As Integer, ByRef arrowdir1 As Integer, ByRef arrowstyle2 As Integer, ByRef arrowdir2 As Integer, ByRef textpos As Integer, ByRef dimno As Integer, ByRef xdim1 As Double, ByRef ydim1 As Double, ByRef xdim2 As Double, ByRef ydim2 As Double, ByRef xext1 As Double, ByRef yext1 As Double, ByRef xext2 As Double, ByRef yext2 As Double, ByRef xdim0 As Double, ByRef ydim0 As Double, ByRef dimext1 As Double, ByRef dimext2 As Double, ByRef ext1offset As Double, ByRef ext2offset As Double, ByRef ext1ext As Double, ByRef ext2ext As Double, ByRef s1arr1 As Double, ByRef s2arr1 As Double, ByRef s1arr2 As Double, ByRef s2arr2 As Double, ByRef textoffset As Double, ByRef rotate As Double, ByRef oblique As Double, ByRef xtext As Double, ByRef ytext As Double, ByRef rtext As Double, ByRef genten As Integer, ByRef value As Double, ByRef text_Renamed As String, ByRef nMakeRefPackage As Integer, ByRef position As Integer)
			' Me. is needed on each of these lines because every parameter has the same name as
			' its field. Without it, the line would assign the parameter to itself and leave the
			' field at its default of 0 or Nothing.
			Me.target = target
			Me.dimid = dimid
			Me.dimflag = dimflag
			Me.dimflag2 = dimflag2
			Me.arrowstyle1 = arrowstyle1
			Me.arrowdir1 = arrowdir1
			Me.arrowstyle2 = arrowstyle2
			Me.arrowdir2 = arrowdir2
			Me.textpos = textpos
			Me.dimno = dimno
			Me.xdim1 = xdim1
			Me.ydim1 = ydim1
			Me.xdim2 = xdim2
			Me.ydim2 = ydim2
			Me.xext1 = xext1
			Me.yext1 = yext1
			Me.xext2 = xext2
			Me.yext2 = yext2
			Me.xdim0 = xdim0
			Me.ydim0 = ydim0
			Me.dimext1 = dimext1
			Me.dimext2 = dimext2
			Me.ext1offset = ext1offset
			Me.ext2offset = ext2offset
			Me.ext1ext = ext1ext
			Me.ext2ext = ext2ext
			Me.s1arr1 = s1arr1
			Me.s2arr1 = s2arr1
			Me.s1arr2 = s1arr2
			Me.s2arr2 = s2arr2
			Me.textoffset = textoffset
			Me.rotate = rotate
			Me.oblique = oblique
			Me.xtext = xtext
			Me.ytext = ytext
			Me.rtext = rtext
			Me.genten = genten
			Me.value = value
			Me.text_Renamed = text_Renamed
			Me.nMakeRefPackage = nMakeRefPackage
			' position is assigned last, matching its place as the final parameter. All 41 fields
			' are set, so none keeps its default after construction.
			Me.position = position
		End Sub
	End Class

#End Region

#Region "Event Args for Image System"

	''' <summary>
	''' Carries an image insert: target, the Path string, four Integers from imageid to maskrgb, the
	''' point x0/y0/z0, xscale, yscale, zrotate and position. The ProgId attribute fixes the COM
	''' programmatic identifier, so renaming the class does not change the name COM clients use to
	''' find it.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraInsertImageEventArgs_NET.DraInsertImageEventArgs")> Public NotInheritable Class DraInsertImageEventArgs
		Inherits EventArgs
		Public target As Integer
		Public Path As String
		Public imageid As Integer
		Public imageflag As Integer
		Public tp As Integer
		Public maskrgb As Integer
		Public x0 As Double
		Public y0 As Double
		Public z0 As Double
		Public xscale As Double
		Public yscale As Double
		''' <summary>
		''' Only a z rotation and two scales are held here. The overlay and symbol classes below add
		''' zscale and x and y rotations.
		''' </summary>
		Public zrotate As Double
		Public position As Integer
		''' <summary>
		''' Thirteen ByRef parameters are copied one for one into the fields of the same name. Path
		''' is stored as passed, so Nothing passes through unchanged.
		''' </summary>
		Public Sub New(ByRef target As Integer, ByRef Path As String, ByRef imageid As Integer, ByRef imageflag As Integer, ByRef tp As Integer, ByRef maskrgb As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xscale As Double, ByRef yscale As Double, ByRef zrotate As Double, ByRef position As Integer)
			Me.target = target
			Me.Path = Path
			Me.imageid = imageid
			Me.imageflag = imageflag
			Me.tp = tp
			Me.maskrgb = maskrgb
			Me.x0 = x0
			Me.y0 = y0
			Me.z0 = z0
			Me.xscale = xscale
			Me.yscale = yscale
			Me.zrotate = zrotate
			Me.position = position
		End Sub
	End Class

#End Region

#Region "Event Args for Overlay System"

	''' <summary>
	''' Has the same field layout as DraInsertSymbolEventArgs, except that olayid, olayflag and
	''' olaylayer stand where that class has symid, symflag and symlayer. The two classes share no
	''' code, so a change to one layout must be repeated by hand in the other.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraInsertOverlayEventArgs_NET.DraInsertOverlayEventArgs")> Public NotInheritable Class DraInsertOverlayEventArgs
		Inherits EventArgs
		Public target As Integer
		Public Path As String
		Public olayid As Integer
		Public olayflag As Integer
		Public olaylayer As Integer
		Public x0 As Double
		Public y0 As Double
		Public z0 As Double
		Public xscale As Double
		Public yscale As Double
		''' <summary>
		''' There is one scale and one rotation per axis, each stored separately. Nothing here
		''' checks for a zero scale or brings an angle into a range.
		''' </summary>
		Public zscale As Double
		Public xrotate As Double
		Public yrotate As Double
		Public zrotate As Double
		Public position As Integer
		''' <summary>
		''' Fifteen parameters are copied in field order. Because nine of them are consecutive
		''' Doubles, a caller mixing up the scale and rotation triples would still compile.
		''' </summary>
		Public Sub New(ByRef target As Integer, ByRef Path As String, ByRef olayid As Integer, ByRef olayflag As Integer, ByRef olaylayer As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xscale As Double, ByRef yscale As Double, ByRef zscale As Double, ByRef xrotate As Double, ByRef yrotate As Double, ByRef zrotate As Double, ByRef position As Integer)
			Me.target = target
			Me.Path = Path
			Me.olayid = olayid
			Me.olayflag = olayflag
			Me.olaylayer = olaylayer
			Me.x0 = x0
			Me.y0 = y0
			Me.z0 = z0
			Me.xscale = xscale
			Me.yscale = yscale
			Me.zscale = zscale
			Me.xrotate = xrotate
			Me.yrotate = yrotate
			Me.zrotate = zrotate
			Me.position = position
		End Sub
	End Class

#End Region

#Region "Event Args for Symbol System"

	''' <summary>
	''' Holds the same fifteen values as DraInsertOverlayEventArgs, under sym-prefixed names for the
	''' id, flag and layer fields. It has its own ProgId, so COM clients can tell the two request
	''' types apart.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraInsertSymbolEventArgs_NET.DraInsertSymbolEventArgs")> Public NotInheritable Class DraInsertSymbolEventArgs
		Inherits EventArgs
		Public target As Integer
		Public Path As String
		Public symid As Integer
		Public symflag As Integer
		Public symlayer As Integer
		Public x0 As Double
		Public y0 As Double
		Public z0 As Double
		Public xscale As Double
		Public yscale As Double
		Public zscale As Double
		Public xrotate As Double
		Public yrotate As Double
		Public zrotate As Double
		Public position As Integer
		''' <summary>
		''' Copies each parameter into the field of the same name. Me. distinguishes the field from
		''' the parameter on every line.
		''' </summary>
		Public Sub New(ByRef target As Integer, ByRef Path As String, ByRef symid As Integer, ByRef symflag As Integer, ByRef symlayer As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xscale As Double, ByRef yscale As Double, ByRef zscale As Double, ByRef xrotate As Double, ByRef yrotate As Double, ByRef zrotate As Double, ByRef position As Integer)
			Me.target = target
			Me.Path = Path
			Me.symid = symid
			Me.symflag = symflag
			Me.symlayer = symlayer
			Me.x0 = x0
			Me.y0 = y0
			Me.z0 = z0
			Me.xscale = xscale
			Me.yscale = yscale
			Me.zscale = zscale
			Me.xrotate = xrotate
			Me.yrotate = yrotate
			Me.zrotate = zrotate
			Me.position = position
		End Sub
	End Class

#End Region

#Region "Event Args for MED"

	''' <summary>
	''' Holds the same values as DraSetEllipseEventArgs plus s and e. In both the field list and the
	''' constructor, s and e sit between rotate and takasa.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraSetEArcEventArgs_NET.DraSetEArcEventArgs")> Public NotInheritable Class DraSetEArcEventArgs
		Inherits EventArgs
		Public target As Integer
		Public x As Double
		Public y As Double
		Public xr As Double
		Public yr As Double
		Public rotate As Double
		''' <summary>
		''' s and e are Doubles stored as given. Nothing here orders them or brings them into a
		''' range.
		''' </summary>
		Public s As Double
		Public e As Double
		Public takasa As Double
		Public atumi As Double
		Public position As Integer
		''' <summary>
		''' Takes eleven parameters. Because s and e come before takasa and atumi, a call written
		''' for the ellipse class with two extra values added at the end would shift takasa and
		''' atumi into s and e without any compile error.
		''' </summary>
		Public Sub New(ByRef target As Integer, ByRef x As Double, ByRef y As Double, ByRef xr As Double, ByRef yr As Double, ByRef rotate As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
			Me.target = target
			Me.x = x
			Me.y = y
			Me.xr = xr
			Me.yr = yr
			Me.rotate = rotate
			Me.s = s
			Me.e = e
			Me.takasa = takasa
			Me.atumi = atumi
			Me.position = position
		End Sub
	End Class

	''' <summary>
	''' Holds target, a point x/y, xr and yr, rotate, takasa, atumi and position, all stored as
	''' passed.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraSetEllipseEventArgs_NET.DraSetEllipseEventArgs")> Public NotInheritable Class DraSetEllipseEventArgs
		Inherits EventArgs
		Public target As Integer
		Public x As Double
		Public y As Double
		Public xr As Double
		Public yr As Double
		Public rotate As Double
		Public takasa As Double
		Public atumi As Double
		Public position As Integer
		''' <summary>
		''' Takes nine parameters, each copied into the field of the same name.
		''' </summary>
		Public Sub New(ByRef target As Integer, ByRef x As Double, ByRef y As Double, ByRef xr As Double, ByRef yr As Double, ByRef rotate As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
			Me.target = target
			Me.x = x
			Me.y = y
			Me.xr = xr
			Me.yr = yr
			Me.rotate = rotate
			Me.takasa = takasa
			Me.atumi = atumi
			Me.position = position
		End Sub
	End Class

#End Region

#Region "Event Args for GetSetData"

	''' <summary>
	''' A general carrier with thirteen named Integer fields, then 24 numbered Integer slots, 18
	''' numbered Double slots and 4 numbered String slots. This class gives the numbered slots no
	''' meaning of its own. getset is stored like any other value, and nothing here branches on it.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraGetSetDataEventArgs_NET.DraGetSetDataEventArgs")> Public NotInheritable Class DraGetSetDataEventArgs
		Inherits EventArgs
		Public getset As Integer
		Public no As Integer
		Public id As Integer
		Public flag As Integer
		Public layer As Integer
		Public color As Integer
		Public ltype As Integer
		Public width_Renamed As Integer
		Public page As Integer
		Public ndata As Integer
		Public Group As Integer
		Public undo As Integer
		Public dimension As Integer
		''' <summary>
		''' IntValue01 to IntValue24 are filled from constructor parameters l01 to l24, slot for
		''' slot by number.
		''' </summary>
		Public IntValue01 As Integer
		Public IntValue02 As Integer
		Public IntValue03 As Integer
		Public IntValue04 As Integer
		Public IntValue05 As Integer
		Public IntValue06 As Integer
		Public IntValue07 As Integer
		Public IntValue08 As Integer
		Public IntValue09 As Integer
		Public IntValue10 As Integer
		Public IntValue11 As Integer
		Public IntValue12 As Integer
		Public IntValue13 As Integer
		Public IntValue14 As Integer
		Public IntValue15 As Integer
		Public IntValue16 As Integer
		Public IntValue17 As Integer
		Public IntValue18 As Integer
		Public IntValue19 As Integer
		Public IntValue20 As Integer
		Public IntValue21 As Integer
		Public IntValue22 As Integer
		Public IntValue23 As Integer
		Public IntValue24 As Integer
		''' <summary>
		''' DoubleValue01 to DoubleValue18 are filled from d01 to d18, matched by number.
		''' </summary>
		Public DoubleValue01 As Double
		Public DoubleValue02 As Double
		Public DoubleValue03 As Double
		Public DoubleValue04 As Double
		Public DoubleValue05 As Double
		Public DoubleValue06 As Double
		Public DoubleValue07 As Double
		Public DoubleValue08 As Double
		Public DoubleValue09 As Double
		Public DoubleValue10 As Double
		Public DoubleValue11 As Double
		Public DoubleValue12 As Double
		Public DoubleValue13 As Double
		Public DoubleValue14 As Double
		Public DoubleValue15 As Double
		Public DoubleValue16 As Double
		Public DoubleValue17 As Double
		Public DoubleValue18 As Double
		''' <summary>
		''' StringValue01 to StringValue04 are filled from s01 to s04 and stored as passed,
		''' including Nothing.
		''' </summary>
		Public StringValue01 As String
		Public StringValue02 As String
		Public StringValue03 As String
		Public StringValue04 As String
		''' <summary>
		''' Takes 59 ByRef arguments: 13 named, then 24 Integers, 18 Doubles and 4 Strings. Within
		''' each block the types are the same, so an argument placed one position late still
		''' compiles. For example, the value meant for l05 would then end up in IntValue06.
		''' </summary>
		Public Sub New(ByRef getset As Integer, ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef l01 As Integer, ByRef l02 As Integer, ByRef l03 As Integer, ByRef l04 As Integer, ByRef l05 As Integer, ByRef l06 As Integer, ByRef l07 As Integer, ByRef l08 As Integer, ByRef l09 As Integer, ByRef l10 As Integer, ByRef l11 As Integer, ByRef l12 As Integer, ByRef l13 As Integer, ByRef l14 As Integer, ByRef l15 As Integer, ByRef l16 As Integer, ByRef l17 As Integer, ByRef l18 As Integer, ByRef l19 As Integer, ByRef l20 As Integer, ByRef l21 As Integer, ByRef l22 As Integer, ByRef l23 As Integer, ByRef l24 As Integer, ByRef d01 As Double, ByRef d02 As Double, ByRef d03 As Double, ByRef d04 As Double, ByRef d05 As Double, ByRef d06 As Double, ByRef d07 As Double, ByRef d08 As Double, ByRef d09 As Double, ByRef d10 As Double, ByRef d11 As Double, ByRef d12 As Double, ByRef d13 As Double, ByRef d14 As Double, ByRef d15 As Double, ByRef d16 As Double, ByRef d17 As Double, ByRef d18 As Double, ByRef s01 As String, ByRef s02 As String, ByRef s03 As String, ByRef s04 As String)
			Me.getset = getset
			Me.no = no
			Me.id = id
			Me.flag = flag
			Me.layer = layer
			Me.color = color
			Me.ltype = ltype
			Me.width_Renamed = width_Renamed
			Me.page = page
			Me.ndata = ndata
			Me.Group = Group
			Me.undo = undo
			Me.dimension = dimension
			' The parameter names here (l01 and the rest) differ from the field names, so these
			' lines would work without Me. The named fields above do need Me.
			Me.IntValue01 = l01
			Me.IntValue02 = l02
			Me.IntValue03 = l03
			Me.IntValue04 = l04
			Me.IntValue05 = l05
			Me.IntValue06 = l06
			Me.IntValue07 = l07
			Me.IntValue08 = l08
			Me.IntValue09 = l09
			Me.IntValue10 = l10
			Me.IntValue11 = l11
			Me.IntValue12 = l12
			Me.IntValue13 = l13
			Me.IntValue14 = l14
			Me.IntValue15 = l15
			Me.IntValue16 = l16
			Me.IntValue17 = l17
			Me.IntValue18 = l18
			Me.IntValue19 = l19
			Me.IntValue20 = l20
			Me.IntValue21 = l21
			Me.IntValue22 = l22
			Me.IntValue23 = l23
			Me.IntValue24 = l24
			Me.DoubleValue01 = d01
			Me.DoubleValue02 = d02
			Me.DoubleValue03 = d03
			Me.DoubleValue04 = d04
			Me.DoubleValue05 = d05
			Me.DoubleValue06 = d06
			Me.DoubleValue07 = d07
			Me.DoubleValue08 = d08
			Me.DoubleValue09 = d09
			Me.DoubleValue10 = d10
			Me.DoubleValue11 = d11
			Me.DoubleValue12 = d12
			Me.DoubleValue13 = d13
			Me.DoubleValue14 = d14
			Me.DoubleValue15 = d15
			Me.DoubleValue16 = d16
			Me.DoubleValue17 = d17
			Me.DoubleValue18 = d18
			Me.StringValue01 = s01
			Me.StringValue02 = s02
			Me.StringValue03 = s03
			Me.StringValue04 = s04
		End Sub
	End Class

#End Region

#Region "Event Args for BlockDef"

	''' <summary>
	''' Holds blockName, an insertion point x0/y0/z0, two scales, one rotation and an Integer
	''' result. result is a plain public field, so a value a handler writes there stays on this
	''' instance after the handler returns.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraInsertBlockEventArgs_NET.DraInsertBlockEventArgs")> Public NotInheritable Class DraInsertBlockEventArgs
		Inherits EventArgs
		Public blockName As String
		Public x0 As Double
		Public y0 As Double
		Public z0 As Double
		Public xscale As Double
		Public yscale As Double
		Public rotate As Double
		''' <summary>
		''' result starts with whatever value the caller passed to the constructor, not with a fixed
		''' value.
		''' </summary>
		Public result As Integer
		Public Sub New(ByRef blockName As String, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xscale As Double, ByRef yscale As Double, ByRef rotate As Double, ByRef result As Integer)
			Me.blockName = blockName
			Me.x0 = x0
			Me.y0 = y0
			Me.z0 = z0
			Me.xscale = xscale
			Me.yscale = yscale
			Me.rotate = rotate
			Me.result = result
		End Sub
	End Class

	''' <summary>
	''' Holds Name_Renamed, a point x/y/z, an Integer n3D and an Integer result, all copied from the
	''' constructor.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraRegisterBlockSelectedDataEventArgs_NET.DraRegisterBlockSelectedDataEventArgs")> Public NotInheritable Class DraRegisterBlockSelectedDataEventArgs
		Inherits EventArgs
		Public Name_Renamed As String
		Public x As Double
		Public y As Double
		Public z As Double
		Public n3D As Integer
		Public result As Integer
		Public Sub New(ByRef Name_Renamed As String, ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef n3D As Integer, ByRef result As Integer)
			Me.Name_Renamed = Name_Renamed
			Me.x = x
			Me.y = y
			Me.z = z
			Me.n3D = n3D
			Me.result = result
		End Sub
	End Class

	''' <summary>
	''' Holds getset, n, Name_Renamed, and two triples of Double bounds.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraBlockDEFEventArgs_NET.DraBlockDEFEventArgs")> Public NotInheritable Class DraBlockDEFEventArgs
		Inherits EventArgs
		Public getset As Integer
		Public n As Integer
		Public Name_Renamed As String
		''' <summary>
		''' xmax, ymax, zmax, xmin, ymin and zmin are stored exactly as passed. Nothing here checks
		''' or swaps them, so a max below its min is kept as is.
		''' </summary>
		Public xmax As Double
		Public ymax As Double
		Public zmax As Double
		Public xmin As Double
		Public ymin As Double
		Public zmin As Double
		''' <summary>
		''' The three max values come before the three min values. All six are Double, so a caller
		''' that supplies the mins first swaps the bounds without any compile error.
		''' </summary>
		Public Sub New(ByRef getset As Integer, ByRef n As Integer, ByRef Name_Renamed As String, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double)
			Me.getset = getset
			Me.n = n
			Me.Name_Renamed = Name_Renamed
			Me.xmax = xmax
			Me.ymax = ymax
			Me.zmax = zmax
			Me.xmin = xmin
			Me.ymin = ymin
			Me.zmin = zmin
		End Sub
	End Class

#End Region

#Region "Event Args for Text"

	''' <summary>
	''' Holds nTextPos and four points, x1/y1 through x4/y4, in that order. Nothing here checks
	''' their order or shape.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraGetTextCornerEventArgs_NET.DraGetTextCornerEventArgs")> Public NotInheritable Class DraGetTextCornerEventArgs
		Inherits EventArgs
		Public nTextPos As Integer
		Public x1 As Double
		Public y1 As Double
		Public x2 As Double
		Public y2 As Double
		Public x3 As Double
		Public y3 As Double
		Public x4 As Double
		Public y4 As Double
		''' <summary>
		''' Takes nine parameters, copied in declaration order.
		''' </summary>
		Public Sub New(ByRef nTextPos As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef x4 As Double, ByRef y4 As Double)
			Me.nTextPos = nTextPos
			Me.x1 = x1
			Me.y1 = y1
			Me.x2 = x2
			Me.y2 = y2
			Me.x3 = x3
			Me.y3 = y3
			Me.x4 = x4
			Me.y4 = y4
		End Sub
	End Class
#End Region

#Region "Event Args for OptCmd.bas"

	''' <summary>
	''' The smallest command carrier here: an Integer nID, two Integer parameters para1 and para2,
	''' and an Integer result, all set from the constructor.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraSimpleCommandEventArgs_NET.DraSimpleCommandEventArgs")> Public NotInheritable Class DraSimpleCommandEventArgs
		Inherits EventArgs
		Public nID As Integer
		Public para1 As Integer
		Public para2 As Integer
		Public result As Integer
		Public Sub New(ByRef nID As Integer, ByRef para1 As Integer, ByRef para2 As Integer, ByRef result As Integer)
			Me.nID = nID
			Me.para1 = para1
			Me.para2 = para2
			Me.result = result
		End Sub
	End Class

	''' <summary>
	''' Holds only an Integer no and an Integer result.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraNewMaterialEventArgs_NET.DraNewMaterialEventArgs")> Public NotInheritable Class DraNewMaterialEventArgs
		Inherits EventArgs
		Public no As Integer
		Public result As Integer
		Public Sub New(ByRef no As Integer, ByRef result As Integer)
			Me.no = no
			Me.result = result
		End Sub
	End Class

	''' <summary>
	''' Holds 44 fields: 16 scalar settings, then four groups of seven (tex, alpha, bump, reflect).
	''' Each group has an enable Integer, a path String, width, height, two sphere values and a
	''' flag. DraGetMaterialEventArgs declares the same list in the same order, so a change here
	''' should be repeated there to keep names and types matching.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraSetMaterialEventArgs_NET.DraSetMaterialEventArgs")> Public NotInheritable Class DraSetMaterialEventArgs
		Inherits EventArgs
		Public n As Integer
		Public flag As Integer
		Public Name_Renamed As String
		Public Diffuse As Integer
		Public Specular As Integer
		Public SpecularPow As Double
		''' <summary>
		''' Diffuse, Specular and Emission are Integers, while SpecularPow, Ambient, Permeate,
		''' Reflect and Refract are Doubles. A fractional value cannot reach the Integer fields
		''' unless it is converted before the call.
		''' </summary>
		Public Ambient As Double
		Public Emission As Integer
		Public Permeate As Double
		Public Reflect As Double
		Public nShadow As Integer
		Public Refract As Double
		''' <summary>
		''' rotate is an Integer here, while several other classes in this control declare rotate as
		''' Double.
		''' </summary>
		Public rotate As Integer
		Public OrgCoordX As Double
		Public OrgCoordY As Double
		Public OrgCoordZ As Double
		''' <summary>
		''' Each group of seven starts with its enable Integer. The enable value is stored like the
		''' rest, and nothing here clears the other fields of the group when it is 0.
		''' </summary>
		Public nTexEnable As Integer
		Public texPath As String
		Public texWidth As Double
		Public texHeight As Double
		Public texSphereX As Double
		Public texSphereY As Double
		Public texFlag As Integer
		Public nAlphaEnable As Integer
		Public alphaPath As String
		Public alphaWidth As Double
		Public alphaHeight As Double
		Public alphaSphereX As Double
		Public alphaSphereY As Double
		Public alphaFlag As Integer
		Public nBumpEnable As Integer
		Public bumpPath As String
		Public bumpWidth As Double
		Public bumpHeight As Double
		Public bumpSphereX As Double
		Public bumpSphereY As Double
		Public bumpFlag As Integer
		Public nReflectEnable As Integer
		Public reflectPath As String
		Public reflectWidth As Double
		Public reflectHeight As Double
		Public reflectSphereX As Double
		Public reflectSphereY As Double
		Public reflectFlag As Integer
		''' <summary>
		''' Takes 44 ByRef parameters, copied in declaration order. The four texture groups have the
		''' same shape, so swapping two whole groups in a call would compile and, for example, store
		''' the bump settings in the alpha fields.
		''' </summary>
		Public Sub New(ByRef n As Integer, ByRef flag As Integer, ByRef Name_Renamed As String, ByRef Diffuse As Integer, ByRef Specular As Integer, ByRef SpecularPow As Double, ByRef Ambient As Double, ByRef Emission As Integer, ByRef Permeate As Double, ByRef Reflect As Double, ByRef nShadow As Integer, ByRef Refract As Double, ByRef rotate As Integer, ByRef OrgCoordX As Double, ByRef OrgCoordY As Double, ByRef OrgCoordZ As Double, ByRef nTexEnable As Integer, ByRef texPath As String, ByRef texWidth As Double, ByRef texHeight As Double, ByRef texSphereX As Double, ByRef texSphereY As Double, ByRef texFlag As Integer, ByRef nAlphaEnable As Integer, ByRef alphaPath As String, ByRef alphaWidth As Double, ByRef alphaHeight As Double, ByRef alphaSphereX As Double, ByRef alphaSphereY As Double, ByRef alphaFlag As Integer, ByRef nBumpEnable As Integer, ByRef bumpPath As String, ByRef bumpWidth As Double, ByRef bumpHeight As Double, ByRef bumpSphereX As Double, ByRef bumpSphereY As Double, ByRef bumpFlag As Integer, ByRef nReflectEnable As Integer, ByRef reflectPath As String, ByRef reflectWidth As Double, ByRef reflectHeight As Double, ByRef reflectSphereX As Double, ByRef reflectSphereY As Double, ByRef reflectFlag As Integer)
			Me.n = n
			Me.flag = flag
			Me.Name_Renamed = Name_Renamed
			Me.Diffuse = Diffuse
			Me.Specular = Specular
			Me.SpecularPow = SpecularPow
			Me.Ambient = Ambient
			Me.Emission = Emission
			Me.Permeate = Permeate
			Me.Reflect = Reflect
			Me.nShadow = nShadow
			Me.Refract = Refract
			Me.rotate = rotate
			Me.OrgCoordX = OrgCoordX
			Me.OrgCoordY = OrgCoordY
			Me.OrgCoordZ = OrgCoordZ
			Me.nTexEnable = nTexEnable
			Me.texPath = texPath
			Me.texWidth = texWidth
			Me.texHeight = texHeight
			Me.texSphereX = texSphereX
			Me.texSphereY = texSphereY
			Me.texFlag = texFlag
			Me.nAlphaEnable = nAlphaEnable
			Me.alphaPath = alphaPath
			Me.alphaWidth = alphaWidth
			Me.alphaHeight = alphaHeight
			Me.alphaSphereX = alphaSphereX
			Me.alphaSphereY = alphaSphereY
			Me.alphaFlag = alphaFlag
			Me.nBumpEnable = nBumpEnable
			Me.bumpPath = bumpPath
			Me.bumpWidth = bumpWidth
			Me.bumpHeight = bumpHeight
			Me.bumpSphereX = bumpSphereX
			Me.bumpSphereY = bumpSphereY
			Me.bumpFlag = bumpFlag
			Me.nReflectEnable = nReflectEnable
			Me.reflectPath = reflectPath
			Me.reflectWidth = reflectWidth
			Me.reflectHeight = reflectHeight
			Me.reflectSphereX = reflectSphereX
			Me.reflectSphereY = reflectSphereY
			Me.reflectFlag = reflectFlag
		End Sub
	End Class

	''' <summary>
	''' Has the same 44 fields and constructor order as DraSetMaterialEventArgs. Every field is
	''' public and writable, so a handler can fill them in, and the values can be read from the same
	''' instance afterwards.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraGetMaterialEventArgs_NET.DraGetMaterialEventArgs")> Public NotInheritable Class DraGetMaterialEventArgs
		Inherits EventArgs
		Public n As Integer
		Public flag As Integer
		Public Name_Renamed As String
		Public Diffuse As Integer
		Public Specular As Integer
		Public SpecularPow As Double
		Public Ambient As Double
		Public Emission As Integer
		Public Permeate As Double
		Public Reflect As Double
		Public nShadow As Integer
		Public Refract As Double
		Public rotate As Integer
		Public OrgCoordX As Double
		Public OrgCoordY As Double
		Public OrgCoordZ As Double
		Public nTexEnable As Integer
		Public texPath As String
		Public texWidth As Double
		Public texHeight As Double
		Public texSphereX As Double
		Public texSphereY As Double
		Public texFlag As Integer
		Public nAlphaEnable As Integer
		Public alphaPath As String
		Public alphaWidth As Double
		Public alphaHeight As Double
		Public alphaSphereX As Double
		Public alphaSphereY As Double
		Public alphaFlag As Integer
		Public nBumpEnable As Integer
		Public bumpPath As String
		Public bumpWidth As Double
		Public bumpHeight As Double
		Public bumpSphereX As Double
		Public bumpSphereY As Double
		Public bumpFlag As Integer
		Public nReflectEnable As Integer
		Public reflectPath As String
		Public reflectWidth As Double
		Public reflectHeight As Double
		Public reflectSphereX As Double
		Public reflectSphereY As Double
		Public reflectFlag As Integer
		''' <summary>
		''' The parameter order matches DraSetMaterialEventArgs, so one argument list written for
		''' either class fits both.
		''' </summary>
		Public Sub New(ByRef n As Integer, ByRef flag As Integer, ByRef Name_Renamed As String, ByRef Diffuse As Integer, ByRef Specular As Integer, ByRef SpecularPow As Double, ByRef Ambient As Double, ByRef Emission As Integer, ByRef Permeate As Double, ByRef Reflect As Double, ByRef nShadow As Integer, ByRef Refract As Double, ByRef rotate As Integer, ByRef OrgCoordX As Double, ByRef OrgCoordY As Double, ByRef OrgCoordZ As Double, ByRef nTexEnable As Integer, ByRef texPath As String, ByRef texWidth As Double, ByRef texHeight As Double, ByRef texSphereX As Double, ByRef texSphereY As Double, ByRef texFlag As Integer, ByRef nAlphaEnable As Integer, ByRef alphaPath As String, ByRef alphaWidth As Double, ByRef alphaHeight As Double, ByRef alphaSphereX As Double, ByRef alphaSphereY As Double, ByRef alphaFlag As Integer, ByRef nBumpEnable As Integer, ByRef bumpPath As String, ByRef bumpWidth As Double, ByRef bumpHeight As Double, ByRef bumpSphereX As Double, ByRef bumpSphereY As Double, ByRef bumpFlag As Integer, ByRef nReflectEnable As Integer, ByRef reflectPath As String, ByRef reflectWidth As Double, ByRef reflectHeight As Double, ByRef reflectSphereX As Double, ByRef reflectSphereY As Double, ByRef reflectFlag As Integer)
			Me.n = n
			Me.flag = flag
			Me.Name_Renamed = Name_Renamed
			Me.Diffuse = Diffuse
			Me.Specular = Specular
			Me.SpecularPow = SpecularPow
			Me.Ambient = Ambient
			Me.Emission = Emission
			Me.Permeate = Permeate
			Me.Reflect = Reflect
			Me.nShadow = nShadow
			Me.Refract = Refract
			Me.rotate = rotate
			Me.OrgCoordX = OrgCoordX
			Me.OrgCoordY = OrgCoordY
			Me.OrgCoordZ = OrgCoordZ
			Me.nTexEnable = nTexEnable
			Me.texPath = texPath
			Me.texWidth = texWidth
			Me.texHeight = texHeight
			Me.texSphereX = texSphereX
			Me.texSphereY = texSphereY
			Me.texFlag = texFlag
			Me.nAlphaEnable = nAlphaEnable
			Me.alphaPath = alphaPath
			Me.alphaWidth = alphaWidth
			Me.alphaHeight = alphaHeight
			Me.alphaSphereX = alphaSphereX
			Me.alphaSphereY = alphaSphereY
			Me.alphaFlag = alphaFlag
			Me.nBumpEnable = nBumpEnable
			Me.bumpPath = bumpPath
			Me.bumpWidth = bumpWidth
			Me.bumpHeight = bumpHeight
			Me.bumpSphereX = bumpSphereX
			Me.bumpSphereY = bumpSphereY
			Me.bumpFlag = bumpFlag
			Me.nReflectEnable = nReflectEnable
			Me.reflectPath = reflectPath
			Me.reflectWidth = reflectWidth
			Me.reflectHeight = reflectHeight
			Me.reflectSphereX = reflectSphereX
			Me.reflectSphereY = reflectSphereY
			Me.reflectFlag = reflectFlag
		End Sub
	End Class

	''' <summary>
	''' Holds two Double triples, cx/cy/cz and nx/ny/nz, plus the Integers nDraw and result. Both
	''' triples are stored as passed, with no scaling or checks.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraDrawNormalArrowEventArgs_NET.DraDrawNormalArrowEventArgs")> Public NotInheritable Class DraDrawNormalArrowEventArgs
		Inherits EventArgs
		Public cx As Double
		Public cy As Double
		Public cz As Double
		Public nx As Double
		Public ny As Double
		Public nz As Double
		Public nDraw As Integer
		Public result As Integer
		Public Sub New(ByRef cx As Double, ByRef cy As Double, ByRef cz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef nDraw As Integer, ByRef result As Integer)
			Me.cx = cx
			Me.cy = cy
			Me.cz = cz
			Me.nx = nx
			Me.ny = ny
			Me.nz = nz
			Me.nDraw = nDraw
			Me.result = result
		End Sub
	End Class

	''' <summary>
	''' Holds target, nStart, nEnd, a Double triple nx/ny/nz, and the Integers nReverse, nDraw and
	''' result.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraDrawDirectionArrowEventArgs_NET.DraDrawDirectionArrowEventArgs")> Public NotInheritable Class DraDrawDirectionArrowEventArgs
		Inherits EventArgs
		Public target As Integer
		Public nStart As Integer
		Public nEnd As Integer
		Public nx As Double
		Public ny As Double
		Public nz As Double
		Public nReverse As Integer
		Public nDraw As Integer
		Public result As Integer
		Public Sub New(ByRef target As Integer, ByRef nStart As Integer, ByRef nEnd As Integer, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef nReverse As Integer, ByRef nDraw As Integer, ByRef result As Integer)
			Me.target = target
			Me.nStart = nStart
			Me.nEnd = nEnd
			Me.nx = nx
			Me.ny = ny
			Me.nz = nz
			Me.nReverse = nReverse
			Me.nDraw = nDraw
			Me.result = result
		End Sub
	End Class
#End Region

#Region "Event Args for DIM3.bas"

	''' <summary>
	''' Holds angle together with cs and ss. Each is stored as passed; nothing here computes cs or
	''' ss from angle or checks that they agree.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraRotateSelectedDataXYZEventArgs_NET.DraRotateSelectedDataXYZEventArgs")> Public NotInheritable Class DraRotateSelectedDataXYZEventArgs
		Inherits EventArgs
		Public target As Integer
		Public xyz As Integer
		Public xo As Double
		Public yo As Double
		Public zo As Double
		Public angle As Double
		Public cs As Double
		Public ss As Double
		Public nStart As Integer
		Public Sub New(ByRef target As Integer, ByRef xyz As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double, ByRef nStart As Integer)
			Me.target = target
			Me.xyz = xyz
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
	''' Holds four Integers: target, n, nDup and result.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraMake3DPrimitiveEventArgs_NET.DraMake3DPrimitiveEventArgs")> Public NotInheritable Class DraMake3DPrimitiveEventArgs
		Inherits EventArgs
		Public target As Integer
		Public n As Integer
		Public nDup As Integer
		Public result As Integer
		Public Sub New(ByRef target As Integer, ByRef n As Integer, ByRef nDup As Integer, ByRef result As Integer)
			Me.target = target
			Me.n = n
			Me.nDup = nDup
			Me.result = result
		End Sub
	End Class

	''' <summary>
	''' Holds n, nReverse, nDraw and result, all Integers, copied from the constructor.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraDrawReverseArrowEventArgs_NET.DraDrawReverseArrowEventArgs")> Public NotInheritable Class DraDrawReverseArrowEventArgs
		Inherits EventArgs
		Public n As Integer
		Public nReverse As Integer
		Public nDraw As Integer
		Public result As Integer
		Public Sub New(ByRef n As Integer, ByRef nReverse As Integer, ByRef nDraw As Integer, ByRef result As Integer)
			Me.n = n
			Me.nReverse = nReverse
			Me.nDraw = nDraw
			Me.result = result
		End Sub
	End Class

#End Region

#Region "Event Args for POLYLINE.BAS"

	''' <summary>
	''' DraMakeCirclePolylineEventArgs, DraMakeArcPolylineEventArgs and
	''' DraMakePolyArcToPolyLineEventArgs have the same four Integer fields in the same order. They
	''' differ only in type and ProgId, so a handler can tell the requests apart only by argument
	''' type.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraMakeCirclePolylineEventArgs_NET.DraMakeCirclePolylineEventArgs")> Public NotInheritable Class DraMakeCirclePolylineEventArgs
		Inherits EventArgs
		Public target As Integer
		Public n As Integer
		''' <summary>
		''' nDiv is stored as passed. No lower bound is enforced here, so 0 or a negative value
		''' reaches the handler unchanged.
		''' </summary>
		Public nDiv As Integer
		Public result As Integer
		Public Sub New(ByRef target As Integer, ByRef n As Integer, ByRef nDiv As Integer, ByRef result As Integer)
			Me.target = target
			Me.n = n
			Me.nDiv = nDiv
			Me.result = result
		End Sub
	End Class

	''' <summary>
	''' Has the same layout as the class above: target, n, nDiv and result.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraMakeArcPolylineEventArgs_NET.DraMakeArcPolylineEventArgs")> Public NotInheritable Class DraMakeArcPolylineEventArgs
		Inherits EventArgs
		Public target As Integer
		Public n As Integer
		Public nDiv As Integer
		Public result As Integer
		Public Sub New(ByRef target As Integer, ByRef n As Integer, ByRef nDiv As Integer, ByRef result As Integer)
			Me.target = target
			Me.n = n
			Me.nDiv = nDiv
			Me.result = result
		End Sub
	End Class

	''' <summary>
	''' Has the same four-Integer layout again; only the class name and ProgId differ.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraMakePolyArcToPolyLineEventArgs_NET.DraMakePolyArcToPolyLineEventArgs")> Public NotInheritable Class DraMakePolyArcToPolyLineEventArgs
		Inherits EventArgs
		Public target As Integer
		Public n As Integer
		Public nDiv As Integer
		Public result As Integer
		Public Sub New(ByRef target As Integer, ByRef n As Integer, ByRef nDiv As Integer, ByRef result As Integer)
			Me.target = target
			Me.n = n
			Me.nDiv = nDiv
			Me.result = result
		End Sub
	End Class

	''' <summary>
	''' Holds target, n and an Integer result.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraCheckArcInPolyEventArgs_NET.DraCheckArcInPolyEventArgs")> Public NotInheritable Class DraCheckArcInPolyEventArgs
		Inherits EventArgs
		Public target As Integer
		Public n As Integer
		Public result As Integer
		Public Sub New(ByRef target As Integer, ByRef n As Integer, ByRef result As Integer)
			Me.target = target
			Me.n = n
			Me.result = result
		End Sub
	End Class

	''' <summary>
	''' Holds only target and n. It has no result field, so a handler cannot report an outcome
	''' through this object.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraReversePolyline2EventArgs_NET.DraReversePolyline2EventArgs")> Public NotInheritable Class DraReversePolyline2EventArgs
		Inherits EventArgs
		Public target As Integer
		Public n As Integer
		Public Sub New(ByRef target As Integer, ByRef n As Integer)
			Me.target = target
			Me.n = n
		End Sub
	End Class

	''' <summary>
	''' rx, ry and rz come in through the constructor like any other input. As public fields, they
	''' can also be overwritten by a handler and read back afterwards.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraGetNormalVector2EventArgs_NET.DraGetNormalVector2EventArgs")> Public NotInheritable Class DraGetNormalVector2EventArgs
		Inherits EventArgs
		Public target As Integer
		Public n As Integer
		Public rx As Double
		Public ry As Double
		Public rz As Double
		Public Sub New(ByRef target As Integer, ByRef n As Integer, ByRef rx As Double, ByRef ry As Double, ByRef rz As Double)
			Me.target = target
			Me.n = n
			Me.rx = rx
			Me.ry = ry
			Me.rz = rz
		End Sub
	End Class

#End Region

#Region "Event Args for graph.bas"

	''' <summary>
	''' Holds an Integer n and an Integer result, both set from the constructor.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraGetNdataEventArgs_NET.DraGetNdataEventArgs")> Public NotInheritable Class DraGetNdataEventArgs
		Inherits EventArgs
		Public n As Integer
		Public result As Integer
		Public Sub New(ByRef n As Integer, ByRef result As Integer)
			Me.n = n
			Me.result = result
		End Sub
	End Class

#End Region

#Region "Event Args for graph3.bas"

	''' <summary>
	''' Has the same shape as DraIs2dObjectEventArgs, an Integer n and an Integer result. Only the
	''' type and ProgId tell the two apart.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraIs3dObjectEventArgs_NET.DraIs3dObjectEventArgs")> Public NotInheritable Class DraIs3dObjectEventArgs
		Inherits EventArgs
		Public n As Integer
		Public result As Integer
		Public Sub New(ByRef n As Integer, ByRef result As Integer)
			Me.n = n
			Me.result = result
		End Sub
	End Class

	''' <summary>
	''' Holds an Integer n and an Integer result with its own ProgId, so COM clients see it as a
	''' separate class from DraIs3dObjectEventArgs.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraIs2dObjectEventArgs_NET.DraIs2dObjectEventArgs")> Public NotInheritable Class DraIs2dObjectEventArgs
		Inherits EventArgs
		Public n As Integer
		Public result As Integer
		Public Sub New(ByRef n As Integer, ByRef result As Integer)
			Me.n = n
			Me.result = result
		End Sub
	End Class

#End Region

#Region "Event Args for VEC3D.bas"

	''' <summary>
	''' The constructor copies only x, y, z and result. No length is computed here, so result keeps
	''' the value passed in until something writes to it. result is a Double here, unlike the
	''' Integer result fields elsewhere.
	''' </summary>
	<System.Runtime.InteropServices.ProgId("DraGetVectorLength3EventArgs_NET.DraGetVectorLength3EventArgs")> Public NotInheritable Class DraGetVectorLength3EventArgs
		Inherits EventArgs
		Public x As Double
		Public y As Double
		Public z As Double
		Public result As Double
		Public Sub New(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Double)
			Me.x = x
			Me.y = y
			Me.z = z
			Me.result = result
		End Sub
	End Class

	<System.Runtime.InteropServices.ProgId("DraRotateXYZtoPlaneEventArgs_NET.DraRotateXYZtoPlaneEventArgs")> Partial Public NotInheritable Class DraRotateXYZtoPlaneEventArgs
		Inherits EventArgs
		''' <summary>
		''' Declared Partial, with Double x, y, z and an Integer result. Its result is an Integer,
		''' while the result in DraGetVectorLength3EventArgs above is a Double.
		''' </summary>
		Public x As Double
		Public y As Double
		Public z As Double
		Public result As Integer
	End Class

#End Region
End Class
