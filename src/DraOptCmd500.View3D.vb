' Forwards 3D view, extent and hidden-surface requests from this control to whatever handles its
' events. Each Friend method converts its arguments to the integer and double slots the event
' expects, raises an event carrying a numeric command or setting code, and hands back whatever the
' handler wrote into the ByRef arguments. A getter and setter for the same setting share one code
' (4002 and 1706 to 1711), so a value set by one is read back by the other. Most methods from
' VBGet2DMinMax on first call VersionCheck and, when it fails, return Nothing without raising
' anything. Private helpers at the end convert between a 32-bit Integer and four byte values.
Option Strict Off
Option Explicit On
Partial Public Class DraOptCmd500
	Inherits System.Windows.Forms.UserControl
	
	''' <summary>
	''' The flag goes out as 1 or 0 because the setting event carries an integer, and the function
	''' always returns Nothing, so it is called only for its side effect.
	''' </summary>
	Friend Function VBSet3DCoordAxis(ByRef bCoordAxis As Boolean) As Object
		Dim nCoordAxis As Integer
		
		nCoordAxis = IIf(bCoordAxis, 1, 0)
		RaiseEvent DraSetLong(6011, nCoordAxis)
		
		VBSet3DCoordAxis = Nothing
	End Function
	
	Friend Function VBGetMinmaxPrimitive3D(ByRef n As Integer, ByRef Xmin As Double, ByRef Ymin As Double, ByRef zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef zmax As Double, Optional ByRef bArcCenter As Boolean = False, Optional ByRef bBlockIns As Boolean = False) As Object
		
        ' The two optional flags reach the handler as Short 0 or 1, and the six extents are passed
        ' by reference so the handler's writes for primitive n reach the caller.
        Dim bnArcCenter As Short
        Dim bnBlockIns As Short
		If bArcCenter Then
			bnArcCenter = 1
		Else
			bnArcCenter = 0
		End If
		If bBlockIns Then
			bnBlockIns = 1
		Else
			bnBlockIns = 0
		End If
		RaiseEvent DraGetMinmaxPrimitive(n, Xmin, Ymin, zmin, Xmax, Ymax, zmax, bnArcCenter, bnBlockIns)
		
		
		VBGetMinmaxPrimitive3D = Nothing
	End Function
	
	' dummy function to rotate 3d object
	Friend Function VBRotatePrimitive3D(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double) As Object
		
		' n, the point xo, yo, zo, angle, cs and ss go to the handler unchanged, and no value is
		' derived here.
		RaiseEvent DraRotatePrimitive(n, xo, yo, zo, angle, cs, ss)
		
		VBRotatePrimitive3D = Nothing
	End Function
	
	Friend Function VBCheckMinmax3DWBZ(ByRef Xmin As Double, ByRef Ymin As Double, ByRef zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef zmax As Double, Optional ByRef bLayer As Boolean = False, Optional ByRef nStart As Integer = 0) As Object
		Dim nlayer As Integer
		Dim dMaxX As Double
		Dim dMinX As Double
		Dim dMaxY As Double
		Dim dMinY As Double
		Dim dMaxZ As Double
		Dim dMinZ As Double
		Dim nStatus As Integer
		Dim nRet As Integer
		
		nlayer = IIf(bLayer, 1, 0)
		' The three events are raised in a fixed order: initialise, then run command 2045 with the
		' layer flag and start index, then read six doubles back.
		RaiseEvent DraInitADouble()
		RaiseEvent DraSimpleCommand(2045, nlayer, nStart, nStatus)
		nRet = 0
		' The doubles come back as max then min for X, Y and Z, which is the reverse of this
		' method's parameter order, and the assignments below pair them up again.
		RaiseEvent DraGetADouble(nRet, dMaxX, dMinX, dMaxY, dMinY, dMaxZ, dMinZ)
		
		Xmax = dMaxX
		Xmin = dMinX
		Ymax = dMaxY
		Ymin = dMinY
		zmax = dMaxZ
		zmin = dMinZ
		
		VBCheckMinmax3DWBZ = Nothing
	End Function
	
	Friend Function VBGetWindowExtents3D(ByRef Xmin As Double, ByRef Ymin As Double, ByRef zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef zmax As Double) As Object
		
		RaiseEvent DraGetWindowExtents(Xmin, Ymin, zmin, Xmax, Ymax, zmax)
		
		VBGetWindowExtents3D = Nothing
	End Function
	
	Friend Function VBGetMinmaxSelected3D(ByRef Xmin As Double, ByRef Ymin As Double, ByRef zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef zmax As Double, Optional ByRef nStart As Integer = 0) As Object
		
		RaiseEvent DraGetMinmaxSelected(Xmin, Ymin, zmin, Xmax, Ymax, zmax, nStart)
		
		VBGetMinmaxSelected3D = Nothing
	End Function
	
	Friend Function VBGet2DMinMax(ByRef xmax3 As Double, ByRef xmin3 As Double, ByRef ymax3 As Double, ByRef ymin3 As Double, ByRef zmax3 As Double, ByRef zmin3 As Double, ByRef xmax2 As Double, ByRef xmin2 As Double, ByRef ymax2 As Double, ByRef ymin2 As Double, ByRef zmax2 As Double, ByRef zmin2 As Double) As Object
		
        
        ' When VersionCheck fails the method returns before raising, so all twelve ByRef values
        ' stay as the caller passed them.
        If Not VersionCheck("4,0,2,8") Then Return Nothing
		RaiseEvent DraGet2DMinMax(xmax3, xmin3, ymax3, ymin3, zmax3, zmin3, xmax2, xmin2, ymax2, ymin2, zmax2, zmin2)
		
		VBGet2DMinMax = Nothing
	End Function
	
	Friend Function VBGetInitAxon() As Integer
		Dim nInitAxon As Integer
		
        
        ' A failed version check makes Return Nothing yield 0 here, which looks the same as a
        ' handler that wrote 0.
        If Not VersionCheck("4,0,2,8") Then Return Nothing
		RaiseEvent DraGet4(4002, nInitAxon)
		
		VBGetInitAxon = nInitAxon
	End Function
	
	Friend Function VBSetInitAxon(ByRef InitAxon As Integer) As Object
		
        
        If Not VersionCheck("4,0,2,8") Then Return Nothing
		RaiseEvent DraSetLong(4002, InitAxon)
		
		VBSetInitAxon = Nothing
	End Function
	
	Friend Function Simple3DTest(ByRef nPara As Integer) As Integer
		Dim nRet As Integer
		' There is no version check here. nPara goes in the integer slot, the numeric slots are
		' zero, and the handler's nRet is returned as it is.
		RaiseEvent DraSimple3DCommand(3000, nPara, 0, 0, 0, 0, 0, 0, nRet)
		
		Simple3DTest = nRet
	End Function
	
	' dummy function to 3D
	Friend Function TransformXyToXyz(ByRef x0 As Double, ByRef y0 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Boolean
		' need checking screen from mouse
		Dim nStatus As Integer
		Dim nRet As Integer
		Dim dxf As Double
		Dim dyf As Double
		Dim dzf As Double
		Dim nx As Double
		Dim ny As Double
		
        
        If Not VersionCheck("4,0,2,8") Then Return Nothing
		' x0 and y0 are copied into locals so the handler, which receives them by reference,
		' cannot change the caller's inputs. The point comes back in dxf, dyf and dzf.
		nx = x0
		ny = y0
		RaiseEvent DraSimple3DCommand(3001, nStatus, nx, ny, 0, dxf, dyf, dzf, nRet)
		
		x = dxf
		y = dyf
		z = dzf
		' The result is True only when the handler sets nRet to exactly 1. Any other value gives
		' False, and so does a failed version check, which also leaves x, y and z unchanged.
		TransformXyToXyz = IIf(nRet = 1, True, False)
	End Function
	
	' dummy function to 3D
	Friend Function VBRevTrans(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef xx As Double, ByRef yy As Double, ByRef zz As Double) As Object
		' need checking screen from mouse
		Dim nStatus As Integer
		Dim nRet As Integer
		Dim dyf As Double
		Dim dzf As Double
		Dim dxf As Double
		Dim nx As Double
		Dim ny As Double
		Dim nz As Double
		
        
        If Not VersionCheck("4,0,2,8") Then Return Nothing
		' This follows the same pattern as TransformXyToXyz with command 3002: the input point is
		' copied into locals and the handler's point is written to xx, yy and zz.
		nx = x
		ny = y
		nz = z
		RaiseEvent DraSimple3DCommand(3002, nStatus, nx, ny, nz, dxf, dyf, dzf, nRet)
		
		xx = dxf
		yy = dyf
		zz = dzf
		VBRevTrans = Nothing
	End Function
	
	' dummy function to 3D
	Friend Function VBRotateViewPoint(ByRef target As Integer, ByRef longitude As Double, ByRef latitude As Double) As Object
		' need checking screen from mouse
		
		Dim nStatus As Integer
		Dim nRet As Integer
		Dim dxf As Double
		Dim dyf As Double
		Dim dzf As Double
		Dim nx As Integer
		Dim dlongitude As Double
		Dim dlatitude As Double
		
        
        If Not VersionCheck("4,0,2,8") Then Return Nothing
		' target, longitude and latitude are copied so the handler cannot alter them. Unlike 3001
		' and 3002, the integer slot here carries target instead of a status.
		nx = target
		dlongitude = longitude
		dlatitude = latitude
		RaiseEvent DraSimple3DCommand(3003, nx, dlongitude, dlatitude, dzf, dxf, dyf, 0, nRet)
		
		VBRotateViewPoint = Nothing
	End Function
	
	' dummy function to View Setting
	Friend Function VBViewHideSurface(ByRef bOnOff As Boolean) As Object
		
		Dim nRet As Integer
		Dim dxf As Double
		Dim dyf As Double
		Dim dzf As Double
		
		Dim nx As Integer
		Dim bnOnOff As Integer
        
        If Not VersionCheck("4,0,2,8") Then Return Nothing
		' True becomes 1 in the integer slot of command 3004, and the coordinate slots are zero.
		bnOnOff = IIf(bOnOff, 1, 0)
		RaiseEvent DraSimple3DCommand(3004, bnOnOff, 0, 0, 0, dxf, dyf, dzf, nRet)
		
		VBViewHideSurface = Nothing
	End Function
	
	' dummy function to 3D
	Friend Function VBMoveViewPoint(ByRef target As Integer, ByRef distance As Double) As Object
		
		Dim nStatus As Integer
		Dim nRet As Integer
		Dim dxf As Double
		Dim dyf As Double
		Dim dzf As Double
		Dim nx As Integer
		Dim dD As Double
        
        If Not VersionCheck("4,0,2,8") Then Return Nothing
		' Command 3005 takes target in the integer slot and distance in the first double slot.
		nx = target
		dD = distance
		RaiseEvent DraSimple3DCommand(3005, nx, dD, 0, dzf, dxf, dyf, 0, nRet)
		
		VBMoveViewPoint = Nothing
	End Function
	
	' dummy function to 3D Setting
	Friend Function VBSet3DHideSurface(ByRef nHideSurface As Integer) As Object
		
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		RaiseEvent DraSetLong(1706, nHideSurface)
		
		VBSet3DHideSurface = Nothing
	End Function
	
	' dummy function to 3D Setting
	Friend Function VBSet3DHSColor(ByRef bHSColor As Boolean) As Object
		
		Dim nHSColor As Integer
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		' The mapping is inverted, so True is sent as 0 and False as 1. VBGet3DHSColor treats 0 as
		' True, so a set followed by a get returns the same flag.
		nHSColor = IIf(bHSColor, 0, 1)
		RaiseEvent DraSetLong(1707, nHSColor)
		
		VBSet3DHSColor = Nothing
	End Function
	
	' dummy function to 3D Setting
	Friend Function VBSet3DHSBackface(ByRef bHSBackface As Boolean) As Object
		
		Dim nHSBackface As Integer
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		' This uses the same inverted mapping as the colour setting: True is sent as 0, and
		' VBGet3DHSBackface reads 0 back as True.
		nHSBackface = IIf(bHSBackface, 0, 1)
		RaiseEvent DraSetLong(1708, nHSBackface)
		
		VBSet3DHSBackface = Nothing
	End Function
	
	' dummy function to 3D Setting
	Friend Function VBSet3DHSEdge(ByRef bHSEdge As Boolean) As Object
		Dim nHSEdge As Integer
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		' Unlike colour and backface, this setting maps True directly to 1, matching
		' VBGet3DHSEdge, which treats any nonzero value as True.
		nHSEdge = IIf(bHSEdge, 1, 0)
		RaiseEvent DraSetLong(1709, nHSEdge)
		
		VBSet3DHSEdge = Nothing
	End Function
	
	' dummy function to 3D Setting
	Friend Function VBSet3DHSDispLine(ByRef bHSDispLine As Boolean) As Object
		Dim nHSDispLine As Integer
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		nHSDispLine = IIf(bHSDispLine, 1, 0)
		RaiseEvent DraSetLong(1710, nHSDispLine)
		
		VBSet3DHSDispLine = Nothing
	End Function
	
	' dummy function to 3D Setting
	Friend Function VBSet3DHSUseMaterial(ByRef bHSUseMaterial As Boolean) As Object
		Dim nHSUseMaterial As Integer
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		nHSUseMaterial = IIf(bHSUseMaterial, 1, 0)
		RaiseEvent DraSetLong(1711, nHSUseMaterial)
		
		VBSet3DHSUseMaterial = Nothing
	End Function
	
	Friend Function VBGet3DHideSurface() As Integer
		Dim nHideSurface As Integer
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		RaiseEvent DraGet4(1706, nHideSurface)
		
		VBGet3DHideSurface = nHideSurface
	End Function
	
	Friend Function VBGet3DHSColor() As Boolean
		Dim nHSColor As Integer
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		RaiseEvent DraGet4(1707, nHSColor)
		
		' A stored 0 maps to True and any other value to False, mirroring the inverted setter.
		VBGet3DHSColor = IIf(nHSColor = 0, True, False)
	End Function
	
	Friend Function VBGet3DHSBackface(ByRef bHSBackface As Boolean) As Boolean
		Dim nHSBackface As Integer
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		RaiseEvent DraGet4(1708, nHSBackface)
		
		' A stored 0 maps to True, mirroring VBSet3DHSBackface.
		VBGet3DHSBackface = IIf(nHSBackface = 0, True, False)
	End Function
	
	Friend Function VBGet3DHSEdge(ByRef bHSEdge As Boolean) As Boolean
		Dim nHSEdge As Integer
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		RaiseEvent DraGet4(1709, nHSEdge)
		
		' Any nonzero value counts as True, so a handler value of 2 still reads as on.
		VBGet3DHSEdge = IIf(nHSEdge = 0, False, True)
	End Function
	
	Friend Function VBGet3DHSDispLine(ByRef bHSDispLine As Boolean) As Boolean
		Dim nHSDispLine As Integer
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		RaiseEvent DraGet4(1710, nHSDispLine)
		
		VBGet3DHSDispLine = IIf(nHSDispLine = 0, False, True)
	End Function
	
	Friend Function VBGet3DHSUseMaterial(ByRef bHSUseMaterial As Boolean) As Boolean
		Dim nHSUseMaterial As Integer
        
        If Not VersionCheck("4,0,3,0") Then Return Nothing
		RaiseEvent DraGet4(1711, nHSUseMaterial)
		
		VBGet3DHSUseMaterial = IIf(nHSUseMaterial = 0, False, True)
	End Function
	
	
	''' <summary>
	''' Assembles four bytes, most significant first, into a signed 32-bit Integer. Inputs from -128
	''' to -1 are first shifted to 128 to 255, and because the parameters are ByRef the caller's
	''' variables keep these changed values, including the inversion below.
	''' </summary>
	Private Function makeByteLong(ByRef nByte1 As Integer, ByRef nByte2 As Integer, ByRef nByte3 As Integer, ByRef nByte4 As Integer) As Integer
		
		nByte1 = IIf(nByte1 < 0, 256 + nByte1, nByte1)
		nByte2 = IIf(nByte2 < 0, 256 + nByte2, nByte2)
		nByte3 = IIf(nByte3 < 0, 256 + nByte3, nByte3)
		nByte4 = IIf(nByte4 < 0, 256 + nByte4, nByte4)
		' A top byte above 127 means the result is negative, so each byte is inverted and the
		' value is built as minus the inverted number minus one, because summing 255 times
		' 16777216 directly would overflow Integer. For example, 255,255,255,254 inverts to
		' 0,0,0,1, giving -1-1 = -2, while the positive branch turns 0,0,1,2 into 258.
		If nByte1 > 127 Then
			nByte1 = nByte1 Xor 255
			nByte2 = nByte2 Xor 255
			nByte3 = nByte3 Xor 255
			nByte4 = nByte4 Xor 255
			makeByteLong = -nByte1 * 256 * 256 * 256 - nByte2 * 256 * 256 - nByte3 * 256 - nByte4 - 1
		Else
			makeByteLong = nByte1 * 256 * 256 * 256 + nByte2 * 256 * 256 + nByte3 * 256 + nByte4
		End If
	End Function
	
	''' <summary>
	''' Splits nlong into four bytes, most significant first, as the inverse of makeByteLong. Int
	''' floors the division, so for negative input nFirst2 is the floored upper half and nLast2
	''' stays between 0 and 65535. The And 255 masks then keep the low eight bits of each piece.
	''' </summary>
	Private Sub getLongByte(ByRef nlong As Integer, ByRef nByte1 As Integer, ByRef nByte2 As Integer, ByRef nByte3 As Integer, ByRef nByte4 As Integer)
		Dim nFirst2 As Integer
		Dim nLast2 As Integer
		
		' For example, -2 gives nFirst2 = -1 and nLast2 = 65534, and then the bytes 255, 255, 255
		' and 254, which makeByteLong turns back into -2.
		nFirst2 = Int(nlong / 65536)
		nLast2 = nlong - 65536 * nFirst2
		nByte1 = Int(nFirst2 / 256) And 255
		nByte2 = (nFirst2 - 256 * nByte1) And 255
		nByte3 = Int(nLast2 / 256) And 255
		nByte4 = (nLast2 - 256 * nByte3) And 255
	End Sub
	
	
	''' <summary>
	''' Reads an unsigned byte value as a signed one, so 200 becomes -56, while values from 0 to 127
	''' pass through unchanged.
	''' </summary>
	Private Function makeSignedChar(ByRef nByte As Integer) As Integer
		
		makeSignedChar = IIf(nByte > 127, nByte - 256, nByte)
	End Function
	
End Class
