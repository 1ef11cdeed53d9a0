' Thin wrapper functions on the user control that hand 3D view settings, workplane grid vectors,
' rotations, geometric helpers and material records to external handlers by raising events.
' Getters raise an event with a local or ByRef variable and return whatever the handler wrote into
' it. Setters raise the matching set event with the same numeric key, so each get/set pair shares
' one key. Boolean options travel as integers 1 or 0 and are converted at this boundary. Rotation
' wrappers turn degrees into radians and pass the cosine and sine along with the raw angle, and
' most functions return Nothing because their results come back through ByRef arguments.
Option Strict Off
Option Explicit On

Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Rotates the selected data by raising the shared DraRotateSelectedDataXYZ event with DataType
    ''' 1 and axis code 2. The angle is taken in degrees and converted to radians before the cosine
    ''' and sine are computed, and the raw degree value is passed as well. Example: angle = 90 gives
    ''' AngleTmp ≈ 1.5708, cos ≈ 0 and sin ≈ 1. nStart is forwarded unchanged, with 0 when the
    ''' caller omits it.
    ''' </summary>
    Friend Function VBWBZRotateSelectedDataY(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, Optional ByRef nStart As Integer = 0) As Object
        Dim AngleTmp As Double
        Dim DataType As Integer = 1
        Dim nAxis As Integer = 2
        ' π is written as a truncated literal, so cos(90°) comes out as a tiny value rather than
        ' exactly 0. Handlers should not test the cosine or sine for exact zero.
        AngleTmp = angle * 3.14159265358979 / 180.0#
        RaiseEvent DraRotateSelectedDataXYZ(DataType, nAxis, xo, yo, zo, angle, Math.Cos(AngleTmp), Math.Sin(AngleTmp), nStart)

        Return Nothing
    End Function

    ''' <summary>
    ''' Identical to the axis-2 variant except that it sends axis code 3. Both functions share one
    ''' event, and nAxis is the only thing that tells the handler which axis to use.
    ''' </summary>
    Friend Function VBWBZRotateSelectedDataZ(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, Optional ByRef nStart As Integer = 0) As Object
        Dim AngleTmp As Double
        Dim DataType As Integer = 1
        Dim nAxis As Integer = 3
        AngleTmp = angle * 3.14159265358979 / 180.0#
        RaiseEvent DraRotateSelectedDataXYZ(DataType, nAxis, xo, yo, zo, angle, Math.Cos(AngleTmp), Math.Sin(AngleTmp), nStart)

        Return Nothing
    End Function

    ''' <summary>
    ''' Reads key 1701 through DraGet4 into a local and returns it. If no handler is attached,
    ''' RaiseEvent does nothing and the result is the Integer default 0.
    ''' </summary>
    Friend Function VBGetUse3D() As Integer
        Dim nUSE3Dtmp As Integer
        Dim nUse3d As Integer
        RaiseEvent DraGet4(1701, nUSE3Dtmp)

        nUse3d = nUSE3Dtmp
        VBGetUse3D = nUse3d

    End Function

    ''' <summary>
    ''' Writes key 1701, the same key VBGetUse3D reads, so the getter reports this value as long as
    ''' the handler stores it.
    ''' </summary>
    Friend Function VBSetUse3D(ByRef nUse3d As Integer) As Object

        RaiseEvent DraSetLong(1701, nUse3d)

        Return Nothing
    End Function

    ''' <summary>
    ''' Reads keys 1702 to 1705 into temporaries. The caller's ByRef variables are overwritten only
    ''' after all four events have run.
    ''' </summary>
    Friend Function VBGet3DViewEdit(ByRef nView3D As Integer, ByRef nEdit3D As Integer, ByRef nView2D As Integer, ByRef nEdit2D As Integer) As Object
        Dim nView3DTmp As Integer
        Dim nEdit3DTmp As Integer
        Dim nView2DTmp As Integer
        Dim nEdit2DTmp As Integer
        RaiseEvent DraGet4(1702, nView3DTmp)
        RaiseEvent DraGet4(1703, nEdit3DTmp)
        RaiseEvent DraGet4(1704, nView2DTmp)
        RaiseEvent DraGet4(1705, nEdit2DTmp)

        ' Copying from the temporaries in one block means the caller never sees a partial mix of
        ' old and new values between the event calls.
        nView3D = nView3DTmp
        nEdit3D = nEdit3DTmp
        nView2D = nView2DTmp
        nEdit2D = nEdit2DTmp

        Return Nothing
    End Function

    ''' <summary>
    ''' Writes the four values to keys 1702 to 1705 in the same order the getter reads them. A value
    ''' swapped here would show up under the wrong name in VBGet3DViewEdit.
    ''' </summary>
    Friend Function VBSet3DViewEdit(ByRef nView3D As Integer, ByRef nEdit3D As Integer, ByRef nView2D As Integer, ByRef nEdit2D As Integer) As Object

        RaiseEvent DraSetLong(1702, nView3D)
        RaiseEvent DraSetLong(1703, nEdit3D)
        RaiseEvent DraSetLong(1704, nView2D)
        RaiseEvent DraSetLong(1705, nEdit2D)

        Return Nothing
    End Function

    ''' <summary>
    ''' Key 1801 holds an integer flag. Only exactly 1 reads as True; 0, 2 or -1 all read as False.
    ''' </summary>
    Friend Function VBGetSnapLimitWorkplane() As Boolean
        Dim bSnapLimitWorkplane As Boolean
        Dim nSnapLimitWorkplaneTmp As Integer
        RaiseEvent DraGet4(1801, nSnapLimitWorkplaneTmp)
        ' IIf returns Object, so CBool converts the result back. Both branches are constants, so
        ' IIf evaluating both of them causes no side effect.
        bSnapLimitWorkplane = CBool(IIf(nSnapLimitWorkplaneTmp = 1, True, False))

        VBGetSnapLimitWorkplane = bSnapLimitWorkplane

    End Function

    ''' <summary>
    ''' Encodes True as 1 and False as 0 before storing key 1801, which matches the getter's test
    ''' for exactly 1.
    ''' </summary>
    Friend Function VBSetSnapLimitWorkplane(ByRef bSnapLimitWorkplane As Boolean) As Object
        Dim nSnapLimitWorkplaneTmp As Integer

        nSnapLimitWorkplaneTmp = CInt(IIf(bSnapLimitWorkplane = True, 1, 0))
        RaiseEvent DraSetLong(1801, nSnapLimitWorkplaneTmp)

        Return Nothing
    End Function

    ''' <summary>
    ''' Issues command code 32001 through DraExecCommand. Nothing is returned, and any effect
    ''' depends entirely on the handler.
    ''' </summary>
    Friend Function VBSetDefaultViewPoint() As Object
        RaiseEvent DraExecCommand(32001)

        Return Nothing
    End Function

    ''' <summary>
    ''' Issues command code 32002 through the same command event. It takes no parameters and returns
    ''' no status.
    ''' </summary>
    Friend Function VBSetViewParameter() As Object
        RaiseEvent DraExecCommand(32002)
        Return Nothing
    End Function

    ''' <summary>
    ''' Key 6002 is read as a plain integer and returned unchanged, with no mapping to Boolean.
    ''' </summary>
    Friend Function VBGetGridDir() As Integer
        Dim nGridDir As Integer
        RaiseEvent DraGet4(6002, nGridDir)
        VBGetGridDir = nGridDir
    End Function

    ''' <summary>
    ''' Stores the caller's value for key 6002 as is. No range check is done here.
    ''' </summary>
    Friend Function VBSetGridDir(ByRef GridDir As Integer) As Object
        RaiseEvent DraSetLong(6002, GridDir)

        Return Nothing
    End Function

    ''' <summary>
    ''' Key 6004 goes through the Double events DraGetDouble and DraSetDouble rather than DraGet4
    ''' and DraSetLong. Reading it through the integer path would lose the fractional part.
    ''' </summary>
    Friend Function VBGetGrid3DRatio() As Double
        Dim nGrid3DRatio As Double
        RaiseEvent DraGetDouble(6004, nGrid3DRatio)

        VBGetGrid3DRatio = nGrid3DRatio
    End Function

    ''' <summary>
    ''' Writes key 6004 through DraSetDouble, pairing with VBGetGrid3DRatio.
    ''' </summary>
    Friend Function VBSetGrid3DRatio(ByRef Grid3DRatio As Double) As Object

        RaiseEvent DraSetDouble(6004, Grid3DRatio)

        Return Nothing
    End Function

    ''' <summary>
    ''' Key 6003 follows the same rule as key 1801: only a stored 1 gives True.
    ''' </summary>
    Friend Function VBGetGridDrawLine() As Boolean
        Dim bGrid3DDrawLine As Boolean
        Dim nGrid3DDrawLineTmp As Integer
        RaiseEvent DraGet4(6003, nGrid3DDrawLineTmp)
        bGrid3DDrawLine = CBool(IIf(nGrid3DDrawLineTmp = 1, True, False))

        VBGetGridDrawLine = bGrid3DDrawLine

    End Function

    ''' <summary>
    ''' Converts the Boolean to 1 or 0 before writing key 6003, so a later read through
    ''' VBGetGridDrawLine round-trips.
    ''' </summary>
    Friend Function VBSetGridDrawLine(ByRef bGrid3DDrawLine As Boolean) As Object
        Dim nGrid3DDrawLineTmp As Integer

        nGrid3DDrawLineTmp = CInt(IIf(bGrid3DDrawLine = True, 1, 0))
        RaiseEvent DraSetLong(6003, nGrid3DDrawLineTmp)

        Return Nothing
    End Function

    'workplane直交座標長 [m]
    Friend Function VBGetGrid3X(ByRef Grid3XDirX As Double, ByRef Grid3XDirY As Double, Optional ByRef Grid3XDirZ As Double = 0.0) As Object
        ' DraCoordinates with key 5003 and mode 0 asks the handler to fill the three ByRef
        ' components. The setter uses mode 1 with the same key. When a caller omits the Z
        ' argument, the value written to it lands in a temporary and is discarded.
        RaiseEvent DraCoordinates(5003, 0, Grid3XDirX, Grid3XDirY, Grid3XDirZ)
        Return Nothing
    End Function

    ''' <summary>
    ''' Mode 1 sends the caller's vector for key 5003. An omitted Z is sent as 0.0.
    ''' </summary>
    Friend Function VBSetGrid3X(ByRef Grid3XDirX As Double, ByRef Grid3XDirY As Double, Optional ByRef Grid3XDirZ As Double = 0.0) As Object
        RaiseEvent DraCoordinates(5003, 1, Grid3XDirX, Grid3XDirY, Grid3XDirZ)
        Return Nothing
    End Function

    ''' <summary>
    ''' Same read pattern as the key 5003 getter, but for key 5004.
    ''' </summary>
    Friend Function VBGetGrid3Y(ByRef Grid3YDirX As Double, ByRef Grid3YDirY As Double, Optional ByRef Grid3YDirZ As Double = 0.0) As Object
        RaiseEvent DraCoordinates(5004, 0, Grid3YDirX, Grid3YDirY, Grid3YDirZ)
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes key 5004 with mode 1; Z defaults to 0.0.
    ''' </summary>
    Friend Function VBSetGrid3Y(ByRef Grid3YDirX As Double, ByRef Grid3YDirY As Double, Optional ByRef Grid3YDirZ As Double = 0.0) As Object
        RaiseEvent DraCoordinates(5004, 1, Grid3YDirX, Grid3YDirY, Grid3YDirZ)
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads key 5005 with mode 0 into the three ByRef components.
    ''' </summary>
    Friend Function VBGetGrid3Z(ByRef Grid3ZDirX As Double, ByRef Grid3ZDirY As Double, Optional ByRef Grid3ZDirZ As Double = 0.0) As Object
        RaiseEvent DraCoordinates(5005, 0, Grid3ZDirX, Grid3ZDirY, Grid3ZDirZ)
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes key 5005 with mode 1, completing the three get/set pairs that differ only by key.
    ''' </summary>
    Friend Function VBSetGrid3Z(ByRef Grid3ZDirX As Double, ByRef Grid3ZDirY As Double, Optional ByRef Grid3ZDirZ As Double = 0.0) As Object
        RaiseEvent DraCoordinates(5005, 1, Grid3ZDirX, Grid3ZDirY, Grid3ZDirZ)

        Return Nothing
    End Function

    ''' <summary>
    ''' Both point triples are ByRef, so the handler can write results into either one. This wrapper
    ''' adds no computation of its own.
    ''' </summary>
    Friend Function VBTransCoord(ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double) As Object
        RaiseEvent DraTransCoord(X1, Y1, z1, X2, Y2, z2)

        Return Nothing
    End Function

    ''' <summary>
    ''' The handler's integer result comes back through nI and is returned. Without a handler the
    ''' result is 0.
    ''' </summary>
    Friend Function VBClipPers(ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double) As Integer
        Dim nI As Integer
        RaiseEvent DraClipPers(X1, Y1, z1, X2, Y2, z2, nI)

        VBClipPers = nI

    End Function

    ''' <summary>
    ''' The point is passed ByRef, so any change the handler makes appears directly in the caller's
    ''' x, y and z.
    ''' </summary>
    Friend Function VBPersTrans(ByRef x As Double, ByRef y As Double, ByRef z As Double) As Object
        RaiseEvent DraPersTrans(x, y, z)
        Return Nothing

    End Function

    ''' <summary>
    ''' Returns the integer the handler writes to nI for the given point, or 0 when no handler runs.
    ''' </summary>
    Friend Function VBClipCode3D(ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer
        Dim nI As Integer
        RaiseEvent DraClipCode3D(x, y, z, nI)

        VBClipCode3D = nI

    End Function

    ''' <summary>
    ''' Rotates primitive n about the centre (xo, yo, zo). The degree-to-radian conversion is
    ''' computed once for the cosine and once for the sine. Example: angle = 30 gives cosAngle ≈
    ''' 0.8660 and sinAngle = 0.5, both sent along with the raw 30.
    ''' </summary>
    Friend Function VBRotatePrimitiveX(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)

        RaiseEvent DraRotatePrimitiveX(n, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' Same computation as VBRotatePrimitiveX; only the raised event differs.
    ''' </summary>
    Friend Function VBRotatePrimitiveY(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)

        RaiseEvent DraRotatePrimitiveY(n, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' Same computation again, raising DraRotatePrimitiveZ.
    ''' </summary>
    Friend Function VBRotatePrimitiveZ(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)

        RaiseEvent DraRotatePrimitiveZ(n, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' The WBZ variants raise their own events with argument lists identical to the plain ones.
    ''' Choosing the wrapper chooses only which handler receives the same precomputed values.
    ''' </summary>
    Friend Function VBRotatePrimitiveXWBZ(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)
        RaiseEvent DraRotatePrimitiveXWBZ(n, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' WBZ counterpart for DraRotatePrimitiveYWBZ, with the same trigonometry.
    ''' </summary>
    Friend Function VBRotatePrimitiveYWBZ(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)
        RaiseEvent DraRotatePrimitiveYWBZ(n, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' WBZ counterpart for DraRotatePrimitiveZWBZ, with the same trigonometry.
    ''' </summary>
    Friend Function VBRotatePrimitiveZWBZ(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)
        RaiseEvent DraRotatePrimitiveZWBZ(n, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' The data-array rotations add ndata next to n. Both are forwarded untouched, so any bounds on
    ''' them are left to the handler.
    ''' </summary>
    Friend Function VBRotateDataArrayX(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)
        RaiseEvent DraRotateDataArrayX(n, ndata, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' Same as the X array rotation but raises DraRotateDataArrayY.
    ''' </summary>
    Friend Function VBRotateDataArrayY(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)
        RaiseEvent DraRotateDataArrayY(n, ndata, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' Same as the X array rotation but raises DraRotateDataArrayZ.
    ''' </summary>
    Friend Function VBRotateDataArrayZ(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)
        RaiseEvent DraRotateDataArrayZ(n, ndata, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' WBZ array rotation; the math is identical, and only the event target differs.
    ''' </summary>
    Friend Function VBRotateDataArrayXWBZ(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)
        RaiseEvent DraRotateDataArrayXWBZ(n, ndata, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' WBZ array rotation raising DraRotateDataArrayYWBZ.
    ''' </summary>
    Friend Function VBRotateDataArrayYWBZ(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)
        RaiseEvent DraRotateDataArrayYWBZ(n, ndata, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' WBZ array rotation raising DraRotateDataArrayZWBZ.
    ''' </summary>
    Friend Function VBRotateDataArrayZWBZ(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double) As Object
        Dim cosAngle As Double
        Dim sinAngle As Double

        cosAngle = Math.Cos(angle * 3.14159265358979 / 180.0#)
        sinAngle = Math.Sin(angle * 3.14159265358979 / 180.0#)
        RaiseEvent DraRotateDataArrayZWBZ(n, ndata, xo, yo, zo, angle, cosAngle, sinAngle)

        Return Nothing

    End Function

    ''' <summary>
    ''' Unlike the axis-specific rotations, this one computes no cosine or sine. The angle and the
    ''' axis direction (nx, ny, nz) are passed exactly as given, and the point (x, y, z) is ByRef so
    ''' the handler can update it.
    ''' </summary>
    Friend Function VBRotateXYZ(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef angle As Double) As Object
        RaiseEvent DraRotateXYZ(x, y, z, xo, yo, zo, nx, ny, nz, angle)

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the integer flag the handler writes to parflg for the two pairs of points. It is 0
    ''' when no handler is attached.
    ''' </summary>
    Friend Function VBParallel3(ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double, ByRef X3 As Double, ByRef Y3 As Double, ByRef z3 As Double, ByRef X4 As Double, ByRef Y4 As Double, ByRef z4 As Double) As Integer
        Dim parflg As Integer
        RaiseEvent DraParallel3(X1, Y1, z1, X2, Y2, z2, X3, Y3, z3, X4, Y4, z4, parflg)

        VBParallel3 = parflg

    End Function

    ''' <summary>
    ''' The handler receives the point and two line points and can write a result point into x, y,
    ''' z. Its integer status is returned.
    ''' </summary>
    Friend Function VBGetPerpend3(ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer
        Dim nI As Integer
        RaiseEvent DraGetPerpend3(x0, y0, z0, X1, Y1, z1, X2, Y2, z2, x, y, z, nI)

        VBGetPerpend3 = nI

    End Function

    ''' <summary>
    ''' Passes four points, and the handler can write an intersection point into x, y, z. The status
    ''' integer it sets in nI is returned.
    ''' </summary>
    Friend Function VBGetIntersection3(ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double, ByRef X3 As Double, ByRef Y3 As Double, ByRef z3 As Double, ByRef X4 As Double, ByRef Y4 As Double, ByRef z4 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer
        Dim nI As Integer
        RaiseEvent DraGetIntersection3(X1, Y1, z1, X2, Y2, z2, X3, Y3, z3, X4, Y4, z4, x, y, z, nI)

        VBGetIntersection3 = nI
    End Function

    ''' <summary>
    ''' Returns the Double the handler writes to ipro. The result is 0 if no handler runs.
    ''' </summary>
    Friend Function VBInnerProduct3(ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double) As Double
        Dim ipro As Double
        RaiseEvent DraInnerProduct3(X1, Y1, z1, X2, Y2, z2, ipro)

        VBInnerProduct3 = ipro

    End Function

    ''' <summary>
    ''' Returns the Double the handler writes to profl. x, y and z are ByRef, so the handler may
    ''' also fill them.
    ''' </summary>
    Friend Function VBOuterProduct3(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double) As Double
        Dim profl As Double
        RaiseEvent DraOuterProduct3(x, y, z, X1, Y1, z1, X2, Y2, z2, profl)

        VBOuterProduct3 = profl

    End Function

    ''' <summary>
    ''' Passes the point, a plane point (px, py, pz) and a plane vector (nx, ny, nz), all ByRef, and
    ''' returns the handler's status integer.
    ''' </summary>
    Friend Function VBProjectXYZtoPlane(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double) As Integer
        Dim nI As Integer
        RaiseEvent DraProjectXYZtoPlane(x, y, z, px, py, pz, nx, ny, nz, nI)

        VBProjectXYZtoPlane = nI

    End Function

    ''' <summary>
    ''' Sends a plane point and vector to DraInitRotateXYZtoPlane and returns its status. No point
    ''' is transformed here.
    ''' </summary>
    Friend Function VBInitRotateXYZtoPlane(ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double) As Integer
        Dim nI As Integer
        RaiseEvent DraInitRotateXYZtoPlane(px, py, pz, nx, ny, nz, nI)

        VBInitRotateXYZtoPlane = nI

    End Function

    ''' <summary>
    ''' Takes only a point, with no plane arguments, so whatever plane the handler applies is state
    ''' it already holds. The status integer is returned.
    ''' </summary>
    Friend Function VBRotateXYZtoPlane(ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer
        Dim nI As Integer
        RaiseEvent DraRotateXYZtoPlane(x, y, z, nI)

        VBRotateXYZtoPlane = nI

    End Function

    ''' <summary>
    ''' Returns the Double the handler writes to length, or 0 if no handler runs.
    ''' </summary>
    Friend Function VBGetVectorLength3(ByRef x As Double, ByRef y As Double, ByRef z As Double) As Double
        Dim length As Double
        RaiseEvent DraGetVectorLength3(x, y, z, length)

        VBGetVectorLength3 = length

    End Function

    ''' <summary>
    ''' Most material_tag fields are passed ByRef directly, so the handler fills them in place. The
    ''' five enable flags come back as integers into locals and are converted afterwards, because
    ''' the record stores them as Boolean.
    ''' </summary>
    Friend Function VBGetMaterial(ByRef n As Integer, ByRef m As DraOptModule.material_tag) As Object
        Dim Shadow As Integer
        Dim texEnable As Integer
        Dim alphaEnable As Integer
        Dim bumpEnable As Integer
        Dim reflectEnable As Integer
        RaiseEvent DraGetMaterial(n, m.flag, m.Name, m.Diffuse, m.Specular, m.SpecularPow, m.Ambient, m.Emission, m.Permeate, m.Reflect, Shadow, m.Refract, m.rotate, m.OrgCoordX, m.OrgCoordY, m.OrgCoordZ, texEnable, m.texPath, m.texWidth, m.texHeight, m.texSphereX, m.texSphereY, m.texFlag, alphaEnable, m.alphaPath, m.alphaWidth, m.alphaHeight, m.alphaSphereX, m.alphaSphereY, m.alphaFlag, bumpEnable, m.bumpPath, m.bumpWidth, m.bumpHeight, m.bumpSphereX, m.bumpSphereY, m.bumpFlag, reflectEnable, m.reflectPath, m.reflectWidth, m.reflectHeight, m.reflectSphereX, m.reflectSphereY, m.reflectFlag)
        ' Only a value of exactly 1 becomes True for each flag. Any other integer the handler
        ' returns reads as False.
        m.Shadow = CBool(IIf(Shadow = 1, True, False))
        m.texEnable = CBool(IIf(texEnable = 1, True, False))
        m.alphaEnable = CBool(IIf(alphaEnable = 1, True, False))
        m.bumpEnable = CBool(IIf(bumpEnable = 1, True, False))
        m.reflectEnable = CBool(IIf(reflectEnable = 1, True, False))

        Return Nothing

    End Function

    ''' <summary>
    ''' Converts the five Boolean flags of the record to 1 or 0 first, then raises DraSetMaterial
    ''' with the same argument order as DraGetMaterial. That matching order lets a get/set round
    ''' trip preserve each field.
    ''' </summary>
    Friend Function VBSetMaterial(ByRef n As Integer, ByRef m As DraOptModule.material_tag) As Object
        Dim Shadow As Integer
        Dim texEnable As Integer
        Dim alphaEnable As Integer
        Dim bumpEnable As Integer
        Dim reflectEnable As Integer
        Shadow = CInt(IIf(m.Shadow = True, 1, 0))
        texEnable = CInt(IIf(m.texEnable = True, 1, 0))
        alphaEnable = CInt(IIf(m.alphaEnable = True, 1, 0))
        bumpEnable = CInt(IIf(m.bumpEnable = True, 1, 0))
        reflectEnable = CInt(IIf(m.reflectEnable = True, 1, 0))
        RaiseEvent DraSetMaterial(n, m.flag, m.Name, m.Diffuse, m.Specular, m.SpecularPow, m.Ambient, m.Emission, m.Permeate, m.Reflect, Shadow, m.Refract, m.rotate, m.OrgCoordX, m.OrgCoordY, m.OrgCoordZ, texEnable, m.texPath, m.texWidth, m.texHeight, m.texSphereX, m.texSphereY, m.texFlag, alphaEnable, m.alphaPath, m.alphaWidth, m.alphaHeight, m.alphaSphereX, m.alphaSphereY, m.alphaFlag, bumpEnable, m.bumpPath, m.bumpWidth, m.bumpHeight, m.bumpSphereX, m.bumpSphereY, m.bumpFlag, reflectEnable, m.reflectPath, m.reflectWidth, m.reflectHeight, m.reflectSphereX, m.reflectSphereY, m.reflectFlag)

        Return Nothing

    End Function

    ''' <summary>
    ''' no defaults to 0 when omitted. The number the handler writes to nNo is returned, and it is 0
    ''' if no handler runs.
    ''' </summary>
    Friend Function VBNewMaterial(Optional ByRef no As Integer = 0) As Integer
        Dim nNo As Integer
        RaiseEvent DraNewMaterial(no, nNo)

        VBNewMaterial = nNo
    End Function

    ''' <summary>
    ''' Turns the three Boolean options into Short flags of 1 or 0 and raises DraCheckMinmax, which
    ''' can write the bounds into the six ByRef min and max arguments. nStart is forwarded
    ''' unchanged.
    ''' </summary>
    Friend Function VBCheckMinmax3D(ByRef Xmin As Double, ByRef Ymin As Double, ByRef zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef zmax As Double, Optional ByRef layer As Boolean = False, Optional ByRef nStart As Integer = 0, Optional ByRef ArcCenter As Boolean = False, Optional ByRef BlockIns As Boolean = False) As Object
        Dim nLayer As Short
        Dim nArcCenter As Short
        Dim nBlockIns As Short

        ' Each option is mapped separately. Example: layer = True, ArcCenter = False and BlockIns
        ' = True give the flags 1, 0 and 1.
        If layer = False Then
            nLayer = 0
        Else
            nLayer = 1
        End If
        If ArcCenter = False Then
            nArcCenter = 0
        Else
            nArcCenter = 1
        End If
        If BlockIns = False Then
            nBlockIns = 0
        Else
            nBlockIns = 1
        End If
        RaiseEvent DraCheckMinmax(nLayer, nStart, nArcCenter, nBlockIns, Xmin, Ymin, zmin, Xmax, Ymax, zmax)

        Return Nothing

    End Function

    ''' <summary>
    ''' Key 6011 uses the same rule as the other integer flags: only a stored 1 returns True.
    ''' </summary>
    Friend Function VBGet3DCoordAxis() As Boolean
        Dim bCoordAxis As Boolean
        Dim nCoordAxisTmp As Integer
        RaiseEvent DraGet4(6011, nCoordAxisTmp)
        bCoordAxis = CBool(IIf(nCoordAxisTmp = 1, True, False))

        VBGet3DCoordAxis = bCoordAxis
    End Function
End Class
