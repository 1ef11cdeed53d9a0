' Declares the delegate types of the partial class DraOptCmd500, a UserControl that implements
' DraOptCmd500Method. The file has no fields, methods or statements, only signatures that other
' parts of the class and its callers bind to. Through DraSelectCrossLineHandler the names mostly
' come in pairs: a ...EventHandler that carries the operation's arguments and a parameterless
' ...Handler. The later declarations are single ...EventHandler types. Apart from the hDC argument
' of DraMPZDisplayEventHandler, every parameter is ByRef, so a target can assign any argument and
' the caller sees the new value once Invoke returns. Option Strict Off lets callers pass arguments
' of other numeric types through implicit conversion.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class DraOptCmd500
	Inherits System.Windows.Forms.UserControl
	Implements DraOptCmd500Method
	''' <summary>
	''' Every ...Handler type in this file has this parameterless Sub shape, so a target bound
	''' through it receives nothing and returns nothing and must work from state it reaches itself.
	''' A method that matches one such type matches all of them. Instances still cannot be assigned
	''' across types without wrapping, for example New DraGetPathNameHandler(AddressOf h.Invoke).
	''' </summary>
	Public Delegate Sub DraGetPaperTypeHandler()
	''' <summary>
	''' pathName and result are both ByRef, so the target's assignments replace the caller's
	''' variables. result is Short. With Option Strict Off, a caller that passes an Integer variable
	''' gets copy-in and copy-out conversion. A value of 40000 fails on the way in, because it
	''' exceeds Short's upper bound of 32767 and, with default overflow checking, the narrowing
	''' conversion raises OverflowException.
	''' </summary>
	Public Delegate Sub DraGetPathNameEventHandler(ByRef pathName As String, ByRef result As Short)
	Public Delegate Sub DraGetPathNameHandler()
	''' <summary>
	''' Twelve Doubles arrive as four xyz triples (x0..z0, x1..z1, x2..z2, then x, y, z), followed
	''' by result. Because all of them are ByRef, the signature does not mark which values are read
	''' and which are written. This 3D form types result as Integer, while the 2D
	''' DraGetPerpendEventHandler uses Short, so a result variable shared between the two needs a
	''' conversion.
	''' </summary>
	Public Delegate Sub DraGetPerpend3EventHandler(ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Integer)
	Public Delegate Sub DraGetPerpend3Handler()
	''' <summary>
	''' This is the 3D layout with every z removed: eight Doubles in x,y pairs, (x0,y0), (x1,y1),
	''' (x2,y2), (x,y), then a Short result. Arguments bind by position, so dropping a pair shifts
	''' every later value into the wrong slot without any compile error, as long as the types
	''' convert.
	''' </summary>
	Public Delegate Sub DraGetPerpendEventHandler(ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x As Double, ByRef y As Double, ByRef result As Short)
	Public Delegate Sub DraGetPerpendHandler()
	''' <summary>
	''' The m_ prefix names only a parameter here. A target that assigns m_PlotFactor changes the
	''' caller's variable and no field of this class. The same holds for every m_-named parameter in
	''' the getters and setters below.
	''' </summary>
	Public Delegate Sub DraGetPlotFactorEventHandler(ByRef m_PlotFactor As Double)
	Public Delegate Sub DraGetPlotFactorHandler()
	Public Delegate Sub DraGetPlotScaleEventHandler(ByRef m_PlotScale As Double)
	Public Delegate Sub DraGetPlotScaleHandler()
	''' <summary>
	''' section, key, default_Renamed and result are all ByRef, including the Strings. The Integer
	''' (next pair) and String variants differ from this one only in the type of default_Renamed and
	''' result. When a caller passes a literal or an expression instead of a variable, VB passes a
	''' temporary, so anything the target writes back into that slot is discarded.
	''' </summary>
	Public Delegate Sub DraGetProfileDoubleEventHandler(ByRef section As String, ByRef key As String, ByRef default_Renamed As Double, ByRef result As Double)
	Public Delegate Sub DraGetProfileDoubleHandler()
	Public Delegate Sub DraGetProfileIntEventHandler(ByRef section As String, ByRef key As String, ByRef default_Renamed As Integer, ByRef result As Integer)
	Public Delegate Sub DraGetProfileIntHandler()
	Public Delegate Sub DraGetProfileStringEventHandler(ByRef section As String, ByRef key As String, ByRef default_Renamed As String, ByRef result As String)
	Public Delegate Sub DraGetProfileStringHandler()
	Public Delegate Sub DraGetRButtonPMenuEventHandler(ByRef m_RButtonPMenu As Short)
	Public Delegate Sub DraGetRButtonPMenuHandler()
	''' <summary>
	''' The nine Doubles are six FDvc values in x,y pairs followed by three FDgcz values, not
	''' interleaved triples. The correct order is (FDvcx0, FDvcy0, FDvcx1, FDvcy1, FDvcx2, FDvcy2,
	''' FDgcz0, FDgcz1, FDgcz2). Passing them as x,y,z groups would put FDgcz0 into FDvcx1's slot.
	''' </summary>
	Public Delegate Sub DraGetRestFromDrawingEndEventHandler(ByRef FDvcx0 As Double, ByRef FDvcy0 As Double, ByRef FDvcx1 As Double, ByRef FDvcy1 As Double, ByRef FDvcx2 As Double, ByRef FDvcy2 As Double, ByRef FDgcz0 As Double, ByRef FDgcz1 As Double, ByRef FDgcz2 As Double)
	Public Delegate Sub DraGetRestFromDrawingEndHandler()
	''' <summary>
	''' The fourteen ByRef Doubles follow a mixed order. vcx and vcy come before vcxUp and vcyUp.
	''' dcz and gcz are each followed directly by their Up partner. scx, scy and scz all come before
	''' scxUp, scyUp and sczUp. A caller that assumes strict value-then-Up alternation throughout
	''' would put scy into scxUp's slot.
	''' </summary>
	Public Delegate Sub DraGetRestGCINEventHandler(ByRef vcx As Double, ByRef vcy As Double, ByRef vcxUp As Double, ByRef vcyUp As Double, ByRef dcz As Double, ByRef dczUp As Double, ByRef gcz As Double, ByRef gczUp As Double, ByRef scx As Double, ByRef scy As Double, ByRef scz As Double, ByRef scxUp As Double, ByRef scyUp As Double, ByRef sczUp As Double)
	Public Delegate Sub DraGetRestGCINHandler()
	Public Delegate Sub DraGetSVEventHandler(ByRef sv1 As Double, ByRef sv2 As Double)
	Public Delegate Sub DraGetSVHandler()
	Public Delegate Sub DraGetSearchDotEventHandler(ByRef m_SearchDot As Integer)
	Public Delegate Sub DraGetSearchDotHandler()
	Public Delegate Sub DraGetSelectKakuninEventHandler(ByRef m_SelectKakunin As Integer)
	Public Delegate Sub DraGetSelectKakuninHandler()
	Public Delegate Sub DraGetSelectTypeEventHandler(ByRef m_SelectType As Integer)
	Public Delegate Sub DraGetSelectTypeHandler()
	''' <summary>
	''' This has the same four parameters in the same order as DraSetSelectXYEventHandler. One set
	''' of variables can therefore be passed to the getter and then to the setter unchanged.
	''' </summary>
	Public Delegate Sub DraGetSelectXYEventHandler(ByRef m_SelectX1 As Double, ByRef m_SelectY1 As Double, ByRef m_SelectX2 As Double, ByRef m_SelectY2 As Double)
	Public Delegate Sub DraGetSelectXYHandler()
	''' <summary>
	''' target, nStart, nEnd and result are all 32-bit Integers passed ByRef. A target may therefore
	''' move nStart or nEnd as well as report result, and the caller must not assume its range
	''' variables come back untouched.
	''' </summary>
	Public Delegate Sub DraGetSelectedDataEventHandler(ByRef target As Integer, ByRef nStart As Integer, ByRef nEnd As Integer, ByRef result As Integer)
	Public Delegate Sub DraGetSelectedDataHandler()
	''' <summary>
	''' There are fifty-nine ByRef parameters: thirteen named Integers (getset through dimension),
	''' l01–l24 as Integers, d01–d18 as Doubles and s01–s04 as Strings. Binding is positional, and
	''' with Option Strict Off a Double that lands in an Integer slot is rounded rather than
	''' rejected. For example, 2.5 becomes 2 and 3.5 becomes 4 under banker's rounding.
	''' </summary>
	Public Delegate Sub DraGetSetData5EventHandler(ByRef getset As Integer, ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef l01 As Integer, ByRef l02 As Integer, ByRef l03 As Integer, ByRef l04 As Integer, ByRef l05 As Integer, ByRef l06 As Integer, ByRef l07 As Integer, ByRef l08 As Integer, ByRef l09 As Integer, ByRef l10 As Integer, ByRef l11 As Integer, ByRef l12 As Integer, ByRef l13 As Integer, ByRef l14 As Integer, ByRef l15 As Integer, ByRef l16 As Integer, ByRef l17 As Integer, ByRef l18 As Integer, ByRef l19 As Integer, ByRef l20 As Integer, ByRef l21 As Integer, ByRef l22 As Integer, ByRef l23 As Integer, ByRef l24 As Integer, ByRef d01 As Double, ByRef d02 As Double, ByRef d03 As Double, ByRef d04 As Double, ByRef d05 As Double, ByRef d06 As Double, ByRef d07 As Double, ByRef d08 As Double, ByRef d09 As Double, ByRef d10 As Double, ByRef d11 As Double, ByRef d12 As Double, ByRef d13 As Double, ByRef d14 As Double, ByRef d15 As Double, ByRef d16 As Double, ByRef d17 As Double, ByRef d18 As Double, ByRef s01 As String, ByRef s02 As String, ByRef s03 As String, ByRef s04 As String)
	Public Delegate Sub DraGetSetData5Handler()
	''' <summary>
	''' The parameter list is identical to DraGetSetData5EventHandler, but the two are distinct
	''' delegate types. A method fits either one, yet a variable of one type cannot hold an instance
	''' of the other without wrapping it. Unlike DraSetAttributeEventHandler, the leading thirteen
	''' Integers here include getset and no and have no segment.
	''' </summary>
	Public Delegate Sub DraGetSetDataEventHandler(ByRef getset As Integer, ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef l01 As Integer, ByRef l02 As Integer, ByRef l03 As Integer, ByRef l04 As Integer, ByRef l05 As Integer, ByRef l06 As Integer, ByRef l07 As Integer, ByRef l08 As Integer, ByRef l09 As Integer, ByRef l10 As Integer, ByRef l11 As Integer, ByRef l12 As Integer, ByRef l13 As Integer, ByRef l14 As Integer, ByRef l15 As Integer, ByRef l16 As Integer, ByRef l17 As Integer, ByRef l18 As Integer, ByRef l19 As Integer, ByRef l20 As Integer, ByRef l21 As Integer, ByRef l22 As Integer, ByRef l23 As Integer, ByRef l24 As Integer, ByRef d01 As Double, ByRef d02 As Double, ByRef d03 As Double, ByRef d04 As Double, ByRef d05 As Double, ByRef d06 As Double, ByRef d07 As Double, ByRef d08 As Double, ByRef d09 As Double, ByRef d10 As Double, ByRef d11 As Double, ByRef d12 As Double, ByRef d13 As Double, ByRef d14 As Double, ByRef d15 As Double, ByRef d16 As Double, ByRef d17 As Double, ByRef d18 As Double, ByRef s01 As String, ByRef s02 As String, ByRef s03 As String, ByRef s04 As String)
	Public Delegate Sub DraGetSetDataHandler()
	Public Delegate Sub DraGetSnapModeEventHandler(ByRef m_SnapMode As Integer)
	Public Delegate Sub DraGetSnapModeHandler()
	Public Delegate Sub DraGetStartDrvEventHandler(ByRef m_ProgramDrv As String)
	Public Delegate Sub DraGetStartDrvHandler()
	Public Delegate Sub DraGetStartPathEventHandler(ByRef m_ProgramPath As String)
	Public Delegate Sub DraGetStartPathHandler()
	''' <summary>
	''' This matches DraSetStringEventHandler parameter for parameter (ID Integer, str String, both
	''' ByRef). Code can read a string into a variable and pass the same pair straight back.
	''' </summary>
	Public Delegate Sub DraGetStringEventHandler(ByRef ID As Integer, ByRef str As String)
	Public Delegate Sub DraGetStringHandler()
	''' <summary>
	''' nTextPos is followed by four x,y pairs numbered 1 to 4. The signature itself does not fix
	''' which corner each pair stands for, so callers must keep the numbered order.
	''' </summary>
	Public Delegate Sub DraGetTextCornerEventHandler(ByRef nTextPos As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef x4 As Double, ByRef y4 As Double)
	Public Delegate Sub DraGetTextCornerHandler()
	Public Delegate Sub DraGetVSEventHandler(ByRef vs1 As Double, ByRef vs2 As Double)
	Public Delegate Sub DraGetVSHandler()
	''' <summary>
	''' The components come first and the Double result last. The 3D form below adds only z before
	''' result, so the two share every other position.
	''' </summary>
	Public Delegate Sub DraGetVectorLength2EventHandler(ByRef x As Double, ByRef y As Double, ByRef result As Double)
	Public Delegate Sub DraGetVectorLength2Handler()
	Public Delegate Sub DraGetVectorLength3EventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Double)
	Public Delegate Sub DraGetVectorLength3Handler()
	''' <summary>
	''' pView is a 32-bit Integer here, in DraSetActiveViewEventHandler and in
	''' DraWindowCloseEventHandler. The same variable can be passed to all three without conversion.
	''' </summary>
	Public Delegate Sub DraGetViewEventHandler(ByRef pView As Integer)
	Public Delegate Sub DraGetViewHandler()
	Public Delegate Sub DraGetWakuColorEventHandler(ByRef m_WakuColor As Integer)
	Public Delegate Sub DraGetWakuColorHandler()
	Public Delegate Sub DraGetWakuStyleEventHandler(ByRef m_WakuStyle As Integer)
	Public Delegate Sub DraGetWakuStyleHandler()
	Public Delegate Sub DraGetWakuWidthEventHandler(ByRef m_WakuWidth As Integer)
	Public Delegate Sub DraGetWakuWidthHandler()
	''' <summary>
	''' This is identical in names, types and order to DraSetWidthStrEventHandler. A record read
	''' through this type can be written back through that one with the same six variables.
	''' </summary>
	Public Delegate Sub DraGetWidthStrEventHandler(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef PenWidthDot As Integer, ByRef Name_Renamed As String)
	Public Delegate Sub DraGetWidthStrHandler()
	Public Delegate Sub DraGetWidthfromDialogEventHandler(ByRef x As Integer, ByRef y As Integer, ByRef no As Integer)
	Public Delegate Sub DraGetWidthfromDialogHandler()
	''' <summary>
	''' All three minimums come before all three maximums (xmin, ymin, zmin, xmax, ymax, zmax), not
	''' min/max pairs per axis. Passing (xmin, xmax, ...) would put xmax into ymin's slot.
	''' </summary>
	Public Delegate Sub DraGetWindowExtentsEventHandler(ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)
	Public Delegate Sub DraGetWindowExtentsHandler()
	''' <summary>
	''' Both window-rectangle getters take four ByRef Doubles in the same positions. They are still
	''' separate delegate types and are not interchangeable without wrapping.
	''' </summary>
	Public Delegate Sub DraGetWindowSRectEventHandler(ByRef ixwl As Double, ByRef iywt As Double, ByRef ixwr As Double, ByRef iywb As Double)
	Public Delegate Sub DraGetWindowSRectHandler()
	Public Delegate Sub DraGetWindowVRectEventHandler(ByRef xwl As Double, ByRef ywt As Double, ByRef xwr As Double, ByRef ywb As Double)
	Public Delegate Sub DraGetWindowVRectHandler()
	Public Delegate Sub DraGetiendpEventHandler(ByRef iendp As Integer)
	Public Delegate Sub DraGetiendpHandler()
	''' <summary>
	''' This ...EventHandler has no parameters, so it and the Handler that follows have the same
	''' empty signature. The same is true of the InitADouble, InitGCINVal, InitWBZ, IncNumberUndo,
	''' PackData, PackDataWBZ, ReCreateToolBar, Redo and Refresh pairs.
	''' </summary>
	Public Delegate Sub DraGetnADoubleEventHandler()
	Public Delegate Sub DraGetnADoubleHandler()
	''' <summary>
	''' The three m_nSelect signatures (nSelect, nSelectWBZ, nWBZ) are the same single ByRef
	''' Integer. Only the type name tells them apart.
	''' </summary>
	Public Delegate Sub DraGetnSelectEventHandler(ByRef m_nSelect As Integer)
	Public Delegate Sub DraGetnSelectHandler()
	Public Delegate Sub DraGetnSelectWBZEventHandler(ByRef m_nSelect As Integer)
	Public Delegate Sub DraGetnSelectWBZHandler()
	Public Delegate Sub DraGetnWBZEventHandler(ByRef m_nSelect As Integer)
	Public Delegate Sub DraGetnWBZHandler()
	Public Delegate Sub DraGetratioEventHandler(ByRef ratio As Double)
	Public Delegate Sub DraGetratioHandler()
	Public Delegate Sub DraGettransEventHandler(ByRef trans As Integer)
	Public Delegate Sub DraGettransHandler()
	Public Delegate Sub DraIncNumberUndoEventHandler()
	Public Delegate Sub DraIncNumberUndoHandler()
	Public Delegate Sub DraInitADoubleEventHandler()
	Public Delegate Sub DraInitADoubleHandler()
	Public Delegate Sub DraInitGCINValEventHandler()
	Public Delegate Sub DraInitGCINValHandler()
	''' <summary>
	''' The plane is given here as px,py,pz and nx,ny,nz. DraRotateXYZtoPlaneEventHandler carries
	''' only x, y, z and result, so whatever plane it uses is not in its own arguments.
	''' DraProjectXYZtoPlaneEventHandler passes the point together with all six plane values.
	''' </summary>
	Public Delegate Sub DraInitRotateXYZtoPlaneEventHandler(ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef result As Integer)
	Public Delegate Sub DraInitRotateXYZtoPlaneHandler()
	Public Delegate Sub DraInitWBZEventHandler()
	Public Delegate Sub DraInitWBZHandler()
	''' <summary>
	''' The products take their operands first and a Double result last.
	''' DraOuterProduct2EventHandler has exactly this shape, so the two are easily swapped by
	''' mistake, and only the type name separates them.
	''' </summary>
	Public Delegate Sub DraInnerProduct2EventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef result As Double)
	Public Delegate Sub DraInnerProduct2Handler()
	Public Delegate Sub DraInnerProduct3EventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef result As Double)
	Public Delegate Sub DraInnerProduct3Handler()
	''' <summary>
	''' After rotate come xrotate and yrotate, and zscale comes last, so it is not next to xscale
	''' and yscale. A caller that extends an DraInsertBlockEventHandler argument list by appending a
	''' z scale right after yscale would shift every later value.
	''' </summary>
	Public Delegate Sub DraInsertBlock3EventHandler(ByRef blockName As String, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xscale As Double, ByRef yscale As Double, ByRef rotate As Double, ByRef xrotate As Double, ByRef yrotate As Double, ByRef zscale As Double, ByRef result As Integer)
	Public Delegate Sub DraInsertBlock3Handler()
	Public Delegate Sub DraInsertBlockEventHandler(ByRef blockName As String, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xscale As Double, ByRef yscale As Double, ByRef rotate As Double, ByRef result As Integer)
	Public Delegate Sub DraInsertBlockHandler()
	''' <summary>
	''' There are forty-one ByRef parameters in fixed order. Ten Integers from target to dimno are
	''' followed by ten xdim/xext Doubles, six extension values, four arrow values, six
	''' text/rotation values, then genten, value, text, bMakeRefPackage and position. The signature
	''' ends with position, not result.
	''' </summary>
	Public Delegate Sub DraInsertDimEventHandler(ByRef target As Integer, ByRef dimid As Integer, ByRef dimflag As Integer, ByRef dimflag2 As Integer, ByRef arrowstyle1 As Integer, ByRef arrowdir1 As Integer, ByRef arrowstyle2 As Integer, ByRef arrowdir2 As Integer, ByRef textpos As Integer, ByRef dimno As Integer, ByRef xdim1 As Double, ByRef ydim1 As Double, ByRef xdim2 As Double, ByRef ydim2 As Double, ByRef xext1 As Double, ByRef yext1 As Double, ByRef xext2 As Double, ByRef yext2 As Double, ByRef xdim0 As Double, ByRef ydim0 As Double, ByRef dimext1 As Double, ByRef dimext2 As Double, ByRef ext1offset As Double, ByRef ext2offset As Double, ByRef ext1ext As Double, ByRef ext2ext As Double, ByRef s1arr1 As Double, ByRef s2arr1 As Double, ByRef s1arr2 As Double, ByRef s2arr2 As Double, ByRef textoffset As Double, ByRef rotate As Double, ByRef oblique As Double, ByRef xtext As Double, ByRef ytext As Double, ByRef rtext As Double, ByRef genten As Integer, ByRef value As Double, ByRef text As String, ByRef bMakeRefPackage As Integer, ByRef position As Integer)
	Public Delegate Sub DraInsertDimHandler()
	''' <summary>
	''' Image insertion has no layer and no zscale. Between flag and x0 it adds tp and maskrgb, and
	''' it carries only zrotate. The Overlay and Symbol signatures below share one fifteen-parameter
	''' layout that differs from this one, so argument lists cannot be reused across them.
	''' </summary>
	Public Delegate Sub DraInsertImageEventHandler(ByRef target As Integer, ByRef Path As String, ByRef imageid As Integer, ByRef imageflag As Integer, ByRef tp As Integer, ByRef maskrgb As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xscale As Double, ByRef yscale As Double, ByRef zrotate As Double, ByRef position As Integer)
	Public Delegate Sub DraInsertImageHandler()
	Public Delegate Sub DraInsertLeaderEventHandler(ByRef target As Integer, ByRef leadid As Integer, ByRef leadflag As Integer, ByRef arrowstyle As Integer, ByRef textpos As Integer, ByRef nPoint As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef xs As Double, ByRef ys As Double, ByRef rotate As Double, ByRef sarr1 As Double, ByRef sarr2 As Double, ByRef xtext As Double, ByRef ytext As Double, ByRef rtext As Double, ByRef genten As Integer, ByRef text As String, ByRef bMakeRefPackage As Integer, ByRef result As Integer)
	Public Delegate Sub DraInsertLeaderHandler()
	Public Delegate Sub DraInsertOverlayEventHandler(ByRef target As Integer, ByRef Path As String, ByRef olayid As Integer, ByRef olayflag As Integer, ByRef olaylayer As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xscale As Double, ByRef yscale As Double, ByRef zscale As Double, ByRef xrotate As Double, ByRef yrotate As Double, ByRef zrotate As Double, ByRef position As Integer)
	Public Delegate Sub DraInsertOverlayHandler()
	''' <summary>
	''' This is identical in layout to DraInsertOverlayEventHandler: target, Path, id, flag, layer,
	''' three origin values, three scales and three rotations in x,y,z order, then position.
	''' </summary>
	Public Delegate Sub DraInsertSymbolEventHandler(ByRef target As Integer, ByRef Path As String, ByRef symid As Integer, ByRef symflag As Integer, ByRef symlayer As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xscale As Double, ByRef yscale As Double, ByRef zscale As Double, ByRef xrotate As Double, ByRef yrotate As Double, ByRef zrotate As Double, ByRef position As Integer)
	Public Delegate Sub DraInsertSymbolHandler()
	Public Delegate Sub DraInterruptExecEventHandler(ByRef CommandName As String, ByRef bExit As Short, ByRef mode As Integer)
	Public Delegate Sub DraInterruptExecHandler()
	''' <summary>
	''' Six predicate-shaped signatures (Is2dObject, Is2dPackage, Is3dObject, Is3dPackage,
	''' IsSelected and IsUndo) share (n, result) as ByRef Integers. A single method with that shape
	''' can back any of them through separate delegate instances.
	''' </summary>
	Public Delegate Sub DraIs2dObjectEventHandler(ByRef n As Integer, ByRef result As Integer)
	Public Delegate Sub DraIs2dObjectHandler()
	Public Delegate Sub DraIs2dPackageEventHandler(ByRef n As Integer, ByRef result As Integer)
	Public Delegate Sub DraIs2dPackageHandler()
	Public Delegate Sub DraIs3dObjectEventHandler(ByRef n As Integer, ByRef result As Integer)
	Public Delegate Sub DraIs3dObjectHandler()
	Public Delegate Sub DraIs3dPackageEventHandler(ByRef n As Integer, ByRef result As Integer)
	Public Delegate Sub DraIs3dPackageHandler()
	Public Delegate Sub DraIsSelectedEventHandler(ByRef n As Integer, ByRef result As Integer)
	Public Delegate Sub DraIsSelectedHandler()
	Public Delegate Sub DraIsUndoEventHandler(ByRef n As Integer, ByRef result As Integer)
	Public Delegate Sub DraIsUndoHandler()
	''' <summary>
	''' OnOff is an Integer, but Disp and result are Shorts. Passing Integer variables for them
	''' relies on Option Strict Off narrowing, and a value above 32767 overflows.
	''' </summary>
	Public Delegate Sub DraLayerLockEventHandler(ByRef no As Integer, ByRef OnOff As Integer, ByRef Disp As Short, ByRef result As Short)
	Public Delegate Sub DraLayerLockHandler()
	Public Delegate Sub DraLayerOnEventHandler(ByRef no As Integer, ByRef OnOff As Integer, ByRef Disp As Short, ByRef result As Short)
	Public Delegate Sub DraLayerOnHandler()
	''' <summary>
	''' hDC is passed ByVal, so the target gets its own copy and cannot replace the caller's value,
	''' unlike the ByRef parameters around it.
	''' </summary>
	Public Delegate Sub DraMPZDisplayEventHandler(ByVal hDC As Integer)
	Public Delegate Sub DraMPZDisplayHandler()
	Public Delegate Sub DraMake3DPrimitiveEventHandler(ByRef target As Integer, ByRef n As Integer, ByRef bDup As Short, ByRef result As Integer)
	Public Delegate Sub DraMake3DPrimitiveHandler()
	''' <summary>
	''' The three polyline conversions share (target, n, nDiv, result). The one that follows
	''' (PolyArcToPolyLine) differs only by type name.
	''' </summary>
	Public Delegate Sub DraMakeArcPolylineEventHandler(ByRef target As Integer, ByRef n As Integer, ByRef nDiv As Integer, ByRef result As Integer)
	Public Delegate Sub DraMakeArcPolylineHandler()
	Public Delegate Sub DraMakeCirclePolylineEventHandler(ByRef target As Integer, ByRef n As Integer, ByRef nDiv As Integer, ByRef result As Integer)
	Public Delegate Sub DraMakeCirclePolylineHandler()
	Public Delegate Sub DraMakePolyArcToPolyLineEventHandler(ByRef target As Integer, ByRef n As Integer, ByRef nDiv As Integer, ByRef result As Integer)
	Public Delegate Sub DraMakePolyArcToPolyLineHandler()
	''' <summary>
	''' The rectangle and rubber snap signatures are identical: two x,y pairs followed by x,y. They
	''' are distinct types, so an instance of one cannot stand in for the other.
	''' </summary>
	Public Delegate Sub DraMakeShiftRectSnapEventHandler(ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x As Double, ByRef y As Double)
	Public Delegate Sub DraMakeShiftRectSnapHandler()
	Public Delegate Sub DraMakeShiftRubberSnapEventHandler(ByRef x0 As Double, ByRef y0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x As Double, ByRef y As Double)
	Public Delegate Sub DraMakeShiftRubberSnapHandler()
	Public Delegate Sub DraMakeSimpleGCINDragEventHandler(ByRef start As Integer)
	Public Delegate Sub DraMakeSimpleGCINDragHandler()
	Public Delegate Sub DraMakeSimpleWBZEventHandler(ByRef start As Integer)
	Public Delegate Sub DraMakeSimpleWBZHandler()
	Public Delegate Sub DraMoveDataArrayEventHandler(ByRef n As Integer, ByRef ndata As Integer, ByRef x As Double, ByRef y As Double, ByRef z As Double)
	Public Delegate Sub DraMoveDataArrayHandler()
	Public Delegate Sub DraMovePrimitiveEventHandler(ByRef n As Integer, ByRef x As Double, ByRef y As Double, ByRef z As Double)
	Public Delegate Sub DraMovePrimitiveHandler()
	Public Delegate Sub DraMoveSelectedDataEventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef nStart As Integer)
	Public Delegate Sub DraMoveSelectedDataHandler()
	Public Delegate Sub DraMoveWBZEventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double)
	Public Delegate Sub DraMoveWBZHandler()
	''' <summary>
	''' NewGroup, NewLayer and NewSegment all take two ByRef Integers, and the second is named
	''' newLayer, newLayer and newGroup respectively. Because delegate compatibility ignores
	''' parameter names, these names are visible only to named-argument calls on Invoke.
	''' </summary>
	Public Delegate Sub DraNewGroupEventHandler(ByRef no As Integer, ByRef newLayer As Integer)
	Public Delegate Sub DraNewGroupHandler()
	Public Delegate Sub DraNewLayerEventHandler(ByRef no As Integer, ByRef newLayer As Integer)
	Public Delegate Sub DraNewLayerHandler()
	Public Delegate Sub DraNewMaterialEventHandler(ByRef n As Integer, ByRef result As Integer)
	Public Delegate Sub DraNewMaterialHandler()
	Public Delegate Sub DraNewSegmentEventHandler(ByRef no As Integer, ByRef newGroup As Integer)
	Public Delegate Sub DraNewSegmentHandler()
	Public Delegate Sub DraNormalizeDegreeEventHandler(ByRef a As Double, ByRef result As Double)
	Public Delegate Sub DraNormalizeDegreeHandler()
	''' <summary>
	''' There is no result slot. Any value the target produces can come back to the caller only
	''' through the ByRef x, y and z arguments themselves, or through state outside the call.
	''' </summary>
	Public Delegate Sub DraNormalizeVectorEventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double)
	Public Delegate Sub DraNormalizeVectorHandler()
	Public Delegate Sub DraOnArcCheckEventHandler(ByRef s As Double, ByRef e As Double, ByRef d As Double, ByRef result As Short)
	Public Delegate Sub DraOnArcCheckHandler()
	Public Delegate Sub DraOpenDrawinDocEventHandler(ByRef FileName As String, ByRef bDialog As Short, ByRef bView As Short, ByRef bOpened As Short)
	Public Delegate Sub DraOpenDrawinDocHandler()
	Public Delegate Sub DraOpenedFileEventHandler(ByRef FileName As String, ByRef bOpen As Short, ByRef bVisible As Short)
	Public Delegate Sub DraOpenedFileHandler()
	Public Delegate Sub DraOuterProduct2EventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef result As Double)
	Public Delegate Sub DraOuterProduct2Handler()
	Public Delegate Sub DraOuterProduct3EventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef result As Double)
	Public Delegate Sub DraOuterProduct3Handler()
	Public Delegate Sub DraPackDataEventHandler()
	Public Delegate Sub DraPackDataHandler()
	Public Delegate Sub DraPackDataWBZEventHandler()
	Public Delegate Sub DraPackDataWBZHandler()
	''' <summary>
	''' The 3D form takes four xyz triples and an Integer result, while DraParallelEventHandler
	''' takes four x,y pairs and a Short result. A shared result variable between them needs a
	''' conversion.
	''' </summary>
	Public Delegate Sub DraParallel3EventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef z3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef z4 As Double, ByRef result As Integer)
	Public Delegate Sub DraParallel3Handler()
	Public Delegate Sub DraParallelEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef result As Short)
	Public Delegate Sub DraParallelHandler()
	Public Delegate Sub DraPersTransEventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double)
	Public Delegate Sub DraPersTransHandler()
	''' <summary>
	''' The Push and Pop signatures for ActiveAtr and Layer each carry a single ByRef Short result
	''' and nothing else.
	''' </summary>
	Public Delegate Sub DraPopActiveAtrEventHandler(ByRef result As Short)
	Public Delegate Sub DraPopActiveAtrHandler()
	Public Delegate Sub DraPopLayerEventHandler(ByRef result As Short)
	Public Delegate Sub DraPopLayerHandler()
	Public Delegate Sub DraPreGCINStartEventHandler(ByRef x3 As Double, ByRef y3 As Double, ByRef z3 As Double, ByRef x4 As Double, ByRef y4 As Double, ByRef z4 As Double, ByRef nNoDoc As Short, ByRef nNoView As Short, ByRef nAutoRotate As Short)
	Public Delegate Sub DraPreGCINStartHandler()
	''' <summary>
	''' The print settings signatures below start with an Integer mode, except
	''' DraPrintHeaderFooterEventHandler, which starts with nSetGet. All later arguments are ByRef,
	''' so the same call shape can both supply and receive values.
	''' </summary>
	Public Delegate Sub DraPrintAreaEventHandler(ByRef mode As Integer, ByRef bPrintArea As Short, ByRef dPrintX1 As Double, ByRef dPrintY1 As Double, ByRef dPrintX2 As Double, ByRef dPrintY2 As Double)
	Public Delegate Sub DraPrintAreaHandler()
	Public Delegate Sub DraPrintColorEventHandler(ByRef mode As Integer, ByRef ColorMode As Integer, ByRef bWidthColor As Short)
	Public Delegate Sub DraPrintColorHandler()
	Public Delegate Sub DraPrintHeaderFooterEventHandler(ByRef nSetGet As Integer, ByRef nHeaderFooter As Integer, ByRef sHeaderFooter As String, ByRef nPos As Integer, ByRef Fontname As String, ByRef family As Integer, ByRef charset As Integer, ByRef takasa As Double)
	Public Delegate Sub DraPrintHeaderFooterHandler()
	Public Delegate Sub DraPrintMarginEventHandler(ByRef mode As Integer, ByRef bRoom As Integer, ByRef dBottom As Double, ByRef dLeft As Double, ByRef dRight As Double, ByRef dTop As Double)
	Public Delegate Sub DraPrintMarginHandler()
	Public Delegate Sub DraPrintModeEventHandler(ByRef mode As Integer, ByRef bPrintLock As Short, ByRef bPrintReduce As Short, ByRef bPrintQuick As Short, ByRef bRotate90 As Short)
	Public Delegate Sub DraPrintModeHandler()
	Public Delegate Sub DraPrintPositionEventHandler(ByRef mode As Integer, ByRef PositionFlag As Integer, ByRef nPosition As Integer)
	Public Delegate Sub DraPrintPositionHandler()
	Public Delegate Sub DraPrintScaleEventHandler(ByRef mode As Integer, ByRef ScaleMode As Integer, ByRef PlotScalePrint As Double, ByRef bPrintDivide As Short, ByRef OverWrapPrint As Double)
	Public Delegate Sub DraPrintScaleHandler()
	Public Delegate Sub DraProjectXYZtoPlaneEventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef result As Integer)
	Public Delegate Sub DraProjectXYZtoPlaneHandler()
	Public Delegate Sub DraPtInPolylineEventHandler(ByRef n As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef result As Short)
	Public Delegate Sub DraPtInPolylineHandler()
	Public Delegate Sub DraPtInPolylineWBZEventHandler(ByRef n As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef result As Short)
	Public Delegate Sub DraPtInPolylineWBZHandler()
	Public Delegate Sub DraPushActiveAtrEventHandler(ByRef result As Short)
	Public Delegate Sub DraPushActiveAtrHandler()
	Public Delegate Sub DraPushLayerEventHandler(ByRef result As Short)
	Public Delegate Sub DraPushLayerHandler()
	Public Delegate Sub DraRayTraceEventHandler(ByRef mode As Integer, ByRef result As Integer)
	Public Delegate Sub DraRayTraceHandler()
	Public Delegate Sub DraReCreateToolBarEventHandler()
	Public Delegate Sub DraReCreateToolBarHandler()
	Public Delegate Sub DraRedoEventHandler()
	Public Delegate Sub DraRedoHandler()
	Public Delegate Sub DraRefreshEventHandler()
	Public Delegate Sub DraRefreshHandler()
	Public Delegate Sub DraRegisterBlockSelectedDataEventHandler(ByRef Name_Renamed As String, ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef n3D As Integer, ByRef result As Integer)
	Public Delegate Sub DraRegisterBlockSelectedDataHandler()
	''' <summary>
	''' The two reverse-polyline signatures differ. This one takes (target, n) and has no result.
	''' The following one takes (ndata, result).
	''' </summary>
	Public Delegate Sub DraReversePolyline2EventHandler(ByRef target As Integer, ByRef n As Integer)
	Public Delegate Sub DraReversePolyline2Handler()
	Public Delegate Sub DraReversePolylineEventHandler(ByRef ndata As Integer, ByRef result As Integer)
	Public Delegate Sub DraReversePolylineHandler()
	''' <summary>
	''' Six DataArray rotation types (X, Y, Z, each with a WBZ variant) share these eight
	''' parameters. angle, cs and ss are separate arguments, so nothing in the signature ties them
	''' together, and callers supply all three.
	''' </summary>
	Public Delegate Sub DraRotateDataArrayXEventHandler(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotateDataArrayXHandler()
	Public Delegate Sub DraRotateDataArrayXWBZEventHandler(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotateDataArrayXWBZHandler()
	Public Delegate Sub DraRotateDataArrayYEventHandler(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotateDataArrayYHandler()
	Public Delegate Sub DraRotateDataArrayYWBZEventHandler(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotateDataArrayYWBZHandler()
	Public Delegate Sub DraRotateDataArrayZEventHandler(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotateDataArrayZHandler()
	Public Delegate Sub DraRotateDataArrayZWBZEventHandler(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotateDataArrayZWBZHandler()
	''' <summary>
	''' Seven Primitive rotation types (plain, X, Y, Z and the XWBZ, YWBZ and ZWBZ variants) share
	''' this seven-parameter list, which is the DataArray form without ndata.
	''' </summary>
	Public Delegate Sub DraRotatePrimitiveEventHandler(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotatePrimitiveHandler()
	Public Delegate Sub DraRotatePrimitiveXEventHandler(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotatePrimitiveXHandler()
	Public Delegate Sub DraRotatePrimitiveXWBZEventHandler(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotatePrimitiveXWBZHandler()
	Public Delegate Sub DraRotatePrimitiveYEventHandler(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotatePrimitiveYHandler()
	Public Delegate Sub DraRotatePrimitiveYWBZEventHandler(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotatePrimitiveYWBZHandler()
	Public Delegate Sub DraRotatePrimitiveZEventHandler(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotatePrimitiveZHandler()
	Public Delegate Sub DraRotatePrimitiveZWBZEventHandler(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotatePrimitiveZWBZHandler()
	''' <summary>
	''' nStart comes last here. DraRotateSelectedDataXYZEventHandler adds target and xyz in front of
	''' the same seven parameters, so its arguments are those seven shifted two places to the right.
	''' </summary>
	Public Delegate Sub DraRotateSelectedDataEventHandler(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double, ByRef nStart As Integer)
	Public Delegate Sub DraRotateSelectedDataHandler()
	Public Delegate Sub DraRotateSelectedDataXYZEventHandler(ByRef target As Integer, ByRef xyz As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double, ByRef nStart As Integer)
	Public Delegate Sub DraRotateSelectedDataXYZHandler()
	Public Delegate Sub DraRotateWBZEventHandler(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double)
	Public Delegate Sub DraRotateWBZHandler()
	''' <summary>
	''' The order is point (x,y,z), then xo,yo,zo, then nx,ny,nz, then angle. There is no result, so
	''' any output can reach the caller only through the ByRef point arguments or outside state.
	''' </summary>
	Public Delegate Sub DraRotateXYZEventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef angle As Double)
	Public Delegate Sub DraRotateXYZHandler()
	Public Delegate Sub DraRotateXYZtoPlaneEventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef result As Integer)
	Public Delegate Sub DraRotateXYZtoPlaneHandler()
	''' <summary>
	''' The argument order is sx, sy, x, y, nFlag. DraVSConvEventHandler reverses the pairs to x, y,
	''' sx, sy, nFlag. Reusing one argument list for both would swap the two coordinate pairs.
	''' </summary>
	Public Delegate Sub DraSVConvEventHandler(ByRef sx As Double, ByRef sy As Double, ByRef x As Double, ByRef y As Double, ByRef nFlag As Integer)
	Public Delegate Sub DraSVConvHandler()
	Public Delegate Sub DraSaveAsDrawinDocEventHandler(ByRef FileName As String, ByRef alert As Short)
	Public Delegate Sub DraSaveAsDrawinDocHandler()
	Public Delegate Sub DraSaveDrawinDocEventHandler(ByRef FileName As String, ByRef alert As Short)
	Public Delegate Sub DraSaveDrawinDocHandler()
	Public Delegate Sub DraSaveRayTraceEventHandler(ByRef FileName As String, ByRef result As Integer)
	Public Delegate Sub DraSaveRayTraceHandler()
	''' <summary>
	''' The DataArray scale signatures list all three origin values and then all three factors (xo,
	''' yo, zo, xs, ys, zs), followed by bMagFactor.
	''' </summary>
	Public Delegate Sub DraScaleDataArrayEventHandler(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double, ByRef bMagFactor As Integer)
	Public Delegate Sub DraScaleDataArrayHandler()
	Public Delegate Sub DraScaleDataArrayWBZEventHandler(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double, ByRef bMagFactor As Integer)
	Public Delegate Sub DraScaleDataArrayWBZHandler()
	''' <summary>
	''' The order differs from the DataArray form: xo, yo, xs, ys come first and zo, zs last.
	''' Passing arguments in the DataArray order would put zo into xs.
	''' </summary>
	Public Delegate Sub DraScalePrimitiveEventHandler(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zo As Double, ByRef zs As Double)
	Public Delegate Sub DraScalePrimitiveHandler()
	Public Delegate Sub DraScaleWBZEventHandler(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double)
	Public Delegate Sub DraScaleWBZHandler()
	Public Delegate Sub DraSearchByAttribEventHandler(ByRef AtrMode As Integer, ByRef AtrValue As Integer, ByRef nStart As Integer, ByRef result As Integer)
	Public Delegate Sub DraSearchByAttribHandler()
	Public Delegate Sub DraSearchByAttribWBZEventHandler(ByRef AtrMode As Integer, ByRef AtrValue As Integer, ByRef nStart As Integer, ByRef result As Integer)
	Public Delegate Sub DraSearchByAttribWBZHandler()
	''' <summary>
	''' bx, by and bz are Shorts, while dx, dy and dz are Doubles. nStart and nEnd bound the range,
	''' and result is last.
	''' </summary>
	Public Delegate Sub DraSearchByCoordEventHandler(ByRef target As Integer, ByRef bx As Short, ByRef by As Short, ByRef bz As Short, ByRef dx As Double, ByRef dy As Double, ByRef dz As Double, ByRef pos As Integer, ByRef nStart As Integer, ByRef nEnd As Integer, ByRef result As Integer)
	Public Delegate Sub DraSearchByCoordHandler()
	''' <summary>
	''' There are twelve Integers: nStart, ten attribute values (atrid through AtrDim), then result.
	''' The WBZ variant that follows has the same list.
	''' </summary>
	Public Delegate Sub DraSearchByMultiAttribEventHandler(ByRef nStart As Integer, ByRef atrid As Integer, ByRef atrflag As Integer, ByRef atrlayer As Integer, ByRef AtrSegment As Integer, ByRef AtrColor As Integer, ByRef AtrLtype As Integer, ByRef AtrWidth As Integer, ByRef AtrPage As Integer, ByRef AtrGroup As Integer, ByRef AtrDim As Integer, ByRef result As Integer)
	Public Delegate Sub DraSearchByMultiAttribHandler()
	Public Delegate Sub DraSearchByMultiAttribWBZEventHandler(ByRef nStart As Integer, ByRef atrid As Integer, ByRef atrflag As Integer, ByRef atrlayer As Integer, ByRef AtrSegment As Integer, ByRef AtrColor As Integer, ByRef AtrLtype As Integer, ByRef AtrWidth As Integer, ByRef AtrPage As Integer, ByRef AtrGroup As Integer, ByRef AtrDim As Integer, ByRef result As Integer)
	Public Delegate Sub DraSearchByMultiAttribWBZHandler()
	Public Delegate Sub DraSearchCheckPrimitive2EventHandler(ByRef nn As Integer, ByRef x As Double, ByRef y As Double, ByRef l As Double, ByRef nOrg As Integer, ByRef nOffset As Integer, ByRef nSub As Integer, ByRef result As Integer)
	Public Delegate Sub DraSearchCheckPrimitive2Handler()
	Public Delegate Sub DraSearchEntityDimAtrEventHandler(ByRef dimno As Integer, ByRef nStart As Integer, ByRef result As Integer)
	Public Delegate Sub DraSearchEntityDimAtrHandler()
	Public Delegate Sub DraSearchNewDimNoEventHandler(ByRef nStart As Integer, ByRef nFind As Integer)
	Public Delegate Sub DraSearchNewDimNoHandler()
	''' <summary>
	''' range is an Integer here, and the list ends with position, not result. The SearchPrimitive
	''' family below types range as Short.
	''' </summary>
	Public Delegate Sub DraSearchPrimitive2EventHandler(ByRef target As Integer, ByRef mode As Integer, ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef nLock As Integer, ByRef range As Integer, ByRef start As Integer, ByRef nPackage As Integer, ByRef lock2d3d As Integer, ByRef position As Integer)
	Public Delegate Sub DraSearchPrimitive2Handler()
	''' <summary>
	''' In this signature and the Mode signature, bPackage is an Integer. In the ModePackage,
	''' ModeWBZ, Package and WBZ signatures it is a Short, which also adds a final position. A
	''' shared bPackage variable therefore relies on conversion.
	''' </summary>
	Public Delegate Sub DraSearchPrimitiveEventHandler(ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef bPackage As Integer)
	Public Delegate Sub DraSearchPrimitiveHandler()
	Public Delegate Sub DraSearchPrimitiveModeEventHandler(ByRef mode As Integer, ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef bPackage As Integer)
	Public Delegate Sub DraSearchPrimitiveModeHandler()
	Public Delegate Sub DraSearchPrimitiveModePackageEventHandler(ByRef mode As Integer, ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef bPackage As Short, ByRef position As Integer)
	Public Delegate Sub DraSearchPrimitiveModePackageHandler()
	Public Delegate Sub DraSearchPrimitiveModeWBZEventHandler(ByRef mode As Integer, ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef bPackage As Short, ByRef position As Integer)
	Public Delegate Sub DraSearchPrimitiveModeWBZHandler()
	Public Delegate Sub DraSearchPrimitivePackageEventHandler(ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef bPackage As Short, ByRef position As Integer)
	Public Delegate Sub DraSearchPrimitivePackageHandler()
	Public Delegate Sub DraSearchPrimitiveWBZEventHandler(ByRef x As Double, ByRef y As Double, ByRef sel As Integer, ByRef locklayer As Integer, ByRef range As Short, ByRef start As Integer, ByRef bPackage As Short, ByRef position As Integer)
	Public Delegate Sub DraSearchPrimitiveWBZHandler()
	Public Delegate Sub DraSearchSnapEventHandler(ByRef x As Double, ByRef y As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef WakuIgnore As Short)
	Public Delegate Sub DraSearchSnapHandler()
	Public Delegate Sub DraSearchTextDimAtrEventHandler(ByRef dimno As Integer, ByRef nStart As Integer, ByRef result As Integer)
	Public Delegate Sub DraSearchTextDimAtrHandler()
	Public Delegate Sub DraSelect2EventHandler(ByRef nPack As Integer, ByRef nSelect As Integer, ByRef result As Short)
	Public Delegate Sub DraSelect2Handler()
	''' <summary>
	''' DraSelectCross, DraSelectCrossLine, DraSelectWindow and DraSelectWindowEndPoint share one
	''' signature: two x,y pairs, mode, bDraw and result. DraSelectObjectEventHandler keeps the
	''' first five parameters and drops bDraw and result.
	''' </summary>
	Public Delegate Sub DraSelectCrossEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef mode As Integer, ByRef bDraw As Integer, ByRef result As Integer)
	Public Delegate Sub DraSelectCrossHandler()
	Public Delegate Sub DraSelectCrossLineEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef mode As Integer, ByRef bDraw As Integer, ByRef result As Integer)
	Public Delegate Sub DraSelectCrossLineHandler()
	Public Delegate Sub DraSelectObjectEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef mode As Integer)
	Public Delegate Sub DraSelectStartEventHandler()
	Public Delegate Sub DraSelectWindowEndPointEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef mode As Integer, ByRef bDraw As Integer, ByRef result As Integer)
	Public Delegate Sub DraSelectWindowEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef mode As Integer, ByRef bDraw As Integer, ByRef result As Integer)
	Public Delegate Sub DraSendMessageEventHandler(ByRef nwParam As Integer)
	Public Delegate Sub DraSet3DLineEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef position As Integer)
	Public Delegate Sub DraSet3DLineWBZEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef position As Integer)
	Public Delegate Sub DraSet3DPolyEventHandler(ByRef target As Integer, ByRef ndata As Integer, ByRef flag As Integer, ByRef result As Integer)
	Public Delegate Sub DraSetADoubleEventHandler()
	''' <summary>
	''' The seven Integers are layer, segment, color, ltype, width_Renamed, page and Group. This is
	''' the same run as in DraSetAttributeEventHandler from layer to page plus Group, but without
	''' ndata, undo and dimension.
	''' </summary>
	Public Delegate Sub DraSetActiveAtrEventHandler(ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef Group As Integer)
	Public Delegate Sub DraSetActiveDocumentEventHandler(ByRef pDoc As Integer, ByRef result As Short)
	Public Delegate Sub DraSetActiveDrawinTitleEventHandler(ByRef DocTitle As String, ByRef VwTitle As String, ByRef bShow As Short, ByRef result As Short)
	Public Delegate Sub DraSetActiveViewEventHandler(ByRef pView As Integer, ByRef bShow As Short, ByRef result As Short)
	Public Delegate Sub DraSetArcEventHandler(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetArcWBZEventHandler(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	''' <summary>
	''' DraSetAtributeEventHandler, DraSetAttributeEventHandler and DraSetAttributeWBZEventHandler
	''' have identical thirteen-Integer lists. Unlike DraGetSetDataEventHandler, they start with n
	''' and include segment between layer and color. Copying an argument list from the GetSetData
	''' form therefore misaligns every value from color onward.
	''' </summary>
	Public Delegate Sub DraSetAtributeEventHandler(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
	Public Delegate Sub DraSetAttributeEventHandler(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
	Public Delegate Sub DraSetAttributeWBZEventHandler(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width_Renamed As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
	Public Delegate Sub DraSetBackColorEventHandler(ByRef m_BackColor As Integer)
	Public Delegate Sub DraSetCColorEventHandler(ByRef color As Integer)
	Public Delegate Sub DraSetCFillColorEventHandler(ByRef cFillColor As Integer)
	Public Delegate Sub DraSetCFillRGBEventHandler(ByRef cFillRGB As Integer)
	Public Delegate Sub DraSetCGroupEventHandler(ByRef Group As Integer)
	''' <summary>
	''' Height here and thick in DraSetCThicknessEventHandler are Doubles. The other single-value
	''' SetC... signatures take Integers.
	''' </summary>
	Public Delegate Sub DraSetCHeightEventHandler(ByRef Height As Double)
	Public Delegate Sub DraSetCLTypeEventHandler(ByRef ltype As Integer)
	Public Delegate Sub DraSetCLayerEventHandler(ByRef layer As Integer)
	Public Delegate Sub DraSetCSegmentEventHandler(ByRef seg As Integer)
	Public Delegate Sub DraSetCThicknessEventHandler(ByRef thick As Double)
	Public Delegate Sub DraSetCWidthEventHandler(ByRef width As Integer)
	Public Delegate Sub DraSetCircleEventHandler(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetCircleWBZEventHandler(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetColorStrEventHandler(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef rgb_Renamed As Integer, ByRef rgbOutput As Integer, ByRef Name_Renamed As String)
	Public Delegate Sub DraSetCommandDimensionEventHandler(ByRef dimension As Integer, ByRef result As Integer)
	''' <summary>
	''' Both create-date setters take two Integers with mdate second. Only the first argument
	''' differs in name (iendp versus start).
	''' </summary>
	Public Delegate Sub DraSetCreateDateAfterEventHandler(ByRef iendp As Integer, ByRef mdate As Integer)
	Public Delegate Sub DraSetCreateDateEventHandler(ByRef start As Integer, ByRef mdate As Integer)
	Public Delegate Sub DraSetCtrlBoxEventHandler(ByRef m_CtrlBox As Short)
	Public Delegate Sub DraSetCtrlColorEventHandler(ByRef m_CtrlColor As Integer)
	Public Delegate Sub DraSetCurrentTextAtrEventHandler(ByRef style As Short, ByRef ts_takasa As Double, ByRef ts_haba As Double, ByRef ts_kankaku As Double, ByRef ts_katamuki As Double, ByRef ts_pitch As Double, ByRef ts_fonttype As Short, ByRef ts_rectflag As Short, ByRef ts_pitchflag As Short, ByRef ts_pointflag As Short, ByRef ts_scaleflag As Short, ByRef ts_tateflag As Short, ByRef ts_charset As Short, ByRef ts_family As Short, ByRef ts_italic As Short, ByRef ts_bold As Short, ByRef ts_underline As Short, ByRef ts_strikeout As Short, ByRef ts_unit As Short, ByRef ts_unitdisp As Short, ByRef ts_item As Short, ByRef ts_hi5 As Short, ByRef ts_textflag As Short, ByRef ts_dgsymbol As Short, ByRef ts_decsymbol As Short, ByRef ts_nodg As Short, ByRef ts_nodec As Short, ByRef ts_Fontname As String)
	Public Delegate Sub DraSetCursorColorEventHandler(ByRef m_CursorColor As Integer)
	Public Delegate Sub DraSetDeleteDateAfterEventHandler(ByRef n As Integer)
	Public Delegate Sub DraSetDeleteDateEventHandler(ByRef n As Integer, ByRef mdate As Integer)
	Public Delegate Sub DraSetDeleteDateSelectedDataEventHandler(ByRef ndate As Integer)
	''' <summary>
	''' Each SetDim geometry signature is the matching plain signature with an Integer dimension
	''' prepended. SetDimArc is dimension followed by SetArc's eight parameters, and the same holds
	''' for Circle, Line and Point. DraSetDimTextEventHandler instead adds ts_item before position
	''' and has no plain counterpart with that exact list.
	''' </summary>
	Public Delegate Sub DraSetDimArcEventHandler(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetDimArcWBZEventHandler(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetDimCircleEventHandler(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetDimCircleWBZEventHandler(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetDimLineEventHandler(ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetDimLineWBZEventHandler(ByRef dimension As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetDimPointEventHandler(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
	Public Delegate Sub DraSetDimPointWBZEventHandler(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
	Public Delegate Sub DraSetDimTextEventHandler(ByRef dimension As Integer, ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef ts_item As Integer, ByRef position As Integer)
	Public Delegate Sub DraSetDimTextWBZEventHandler(ByRef dimension As Integer, ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef ts_item As Integer, ByRef position As Integer)
	''' <summary>
	''' result is a String here. value is a Double, and the four flags plus unit are Integers.
	''' </summary>
	Public Delegate Sub DraSetDimentionTextEventHandler(ByRef value As Double, ByRef bRound As Integer, ByRef bComma As Integer, ByRef bHideZero As Integer, ByRef nodec As Integer, ByRef unit As Integer, ByRef result As String)
	''' <summary>
	''' The keyed setters differ in value type: SetDouble uses Double, SetInteger uses a Short
	''' (m_Modal), SetLong uses a 32-bit Integer and SetString uses a String. SetInteger therefore
	''' accepts -32768..32767, while SetLong covers the full Integer range.
	''' </summary>
	Public Delegate Sub DraSetDoubleEventHandler(ByRef ID As Integer, ByRef dd As Double)
	Public Delegate Sub DraSetDraftAngleEventHandler(ByRef m_DraftAngle As Double)
	Public Delegate Sub DraSetDraftEnableEventHandler(ByRef bDraftEnable As Short)
	Public Delegate Sub DraSetDraftObjectEventHandler(ByRef DraftObject As Integer)
	Public Delegate Sub DraSetDrawOREventHandler(ByRef m_bDrawOR As Short)
	''' <summary>
	''' Both the elliptic arc and the ellipse start with target. Otherwise they follow the same
	''' centre-and-two-radii order, and the arc inserts s and e after rotate.
	''' </summary>
	Public Delegate Sub DraSetEArcEventHandler(ByRef target As Integer, ByRef x As Double, ByRef y As Double, ByRef xr As Double, ByRef yr As Double, ByRef rotate As Double, ByRef s As Double, ByRef e As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetESCCheckEventHandler(ByRef m_nESCCheck As Integer)
	Public Delegate Sub DraSetEllipseEventHandler(ByRef target As Integer, ByRef x As Double, ByRef y As Double, ByRef xr As Double, ByRef yr As Double, ByRef rotate As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetFillPolyEventHandler(ByRef m_bFillPoly As Short)
	Public Delegate Sub DraSetFlagAfterEventHandler(ByRef nAfter As Integer, ByRef flag As Integer, ByRef Switch_Renamed As Short, ByRef amount As Integer)
	Public Delegate Sub DraSetFlagEventHandler(ByRef n As Integer, ByRef FlagBit As Integer, ByRef bSwitch As Short)
	Public Delegate Sub DraSetFontWidthEventHandler(ByRef m_bFontWidth As Short)
	Public Delegate Sub DraSetGridColorEventHandler(ByRef m_GridColor As Integer)
	Public Delegate Sub DraSetGridDispEventHandler(ByRef bGridDisp As Short)
	Public Delegate Sub DraSetHighColorEventHandler(ByRef m_BackColor As Integer)
	Public Delegate Sub DraSetHighLightEventHandler(ByRef m_HighLight As Short)
	Public Delegate Sub DraSetIconSizeEventHandler(ByRef IconSize As Integer)
	Public Delegate Sub DraSetIdleSelEventHandler(ByRef m_IdleSel As Short)
	Public Delegate Sub DraSetInitDrawingEventHandler(ByRef m_InitDrawing As String)
	Public Delegate Sub DraSetIntegerEventHandler(ByRef ID As Integer, ByRef m_Modal As Short)
	Public Delegate Sub DraSetKeepSelEventHandler(ByRef m_KeepSel As Short)
	Public Delegate Sub DraSetLPEventHandler(ByRef x As Double, ByRef y As Double, ByRef z As Double)
	''' <summary>
	''' There are nine parameters. Height_Renamed and Thickness are Doubles between the Integer
	''' fields and the Name_Renamed String.
	''' </summary>
	Public Delegate Sub DraSetLayerStrEventHandler(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef Priority As Integer, ByRef ColorNo As Integer, ByRef LTypeNo As Integer, ByRef Height_Renamed As Double, ByRef Thickness As Double, ByRef Name_Renamed As String)
	Public Delegate Sub DraSetLineEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetLineWBZEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef takasa As Double, ByRef atumi As Double, ByRef position As Integer)
	Public Delegate Sub DraSetLongEventHandler(ByRef ID As Integer, ByRef n As Integer)
	''' <summary>
	''' Pen00 through Pen13 are fourteen consecutive Integers after PenStyle, so the signature has
	''' nineteen parameters in total, Name_Renamed last.
	''' </summary>
	Public Delegate Sub DraSetLtypeStrEventHandler(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenStyle As Integer, ByRef Pen00 As Integer, ByRef Pen01 As Integer, ByRef Pen02 As Integer, ByRef Pen03 As Integer, ByRef Pen04 As Integer, ByRef Pen05 As Integer, ByRef Pen06 As Integer, ByRef Pen07 As Integer, ByRef Pen08 As Integer, ByRef Pen09 As Integer, ByRef Pen10 As Integer, ByRef Pen11 As Integer, ByRef Pen12 As Integer, ByRef Pen13 As Integer, ByRef Name_Renamed As String)
	Public Delegate Sub DraSetMSelectInCmdEventHandler(ByRef m_MSelectInCmd As Short)
	''' <summary>
	''' There are forty-four parameters. The first sixteen run from n through OrgCoordZ. They are
	''' followed by four seven-value blocks in the fixed order texture, alpha, bump, reflect. Each
	''' block is enable Integer, path String, width and height Doubles, sphere X and Y Doubles, and
	''' flag Integer.
	''' </summary>
	Public Delegate Sub DraSetMaterialEventHandler(ByRef n As Integer, ByRef flag As Integer, ByRef Name_Renamed As String, ByRef Diffuse As Integer, ByRef Specular As Integer, ByRef SpecularPow As Double, ByRef Ambient As Double, ByRef Emission As Integer, ByRef Permeate As Double, ByRef Reflect As Double, ByRef nShadow As Integer, ByRef Refract As Double, ByRef rotate As Integer, ByRef OrgCoordX As Double, ByRef OrgCoordY As Double, ByRef OrgCoordZ As Double, ByRef nTexEnable As Integer, ByRef texPath As String, ByRef texWidth As Double, ByRef texHeight As Double, ByRef texSphereX As Double, ByRef texSphereY As Double, ByRef texFlag As Integer, ByRef nAlphaEnable As Integer, ByRef alphaPath As String, ByRef alphaWidth As Double, ByRef alphaHeight As Double, ByRef alphaSphereX As Double, ByRef alphaSphereY As Double, ByRef alphaFlag As Integer, ByRef nBumpEnable As Integer, ByRef bumpPath As String, ByRef bumpWidth As Double, ByRef bumpHeight As Double, ByRef bumpSphereX As Double, ByRef bumpSphereY As Double, ByRef bumpFlag As Integer, ByRef nReflectEnable As Integer, ByRef reflectPath As String, ByRef reflectWidth As Double, ByRef reflectHeight As Double, ByRef reflectSphereX As Double, ByRef reflectSphereY As Double, ByRef reflectFlag As Integer)
	Public Delegate Sub DraSetNumTextEventHandler(ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef no As Integer)
	''' <summary>
	''' The types match DraSetNumTextEventHandler exactly, but the last parameter is named positon
	''' here and no there. The names affect only named-argument calls on Invoke.
	''' </summary>
	Public Delegate Sub DraSetNumTextWBZEventHandler(ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef positon As Integer)
	Public Delegate Sub DraSetOrgEventHandler(ByRef m_xOrg As Double, ByRef m_yOrg As Double)
	Public Delegate Sub DraSetPaintOREventHandler(ByRef m_bPaintOR As Short)
	Public Delegate Sub DraSetPaperDirectionEventHandler(ByRef m_PaperDirection As Integer)
	Public Delegate Sub DraSetPaperOrgEventHandler(ByRef m_PaperOrgX As Double, ByRef m_PaperOrgY As Double)
	Public Delegate Sub DraSetPaperSizeEventHandler(ByRef m_PaperSizeX As Double, ByRef m_PaperSizeY As Double)
	Public Delegate Sub DraSetPaperTypeEventHandler(ByRef m_PaperType As Integer)
	Public Delegate Sub DraSetPathNameEventHandler(ByRef pathName As String, ByRef bAddToMRU As Short)
	Public Delegate Sub DraSetPlotFactorEventHandler(ByRef m_PlotFactor As Double)
	Public Delegate Sub DraSetPlotScaleEventHandler(ByRef m_PlotScale As Double)
	Public Delegate Sub DraSetPointEventHandler(ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
	Public Delegate Sub DraSetPointWBZEventHandler(ByRef x As Double, ByRef y As Double, ByRef takasa As Double, ByRef position As Integer)
	''' <summary>
	''' The profile setters replace the getters' default_Renamed and result with a single setting
	''' argument of the same type.
	''' </summary>
	Public Delegate Sub DraSetProfileDoubleEventHandler(ByRef section As String, ByRef key As String, ByRef setting As Double)
	Public Delegate Sub DraSetProfileIntEventHandler(ByRef section As String, ByRef key As String, ByRef setting As Integer)
	Public Delegate Sub DraSetProfileStringEventHandler(ByRef section As String, ByRef key As String, ByRef setting As String)
	Public Delegate Sub DraSetRButtonPMenuEventHandler(ByRef m_RButtonPMenu As Short)
	Public Delegate Sub DraSetSearchDotEventHandler(ByRef m_SearchDot As Integer)
	Public Delegate Sub DraSetSelectFlagByAttribEventHandler(ByRef AtrMode As Integer, ByRef AtrValue As Integer, ByRef mode As Integer, ByRef bDraw As Integer)
	Public Delegate Sub DraSetSelectKakuninEventHandler(ByRef m_SelectKakunin As Integer)
	Public Delegate Sub DraSetSelectTypeEventHandler(ByRef m_SelectType As Integer)
	Public Delegate Sub DraSetSelectXYEventHandler(ByRef m_SelectX1 As Double, ByRef m_SelectY1 As Double, ByRef m_SelectX2 As Double, ByRef m_SelectY2 As Double)
	Public Delegate Sub DraSetSnapModeEventHandler(ByRef m_SnapMode As Integer)
	Public Delegate Sub DraSetStartDrvEventHandler(ByRef m_ProgramDrv As String)
	Public Delegate Sub DraSetStartPathEventHandler(ByRef m_ProgramPath As String)
	Public Delegate Sub DraSetStringEventHandler(ByRef ID As Integer, ByRef str As String)
	Public Delegate Sub DraSetTextEventHandler(ByRef text As String, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef position As Integer)
	Public Delegate Sub DraSetTextWBZEventHandler(ByRef text As String, ByRef x0 As Double, ByRef y0 As Double, ByRef h As Double, ByRef kaiten As Double, ByRef genten As Integer, ByRef position As Integer)
	''' <summary>
	''' The viewport takes four Integers, while DraSetWindowEventHandler takes four Doubles in the
	''' same x1, y1, x2, y2 order. Under Option Strict Off, Doubles passed to the viewport are
	''' rounded.
	''' </summary>
	Public Delegate Sub DraSetViewPortEventHandler(ByRef x1 As Integer, ByRef y1 As Integer, ByRef x2 As Integer, ByRef y2 As Integer)
	Public Delegate Sub DraSetWakuColorEventHandler(ByRef m_WakuColor As Integer)
	Public Delegate Sub DraSetWakuStyleEventHandler(ByRef m_WakuStyle As Integer)
	Public Delegate Sub DraSetWakuWidthEventHandler(ByRef m_WakuWidth As Integer)
	Public Delegate Sub DraSetWidthStrEventHandler(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenWidth As Integer, ByRef PenWidthDot As Integer, ByRef Name_Renamed As String)
	Public Delegate Sub DraSetWindowEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double)
	Public Delegate Sub DraSettransEventHandler(ByRef trans As Integer)
	Public Delegate Sub DraShowPopupMenuEventHandler(ByRef bShow As Integer)
	''' <summary>
	''' The simple command signatures all start with an Integer nID and end with an Integer result.
	''' Between them they carry different mixes of Integer parameters, coordinates and Strings, so
	''' each needs its own argument list.
	''' </summary>
	Public Delegate Sub DraSimple3DCommandEventHandler(ByRef nID As Integer, ByRef nPara As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef result As Integer)
	Public Delegate Sub DraSimpleCommand5EventHandler(ByRef nID As Integer, ByRef para1 As Integer, ByRef para2 As Integer, ByRef para3 As Integer, ByRef para4 As Integer, ByRef para5 As Integer, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef str1 As String, ByRef str2 As String, ByRef result As Integer)
	Public Delegate Sub DraSimpleCommandEventHandler(ByRef nID As Integer, ByRef para1 As Integer, ByRef para2 As Integer, ByRef result As Integer)
	Public Delegate Sub DraSimpleCommandStringEventHandler(ByRef nID As Integer, ByRef para1 As Integer, ByRef para2 As Integer, ByRef str1 As String, ByRef str2 As String, ByRef result As Integer)
	Public Delegate Sub DraSnapNearPointDataEventHandler(ByRef nn As Integer, ByRef noff As Integer, ByRef x As Double, ByRef y As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef result As Short)
	''' <summary>
	''' DraSubKakudoDEventHandler and DraSubKakudoEventHandler have the same (dx, dy, result) Double
	''' signature. Only the type name separates them.
	''' </summary>
	Public Delegate Sub DraSubKakudoDEventHandler(ByRef dx As Double, ByRef dy As Double, ByRef result As Double)
	Public Delegate Sub DraSubKakudoEventHandler(ByRef dx As Double, ByRef dy As Double, ByRef result As Double)
	''' <summary>
	''' This has the twenty-eight parameters of DraSetCurrentTextAtrEventHandler in the same order,
	''' followed by an Integer result. The first six are style and five Doubles, then twenty-one
	''' Shorts, then ts_Fontname.
	''' </summary>
	Public Delegate Sub DraTextAtrFromDialogEventHandler(ByRef style As Short, ByRef ts_takasa As Double, ByRef ts_haba As Double, ByRef ts_kankaku As Double, ByRef ts_katamuki As Double, ByRef ts_pitch As Double, ByRef ts_fonttype As Short, ByRef ts_rectflag As Short, ByRef ts_pitchflag As Short, ByRef ts_pointflag As Short, ByRef ts_scaleflag As Short, ByRef ts_tateflag As Short, ByRef ts_charset As Short, ByRef ts_family As Short, ByRef ts_italic As Short, ByRef ts_bold As Short, ByRef ts_underline As Short, ByRef ts_strikeout As Short, ByRef ts_unit As Short, ByRef ts_unitdisp As Short, ByRef ts_item As Short, ByRef ts_hi5 As Short, ByRef ts_textflag As Short, ByRef ts_dgsymbol As Short, ByRef ts_decsymbol As Short, ByRef ts_nodg As Short, ByRef ts_nodec As Short, ByRef ts_Fontname As String, ByRef result As Integer)
	Public Delegate Sub DraTransCoordEventHandler(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double)
	Public Delegate Sub DraUndoEventHandler()
	Public Delegate Sub DraUpdateOleLinkEventHandler()
	Public Delegate Sub DraUpdateStatusBarEventHandler()
	Public Delegate Sub DraVSConvEventHandler(ByRef x As Double, ByRef y As Double, ByRef sx As Double, ByRef sy As Double, ByRef nFlag As Integer)
	Public Delegate Sub DraWDConvEventHandler(ByRef wx As Double, ByRef wy As Double, ByRef dx As Double, ByRef dy As Double)
	Public Delegate Sub DraWaitCursorEventHandler(ByRef bSw As Short)
	Public Delegate Sub DraWindowCloseEventHandler(ByRef pView As Integer)
	Public Delegate Sub DraWindowNewEventHandler(ByRef nShow As Integer)
	''' <summary>
	''' message, nwParam and nlParam are all 32-bit Integers. DraSendMessageEventHandler carries
	''' nwParam alone.
	''' </summary>
	Public Delegate Sub DraWndSendMessageEventHandler(ByRef message As Integer, ByRef nwParam As Integer, ByRef nlParam As Integer)
	''' <summary>
	''' Both conversion directions list the abs triple first and the wp triple second. Only the
	''' final Integer differs in name (bTrans here, nTrans in Drawp2absEventHandler), so one
	''' argument order serves both calls.
	''' </summary>
	Public Delegate Sub Draabs2wpEventHandler(ByRef xabs As Double, ByRef yabs As Double, ByRef zabs As Double, ByRef xwp As Double, ByRef ywp As Double, ByRef zwp As Double, ByRef bTrans As Integer)
	Public Delegate Sub Drawp2absEventHandler(ByRef xabs As Double, ByRef yabs As Double, ByRef zabs As Double, ByRef xwp As Double, ByRef ywp As Double, ByRef zwp As Double, ByRef nTrans As Integer)
End Class
