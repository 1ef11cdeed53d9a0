' Builds closed 3D solids (boxes, prisms on a circle, cones, spheres, extruded floor outlines,
' walls and eight-corner columns) as sets of closed polylines stored through UserCommand.mObj.
' Each public Add entry fixes target to 0 or 1, and every store call then goes to either the plain
' or the WBZ variant of the mObj methods; only target 0 is drawn. Polylines of one solid are
' grouped into a package: Start3DPackage opens a level, Add3DPoly adds vertex counts to the open
' level, and End3DPackage writes the total back and folds it into the parent, so calls must nest
' in that order after InitPackage resets the depth. A separate group of routines builds 4x4
' row-vector transform matrices and applies them, either the caller's or the accumulated one in
' m_TransArray3.
Imports ai.Conv3D
Namespace Global.meldemex.Conv3D
Module Dra3DHelper
    ''' <summary>
    ''' Depth of open packages, used as the index into m_PGSUM and m_PGLOC; 0 means none is open, so
    ''' the first package sits at index 1 and index 0 serves as its parent.
    ''' </summary>
    Private m_PCCNT As Integer
    ''' <summary>
    ''' Per-level running vertex count: 1 for the package header itself plus each Add3DPoly's ndata.
    ''' A box ends at 1 + 6 * 5 = 31.
    ''' </summary>
    Private m_PGSUM(100) As Long
    ''' <summary>
    ''' Per-level value returned when the package header was added; End3DPackage passes it back to
    ''' set the header's count.
    ''' </summary>
    Private m_PGLOC(100) As Long
    Private m_TransArray(3, 3) As Double
    ''' <summary>
    ''' Accumulated transform; the routines here only read and write indices 0 to 3 of each
    ''' dimension.
    ''' </summary>
    Private m_TransArray3(4, 4) As Double
    ''' <summary>
    ''' Only the depth is cleared; array slots are overwritten by Start3DPackage when a level is
    ''' reused.
    ''' </summary>
    Public Sub InitPackage()
        m_PCCNT = 0
    End Sub
    ''' <summary>
    ''' Opens a new package level and returns the header's location, which callers keep and later
    ''' pass to DrawObject to draw the whole group.
    ''' </summary>
    Public Function Start3DPackage(Optional ByRef target As Integer = 0) As Long

        ' Increment before use, so a first package goes to slot 1 and End3DPackage can add its
        ' total into slot 0.
        m_PCCNT = m_PCCNT + 1

        gMpz_Initialize()

        UserCommand.mObj.VBGetActiveAtr()

        ' The header fields are filled after the two preparation calls and just before the add
        ' call.
        MpzCurrent.Id = OBJ_PACKAGE
        MpzCurrent.ndata = 1
        MpzCurrent.atrflag = 3
        Select Case target
            Case 0
                m_PGLOC(m_PCCNT) = UserCommand.mObj.VBAddData()
            Case 1
                m_PGLOC(m_PCCNT) = UserCommand.mObj.VBAddDataWBZ()
        End Select
        ' The count starts at 1 so the header entry itself is included in the total written by
        ' End3DPackage.
        m_PGSUM(m_PCCNT) = 1
        Start3DPackage = m_PGLOC(m_PCCNT)
    End Function
    ''' <summary>
    ''' Closes the innermost level: writes its count to the header through the same target variant
    ''' that opened it, adds it into the parent level so an outer package counts everything nested
    ''' in it, then clears the slot and pops. For example, an inner total of 31 inside an outer
    ''' level holding 1 leaves the outer at 32.
    ''' </summary>
    Public Sub End3DPackage(Optional ByRef target As Integer = 0)
        Select Case target
            Case 0
                UserCommand.mObj.VBSetnData(m_PGLOC(m_PCCNT), m_PGSUM(m_PCCNT))
            Case 1
                UserCommand.mObj.VBSetnDataWBZ(m_PGLOC(m_PCCNT), m_PGSUM(m_PCCNT))
        End Select
        ' At depth 1 this adds into slot 0, which nothing here resets.
        m_PGSUM(m_PCCNT - 1) = m_PGSUM(m_PCCNT - 1) + m_PGSUM(m_PCCNT)
        m_PGSUM(m_PCCNT) = 0
        m_PGLOC(m_PCCNT) = 0
        m_PCCNT = m_PCCNT - 1
    End Sub
    ''' <summary>
    ''' Stores one polyline of ndata points and returns the store call's result; every caller treats
    ''' a negative result as failure. The flag argument is 1 for every closed face here, and SetWall
    ''' passes 0 for an open outline.
    ''' </summary>
    Public Function Add3DPoly(ByRef target As Integer,
                                  ByRef ndata As Integer,
                                  ByRef ax() As Double,
                                  ByRef ay() As Double,
                                  ByRef az() As Double,
                                  ByRef flag As Integer) As Long

        Select Case target
            Case 0
                Add3DPoly = UserCommand.mObj.VBSet3DPoly(ndata, ax, ay, az, flag)
            Case 1
                Add3DPoly = UserCommand.mObj.VBSet3DPolyWBZ(ndata, ax, ay, az, flag)
        End Select
        ' The count is added whatever the store call returned, and goes to slot 0 when no package
        ' is open.
        m_PGSUM(m_PCCNT) = m_PGSUM(m_PCCNT) + ndata
    End Function
    ''' <summary>
    ''' For target 0 stamps and draws the given item, which is either a package location from
    ''' Start3DPackage or a lone polyline from Add3DPoly; for target 1 nothing is drawn.
    ''' </summary>
    Private Sub DrawObject(ByRef target As Integer, ByRef nStorePackage As Long)
        Select Case target
            Case 0
                UserCommand.mObj.VBSetCreateDate(nStorePackage)
                UserCommand.mObj.VBDrawObject(nStorePackage, True)
            Case 1
        End Select
    End Sub


    ''' <summary>
    ''' InitPackage is called here because SetCube, unlike the other builders, does not reset the
    ''' depth itself.
    ''' </summary>
    Public Function AddCube(ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xsize As Double,
                            ByRef ysize As Double, ByRef zsize As Double, ByRef xOffset As Double, ByRef yOffset As Double, ByRef zOffset As Double) As Boolean
        Dim target As Integer
        target = 0
        InitPackage()
        AddCube = SetCube(target, x0, y0, z0, xsize, ysize, zsize, xOffset, yOffset, zOffset)
    End Function
    Public Function AddCubeWBZ(ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xsize As Double,
                            ByRef ysize As Double, ByRef zsize As Double, ByRef xOffset As Double, ByRef yOffset As Double, ByRef zOffset As Double) As Boolean
        Dim target As Integer
        target = 1
        InitPackage()
        AddCubeWBZ = SetCube(target, x0, y0, z0, xsize, ysize, zsize, xOffset, yOffset, zOffset)
    End Function
    ''' <summary>
    ''' The cylinder, cone, sphere, floor, wall and column entries only pick the target; the
    ''' matching Set routine resets the package depth.
    ''' </summary>
    Public Function AddCylinder(ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef Height As Double, ByRef radius As Double, ByRef nEdge As Integer, ByRef deg As Double) As Boolean
        Dim target As Integer
        target = 0
        AddCylinder = SetCylinder(target, x0, y0, z0, Height, radius, nEdge, deg)
    End Function
    Public Function AddCylinderWBZ(ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef Height As Double, ByRef radius As Double, ByRef nEdge As Integer, ByRef deg As Double) As Boolean
        Dim target As Integer
        target = 1
        AddCylinderWBZ = SetCylinder(target, x0, y0, z0, Height, radius, nEdge, deg)
    End Function
    Public Function AddCone(ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef Height As Double, ByRef radius As Double, ByRef nEdge As Integer, ByRef deg As Double) As Boolean
        Dim target As Integer
        target = 0
        AddCone = SetCone(target, x0, y0, z0, Height, radius, nEdge, deg)
    End Function
    Public Function AddConeWBZ(ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef Height As Double, ByRef radius As Double, ByRef nEdge As Integer, ByRef deg As Double) As Boolean
        Dim target As Integer
        target = 1
        AddConeWBZ = SetCone(target, x0, y0, z0, Height, radius, nEdge, deg)
    End Function
    ''' <summary>
    ''' mode 0 builds a full sphere; any other mode builds the upper half with a flat disc closing
    ''' the equator.
    ''' </summary>
    Public Function AddSphere(ByRef mode As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef radius As Double, ByRef nEdge As Integer) As Boolean
        Dim target As Integer
        target = 0
        AddSphere = SetSphere(target, mode, x0, y0, z0, radius, nEdge)
    End Function
    Public Function AddSphereWBZ(ByRef mode As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef radius As Double, ByRef nEdge As Integer) As Boolean
        Dim target As Integer
        target = 1
        AddSphereWBZ = SetSphere(target, mode, x0, y0, z0, radius, nEdge)
    End Function
    Public Function AddFloor(ByRef ndata As Integer, ByRef xp() As Double, ByRef yp() As Double, ByRef zp() As Double, ByRef Height As Double) As Boolean
        Dim target As Integer
        target = 0
        AddFloor = SetFloor(target, ndata, xp, yp, zp, Height)

    End Function
    Public Function AddFloorWBZ(ByRef ndata As Integer, ByRef xp() As Double, ByRef yp() As Double, ByRef zp() As Double, ByRef Height As Double) As Boolean
        Dim target As Integer
        target = 1
        AddFloorWBZ = SetFloor(target, ndata, xp, yp, zp, Height)

    End Function
    ''' <summary>
    ''' bClose joins the last point back to the first; bEachPackage stores every wall segment as its
    ''' own object instead of one package for the whole wall.
    ''' </summary>
    Public Function AddWall(ByRef ndata As Integer, ByRef xp() As Double, ByRef yp() As Double, ByRef zp() As Double, ByRef Height As Double, ByRef width As Double, ByRef bClose As Boolean, ByRef bEachPackage As Boolean) As Boolean
        Dim target As Integer
        target = 0
        AddWall = SetWall(target, ndata, xp, yp, zp, Height, width, bClose, bEachPackage)
    End Function
    Public Function AddWallWBZ(ByRef ndata As Integer, ByRef xp() As Double, ByRef yp() As Double, ByRef zp() As Double, ByRef Height As Double, ByRef width As Double, ByRef bClose As Boolean, ByRef bEachPackage As Boolean) As Boolean
        Dim target As Integer
        target = 1
        AddWallWBZ = SetWall(target, ndata, xp, yp, zp, Height, width, bClose, bEachPackage)
    End Function
    ''' <summary>
    ''' The arrays must hold the ten corner points that SetColumn3D indexes.
    ''' </summary>
    Public Function AddColumn3D(ByRef xp() As Double, ByRef yp() As Double, ByRef zp() As Double) As Boolean
        Dim target As Integer
        target = 0
        AddColumn3D = SetColumn3D(target, xp, yp, zp)
    End Function
    Public Function AddColumn3DWBZ(ByRef xp() As Double, ByRef yp() As Double, ByRef zp() As Double) As Boolean
        Dim target As Integer
        target = 1
        AddColumn3DWBZ = SetColumn3D(target, xp, yp, zp)
    End Function
    ''' <summary>
    ''' Builds an axis-aligned box as four side faces plus bottom and top, all inside one package.
    ''' Sizes and offsets are multiplied by the plot factor but x0, y0, z0 are not, and no
    ''' working-plane conversion is done here. For xsize 10, xOffset 1 and plot factor 2, x runs
    ''' from x0 - 10 + 2 to x0 + 10 + 2.
    ''' </summary>
    Private Function SetCube(ByRef target As Integer,
                               ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef xsize As Double,
                               ByRef ysize As Double, ByRef zsize As Double, ByRef xOffset As Double, ByRef yOffset As Double, ByRef zOffset As Double) As Boolean
        Dim ax(5) As Double
        Dim ay(5) As Double
        Dim az(5) As Double
        Dim iax(5) As Double
        Dim iay(5) As Double
        Dim iaz(5) As Double
        Dim xw As Double 'half of the x size in world
        Dim yw As Double
        Dim zw As Double
        Dim xoffsetw As Double
        Dim yoffsetw As Double
        Dim zoffsetw As Double

        Dim i As Integer
        Dim nStorePackage As Long
        Dim i3d As Long
        Dim plotFactor As Double = UserCommand.mObj.VBGetPlotFactor

        xw = xsize / 2 * plotFactor
        yw = ysize / 2 * plotFactor
        zw = zsize / 2 * plotFactor
        xoffsetw = xOffset * plotFactor
        yoffsetw = yOffset * plotFactor
        zoffsetw = zOffset * plotFactor
        ' The five x and y values trace the rectangle corners (-,-), (+,-), (+,+), (-,+) and back
        ' to the first, so index 4 closes the loop.
        ax(0) = -xw + x0 + xoffsetw
        ax(1) = +xw + x0 + xoffsetw
        ax(2) = +xw + x0 + xoffsetw
        ax(3) = -xw + x0 + xoffsetw
        ax(4) = -xw + x0 + xoffsetw

        ay(0) = -yw + y0 + yoffsetw
        ay(1) = -yw + y0 + yoffsetw
        ay(2) = +yw + y0 + yoffsetw
        ay(3) = +yw + y0 + yoffsetw
        ay(4) = -yw + y0 + yoffsetw

        ' Only two z levels are used: az(0) is the bottom and az(1) the top.
        az(0) = -zw + z0 + zoffsetw
        az(1) = +zw + z0 + zoffsetw
        'set 3d package start

        i3d = Start3DPackage(target)
        ' Each side face goes along the bottom edge from corner i to i + 1, up, back along the top
        ' and down to its start.
        For i = 0 To 3 ' 3d surface
            iax(0) = ax(i)
            iay(0) = ay(i)
            iaz(0) = az(0)
            iax(1) = ax(i + 1)
            iay(1) = ay(i + 1)
            iaz(1) = az(0)
            iax(2) = ax(i + 1)
            iay(2) = ay(i + 1)
            iaz(2) = az(1)
            iax(3) = ax(i)
            iay(3) = ay(i)
            iaz(3) = az(1)
            iax(4) = ax(i)
            iay(4) = ay(i)
            iaz(4) = az(0)
            ' A negative result returns False before End3DPackage runs.
            nStorePackage = Add3DPoly(target, 5, iax, iay, iaz, 1)
            If nStorePackage < 0 Then GoTo ErrorHandler
        Next
        'set 2D bottom object
        iax(0) = ax(4)
        iay(0) = ay(4)
        iaz(0) = az(0)
        iax(1) = ax(3)
        iay(1) = ay(3)
        iaz(1) = az(0)
        iax(2) = ax(2)
        iay(2) = ay(2)
        iaz(2) = az(0)
        iax(3) = ax(1)
        iay(3) = ay(1)
        iaz(3) = az(0)
        iax(4) = ax(0)
        iay(4) = ay(0)
        iaz(4) = az(0)
        nStorePackage = Add3DPoly(target, 5, iax, iay, iaz, 1)
        If nStorePackage < 0 Then GoTo ErrorHandler

        'set2D top object
        iax(0) = ax(0)
        iay(0) = ay(0)
        iaz(0) = az(1)
        iax(1) = ax(1)
        iay(1) = ay(1)
        iaz(1) = az(1)
        iax(2) = ax(2)
        iay(2) = ay(2)
        iaz(2) = az(1)
        iax(3) = ax(3)
        iay(3) = ay(3)
        iaz(3) = az(1)
        iax(4) = ax(4)
        iay(4) = ay(4)
        iaz(4) = az(1)
        nStorePackage = Add3DPoly(target, 5, iax, iay, iaz, 1)
        If nStorePackage < 0 Then GoTo ErrorHandler
        'end 3d package
        End3DPackage(target)


        ' The whole box is drawn through the package location returned by Start3DPackage.
        DrawObject(target, i3d)


        SetCube = True
        Exit Function
ErrorHandler:
        SetCube = False

    End Function
    ''' <summary>
    ''' Builds a prism on nEdge points placed deg degrees apart around (x0, y0) in the working
    ''' plane, so a full circle needs nEdge * deg = 360 (for example 12 and 30). Each point and its
    ''' copy raised by Height are converted to absolute coordinates into the lower and upper rings,
    ''' and these become side faces plus two caps in one package.
    ''' </summary>
    Private Function SetCylinder(ByRef target As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef Height As Double, ByRef radius As Double, ByRef nEdge As Integer, ByRef deg As Double) As Boolean
        InitPackage()
        'dim local var
        Dim i3d As Long
        Dim x As Double
        Dim y As Double
        Dim z As Double
        Dim theta As Double
        Dim i As Integer
        Dim nstp As Long
        Dim ax(5) As Double
        Dim ay(5) As Double
        Dim az(5) As Double
        ' Sized well past nEdge so the closing point at index nEdge fits.
        Dim lax(nEdge + 100) As Double
        Dim lay(nEdge + 100) As Double
        Dim laz(nEdge + 100) As Double
        Dim ubx(nEdge + 100) As Double
        Dim uby(nEdge + 100) As Double
        Dim ubz(nEdge + 100) As Double
        'generate edge point data
        For i = 0 To nEdge - 1
            ' For a negative Height the angle uses nEdge - i, so the ring runs the other way
            ' round. With a full circle, i = 0 gives nEdge * deg = 360 degrees, the same start
            ' point, which keeps the faces' winding consistent when the solid extends downward.
            If 0 <= Height Then
                theta = deg * i * 3.14159265358979 / 180
                x = x0 + (radius * System.Math.Cos(theta))
                y = y0 + (radius * Math.Sin(theta))
                z = z0
            Else
                theta = deg * (nEdge - i) * 3.14159265358979 / 180
                x = x0 + (radius * System.Math.Cos(theta))
                y = y0 + (radius * Math.Sin(theta))
                z = z0
            End If
            UserCommand.mObj.VBwp2abs(x, y, z, lax(i), lay(i), laz(i), False)

            z = z0 + Height
            UserCommand.mObj.VBwp2abs(x, y, z, ubx(i), uby(i), ubz(i), False)
        Next i
        ' Copying the first point to index nEdge closes both rings, so face i can always read
        ' points i and i + 1.
        lax(nEdge) = lax(0)
        lay(nEdge) = lay(0)
        laz(nEdge) = laz(0)
        ubx(nEdge) = ubx(0)
        uby(nEdge) = uby(0)
        ubz(nEdge) = ubz(0)
        ' A zero height gives a single flat polygon drawn on its own, with no package.
        If 0 = Height Then
            'no height
            nstp = Add3DPoly(target, nEdge + 1, lax, lay, laz, 1)
            ' Exit Function leaves the result at its default, False.
            If nstp < 0 Then Exit Function
            DrawObject(target, nstp)
        Else
            i3d = Start3DPackage(target)
            'create cylinderobject side surface
            For i = 0 To nEdge - 1
                'wall construction

                ax(0) = lax(i)
                ay(0) = lay(i)
                az(0) = laz(i)
                ax(1) = lax(i + 1)
                ay(1) = lay(i + 1)
                az(1) = laz(i + 1)
                ax(2) = ubx(i + 1)
                ay(2) = uby(i + 1)
                az(2) = ubz(i + 1)
                ax(3) = ubx(i)
                ay(3) = uby(i)
                az(3) = ubz(i)
                ax(4) = lax(i)
                ay(4) = lay(i)
                az(4) = laz(i)
                nstp = Add3DPoly(target, 5, ax, ay, az, 1)
                If nstp < 0 Then Exit Function
            Next i
            'wall normal vector sett
            For i = 0 To nEdge \ 2
                Swap(lax(i), lax(nEdge - i))
                Swap(lay(i), lay(nEdge - i))
                Swap(laz(i), laz(nEdge - i))
            Next i
            'bottom
            nstp = Add3DPoly(target, nEdge + 1, lax, lay, laz, 1)
            If nstp < 0 Then Exit Function
            ' top
            nstp = Add3DPoly(target, nEdge + 1, ubx, uby, ubz, 1)
            If nstp < 0 Then Exit Function
            End3DPackage(target)
            DrawObject(target, i3d)
        End If

        SetCylinder = True
        Exit Function

ErrorHandler:
        SetCylinder = False

    End Function
    ''' <summary>
    ''' Same base ring as SetCylinder, but every side face runs to one apex at (x0, y0, z0 +
    ''' Height), and there is only a bottom cap.
    ''' </summary>
    Private Function SetCone(ByRef target As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef Height As Double, ByRef radius As Double, ByRef nEdge As Integer, ByRef deg As Double) As Boolean
        'dim local var
        InitPackage()

        Dim i3d As Long
        Dim x As Double
        Dim y As Double
        Dim z As Double
        Dim theta As Double
        Dim i As Integer
        Dim nstp As Long
        Dim ax(5) As Double
        Dim ay(5) As Double
        Dim az(5) As Double
        Dim lax(nEdge + 100) As Double
        Dim lay(nEdge + 100) As Double
        Dim laz(nEdge + 100) As Double
        Dim ubx, uby, ubz As Double
        'generate edge point data
        For i = 0 To nEdge - 1
            If 0 <= Height Then
                theta = deg * i * 3.14159265358979 / 180
                x = x0 + (radius * System.Math.Cos(theta))
                y = y0 + (radius * Math.Sin(theta))
                z = z0
            Else
                theta = deg * (nEdge - i) * 3.14159265358979 / 180
                x = x0 + (radius * System.Math.Cos(theta))
                y = y0 + (radius * Math.Sin(theta))
                z = z0
            End If
            UserCommand.mObj.VBwp2abs(x, y, z, lax(i), lay(i), laz(i), False)

            z = z0 + Height

        Next i
        lax(nEdge) = lax(0)
        lay(nEdge) = lay(0)
        laz(nEdge) = laz(0)
        ' The apex is converted once, after the loop, and shared by every side face.
        UserCommand.mObj.VBwp2abs(x0, y0, z0 + Height, ubx, uby, ubz, False)
        ' A zero height gives a single flat polygon drawn on its own, with no package.
        If 0 = Height Then
            'no height
            nstp = Add3DPoly(target, nEdge + 1, lax, lay, laz, 1)
            If nstp < 0 Then Exit Function
            DrawObject(target, nstp)
        Else
            i3d = Start3DPackage(target)
            'create coneobject side surface
            For i = 0 To nEdge - 1
                'wall construction
                ax(0) = lax(i)
                ay(0) = lay(i)
                az(0) = laz(i)
                ax(1) = lax(i + 1)
                ay(1) = lay(i + 1)
                az(1) = laz(i + 1)
                ax(2) = ubx
                ay(2) = uby
                az(2) = ubz
                ax(3) = lax(i)
                ay(3) = lay(i)
                az(3) = laz(i)
                nstp = Add3DPoly(target, 4, ax, ay, az, 1)
                If nstp < 0 Then Exit Function
            Next i
            'wall normal vecor setting
            For i = 0 To nEdge \ 2
                Swap(lax(i), lax(nEdge - i))
                Swap(lay(i), lay(nEdge - i))
                Swap(laz(i), laz(nEdge - i))
            Next i
            nstp = Add3DPoly(target, nEdge + 1, lax, lay, laz, 1)
            If nstp < 0 Then Exit Function
            End3DPackage(target)
            DrawObject(target, i3d)
        End If

        SetCone = True
        Exit Function

ErrorHandler:
        SetCone = False

    End Function
    ''' <summary>
    ''' Builds a sphere from a latitude-longitude grid centred on the origin, shifted by (x0, y0,
    ''' z0) and converted to absolute coordinates in place. There are nEdge longitude strips; each
    ''' strip has a triangle at each pole and quads between them, all stored in one package opened
    ''' at the start.
    ''' </summary>
    Private Function SetSphere(ByRef target As Integer, ByRef mode As Integer, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef radius As Double, ByRef nEdge As Integer) As Boolean

        'dim local var
        InitPackage()
        Dim i3d As Long
        Dim j As Integer
        Dim k As Integer
        Dim i As Integer
        Dim ax(5) As Double
        Dim ay(5) As Double
        Dim az(5) As Double
        Dim nStorePackage As Long
        i3d = Start3DPackage(target)
        Dim nLayer2 As Integer
        Dim nNum_Layer As Integer
        Dim dLayerDeg As Double
        Dim nFlagTop As Integer
        Dim dbaseDeg As Double
        Dim dLayerDeg2 As Double
        Dim nNum_Layer2 As Integer
        ' mode 0 spans latitudes -90 to +90 degrees split into nEdge / 2 bands; otherwise
        ' latitudes 0 to +90 degrees split into nEdge / 4 bands, and nFlagTop is 0 because there
        ' is no lower pole triangle.
        If mode = 0 Then
            nLayer2 = 2
            nFlagTop = 1
            dbaseDeg = 3.14159265358979 / 2
            dLayerDeg2 = 3.14159265358979
        Else
            nLayer2 = 4
            nFlagTop = 0
            dbaseDeg = 0
            dLayerDeg2 = 3.14159265358979 / 2
        End If
        ' CInt rounds half to even, so nEdge 10 in the half mode gives 2.5, which becomes 2 bands.
        nNum_Layer2 = CInt(nEdge / nLayer2)
        nNum_Layer = nEdge
        ' dLayerDeg is the latitude step, taken from the span while dLayerDeg2 still holds it; the
        ' next line then reuses dLayerDeg2 as the longitude step 2 * pi / nEdge. For nEdge 16 in
        ' mode 0 both steps are pi / 8.
        dLayerDeg = dLayerDeg2 / nNum_Layer2
        dLayerDeg2 = 3.14159265358979 * 2 / nNum_Layer
        For j = 0 To nNum_Layer - 1
            ' In mode 0, band 0 touches the south pole (latitude -90 degrees, where the cosine is
            ' zero), so it is stored as a triangle and the quad loop starts at band 1.
            If mode = 0 Then
                ax(0) = radius * Math.Cos(1 * dLayerDeg - dbaseDeg) * Math.Cos(j * dLayerDeg2)
                ay(0) = radius * Math.Cos(1 * dLayerDeg - dbaseDeg) * Math.Sin(j * dLayerDeg2)
                az(0) = radius * Math.Sin(1 * dLayerDeg - dbaseDeg)
                ax(1) = radius * Math.Cos(0 * dLayerDeg - dbaseDeg) * Math.Cos(j * dLayerDeg2)
                ay(1) = radius * Math.Cos(0 * dLayerDeg - dbaseDeg) * Math.Sin(j * dLayerDeg2)
                az(1) = radius * Math.Sin(0 * dLayerDeg - dbaseDeg)
                ax(2) = radius * Math.Cos(1 * dLayerDeg - dbaseDeg) * Math.Cos((j + 1) * dLayerDeg2)
                ay(2) = radius * Math.Cos(1 * dLayerDeg - dbaseDeg) * Math.Sin((j + 1) * dLayerDeg2)
                az(2) = radius * Math.Sin(1 * dLayerDeg - dbaseDeg)
                ax(3) = ax(0)
                ay(3) = ay(0)
                az(3) = az(0)
                For k = 0 To 3
                    ax(k) = ax(k) + x0
                    ay(k) = ay(k) + y0
                    az(k) = az(k) + z0
                    UserCommand.mObj.VBwp2abs(ax(k), ay(k), az(k), ax(k), ay(k), az(k), False)
                Next k
                nStorePackage = Add3DPoly(target, 4, ax, ay, az, 1)
                If nStorePackage < 0 Then Exit Function
            End If
            ' Quads between latitudes i and i + 1 and longitudes j and j + 1; the last band is
            ' left for the triangle that follows.
            For i = nFlagTop To nNum_Layer2 - 2
                ax(0) = radius * Math.Cos((i + 1) * dLayerDeg - dbaseDeg) * Math.Cos(j * dLayerDeg2)
                ay(0) = radius * Math.Cos((i + 1) * dLayerDeg - dbaseDeg) * Math.Sin(j * dLayerDeg2)
                az(0) = radius * Math.Sin((i + 1) * dLayerDeg - dbaseDeg)

                ax(1) = radius * Math.Cos(i * dLayerDeg - dbaseDeg) * Math.Cos(j * dLayerDeg2)
                ay(1) = radius * Math.Cos(i * dLayerDeg - dbaseDeg) * Math.Sin(j * dLayerDeg2)
                az(1) = radius * Math.Sin(i * dLayerDeg - dbaseDeg)

                ax(2) = radius * Math.Cos(i * dLayerDeg - dbaseDeg) * Math.Cos((j + 1) * dLayerDeg2)
                ay(2) = radius * Math.Cos(i * dLayerDeg - dbaseDeg) * Math.Sin((j + 1) * dLayerDeg2)
                az(2) = radius * Math.Sin(i * dLayerDeg - dbaseDeg)

                ax(3) = radius * Math.Cos((i + 1) * dLayerDeg - dbaseDeg) * Math.Cos((j + 1) * dLayerDeg2)
                ay(3) = radius * Math.Cos((i + 1) * dLayerDeg - dbaseDeg) * Math.Sin((j + 1) * dLayerDeg2)
                az(3) = radius * Math.Sin((i + 1) * dLayerDeg - dbaseDeg)
                ax(4) = ax(0)
                ay(4) = ay(0)
                az(4) = az(0)
                For k = 0 To 4
                    ax(k) = ax(k) + x0
                    ay(k) = ay(k) + y0
                    az(k) = az(k) + z0
                    UserCommand.mObj.VBwp2abs(ax(k), ay(k), az(k), ax(k), ay(k), az(k), False)
                Next k
                nStorePackage = Add3DPoly(target, 5, ax, ay, az, 1)
                If nStorePackage < 0 Then Exit Function
            Next i
            ' The last band ends at nNum_Layer2 * dLayerDeg - dbaseDeg, which is +90 degrees in
            ' both modes, so it closes at the north pole as a triangle.
            ax(0) = radius * Math.Cos((nNum_Layer2 - 0) * dLayerDeg - dbaseDeg) * Math.Cos(j * dLayerDeg2)
            ay(0) = radius * Math.Cos((nNum_Layer2 - 0) * dLayerDeg - dbaseDeg) * Math.Sin(j * dLayerDeg2)
            az(0) = radius * Math.Sin((nNum_Layer2 - 0) * dLayerDeg - dbaseDeg)

            ax(1) = radius * Math.Cos((nNum_Layer2 - 1) * dLayerDeg - dbaseDeg) * Math.Cos(j * dLayerDeg2)
            ay(1) = radius * Math.Cos((nNum_Layer2 - 1) * dLayerDeg - dbaseDeg) * Math.Sin(j * dLayerDeg2)
            az(1) = radius * Math.Sin((nNum_Layer2 - 1) * dLayerDeg - dbaseDeg)

            ax(2) = radius * Math.Cos((nNum_Layer2 - 1) * dLayerDeg - dbaseDeg) * Math.Cos((j + 1) * dLayerDeg2)
            ay(2) = radius * Math.Cos((nNum_Layer2 - 1) * dLayerDeg - dbaseDeg) * Math.Sin((j + 1) * dLayerDeg2)
            az(2) = radius * Math.Sin((nNum_Layer2 - 1) * dLayerDeg - dbaseDeg)

            ax(3) = ax(0)
            ay(3) = ay(0)
            az(3) = az(0)
            For k = 0 To 3
                ax(k) = ax(k) + x0
                ay(k) = ay(k) + y0
                az(k) = az(k) + z0
                UserCommand.mObj.VBwp2abs(ax(k), ay(k), az(k), ax(k), ay(k), az(k), False)
            Next k

            nStorePackage = Add3DPoly(target, 4, ax, ay, az, 1)
            If nStorePackage < 0 Then Exit Function
        Next j
        ' The half sphere is closed by a disc on the equator whose points run by nNum_Layer - j,
        ' the reverse direction, so it faces down; j = 0 gives 2 * pi, the same point as angle 0.
        If mode <> 0 Then
            'graph from point to
            Dim cx() As Double
            Dim cy() As Double
            Dim cz() As Double

            ' One extra slot holds the closing copy of the first point.
            ReDim cx(nNum_Layer + 1)
            ReDim cy(nNum_Layer + 1)
            ReDim cz(nNum_Layer + 1)
            For j = 0 To nNum_Layer - 1
                cx(j) = radius * Math.Cos((nNum_Layer - j) * dLayerDeg2)
                cy(j) = radius * Math.Sin((nNum_Layer - j) * dLayerDeg2)
                cz(j) = 0
                cx(j) = cx(j) + x0
                cy(j) = cy(j) + y0
                cz(j) = cz(j) + z0
                UserCommand.mObj.VBwp2abs(cx(j), cy(j), cz(j), cx(j), cy(j), cz(j), False)
            Next j
            cx(nNum_Layer) = cx(0)
            cy(nNum_Layer) = cy(0)
            cz(nNum_Layer) = cz(0)
            nStorePackage = Add3DPoly(target, nNum_Layer + 1, cx, cy, cz, 1)
            If nStorePackage < 0 Then Exit Function
        End If
        End3DPackage(target)
        DrawObject(target, i3d)
        SetSphere = True
        Exit Function

ErrorHandler:
        SetSphere = False

    End Function
    ''' <summary>
    ''' Extrudes a closed outline of ndata points by Height along the working-plane z axis into side
    ''' faces plus bottom and top caps. The outline's normal, taken over ndata + 1 points, is
    ''' measured in working-plane terms; when its z points against the sign of Height, the caller's
    ''' own arrays are handed to VBReversePolylineArray before any faces are built.
    ''' </summary>
    Private Function SetFloor(ByRef target As Integer, ByRef ndata As Integer, ByRef xp() As Double, ByRef yp() As Double, ByRef zp() As Double, ByRef Height As Double) As Boolean
        InitPackage()
        Dim NX As Double
        Dim NY As Double
        Dim NZ As Double
        Dim xm As Double
        Dim ym As Double
        Dim zm As Double
        Dim bx As Double
        Dim by As Double
        Dim bz As Double
        Dim pr As Integer
        Dim id As Long
        Dim ax(5) As Double
        Dim ay(5) As Double
        Dim az(5) As Double
        Dim bax(ndata + 100) As Double
        Dim bay(ndata + 100) As Double
        Dim baz(ndata + 100) As Double
        Dim tax(ndata + 100) As Double
        Dim tay(ndata + 100) As Double
        Dim taz(ndata + 100) As Double
        Dim nStorePackage As Long

        'get normal vector
        UserCommand.mObj.VBGetNormalVectorArray(ndata + 1, xp, yp, zp, NX, NY, NZ)


        'normal vector & flooe plane id display
        UserCommand.mObj.VBGetGridOrg(xm, ym, zm)
        ' The normal is offset by the grid origin before conversion, so bz is read as the normal's
        ' working-plane z component.
        UserCommand.mObj.VBabs2wp(NX + xm, NY + ym, NZ + zm, bx, by, bz, False)
        If bz * Height < 0 Then
            UserCommand.mObj.VBReversePolylineArray(ndata - 1, xp, yp, zp)
        End If
        ' Each top point is the base point moved into the working plane, raised by Height and
        ' converted back; for Height 3 a point at working-plane z 0 lands at z 3. The bottom
        ' points keep their absolute input values.
        For pr = 0 To ndata - 1
            UserCommand.mObj.VBabs2wp(xp(pr), yp(pr), zp(pr), bx, by, bz, False)
            bz = bz + Height

            UserCommand.mObj.VBwp2abs(bx, by, bz, tax(pr), tay(pr), taz(pr), False)

            bax(pr) = xp(pr)
            bay(pr) = yp(pr)
            baz(pr) = zp(pr)
        Next
        ' Index ndata closes both rings for face pr, which reads points pr and pr + 1.
        bax(ndata) = bax(0)
        bay(ndata) = bay(0)
        baz(ndata) = baz(0)
        tax(ndata) = tax(0)
        tay(ndata) = tay(0)
        taz(ndata) = taz(0)
        ' A zero height gives one flat polygon drawn on its own, with no package.
        If 0 = Height Then
            'no height
            nStorePackage = Add3DPoly(target, ndata + 1, bax, bay, baz, 1)
            DrawObject(target, nStorePackage)
        Else
            id = Start3DPackage(target)
            'create cylinderobject side surface
            For pr = 0 To ndata - 1
                'wall construction
                ax(0) = bax(pr)
                ay(0) = bay(pr)
                az(0) = baz(pr)
                ax(1) = bax(pr + 1)
                ay(1) = bay(pr + 1)
                az(1) = baz(pr + 1)
                ax(2) = tax(pr + 1)
                ay(2) = tay(pr + 1)
                az(2) = taz(pr + 1)
                ax(3) = tax(pr)
                ay(3) = tay(pr)
                az(3) = taz(pr)
                ax(4) = bax(pr)
                ay(4) = bay(pr)
                az(4) = baz(pr)
                nStorePackage = Add3DPoly(target, 5, ax, ay, az, 1)
                If nStorePackage < 0 Then Exit Function
            Next pr
            'wall surface
            For pr = 0 To (ndata + 1) / 2 - 1
                Swap(bax(pr), bax(ndata - pr))
                Swap(bay(pr), bay(ndata - pr))
                Swap(baz(pr), baz(ndata - pr))
            Next pr
            ' bottom
            nStorePackage = Add3DPoly(target, ndata + 1, bax, bay, baz, 1)
            If nStorePackage < 0 Then Exit Function
            ' top
            nStorePackage = Add3DPoly(target, ndata + 1, tax, tay, taz, 1)
            If nStorePackage < 0 Then Exit Function

            End3DPackage(target)
            DrawObject(target, id)
        End If
        SetFloor = True
        Exit Function

ErrorHandler:
        SetFloor = False

    End Function
    ''' <summary>
    ''' Builds a wall along a polyline. The points are first moved into working-plane coordinates in
    ''' ubx, uby, ubz. With neither height nor width it stores the input as a plain polyline; with
    ''' width 0 it stores one vertical face per segment; otherwise every segment becomes a thick
    ''' block whose corners are mitred with its neighbours by KabeIchi. The whole wall shares one
    ''' package unless m_bEachPackage is set.
    ''' </summary>
    Private Function SetWall(ByRef target As Integer, ByRef m_nData As Integer, ByRef xp() As Double, ByRef yp() As Double, ByRef zp() As Double, ByRef Height As Double, ByRef width As Double, ByRef m_bClose As Boolean, ByRef m_bEachPackage As Boolean) As Boolean
        'data correction
        InitPackage()
        Dim i3d As Long
        Dim i As Integer
        Dim iaf As Integer
        Dim ax(5) As Double
        Dim ay(5) As Double
        Dim iax(5) As Double
        Dim ubx(m_nData + 100) As Double
        Dim uby(m_nData + 100) As Double
        Dim ubz(m_nData + 100) As Double
        Dim lbx(m_nData + 100) As Double
        Dim lby(m_nData + 100) As Double
        Dim lbz(m_nData + 100) As Double

        For i = 0 To m_nData - 1
            UserCommand.mObj.VBabs2wp(xp(i), yp(i), zp(i), ubx(i), uby(i), ubz(i), False)
            lbx(i) = ubx(i)
            lby(i) = uby(i)
            lbz(i) = ubz(i) + Height
        Next i

        ' When a closed outline does not already end on its start, the first point is appended at
        ' index m_nData of the caller's arrays, which must have room for it. m_nData is ByRef, so
        ' the caller's count also grows by one.
        If m_bClose Then
            If (xp(0) <> xp(m_nData - 1)) Or (yp(0) <> yp(m_nData - 1)) Or (zp(0) <> zp(m_nData - 1)) Then
                'add last point
                xp(m_nData) = xp(0)
                yp(m_nData) = yp(0)
                zp(m_nData) = zp(0)
                ubx(m_nData) = ubx(0)
                uby(m_nData) = uby(0)
                ubz(m_nData) = ubz(0)
                lbx(m_nData) = lbx(0)
                lby(m_nData) = lby(0)
                lbz(m_nData) = lbz(0)

                m_nData = m_nData + 1
            End If
        End If
        Dim nStorePackage As Long

        'wall type fiter

        If 0 = Height And 0 = width Then
            'no height no width
            nStorePackage = Add3DPoly(target, m_nData, xp, yp, zp, IIf(m_bClose, 1, 0))
            If nStorePackage < 0 Then Exit Function
            DrawObject(target, nStorePackage)

        ElseIf 0 = width Then
            If Not m_bEachPackage Then i3d = Start3DPackage(target)
            'single wall
            If Not StoreSingleWall(target, m_nData, ubx, uby, ubz, Height, m_bEachPackage) Then Exit Function
            If Not m_bEachPackage Then
                End3DPackage(target)
                DrawObject(target, i3d)
            End If
        Else
            ' ax and ay hold the block's four corners: 0 and 1 at the segment's start on the
            ' +width/2 and -width/2 sides, 2 and 3 at its end; iax carries the start and end base
            ' z values.
            If Not m_bEachPackage Then i3d = Start3DPackage(target)
            'double wall
            Dim bAns As Boolean
            Dim llx As Double
            Dim lly As Double
            Dim luu As Double
            Dim llv As Double
            Dim lsx As Double
            Dim tbz0 As Double
            Dim tbzlast As Double
            ' For a closed wall the start corners are the mitre at point 0 between the segment
            ' from point m_nData - 2 (the last distinct point, since the last point repeats the
            ' first) and the segment to point 1. They are saved in llx, lly, luu, llv to become
            ' the end corners of the final segment.
            If m_bClose Then
                bAns = KabeIchi(width, ubx(m_nData - 2), uby(m_nData - 2), ubx(0), uby(0), ubx(1), uby(1),
                            ax(0), ay(0), ax(1), ay(1))
                llx = ax(0)
                lly = ay(0)
                luu = ax(1)
                llv = ay(1)
            Else
                ' For an open wall the start corners are square offsets of point 0; the outputs
                ' for the segment's far end are thrown into lsx.
                bAns = KabeIchiSub(width / 2, ubx(0), uby(0), ubx(1), uby(1), ax(0), ay(0), lsx, lsx)
                bAns = KabeIchiSub(-width / 2, ubx(0), uby(0), ubx(1), uby(1), ax(1), ay(1), lsx, lsx)
            End If
            ' Each pass mitres vertex i to get the end corners of the segment from i - 1 to i,
            ' stores that block, then moves the end corners into slots 0 and 1 as the next
            ' segment's start. A failed mitre returns False.
            For i = 1 To m_nData - 2
                bAns = KabeIchi(width, ubx(i - 1), uby(i - 1), ubx(i), uby(i),
                            ubx(i + 1), uby(i + 1), ax(2), ay(2), ax(3), ay(3))
                If bAns Then
                    iax(0) = ubz(i - 1)
                    iax(1) = ubz(i)
                    If 0 <> Height And m_bEachPackage Then
                        i3d = Start3DPackage(target)
                    End If
                    'call 3d surface extract  with KABE Surface
                    If m_bEachPackage Then
                        'declare enddata flag
                        iaf = 3
                    Else
                        If Not m_bClose And i = 1 Then
                            'initial included
                            iaf = 1
                        Else
                            iaf = 0
                        End If
                    End If
                    If Not StoreOneWall(target, ax, ay, iax, Height, iaf, m_bEachPackage) Then Exit Function
                    If 0 <> Height And m_bEachPackage Then
                        Call End3DPackage(target)
                        DrawObject(target, i3d)
                    End If
                    'replace 0-1 to 0-2 locations
                    ax(0) = ax(2)
                    ay(0) = ay(2)
                    ax(1) = ax(3)
                    ay(1) = ay(3)
                Else
                    Exit Function
                End If
            Next i
            ' The final segment runs from point m_nData - 2 to m_nData - 1. A closed wall ends on
            ' the saved mitre at point 0; an open wall ends on square offsets of its last point,
            ' taken from the second-point outputs of KabeIchiSub.
            If m_bClose Then
                tbz0 = ubz(m_nData - 2)
                tbzlast = ubz(0)
            Else
                tbz0 = ubz(m_nData - 2)
                tbzlast = ubz(m_nData - 1)
                bAns = KabeIchiSub(width / 2, ubx(m_nData - 2), uby(m_nData - 2), ubx(m_nData - 1), uby(m_nData - 1), lsx, lsx, llx, lly)
                If Not bAns Then Exit Function
                bAns = KabeIchiSub(-width / 2, ubx(m_nData - 2), uby(m_nData - 2), ubx(m_nData - 1), uby(m_nData - 1), lsx, lsx, luu, llv)
                If Not bAns Then Exit Function
            End If
            'last data
            iax(0) = tbz0
            iax(1) = tbzlast
            ax(2) = llx
            ay(2) = lly
            ax(3) = luu
            ay(3) = llv

            If 0 <> Height And m_bEachPackage Then
                'goto 3d
                i3d = Start3DPackage(target)
            End If
            If m_bEachPackage Then
                'delat enddata flag
                iaf = 3
            Else
                If Not m_bClose Then
                    ' An open wall's final block gets the end cap (2), or both caps (3) when the
                    ' wall has only two points and this block is also its first.
                    iaf = IIf(2 < m_nData, 2, 3)
                Else
                    iaf = 0
                End If
            End If
            If Not StoreOneWall(target, ax, ay, iax, Height, iaf, m_bEachPackage) Then Exit Function

            If 0 <> Height Or Not m_bEachPackage Then
                End3DPackage(target)
                DrawObject(target, i3d)
            End If
        End If
        SetWall = True
        ' The working arrays are shrunk to one element before returning.
        ReDim ubx(0)
        ReDim uby(0)
        ReDim ubz(0)
        ReDim lbx(0)
        ReDim lbx(0)
        ReDim lbz(0)
        Exit Function

ErrorHandler:
        SetWall = False
        ReDim ubx(0)
        ReDim uby(0)
        ReDim ubz(0)
        ReDim lbx(0)
        ReDim lbx(0)
        ReDim lbz(0)
    End Function
    ''' <summary>
    ''' Stores one thick wall block from its four corners in x and y (0 and 2 on one side, 1 and 3
    ''' on the other) and the base z at its start, z(0), and end, z(1). All values are in
    ''' working-plane coordinates, and each point is converted to absolute as it is placed. With
    ''' zero height only a flat quad is stored; otherwise two side faces, bottom and top, plus the
    ''' caps selected by endflag.
    ''' </summary>
    Private Function StoreOneWall(ByRef target As Integer, ByRef x() As Double, ByRef y() As Double, ByRef z() As Double, ByRef Height As Double, ByRef endflag As Integer, ByRef m_bEachPackage As Boolean) As Boolean
        Dim ax(5) As Double
        Dim ay(5) As Double
        Dim az(5) As Double
        Dim i3d As Long


        If 0 = Height Then
            UserCommand.mObj.VBwp2abs(x(2), y(2), z(1), ax(0), ay(0), az(0), False)
            UserCommand.mObj.VBwp2abs(x(3), y(3), z(1), ax(1), ay(1), az(1), False)
            UserCommand.mObj.VBwp2abs(x(1), y(1), z(0), ax(2), ay(2), az(2), False)
            UserCommand.mObj.VBwp2abs(x(0), y(0), z(0), ax(3), ay(3), az(3), False)
            UserCommand.mObj.VBwp2abs(x(2), y(2), z(1), ax(4), ay(4), az(4), False)
            If Height < 0 Then UserCommand.mObj.VBReversePolylineArray(5, ax, ay, az)
            i3d = Add3DPoly(target, 5, ax, ay, az, 1)
            If i3d < 0 Then Exit Function
            If m_bEachPackage Then
                DrawObject(target, i3d)
            End If
        Else
            ' Start cap: the face across the start corners 1 and 0, rising by Height.
            If (endflag And 1) Then
                UserCommand.mObj.VBwp2abs(x(1), y(1), z(0), ax(0), ay(0), az(0), False)
                UserCommand.mObj.VBwp2abs(x(0), y(0), z(0), ax(1), ay(1), az(1), False)
                UserCommand.mObj.VBwp2abs(x(0), y(0), z(0) + Height, ax(2), ay(2), az(2), False)
                UserCommand.mObj.VBwp2abs(x(1), y(1), z(0) + Height, ax(3), ay(3), az(3), False)
                UserCommand.mObj.VBwp2abs(x(1), y(1), z(0), ax(4), ay(4), az(4), False)
                If Height < 0 Then UserCommand.mObj.VBReversePolylineArray(5, ax, ay, az)
                i3d = Add3DPoly(target, 5, ax, ay, az, 1)
                If i3d < 0 Then Exit Function
            End If
            ' Side face along corners 0 to 2.
            UserCommand.mObj.VBwp2abs(x(0), y(0), z(0), ax(0), ay(0), az(0), False)
            UserCommand.mObj.VBwp2abs(x(2), y(2), z(1), ax(1), ay(1), az(1), False)
            UserCommand.mObj.VBwp2abs(x(2), y(2), z(1) + Height, ax(2), ay(2), az(2), False)
            UserCommand.mObj.VBwp2abs(x(0), y(0), z(0) + Height, ax(3), ay(3), az(3), False)
            UserCommand.mObj.VBwp2abs(x(0), y(0), z(0), ax(4), ay(4), az(4), False)
            ' For a negative Height each face's point order is reversed so it keeps facing outward
            ' when the block extends downward.
            If Height < 0 Then UserCommand.mObj.VBReversePolylineArray(5, ax, ay, az)
            i3d = Add3DPoly(target, 5, ax, ay, az, 1)
            If i3d < 0 Then Exit Function
            ' Side face along corners 3 to 1, the opposite side.
            UserCommand.mObj.VBwp2abs(x(3), y(3), z(1), ax(0), ay(0), az(0), False)
            UserCommand.mObj.VBwp2abs(x(1), y(1), z(0), ax(1), ay(1), az(1), False)
            UserCommand.mObj.VBwp2abs(x(1), y(1), z(0) + Height, ax(2), ay(2), az(2), False)
            UserCommand.mObj.VBwp2abs(x(3), y(3), z(1) + Height, ax(3), ay(3), az(3), False)
            UserCommand.mObj.VBwp2abs(x(3), y(3), z(1), ax(4), ay(4), az(4), False)
            If Height < 0 Then UserCommand.mObj.VBReversePolylineArray(5, ax, ay, az)
            i3d = Add3DPoly(target, 5, ax, ay, az, 1)
            If i3d < 0 Then Exit Function
            ' Bottom quad 0, 1, 3, 2 at base level.
            UserCommand.mObj.VBwp2abs(x(0), y(0), z(0), ax(0), ay(0), az(0), False)
            UserCommand.mObj.VBwp2abs(x(1), y(1), z(0), ax(1), ay(1), az(1), False)
            UserCommand.mObj.VBwp2abs(x(3), y(3), z(1), ax(2), ay(2), az(2), False)
            UserCommand.mObj.VBwp2abs(x(2), y(2), z(1), ax(3), ay(3), az(3), False)
            UserCommand.mObj.VBwp2abs(x(0), y(0), z(0), ax(4), ay(4), az(4), False)
            If Height < 0 Then UserCommand.mObj.VBReversePolylineArray(5, ax, ay, az)
            i3d = Add3DPoly(target, 5, ax, ay, az, 1)
            If i3d < 0 Then Exit Function
            ' Top quad raised by Height in the reverse corner order, so it winds opposite to the
            ' bottom.
            UserCommand.mObj.VBwp2abs(x(2), y(2), z(1) + Height, ax(0), ay(0), az(0), False)
            UserCommand.mObj.VBwp2abs(x(3), y(3), z(1) + Height, ax(1), ay(1), az(1), False)
            UserCommand.mObj.VBwp2abs(x(1), y(1), z(0) + Height, ax(2), ay(2), az(2), False)
            UserCommand.mObj.VBwp2abs(x(0), y(0), z(0) + Height, ax(3), ay(3), az(3), False)
            UserCommand.mObj.VBwp2abs(x(2), y(2), z(1) + Height, ax(4), ay(4), az(4), False)
            If Height < 0 Then UserCommand.mObj.VBReversePolylineArray(5, ax, ay, az)
            i3d = Add3DPoly(target, 5, ax, ay, az, 1)
            If i3d < 0 Then Exit Function
            ' End cap: the face across the end corners 3 and 2.
            If (endflag And 2) Then
                UserCommand.mObj.VBwp2abs(x(3), y(3), z(1), ax(0), ay(0), az(0), False)
                UserCommand.mObj.VBwp2abs(x(3), y(3), z(1) + Height, ax(1), ay(1), az(1), False)
                UserCommand.mObj.VBwp2abs(x(2), y(2), z(1) + Height, ax(2), ay(2), az(2), False)
                UserCommand.mObj.VBwp2abs(x(2), y(2), z(1), ax(3), ay(3), az(3), False)
                UserCommand.mObj.VBwp2abs(x(3), y(3), z(1), ax(4), ay(4), az(4), False)
                If Height < 0 Then UserCommand.mObj.VBReversePolylineArray(5, ax, ay, az)
                i3d = Add3DPoly(target, 5, ax, ay, az, 1)
                If i3d < 0 Then Exit Function
            End If

        End If
        StoreOneWall = True
        Exit Function
ErrorHandler:
        StoreOneWall = False
    End Function
    ''' <summary>
    ''' Stores one vertical face for each of the ndata - 1 segments, from the base points up by
    ''' Height in working-plane z, converted to absolute. With one point nothing is stored; with
    ''' m_bEachPackage every face is drawn on its own.
    ''' </summary>
    Private Function StoreSingleWall(ByRef target As Integer, ByRef ndata As Integer, ByRef x() As Double, ByRef y() As Double, ByRef z() As Double, ByRef Height As Double, ByRef m_bEachPackage As Boolean) As Boolean

        Dim ibx(5) As Double
        Dim iby(5) As Double
        Dim ibz(5) As Double
        Dim i As Integer
        Dim i3d As Long
        For i = 0 To ndata - 2
            UserCommand.mObj.VBwp2abs(x(i), y(i), z(i), ibx(0), iby(0), ibz(0), False)
            UserCommand.mObj.VBwp2abs(x(i + 1), y(i + 1), z(i + 1), ibx(1), iby(1), ibz(1), False)
            UserCommand.mObj.VBwp2abs(x(i + 1), y(i + 1), z(i + 1) + Height, ibx(2), iby(2), ibz(2), False)
            UserCommand.mObj.VBwp2abs(x(i), y(i), z(i) + Height, ibx(3), iby(3), ibz(3), False)
            UserCommand.mObj.VBwp2abs(x(i), y(i), z(i), ibx(4), iby(4), ibz(4), False)
            i3d = Add3DPoly(target, 5, ibx, iby, ibz, 1)
            If i3d < 0 Then Exit Function
            If m_bEachPackage Then
                DrawObject(target, i3d)
            End If
        Next
        StoreSingleWall = True
        Exit Function
ErrorHandler:
        StoreSingleWall = False
    End Function
    ''' <summary>
    ''' Finds the two mitred corners of a wall of width haba at the vertex (x2, y2): both segments,
    ''' p1 to p2 and p2 to p3, are offset by +haba/2 and their offset lines intersected to give
    ''' (xi1, yi1), then the same with -haba/2 gives (xi2, yi2). Any zero-length segment or a
    ''' GetIntersection result of 0 leaves the result False.
    ''' </summary>
    Private Function KabeIchi(ByRef haba As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef x3 As Double, ByRef y3 As Double, ByRef xi1 As Double, ByRef yi1 As Double, ByRef xi2 As Double, ByRef yi2 As Double) As Boolean
        Dim iAns As Integer
        Dim x1m As Double
        Dim y1m As Double
        Dim x1p As Double
        Dim y1p As Double
        Dim x2m As Double
        Dim y2m As Double
        Dim x2p As Double
        Dim y2p As Double
        Dim iBuff As Double


        iBuff = haba / 2
        ' CInt of a Boolean gives -1 for True and 0 for False, so only the zero test matters.
        iAns = CInt(KabeIchiSub(iBuff, x1, y1, x2, y2, x1m, y1m, x1p, y1p))

        If 0 = iAns Then Exit Function
        iAns = CInt(KabeIchiSub(iBuff, x2, y2, x3, y3, x2m, y2m, x2p, y2p))
        If 0 = iAns Then Exit Function
        iAns = GetIntersection(x1m, y1m, x1p, y1p, x2m, y2m, x2p, y2p, xi1, yi1)
        If 0 = iAns Then Exit Function
        iBuff = -iBuff
        iAns = CInt(KabeIchiSub(iBuff, x1, y1, x2, y2, x1m, y1m, x1p, y1p))
        If 0 = iAns Then Exit Function

        iAns = CInt(KabeIchiSub(iBuff, x2, y2, x3, y3, x2m, y2m, x2p, y2p))
        If 0 = iAns Then Exit Function
        iAns = GetIntersection(x1m, y1m, x1p, y1p, x2m, y2m, x2p, y2p, xi2, yi2)
        If 0 = iAns Then Exit Function
        KabeIchi = True
        Exit Function

ErrorHandler:
        KabeIchi = False

    End Function
    ''' <summary>
    ''' Shifts the segment p1 to p2 sideways by haba along the unit perpendicular (y / l, -x / l)
    ''' and returns both shifted endpoints. For p1 (0, 0), p2 (10, 0) and haba 1: l = 10, cos 0, sin
    ''' -1, so the result is (0, -1) to (10, -1); a negative haba shifts to the other side. A
    ''' zero-length segment returns False and leaves the outputs unchanged.
    ''' </summary>
    Private Function KabeIchiSub(ByRef haba As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef xk1 As Double, ByRef yk1 As Double, ByRef xk2 As Double, ByRef yk2 As Double) As Boolean
        Dim x As Double
        Dim y As Double
        Dim l As Double
        Dim sin As Double
        Dim cos As Double
        Dim xs As Double
        Dim ys As Double

        x = x2 - x1
        y = y2 - y1
        l = System.Math.Sqrt(x * x + y * y)
        If 0 = l Then Exit Function
        cos = y / l
        sin = -x / l
        xs = haba * cos
        ys = haba * sin
        xk1 = x1 + xs
        yk1 = y1 + ys
        xk2 = x2 + xs
        yk2 = y2 + ys
        KabeIchiSub = True
        Exit Function

ErrorHandler:
        KabeIchiSub = False

    End Function
    ''' <summary>
    ''' Builds a column from ten absolute corner points, with no working-plane conversion: indices 0
    ''' to 4 form the closed bottom ring (4 repeating 0) and 5 to 9 the closed top ring. Side face i
    ''' joins i, i + 1, i + 6, i + 5, so face 3 reads index 9. The bottom is stored in reverse order
    ''' 0, 3, 2, 1 and the top in forward order 5 to 8, giving the caps opposite windings.
    ''' </summary>
    Private Function SetColumn3D(ByRef target As Integer, ByRef xbase() As Double, ByRef ybase() As Double, ByRef zbase() As Double) As Boolean

        InitPackage()
        Dim i3d As Long
        Dim i As Integer
        Dim iax(5) As Double
        Dim iay(5) As Double
        Dim iaz(5) As Double
        Dim id As Long



        i3d = Start3DPackage(target)
        For i = 0 To 3
            iax(0) = xbase(i)
            iay(0) = ybase(i)
            iaz(0) = zbase(i)
            iax(1) = xbase(i + 1)
            iay(1) = ybase(i + 1)
            iaz(1) = zbase(i + 1)
            iax(2) = xbase(i + 6)
            iay(2) = ybase(i + 6)
            iaz(2) = zbase(i + 6)
            iax(3) = xbase(i + 5)
            iay(3) = ybase(i + 5)
            iaz(3) = zbase(i + 5)
            iax(4) = xbase(i)
            iay(4) = ybase(i)
            iaz(4) = zbase(i)
            id = Add3DPoly(target, 5, iax, iay, iaz, 1)
            If id < 0 Then Exit Function
        Next i
        iax(0) = xbase(0)
        iay(0) = ybase(0)
        iaz(0) = zbase(0)
        iax(1) = xbase(3)
        iay(1) = ybase(3)
        iaz(1) = zbase(3)
        iax(2) = xbase(2)
        iay(2) = ybase(2)
        iaz(2) = zbase(2)
        iax(3) = xbase(1)
        iay(3) = ybase(1)
        iaz(3) = zbase(1)
        iax(4) = xbase(0)
        iay(4) = ybase(0)
        iaz(4) = zbase(0)
        id = Add3DPoly(target, 5, iax, iay, iaz, 1)
        If id < 0 Then Exit Function
        iax(0) = xbase(5)
        iay(0) = ybase(5)
        iaz(0) = zbase(5)
        iax(1) = xbase(6)
        iay(1) = ybase(6)
        iaz(1) = zbase(6)
        iax(2) = xbase(7)
        iay(2) = ybase(7)
        iaz(2) = zbase(7)
        iax(3) = xbase(8)
        iay(3) = ybase(8)
        iaz(3) = zbase(8)
        iax(4) = xbase(5)
        iay(4) = ybase(5)
        iaz(4) = zbase(5)
        id = Add3DPoly(target, 5, iax, iay, iaz, 1)
        If id < 0 Then Exit Function
        End3DPackage(target)
        DrawObject(target, i3d)


        SetColumn3D = True
        Exit Function

ErrorHandler:
        SetColumn3D = False

    End Function
    ''' <summary>
    ''' Resets the accumulated transform to identity before a new chain of SetTransArray3 calls.
    ''' </summary>
    Public Sub InitTransArray3()
        InitArray3(m_TransArray3)
    End Sub
    ''' <summary>
    ''' Writes an identity into indices 0 to 3; entries beyond index 3 in a larger array are left as
    ''' they are.
    ''' </summary>
    Public Sub InitArray3(ByRef dArray(,) As Double)
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 3
            For j = 0 To 3
                If i = j Then
                    dArray(i, j) = 1
                Else
                    dArray(i, j) = 0
                End If
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Standard 4x4 product dArray3 = dArray1 x dArray2. dArray3 is zeroed and accumulated while
    ''' the inputs are still being read, so it must be a separate array, which is why SetTransArray3
    ''' uses a temporary.
    ''' </summary>
    Private Sub MulArray3(ByRef dArray1(,) As Double, ByRef dArray2(,) As Double, ByRef dArray3(,) As Double)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        For i = 0 To 3
            For j = 0 To 3
                dArray3(i, j) = 0

                For k = 0 To 3

                    dArray3(i, j) = dArray1(i, k) * dArray2(k, j) + dArray3(i, j)
                Next k
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Element-wise sum of the 4x4 parts into dArray3.
    ''' </summary>
    Private Sub AddArray3(ByRef dArray1(,) As Double, ByRef dArray2(,) As Double, ByRef dArray3(,) As Double)
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 3
            For j = 0 To 3
                dArray3(i, j) = dArray1(i, j) + dArray2(i, j)
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Copies the 4x4 part of dArray1 into dArray2.
    ''' </summary>
    Private Sub LetArray3(ByRef dArray1(,) As Double, ByRef dArray2(,) As Double)
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 3
            For j = 0 To 3
                dArray2(i, j) = dArray1(i, j)
            Next j
        Next i

    End Sub
    ''' <summary>
    ''' Post-multiplies the accumulator by dArray. With row vectors (point x matrix), the new matrix
    ''' acts after everything already accumulated: a move of (5, 0, 0) followed by a scale of 2
    ''' sends (1, 0, 0) to (6, 0, 0) and then to (12, 0, 0).
    ''' </summary>
    Public Sub SetTransArray3(ByRef dArray(,) As Double)
        Dim dTmpArray(4, 4) As Double
        Dim i As Integer
        Dim j As Double
        MulArray3(m_TransArray3, dArray, dTmpArray)
        For j = 0 To 3
            For i = 0 To 3
                m_TransArray3(j, i) = dTmpArray(j, i)
            Next i
        Next j
    End Sub
    ''' <summary>
    ''' Applies ar to a point as a row vector with w = 1: row 3 adds the translation and column 3 is
    ''' ignored, so there is no perspective divide. The results are computed first and written back
    ''' afterwards because x, y and z are both input and output.
    ''' </summary>
    Public Sub TransXYZ3Array(ByRef ar(,) As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double)
        Dim xx As Double
        Dim yy As Double
        Dim zz As Double
        xx = x * ar(0, 0) + y * ar(1, 0) + z * ar(2, 0) + ar(3, 0)
        yy = x * ar(0, 1) + y * ar(1, 1) + z * ar(2, 1) + ar(3, 1)
        zz = x * ar(0, 2) + y * ar(1, 2) + z * ar(2, 2) + ar(3, 2)
        x = xx
        y = yy
        z = zz
    End Sub
    ''' <summary>
    ''' Same row-vector transform as TransXYZ3Array, using the accumulated m_TransArray3.
    ''' </summary>
    Public Sub TransXYZ3(ByRef x As Double, ByRef y As Double, ByRef z As Double)
        Dim xx As Double
        Dim yy As Double
        Dim zz As Double
        xx = x * m_TransArray3(0, 0) + y * m_TransArray3(1, 0) + z * m_TransArray3(2, 0) + m_TransArray3(3, 0)
        yy = x * m_TransArray3(0, 1) + y * m_TransArray3(1, 1) + z * m_TransArray3(2, 1) + m_TransArray3(3, 1)
        zz = x * m_TransArray3(0, 2) + y * m_TransArray3(1, 2) + z * m_TransArray3(2, 2) + m_TransArray3(3, 2)
        x = xx
        y = yy
        z = zz
    End Sub
    ''' <summary>
    ''' Translation goes in row 3 because points are row vectors; (1, 2, 3) moved by (5, 0, 0)
    ''' becomes (6, 2, 3).
    ''' </summary>
    Public Sub SetArrayMove3(ByRef ar(,) As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double)
        InitArray3(ar)
        ar(3, 0) = x
        ar(3, 1) = y
        ar(3, 2) = z

    End Sub
    ''' <summary>
    ''' A zero factor flattens that axis.
    ''' </summary>
    Public Sub SetArrayScale3(ByRef ar(,) As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double)
        InitArray3(ar)
        ar(0, 0) = x
        ar(1, 1) = y
        ar(2, 2) = z

    End Sub
    ''' <summary>
    ''' Takes the sine and cosine directly rather than an angle, so the caller must pass a matching
    ''' pair. With ss 1 and cs 0 the point (0, 1, 0) becomes (0, 0, 1), turning y toward z.
    ''' </summary>
    Public Sub SetArrayRotateX(ByRef ar(,) As Double, ByRef ss As Double, ByRef cs As Double)
        InitArray3(ar)
        ar(1, 1) = cs
        ar(1, 2) = ss
        ar(2, 1) = -ss
        ar(2, 2) = cs


    End Sub
    ''' <summary>
    ''' With ss 1 and cs 0 the point (0, 0, 1) becomes (1, 0, 0), turning z toward x.
    ''' </summary>
    Public Sub SetArrayRotateY(ByRef ar(,) As Double, ByRef ss As Double, ByRef cs As Double)
        InitArray3(ar)
        ar(0, 0) = cs
        ar(0, 2) = -ss
        ar(2, 0) = ss
        ar(2, 2) = cs
    End Sub
    ''' <summary>
    ''' With ss 1 and cs 0 the point (1, 0, 0) becomes (0, 1, 0), turning x toward y.
    ''' </summary>
    Public Sub SetArrayRotateZ(ByRef ar(,) As Double, ByRef ss As Double, ByRef cs As Double)
        InitArray3(ar)
        ar(0, 0) = cs
        ar(0, 1) = ss
        ar(1, 0) = -ss
        ar(1, 1) = cs
    End Sub
End Module
End Namespace
