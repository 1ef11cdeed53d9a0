' Forwards requests from option-command code to a host by raising events on this user control.
' Each VB* method converts its arguments (Booleans to 1/0 Short, Integer or Double values, degrees
' to cosine and sine) and raises one or more Dra* events. It then returns the value left in its
' local result variable after the events. Inputs with many values are staged first: DraInitADouble
' is raised, then DraAddADouble once per record, and only then the event that uses them. Lists
' come back the other way, with DraGetADouble read by index once the count is known. Numbered
' settings are read through DraGet4 and written through DraSetLong under the same key.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

Partial Public Class DraOptCmd500
	Inherits System.Windows.Forms.UserControl
	Implements DraOptCmd500Method
	''' <summary>
	''' Widens sel and locklayer from Short to Integer and turns range and bPackage into 1/0 Shorts
	''' before raising the event. obj starts from the function's own return variable, which is 0 on
	''' entry, so the result is 0 unless obj changes during the event. All parameters are ByRef, so
	''' x, y and start can come back changed to the caller.
	''' </summary>
	Friend Function VBSearchPrimitiveWBZ(ByRef x As Double, ByRef y As Double, Optional ByRef sel As Short = 3, Optional ByRef locklayer As Short = 3, Optional ByRef range As Boolean = True, Optional ByRef start As Integer = 0, Optional ByRef bPackage As Boolean = False) As Integer
        Dim obj As Integer = VBSearchPrimitiveWBZ
        Dim n As Integer
        Dim nLock As Integer
        Dim bRange As Short
        n = sel
        nLock = locklayer
        If range = True Then bRange = 1 Else bRange = 0
        Dim ipackage As Short
        If bPackage Then ipackage = 1 Else ipackage = 0
        RaiseEvent DraSearchPrimitiveWBZ(x, y, n, nLock, bRange, start, ipackage, obj)
        VBSearchPrimitiveWBZ = obj
    End Function
	''' <summary>
	''' Same conversions as VBSearchPrimitiveWBZ, with Mode passed ahead of the coordinates through
	''' a separate event.
	''' </summary>
	Friend Function VBSearchPrimitiveModeWBZ(ByRef Mode As Integer, ByRef x As Double, ByRef y As Double, Optional ByRef sel As Short = 3, Optional ByRef locklayer As Short = 3, Optional ByRef range As Boolean = True, Optional ByRef start As Integer = 0, Optional ByRef bPackage As Boolean = False) As Integer
        Dim obj As Integer = VBSearchPrimitiveModeWBZ
        Dim n As Integer
        Dim nLock As Integer
        Dim bRange As Short
        n = sel
        nLock = locklayer
        If range = True Then bRange = 1 Else bRange = 0
        Dim ipackage As Short
        If bPackage Then ipackage = 1 Else ipackage = 0
        RaiseEvent DraSearchPrimitiveModeWBZ(Mode, x, y, n, nLock, bRange, start, ipackage, obj)
        VBSearchPrimitiveModeWBZ = obj
    End Function
	''' <summary>
	''' The three option flags do not travel as arguments of DraSelectWindowEndPoint. They are
	''' staged as one six-value record, the three flags followed by three zeros, through the
	''' Init/Add pair raised just before it. The selection event must therefore come after the
	''' staging. Only an obj of exactly 1 gives True; 0 or any other value gives False.
	''' </summary>
	Friend Function VBSelectWindowEndPoint(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, Optional ByRef Mode As Integer = 0, Optional ByRef bDraw As Boolean = True, Optional ByRef bArcBoth As Boolean = False, Optional ByRef bTextOrigin As Boolean = False, Optional ByRef bSplineFrame As Boolean = False) As Boolean
        Dim obj As Integer = VBSelectWindowEndPoint
        Dim n As Integer
        Dim bDraw2 As Integer
        If bDraw = True Then bDraw2 = 1 Else bDraw2 = 0

		Dim bArcBoth2 As Double
        If bArcBoth = True Then bArcBoth2 = 1 Else bArcBoth2 = 0
		Dim bTextOrigin2 As Double
        If bTextOrigin = True Then bTextOrigin2 = 1 Else bTextOrigin2 = 0
		Dim bSplineFrame2 As Double
        If bSplineFrame = True Then bSplineFrame2 = 1 Else bSplineFrame2 = 0

		RaiseEvent DraInitADouble()
        RaiseEvent DraAddADouble(bArcBoth2, bTextOrigin2, bSplineFrame2, 0.0, 0.0, 0.0, n)
        RaiseEvent DraSelectWindowEndPoint(X1, Y1, X2, Y2, Mode, bDraw2, obj)

        If obj = 1 Then
            VBSelectWindowEndPoint = True
        Else
            VBSelectWindowEndPoint = False
        End If
    End Function
	''' <summary>
	''' Stages the polygon vertex by vertex, then raises the clip event with the vertex count. ax
	''' and ay must each hold at least ndata elements, or the loop throws. For a triangle (ndata =
	''' 3), three records (ax(i), ay(i), 0, 0, 0, 0) are added for i = 0, 1, 2. With ndata = 0,
	''' nothing is staged but the clip event is still raised.
	''' </summary>
	Friend Function VBClipByPolytoWBZ(ByRef ndata As Integer, ByRef ax() As Double, ByRef ay() As Double, Optional ByRef bCut As Boolean = False, Optional ByRef bSelect As Boolean = False) As Integer
        Dim obj As Integer = VBClipByPolytoWBZ
        Dim bCut2 As Integer, bSelect2 As Integer
        Dim i As Integer, nDispFace As Integer
        If bCut = True Then bCut2 = 1 Else bCut2 = 0
        If bSelect = True Then bSelect2 = 1 Else bSelect2 = 0

        RaiseEvent DraInitADouble()
        For i = 0 To ndata - 1
            RaiseEvent DraAddADouble(ax(i), ay(i), 0.0, 0.0, 0.0, 0.0, nDispFace)
        Next i
        RaiseEvent DraClipByPolytoWBZ(ndata, bSelect2, bCut2, obj)

        VBClipByPolytoWBZ = obj
    End Function
	Friend Function VBGetnSelectWBZ() As Integer
        Dim obj As Integer = VBGetnSelectWBZ

        RaiseEvent DraGetnSelectWBZ(obj)
        VBGetnSelectWBZ = obj
    End Function
	''' <summary>
	''' Two phases: DraGetAllDocument puts the document count in n, then each entry is fetched by
	''' index through DraGetADouble. Only the first output is kept; the other five values are read
	''' and discarded. pArray must already have at least n elements. The Double is narrowed into the
	''' Integer array implicitly, which Option Strict Off allows, with rounding to the nearest
	''' integer.
	''' </summary>
	Friend Function VBGetAllDocument(ByRef n As Integer, ByRef pArray() As Integer) As Integer
		Dim nDoc As Double
        Dim nIndex As Integer
        Dim ix As Double, iy As Double, iz As Double
        Dim j As Double, iScale As Double
		
		RaiseEvent DraGetAllDocument(n)
        For nIndex = 0 To n - 1
            RaiseEvent DraGetADouble(nIndex, nDoc, ix, iy, iz, j, iScale)
			pArray(nIndex) = nDoc
		Next 
	End Function
	
	''' <summary>
	''' Same count-then-fetch pattern as VBGetAllDocument, limited to the views of pDoc; pArray must
	''' hold at least n elements.
	''' </summary>
	Friend Function VBGetAllView(ByRef pDoc As Integer, ByRef n As Integer, ByRef pArray() As Integer) As Integer
		Dim nView As Double
        Dim nIndex As Integer
        Dim ix As Double, iy As Double, iz As Double
        Dim j As Double, iScale As Double
		
		RaiseEvent DraGetAllView(n, pDoc)
        For nIndex = 0 To n - 1
            RaiseEvent DraGetADouble(nIndex, nView, ix, iy, iz, j, iScale)
			pArray(nIndex) = nView
		Next 
	End Function
	
	Friend Function VBCountOpenedDoc() As Integer
		Dim obj As Integer
		
        RaiseEvent DraCountOpenedDoc(obj)
        VBCountOpenedDoc = obj
    End Function
	
	Friend Function VBCountOpenedView(ByRef pDoc As Integer) As Integer
		Dim obj As Integer
		
		RaiseEvent DraCountOpenedView(obj, pDoc)
		VBCountOpenedView = obj
    End Function
	
	Friend Function VBWindowNew(ByRef bShow As Boolean) As Object
        Dim bShow2 As Integer
        If bShow = True Then bShow2 = 1 Else bShow2 = 0
        RaiseEvent DraWindowNew(bShow2)
        Return Nothing
    End Function
	
	''' <summary>
	''' A view handle of 0 is treated as "no view", and no event is raised for it.
	''' </summary>
	Friend Function VBWindowClose(ByRef pView As Integer) As Object
		If pView = 0 Then Return Nothing
        RaiseEvent DraWindowClose(pView)
        Return Nothing
    End Function
	
	Friend Function VBAddDatatoWBZ(ByRef n As Integer) As Integer
		Dim obj As Integer
		
        RaiseEvent DraAddDatatoWBZ(n, obj)
        VBAddDatatoWBZ = obj
    End Function
	
	Friend Function VBDemodate(ByRef n As Integer) As Integer
		Dim obj As Integer
		
		RaiseEvent DraDemodate(n, obj)
		VBDemodate = obj
    End Function
	
	''' <summary>
	''' obj is a Short here, and only the value 1 maps to True.
	''' </summary>
	Friend Function VBSnapNearPointData(ByRef nn As Integer, ByRef noff As Integer, ByRef x As Double, ByRef y As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double) As Boolean
		Dim obj As Short
		
		RaiseEvent DraSnapNearPointData(nn, noff, x, y, px, py, pz, obj)
		
		If obj = 1 Then
			VBSnapNearPointData = True
		Else
			VBSnapNearPointData = False
		End If
	End Function
	
	''' <summary>
	''' Any result other than exactly 1, including 0 when nothing is found, gives False.
	''' </summary>
	Friend Function VBSearchCheckPrimitive2(ByRef nn As Integer, ByRef x As Double, ByRef y As Double, ByRef l As Double, ByRef nOrg As Integer, ByRef nOffset As Integer, ByRef nSub As Integer) As Boolean
		Dim obj As Integer
		
		RaiseEvent DraSearchCheckPrimitive2(nn, x, y, l, nOrg, nOffset, nSub, obj)
		
		If obj = 1 Then
			VBSearchCheckPrimitive2 = True
		Else
			VBSearchCheckPrimitive2 = False
		End If
	End Function
	
	''' <summary>
	''' Starts from True and only turns False when the host does not report 1 and the requested
	''' dimension is exactly 2 or 3. In that case a message box says the command is for 2D-only or
	''' 3D-only editing. For example, dimension = 2 with obj = 0 shows the 2D message and returns
	''' False. dimension = 4 with obj = 0 returns True without any message.
	''' </summary>
	Friend Function VBSetCommandDimension(ByRef dimension As Integer) As Boolean
		Dim obj As Integer
		
		VBSetCommandDimension = True
		
        RaiseEvent DraSetCommandDimension(dimension, obj)

        If obj <> 1 Then
            If dimension = 2 Then
                VBSetCommandDimension = False
                MsgBox("このオプションコマンドは２次元編集専用です")
            End If
            If dimension = 3 Then
                VBSetCommandDimension = False
				MsgBox("このオプションコマンドは３次元編集専用です")
			End If
		Else
			
			
        End If
    End Function

    ''' <summary>
    ''' Replaces one attribute field of item n with ndata, using target 0 to pick the first
    ''' attribute event pair.
    ''' </summary>
    Friend Function VBSetnData(ByRef n As Integer, ByRef ndata As Integer) As Object
        Dim target As Integer = 0

        SetAtribDataBlock(target, n, ndata)
    End Function
	
	''' <summary>
	''' Same as VBSetnData but uses target 1, which selects the WBZ attribute event pair.
	''' </summary>
	Friend Function VBSetnDataWBZ(ByRef n As Integer, ByRef ndata As Integer) As Object
		Dim target As Integer = 1
		
		SetAtribDataBlock(target, n, ndata)
	
	End Function
	''' <summary>
	''' Read-modify-write: the full attribute set of item n is read first, so that every field
	''' except one is written back unchanged. In the Set call, ndata sits in the argument position
	''' where the Get call returned nLock, so only that slot changes. A target other than 0 or 1
	''' matches no Case, and nothing is raised.
	''' </summary>
	Private Function SetAtribDataBlock(ByRef target As Integer, ByRef n As Integer, ByRef ndata As Integer)
        Dim dummy As Integer
        Dim nGrp As Integer, nLayer As Integer, nRen As Integer, _
            nClass As Integer, lColor As Integer, nLine As Integer, _
            nPen As Integer, nBrush As Integer, nLevel As Integer, _
        nLock As Integer, nDispFace As Integer
        Select Case target
            '2D
            Case 0
                RaiseEvent DraGetAttribute(n, dummy, nGrp, nLayer, nRen, nClass, _
                                 lColor, nLine, nPen, nLock, nBrush, _
                                 nLevel, nDispFace)
                RaiseEvent DraSetAttribute(n, dummy, nGrp, nLayer, nRen, nClass, _
                                 lColor, nLine, nPen, ndata, nBrush, _
                                 nLevel, nDispFace)
                '3D
            Case 1
                RaiseEvent DraGetAttributeWBZ(n, dummy, nGrp, nLayer, nRen, nClass, _
                           lColor, nLine, nPen, nLock, nBrush, _
                           nLevel, nDispFace)
                RaiseEvent DraSetAttributeWBZ(n, dummy, nGrp, nLayer, nRen, nClass, _
                                  lColor, nLine, nPen, ndata, nBrush, _
                                  nLevel, nDispFace)

        End Select
    End Function

    ''' <summary>
    ''' n is always sent as 0. The default nEnd of -1 is passed through unchanged for the host to
    ''' interpret. The result goes straight into the function's return variable, which is passed as
    ''' the last event argument.
    ''' </summary>
    Friend Function VBGetSelectedData(Optional ByRef nStart As Integer = 0, Optional ByRef nEnd As Integer = -1) As Integer
        Dim n As Integer
        n = 0
        RaiseEvent DraGetSelectedData(n, nStart, nEnd, VBGetSelectedData)
    End Function

    Friend Function VBMoveSelectedData(ByRef x As Double, ByRef y As Double, ByRef z As Double, Optional ByRef nStart As Integer = 0) As Object
        RaiseEvent DraMoveSelectedData(x, y, z, nStart)
        Return Nothing
    End Function
	
	''' <summary>
	''' Converts degrees to radians so the cosine and sine can be computed once here and sent along
	''' with the original degree value. For example, angle = 90 gives rtheta ≈ 1.5708, cos ≈ 0 (a
	''' tiny nonzero value from rounding) and sin = 1.
	''' </summary>
	Friend Function VBRotateSelectedData(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, Optional ByRef nStart As Integer = 0) As Object
        Dim rtheta As Double
        rtheta = angle * 3.14159265358979 / 180
        RaiseEvent DraRotateSelectedData(xo, yo, zo, angle, Math.Cos(rtheta), Math.Sin(rtheta), nStart)
        Return Nothing
    End Function
	
	''' <summary>
	''' nn starts at 0 and noff at -1; both are passed ByRef alongside the converted 1/0 flags. IIf
	''' returns Object, and Option Strict Off lets it convert implicitly to Integer. The function's
	''' own return variable is passed as the final argument, so it carries the result.
	''' </summary>
	Friend Function VBSearchPrimitive2(ByRef x As Double, ByRef y As Double, Optional ByRef sel As Integer = 1, Optional ByRef nLock As Integer = 1, Optional ByRef bRange As Boolean = True, Optional ByRef start As Integer = 0, Optional ByRef bPackage As Boolean = False, Optional ByRef lock2d3d As Integer = 3) As Integer
        Dim nn As Integer = 0
        Dim noff As Integer = -1
        Dim nPackage As Integer = IIf(bPackage = True, 1, 0)
		Dim nRange As Integer = IIf(bRange = True, 1, 0)
		
		RaiseEvent DraSearchPrimitive2(nn, noff, x, y, sel, nLock, nRange, start, nPackage, lock2d3d, VBSearchPrimitive2)
	End Function
	
	''' <summary>
	''' Raises the same event as VBSearchPrimitive2, but Mode takes the slot where that method
	''' passes noff = -1. The result comes back through iret.
	''' </summary>
	Friend Function VBSearchPrimitiveMode2(ByRef Mode As Integer, ByRef x As Double, ByRef y As Double, Optional ByRef sel As Integer = 1, Optional ByRef nLock As Integer = 1, Optional ByRef bRange As Boolean = True, Optional ByRef start As Integer = 0, Optional ByRef bPackage As Boolean = False, Optional ByRef lock2d3d As Integer = 3) As Integer
        Dim nPackage As Integer = IIf(bPackage = True, 1, 0)
        Dim nRange As Integer = IIf(bRange = True, 1, 0)
        Dim iret As Integer
        Dim nn As Integer = 0
        RaiseEvent DraSearchPrimitive2(nn, Mode, x, y, sel, nLock, nRange, start, nPackage, lock2d3d, iret)
        VBSearchPrimitiveMode2 = iret


    End Function
	
	
	''' <summary>
	''' Settings accessors from here on all follow one pattern. Getters read an integer by numeric
	''' key through DraGet4, and setters write the same key through DraSetLong. Boolean getters
	''' return True only when the stored value is exactly 1, and Boolean setters store 1 or 0.
	''' </summary>
	Friend Function VBGetTextStyleConv() As Integer
        Dim nRet As Integer
        RaiseEvent DraGet4(1403, nRet)
        VBGetTextStyleConv = nRet
	End Function
	
	Friend Function VBSetTextStyleConv(ByRef nTextStyleConvert As Integer) As Object
		RaiseEvent DraSetLong(1403, nTextStyleConvert)
        Return Nothing
    End Function
	
	Friend Function VBGetTextStyleConvDlg() As Boolean
		Dim nRet As Integer
		
        RaiseEvent DraGet4(1404, nRet)
        VBGetTextStyleConvDlg = IIf(nRet = 1, True, False)
    End Function
	
	Friend Function VBSetTextStyleConvDlg(ByRef bTextStyleConvDlg As Boolean) As Object
        Dim nTextStyleConvDlg As Integer
		nTextStyleConvDlg = IIf(bTextStyleConvDlg = True, 1, 0)
        RaiseEvent DraSetLong(1404, nTextStyleConvDlg)
        Return Nothing
    End Function
	
	Friend Function VBGetJumpRCClickMenu() As Boolean
        Dim nRet As Integer
        RaiseEvent DraGet4(1405, nRet)
        VBGetJumpRCClickMenu = IIf(nRet = 1, True, False)
    End Function
	
	Friend Function VBSetJumpRCClickMenu(ByRef bJumpRClickMenu As Boolean) As Object
		Dim nJumpRClickMenu As Integer
		nJumpRClickMenu = IIf(bJumpRClickMenu = True, 1, 0)
        RaiseEvent DraSetLong(1405, nJumpRClickMenu)
        Return Nothing
    End Function
	
	''' <summary>
	''' Returns the raw integer for this key without mapping it to a Boolean, so values other than 0
	''' and 1 pass through.
	''' </summary>
	Friend Function VBGetGCINESCBehavior() As Integer
		Dim nRet As Integer
		
		RaiseEvent DraGet4(1406, nRet)
		VBGetGCINESCBehavior = nRet
	End Function
	
	Friend Function VBSetGCINESCBehavior(ByRef nGCINESCBehavior As Integer) As Object
		RaiseEvent DraSetLong(1406, nGCINESCBehavior)
        Return Nothing
    End Function
	
	Friend Function VBGetSnapMarkerDisp() As Boolean
		Dim nRet As Integer
		
		RaiseEvent DraGet4(1802, nRet)
		VBGetSnapMarkerDisp = IIf(nRet = 1, True, False)
	End Function
	
	Friend Function VBSetSnapMarkerDisp(ByRef bDispSnapMarker As Boolean) As Object
		Dim nDispSnapMarker As Integer
		nDispSnapMarker = IIf(bDispSnapMarker = True, 1, 0)
        RaiseEvent DraSetLong(1802, nDispSnapMarker)
        Return Nothing
    End Function
	
	''' <summary>
	''' Integer-valued setting, passed through untouched in both directions, like the marker size
	''' below.
	''' </summary>
	Friend Function VBGetMultiSnapMode() As Integer
        Dim nRet As Integer
        RaiseEvent DraGet4(1803, nRet)
        VBGetMultiSnapMode = nRet
    End Function

    Friend Function VBSetMultiSnapMode(ByRef nMultiSnapMode As Integer) As Object
        RaiseEvent DraSetLong(1803, nMultiSnapMode)
        Return Nothing
    End Function

    Friend Function VBGetSnapNameDisp() As Boolean
        Dim nRet As Integer
        RaiseEvent DraGet4(1804, nRet)
        VBGetSnapNameDisp = IIf(nRet = 1, True, False)
    End Function

    Friend Function VBSetSnapNameDisp(ByRef bDispSnapName As Boolean) As Object
        Dim nDispSnapName As Integer
        nDispSnapName = IIf(bDispSnapName = True, 1, 0)
        RaiseEvent DraSetLong(1804, nDispSnapName)
        Return Nothing
    End Function

    Friend Function VBGetSnapMarkerSize() As Integer
        Dim nRet As Integer
        RaiseEvent DraGet4(1805, nRet)
        VBGetSnapMarkerSize = nRet
    End Function

    Friend Function VBSetSnapMarkerSize(ByRef nSnapMarkerSize As Integer) As Object
        RaiseEvent DraSetLong(1805, nSnapMarkerSize)
        Return Nothing
    End Function

    Friend Function VBGetViewBackup() As Boolean
        Dim nRet As Integer
        RaiseEvent DraGet4(1021, nRet)
        VBGetViewBackup = IIf(nRet = 1, True, False)
    End Function

    Friend Function VBSetViewBackup(ByRef bViewBackup As Boolean) As Object
        Dim nViewBackup As Integer
        nViewBackup = IIf(bViewBackup = True, 1, 0)
        RaiseEvent DraSetLong(1021, nViewBackup)
        Return Nothing
    End Function

    ''' <summary>
    ''' Sends a command code instead of a setting; nothing is read back.
    ''' </summary>
    Friend Function VBSetViewWindow() As Object
        RaiseEvent DraExecCommand(32003)
        Return Nothing
    End Function

    ''' <summary>
    ''' Saving, loading and adding a load differ only in the numeric key sent with the file name
    ''' through DraSetString. None of the three reports success or failure.
    ''' </summary>
    Friend Function VBSaveWBZ(ByRef filename As String) As Object
        RaiseEvent DraSetString(1511, filename)
        Return Nothing
    End Function

    Friend Function VBLoadWBZ(ByRef filename As String) As Object
        RaiseEvent DraSetString(1512, filename)
        Return Nothing
    End Function

    Friend Function VBLoadAddWBZ(ByRef filename As String) As Object
        RaiseEvent DraSetString(1513, filename)
        Return Nothing
    End Function

    ''' <summary>
    ''' The clip result comes back as an Integer in obj. The endpoints are ByRef, so a handler can
    ''' adjust them in place.
    ''' </summary>
    Friend Function VBClipLine(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Integer
        Dim obj As Integer
        RaiseEvent DraClipLine(X1, Y1, X2, Y2, obj)

        VBClipLine = obj
    End Function
	
	Friend Function VBMoveDataArray(ByRef n As Integer, ByRef ndata As Integer, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Object
		RaiseEvent DraMoveDataArray(n, ndata, x, y, z)
        Return Nothing
    End Function
	
	''' <summary>
	''' Passes the origin, the per-axis scale factors and bMagFactor through unchanged. The WBZ
	''' variant below differs only in the event it raises.
	''' </summary>
	Friend Function VBScaleDataArray(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double, ByRef bMagFactor As Integer) As Object
        RaiseEvent DraScaleDataArray(n, ndata, xo, yo, zo, xs, ys, zs, bMagFactor)
        Return Nothing
    End Function
	
	Friend Function VBScaleDataArrayWBZ(ByRef n As Integer, ByRef ndata As Integer, ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef xs As Double, ByRef ys As Double, ByRef zs As Double, ByRef bMagFactor As Integer) As Object
        RaiseEvent DraScaleDataArrayWBZ(n, ndata, xo, yo, zo, xs, ys, zs, bMagFactor)
        Return Nothing
    End Function
	
	''' <summary>
	''' Like the outer product and vector length below, the value is computed by the event handler,
	''' not here. Without a handler the result stays 0.
	''' </summary>
	Friend Function VBInnerProduct2(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Double
		Dim obj As Double
        RaiseEvent DraInnerProduct2(X1, Y1, X2, Y2, obj)
        VBInnerProduct2 = obj
    End Function
	
	Friend Function VBOuterProduct2(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Double
		Dim obj As Double
		
		RaiseEvent DraOuterProduct2(X1, Y1, X2, Y2, obj)
		VBOuterProduct2 = obj
    End Function
	
	Friend Function VBGetVectorLength2(ByRef x As Double, ByRef y As Double) As Double
		Dim obj As Double
        RaiseEvent DraGetVectorLength2(x, y, obj)
        VBGetVectorLength2 = obj
    End Function
	
	Friend Function VBSetProfileDouble(ByRef section As String, ByRef Key As String, ByRef setting As Double) As Object
		RaiseEvent DraSetProfileDouble(section, Key, setting)
        Return Nothing
    End Function
	
	''' <summary>
	''' default_Renamed goes to the handler next to section and key. value starts at 0 and is
	''' returned as left after the event.
	''' </summary>
	Friend Function VBGetProfileDouble(ByRef section As String, ByRef Key As String, ByRef default_Renamed As Double) As Double
		Dim value As Double
		
		
        RaiseEvent DraGetProfileDouble(section, Key, default_Renamed, value)
        Return value
    End Function
	
	''' <summary>
	''' Returns the raw integer instead of a Boolean, as do the next two methods, so callers must
	''' compare against the values the host uses.
	''' </summary>
	Friend Function VBIsUndo(ByRef n As Integer) As Integer
		Dim obj As Integer
		
		RaiseEvent DraIsUndo(n, obj)
		VBIsUndo = obj
	End Function
	
	Friend Function VBIsSelected(ByRef n As Integer) As Integer
		Dim obj As Integer
		
		RaiseEvent DraIsSelected(n, obj)
		
		VBIsSelected = obj
	End Function
	
	Friend Function VBGetNdataWBZ(ByRef n As Integer) As Integer
		Dim obj As Integer
		
		RaiseEvent DraGetNdataWBZ(n, obj)
		VBGetNdataWBZ = obj
    End Function
End Class
