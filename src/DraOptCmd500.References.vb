' Wraps drawing-host operations as Friend functions that raise events carrying numeric command
' codes and ByRef arguments, and return whatever the handlers write back. Most calls go through
' DraSimpleCommand with a code and two integer arguments; settings are written with DraSetLong and
' read with DraGet4 under matching codes. Calls that take point lists first clear a shared
' coordinate buffer with DraInitADouble and fill it with DraAddADouble, then raise the command
' that consumes it. Results that are never assigned by a handler stay at the Integer default of 0,
' and the Object-returning setters always return Nothing.
Option Strict Off
Option Explicit On

Imports ai.DynaCAD.ext

Partial Public Class DraOptCmd500
	Inherits System.Windows.Forms.UserControl
	Implements DraOptCmd500Method
	
	''' <summary>
	''' Stages the nPoint vertices in the coordinate buffer, asks the host to insert the leader,
	''' then redraws every record from the returned index nn to the current end of the data; returns
	''' nn, and a negative nn skips drawing. ax and ay need at least nPoint elements.
	''' </summary>
	Friend Function VBInsertLeader(ByRef leadid As Integer, ByRef leadflag As Integer, ByRef arrowstyle As Integer, ByRef textpos As Integer, ByRef nPoint As Integer, ByRef ax() As Double, ByRef ay() As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef xs As Double, ByRef ys As Double, ByRef rotate As Double, ByRef sarr1 As Double, ByRef sarr2 As Double, ByRef xtext As Double, ByRef ytext As Double, ByRef rtext As Double, ByRef genten As Integer, ByRef Text As String, Optional ByRef bMakeRefPackage As Boolean = True) As Integer
		Dim nndata As Integer
		Dim datamode As Integer = 1
		Dim nn, i, ndat As Integer
		Dim dummy As Integer
		
		' The Boolean option is sent as 1 or 0.
		Dim bMakeRefPackage1 As Integer = CInt(IIf(bMakeRefPackage = True, 1, 0))
		' A flag of 0 is the only difference from VBInsertLeaderWBZ, which sends 1.
		Dim nFlg As Integer = 0
		' The buffer is cleared first so points left from an earlier staged call are not sent with
		' this leader.
		RaiseEvent DraInitADouble()
		For i = 0 To nPoint - 1
			RaiseEvent DraAddADouble(ax(i), ay(i), 0.0#, 0.0#, 0.0#, 0.0#, dummy)
		Next 
		' nn is filled by the handler; it stays 0 if no handler assigns it.
		RaiseEvent DraInsertLeader(nFlg, leadid, leadflag, arrowstyle, textpos, nPoint, X1, Y1, xs, ys, rotate, sarr1, sarr2, xtext, ytext, rtext, genten, Text, bMakeRefPackage1, nn)
		' 図形を表示する。
		If nn >= 0 Then
			' The end index is read after the insert, so the new records fall inside the range nn
			' to ndat - 1.
			ndat = CInt(UserCommand.mObj.VBGetiendp)
			i = nn
			Do While i < ndat
				' Loading record i sets MpzCurrent, whose ndata gives how many slots that record
				' spans.
				Call UserCommand.mObj.VBGetData(i)
				nndata = MpzCurrent.ndata
				RaiseEvent DraSetCreateDate(i, datamode)
				RaiseEvent DraDrawObject(i, 1)
				' Steps over the whole record, or by one when ndata is 0 or less so the loop
				' always advances; with nn = 10, ndat = 16 and a first record of ndata 4, records
				' 10 and 14 are drawn, and a record at 14 with ndata 0 moves i to 15.
				i = i + IIf(nndata > 0, nndata, 1)
			Loop
		End If
		VBInsertLeader = nn
	End Function
	''' <summary>
	''' Same staging, insert and redraw sequence as VBInsertLeader, differing only in the flag value
	''' of 1.
	''' </summary>
	Friend Function VBInsertLeaderWBZ(ByRef leadid As Integer, ByRef leadflag As Integer, ByRef arrowstyle As Integer, ByRef textpos As Integer, ByRef nPoint As Integer, ByRef ax() As Double, ByRef ay() As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef xs As Double, ByRef ys As Double, ByRef rotate As Double, ByRef sarr1 As Double, ByRef sarr2 As Double, ByRef xtext As Double, ByRef ytext As Double, ByRef rtext As Double, ByRef genten As Integer, ByRef Text As String, Optional ByRef bMakeRefPackage As Boolean = True) As Integer
		Dim nndata As Integer
		Dim datamode As Integer = 1
		Dim nn, i, ndat As Integer
		Dim dummy As Integer
		
		Dim bMakeRefPackage1 As Integer = CInt(IIf(bMakeRefPackage = True, 1, 0))
		Dim nFlg As Integer = 1
		RaiseEvent DraInitADouble()
		For i = 0 To nPoint - 1
			RaiseEvent DraAddADouble(ax(i), ay(i), 0.0#, 0.0#, 0.0#, 0.0#, dummy)
		Next 
		RaiseEvent DraInsertLeader(nFlg, leadid, leadflag, arrowstyle, textpos, nPoint, X1, Y1, xs, ys, rotate, sarr1, sarr2, xtext, ytext, rtext, genten, Text, bMakeRefPackage1, nn)
		' 図形を表示する。
		If nn >= 0 Then
			ndat = CInt(UserCommand.mObj.VBGetiendp)
			i = nn
			Do While i < ndat
				Call UserCommand.mObj.VBGetData(i)
				nndata = MpzCurrent.ndata
				RaiseEvent DraSetCreateDate(i, datamode)
				RaiseEvent DraDrawObject(i, 1)
				i = i + IIf(nndata > 0, nndata, 1)
			Loop
		End If
		VBInsertLeaderWBZ = nn
	End Function
	
	
	Friend Function VBGetHideDialogExec() As Boolean
		Dim nHide As Integer
		RaiseEvent DraGet4(1022, nHide) ' ダイアログ非表示でツール実行
		
		' Any nonzero setting counts as True; IIf yields an Object, which Option Strict Off lets
		' convert to Boolean implicitly.
		VBGetHideDialogExec = IIf(nHide = 0, False, True)
	End Function
	
	''' <summary>
	''' Fills sFont with the host's font names and always returns 0.
	''' </summary>
	Friend Function VBGetAllFontName(ByRef sFont() As String) As Integer
		Dim i, nID, num As Integer
		Dim dummy As Integer
		Dim s As String = ""
		' Raised before the count is read, keeping that order for the host.
		RaiseEvent DraSetLong(1951, dummy)
		RaiseEvent DraGet4(7003, num)
		' ReDim sFont(num) gives num + 1 slots, so the last slot is left Nothing; when num is 0
		' the array has one empty slot and the loop does not run.
		ReDim sFont(num)
		For i = 0 To num - 1
			' Font names are read from consecutive string IDs starting at 10000, so the third name
			' comes from ID 10002.
			nID = i + 10000
			RaiseEvent DraGetString(nID, s)
			sFont(i) = s
		Next 
		VBGetAllFontName = 0
	End Function
	
	''' <summary>
	''' Forwards all placement values unchanged and returns the handler's result.
	''' </summary>
	Friend Function VBInsertBlock3(ByRef blockName As String, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef XScale As Double, ByRef YScale As Double, ByRef rotate As Double, ByRef XRotate As Double, ByRef YRotate As Double, ByRef zscale As Double) As Integer
		Dim ret As Integer
		RaiseEvent DraInsertBlock3(blockName, x0, y0, z0, XScale, YScale, rotate, XRotate, YRotate, zscale, ret)
		VBInsertBlock3 = ret
	End Function
	''' <summary>
	''' The search helpers differ only in command code; nStart defaults to 0 when omitted.
	''' </summary>
	Friend Function VBSearchRefPoly(ByRef nNo As Integer, Optional ByRef nStart As Integer = 0) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2015, nNo, nStart, ret)
		VBSearchRefPoly = ret
	End Function
	Friend Function VBSearchRefBlock(ByRef nNo As Integer, Optional ByRef nStart As Integer = 0) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2016, nNo, nStart, ret)
		VBSearchRefBlock = ret
	End Function
	Friend Function VBSearchRefDim(ByRef nNo As Integer, Optional ByRef nStart As Integer = 0) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2017, nNo, nStart, ret)
		VBSearchRefDim = ret
	End Function
	Friend Function VBSearchRefLeader(ByRef nNo As Integer, Optional ByRef nStart As Integer = 0) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2018, nNo, nStart, ret)
		VBSearchRefLeader = ret
	End Function
	Friend Function VBSearchMasterPoly(ByRef nNo As Integer, Optional ByRef nStart As Integer = 0) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2019, nNo, nStart, ret)
		VBSearchMasterPoly = ret
	End Function
	Friend Function VBSearchMasterBlock(ByRef nNo As Integer, Optional ByRef nStart As Integer = 0) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2020, nNo, nStart, ret)
		VBSearchMasterBlock = ret
	End Function
	Friend Function VBSearchMasterDim(ByRef nNo As Integer, Optional ByRef nStart As Integer = 0) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2021, nNo, nStart, ret)
		VBSearchMasterDim = ret
	End Function
	Friend Function VBSearchMasterLeader(ByRef nNo As Integer, Optional ByRef nStart As Integer = 0) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2022, nNo, nStart, ret)
		VBSearchMasterLeader = ret
	End Function
	''' <summary>
	''' These variants never pass a start value: the local nStart is always 0, and nNo defaults to
	''' 1.
	''' </summary>
	Friend Function VBSearchNewRefNoPoly(Optional ByRef nNo As Integer = 1) As Integer
		Dim ret, nStart As Integer
		RaiseEvent DraSimpleCommand(2023, nNo, nStart, ret)
		VBSearchNewRefNoPoly = ret
	End Function
	Friend Function VBSearchNewRefNoBlock(Optional ByRef nNo As Integer = 1) As Integer
		Dim ret, nStart As Integer
		RaiseEvent DraSimpleCommand(2024, nNo, nStart, ret)
		VBSearchNewRefNoBlock = ret
	End Function
	Friend Function VBSearchNewRefNoDim(Optional ByRef nNo As Integer = 1) As Integer
		Dim ret, nStart As Integer
		RaiseEvent DraSimpleCommand(2025, nNo, nStart, ret)
		VBSearchNewRefNoDim = ret
	End Function
	Friend Function VBSearchNewRefNoLeader(Optional ByRef nNo As Integer = 1) As Integer
		Dim ret, nStart As Integer
		RaiseEvent DraSimpleCommand(2026, nNo, nStart, ret)
		VBSearchNewRefNoLeader = ret
	End Function
	''' <summary>
	''' The Make helpers pass a single start index with 0 in the second slot.
	''' </summary>
	Friend Function VBMakeRefPolyline(ByRef nPolyStart As Integer) As Integer
		Dim ret, nStart As Integer
		RaiseEvent DraSimpleCommand(2027, nPolyStart, nStart, ret)
		VBMakeRefPolyline = ret
	End Function
	Friend Function VBMakeRefBlock(ByRef nBlockStart As Integer) As Integer
		Dim ret, nStart As Integer
		RaiseEvent DraSimpleCommand(2028, nBlockStart, nStart, ret)
		VBMakeRefBlock = ret
	End Function
	
	Friend Function VBMakeRefDim(ByRef nDimStart As Integer) As Integer
		Dim ret, nStart As Integer
		RaiseEvent DraSimpleCommand(2029, nDimStart, nStart, ret)
		VBMakeRefDim = ret
	End Function
	Friend Function VBMakeRefLeader(ByRef nLeaderStart As Integer) As Integer
		Dim ret, nStart As Integer
		RaiseEvent DraSimpleCommand(2030, nLeaderStart, nStart, ret)
		VBMakeRefLeader = ret
	End Function
	''' <summary>
	''' Unlike the Update helpers below, this one takes both an ID and a start index.
	''' </summary>
	Friend Function VBUpdateReferenceNo(ByRef nID As Integer, ByRef nStart As Integer) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2031, nID, nStart, ret)
		VBUpdateReferenceNo = ret
	End Function
	''' <summary>
	''' Sends no input: both arguments are unassigned locals equal to 0.
	''' </summary>
	Friend Function VBMakeRefBlockWBZ() As Integer
		Dim ret, dummy1, dummy2 As Integer
		RaiseEvent DraSimpleCommand(2033, dummy1, dummy2, ret)
		VBMakeRefBlockWBZ = ret
	End Function
	''' <summary>
	''' Code 2036 here and 2037 in the WBZ variant take the same argument order: item first, value
	''' second.
	''' </summary>
	Friend Function VBSetRefno(ByRef nn As Integer, ByRef nRefno As Integer) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2036, nn, nRefno, ret)
		VBSetRefno = ret
	End Function
	Friend Function VBSetRefnoWBZ(ByRef nn As Integer, ByRef nRefno As Integer) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2037, nn, nRefno, ret)
		VBSetRefnoWBZ = ret
	End Function
	''' <summary>
	''' The pre and post setters share the layout of a handle in the first slot and 0 in the second.
	''' </summary>
	Friend Function VBSetPreRedraw(ByRef nhWBZ As Integer) As Integer
		Dim ret, dummy As Integer
		RaiseEvent DraSimpleCommand(2040, nhWBZ, dummy, ret)
		VBSetPreRedraw = ret
	End Function
	Friend Function VBSetPostRedraw(ByRef nhWBZ As Integer) As Integer
		Dim ret, dummy As Integer
		RaiseEvent DraSimpleCommand(2041, nhWBZ, dummy, ret)
		VBSetPostRedraw = ret
	End Function
	''' <summary>
	''' bDraw travels as 1 or 0 in the first slot.
	''' </summary>
	Friend Function VBDrawPostRedrawData(ByRef bDraw As Boolean) As Integer
		Dim ndraw, ret, dummy As Integer
		ndraw = CInt(IIf(bDraw = False, 0, 1))
		RaiseEvent DraSimpleCommand(2043, ndraw, dummy, ret)
		VBDrawPostRedrawData = ret
	End Function
	Friend Function VBDrawPreRedrawData(ByRef bDraw As Boolean) As Integer
		Dim ndraw, ret, dummy As Integer
		ndraw = CInt(IIf(bDraw = False, 0, 1))
		RaiseEvent DraSimpleCommand(2042, ndraw, dummy, ret)
		VBDrawPreRedrawData = ret
	End Function
	''' <summary>
	''' Here the handle goes first and the draw flag second, unlike the pre and post draw calls.
	''' </summary>
	Friend Function VBDrawhWBZData(ByRef nhWBZ As Integer, ByRef bDraw As Boolean) As Integer
		Dim ndraw, ret As Integer
		ndraw = CInt(IIf(bDraw = False, 0, 1))
		RaiseEvent DraSimpleCommand(2044, nhWBZ, ndraw, ret)
		VBDrawhWBZData = ret
	End Function
	''' <summary>
	''' Writes setting 1952 as 1 or 0; no matching getter appears here.
	''' </summary>
	Friend Function VBSetDraftAsCopyCommand(ByRef bDraftAsCopy As Boolean) As Object
		Dim n As Integer
		n = CInt(IIf(bDraftAsCopy = True, 1, 0))
		RaiseEvent DraSetLong(1952, n)
		Return Nothing
	End Function
	Friend Function VBSetAutoDragDraft(ByRef bAutoDragDraft As Boolean) As Object
		Dim n As Integer
		n = CInt(IIf(bAutoDragDraft = True, 1, 0))
		RaiseEvent DraSetLong(1953, n)
		Return Nothing
	End Function
	
	''' <summary>
	''' Reads back the same setting code, 1953, that VBSetAutoDragDraft writes, treating any nonzero
	''' value as True.
	''' </summary>
	Friend Function VBGetAutoDragDraft() As Boolean
		Dim nb As Integer
		RaiseEvent DraGet4(1953, nb)
		Return CBool(IIf(nb = 0, False, True))
	End Function
	
	Friend Function VBSetIgnoreStartDragMagfactor(ByRef bIgnore As Boolean) As Object
		Dim n As Integer
		n = CInt(IIf(bIgnore = True, 1, 0))
		RaiseEvent DraSetLong(1954, n)
		Return Nothing
	End Function
	
	Friend Function VBGetIgnoreStartDragMagfactor() As Boolean
		Dim nb As Integer
		RaiseEvent DraGet4(1954, nb)
		Return CBool(IIf(nb = 0, False, True))
	End Function
	''' <summary>
	''' The object index goes in the second slot with 0 in the first, the reverse of the
	''' neighbouring checks.
	''' </summary>
	Friend Function VBCheckArcInPoly(ByRef n As Integer) As Boolean
		Dim nRet As Integer
		Dim dummy As Integer = 0
		RaiseEvent DraSimpleCommand(2046, dummy, n, nRet)
		' Only a result of exactly 1 gives True, so 2 or -1 both give False.
		VBCheckArcInPoly = CBool(IIf(nRet = 1, True, False))
	End Function
	Friend Function VBCheckPackage2d3d(ByRef n As Integer) As Integer
		Dim ret, dummy As Integer
		RaiseEvent DraSimpleCommand(2047, n, dummy, ret)
		VBCheckPackage2d3d = ret
	End Function
	Friend Function VBIs2dPackage(ByRef n As Integer) As Integer
		Dim ret, dummy As Integer
		RaiseEvent DraSimpleCommand(2048, n, dummy, ret)
		VBIs2dPackage = ret
	End Function
	Friend Function VBIs3dPackage(ByRef n As Integer) As Integer
		Dim ret, dummy As Integer
		RaiseEvent DraSimpleCommand(2049, n, dummy, ret)
		VBIs3dPackage = ret
	End Function
	Friend Function VBIs2dObject(ByRef n As Integer) As Integer
		Dim ret, dummy As Integer
		RaiseEvent DraSimpleCommand(2050, n, dummy, ret)
		VBIs2dObject = ret
	End Function
	Friend Function VBIs3dObject(ByRef n As Integer) As Integer
		Dim ret, dummy As Integer
		RaiseEvent DraSimpleCommand(2051, n, dummy, ret)
		VBIs3dObject = ret
	End Function
	''' <summary>
	''' Sends the points through the shared buffer, runs command 2052 and overwrites ax, ay and az
	''' in place with the buffer contents; all three arrays need at least ndata elements.
	''' </summary>
	Friend Function VBReversePolylineArray(ByRef ndata As Integer, ByRef ax() As Double, ByRef ay() As Double, ByRef az() As Double) As Boolean
		Dim nRet, nndata, i, dummy As Integer
		Dim matx, maty, matz As Double
		Dim matl1, matl2 As Double
		Dim matnode As Double
		
		RaiseEvent DraInitADouble()
		For i = 0 To ndata - 1
			RaiseEvent DraAddADouble(ax(i), ay(i), az(i), 0.0#, 0.0#, 0.0#, dummy)
		Next 
		' nndata is never assigned, so the second argument is always 0.
		RaiseEvent DraSimpleCommand(2052, ndata, nndata, nRet)
		' 図形を表示する。
		For i = 0 To ndata - 1
			' Only the three coordinates are copied back; the other values read from the buffer
			' are discarded.
			RaiseEvent DraGetADouble(i, matx, maty, matz, matnode, matl1, matl2)
			ax(i) = matx
			ay(i) = maty
			az(i) = matz
		Next 
		' Returns True for any nonzero result; the arrays are overwritten whether or not the
		' command reports success.
		VBReversePolylineArray = CBool(IIf(nRet = 0, False, True))
	End Function
	''' <summary>
	''' Uses mode 0 with code 2053, while the WBZ variant uses mode 1; the handler's result is
	''' discarded.
	''' </summary>
	Friend Function VBReversePolyline(ByRef n As Integer) As Object
		Dim nRet, nMode As Integer
		nMode = 0
		RaiseEvent DraSimpleCommand(2053, nMode, n, nRet)
		Return Nothing
	End Function
	Friend Function VBReversePolylineWBZ(ByRef n As Integer) As Object
		Dim nRet, nMode As Integer
		nMode = 1
		RaiseEvent DraSimpleCommand(2053, nMode, n, nRet)
		Return Nothing
	End Function
	Friend Function VBMakePolyArcToPolyLine(ByRef n As Integer, ByRef nDiv As Integer) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2055, n, nDiv, ret)
		VBMakePolyArcToPolyLine = ret
	End Function
	Friend Function VBMakeArcPolyline(ByRef n As Integer, ByRef nDiv As Integer) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2056, n, nDiv, ret)
		VBMakeArcPolyline = ret
	End Function
	Friend Function VBMakeCirclePolyline(ByRef n As Integer, ByRef nDiv As Integer) As Integer
		Dim ret As Integer
		RaiseEvent DraSimpleCommand(2057, n, nDiv, ret)
		VBMakeCirclePolyline = ret
	End Function
	''' <summary>
	''' The Update helpers pass only a start index, defaulting to 0, and 0 in the second slot.
	''' </summary>
	Friend Function VBUpdateDimNo(Optional ByRef nStart As Integer = 0) As Integer
		Dim dummy, ret As Integer
		RaiseEvent DraSimpleCommand(2058, nStart, dummy, ret)
		VBUpdateDimNo = ret
	End Function
	Friend Function VBUpdateRefNo(Optional ByRef nStart As Integer = 0) As Integer
		Dim dummy, ret As Integer
		RaiseEvent DraSimpleCommand(2059, nStart, dummy, ret)
		VBUpdateRefNo = ret
	End Function
	Friend Function VBUpdateRefNoBlock(Optional ByRef nStart As Integer = 0) As Integer
		Dim dummy, ret As Integer
		RaiseEvent DraSimpleCommand(2060, nStart, dummy, ret)
		VBUpdateRefNoBlock = ret
	End Function
	Friend Function VBUpdateRefNoDim(Optional ByRef nStart As Integer = 0) As Integer
		Dim dummy, ret As Integer
		RaiseEvent DraSimpleCommand(2061, nStart, dummy, ret)
		VBUpdateRefNoDim = ret
	End Function
	Friend Function VBUpdateRefNoLeader(Optional ByRef nStart As Integer = 0) As Integer
		Dim dummy, ret As Integer
		RaiseEvent DraSimpleCommand(2062, nStart, dummy, ret)
		VBUpdateRefNoLeader = ret
	End Function
	''' <summary>
	''' Returns the raw value of setting 6001 without converting it.
	''' </summary>
	Friend Function VBGet2d3d() As Integer
		Dim nndata As Integer
		RaiseEvent DraGet4(6001, nndata)
		VBGet2d3d = nndata
	End Function
	
End Class
