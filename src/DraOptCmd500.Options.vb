' Exposes the control's drawing, printing and color options as get/set functions that keep no
' values of their own: each one raises an event and leaves reading or storing the value to
' whatever handler is attached. Scalar options go through typed event pairs keyed by a numeric
' option id, and the getter and setter of one option always pass the same id. Short values use
' DraGetInteger/DraSetInteger, Integer values use DraGet4/DraSetLong, and Double values use
' DraGetDouble/DraSetDouble. Print mode, position and area use their own events, whose first
' argument is 0 for a read and 1 for a write. Color calls read a pen entry before writing it and
' keep only the low 24 bits of each color.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Runtime.CompilerServices

Partial Public Class DraOptCmd500
	Inherits System.Windows.Forms.UserControl
	Implements DraOptCmd500Method
	''' <summary>
	''' Reads the four print-mode flags as Shorts through DraPrintMode with direction 0 and turns
	''' them into Booleans for the ByRef arguments; the incoming Boolean values are ignored and
	''' overwritten.
	''' </summary>
	Friend Function VBGetPrintMode(ByRef bPrintLock As Boolean, ByRef bPrintReduce As Boolean, ByRef bPrintQuick As Boolean, ByRef bRotate90 As Boolean) As Object
        Dim PrintLock As Short
        Dim PrintReduce As Short
        Dim PrintQuick As Short
        Dim Rotate90 As Short

        ' The locals start at 0, so if no handler writes them back, all four results come from 0:
        ' bPrintLock becomes True and the other three become False.
        RaiseEvent DraPrintMode(0, PrintLock, PrintReduce, PrintQuick, Rotate90)
		' The lock flag is inverted compared with the other three: a stored 0 means locked and any
		' non-zero value means unlocked. VBSetPrintMode writes it with the same inversion, so a
		' value round-trips unchanged.
		If PrintLock = 0 Then
			bPrintLock = True
		Else
			bPrintLock = False
		End If
		' For reduce, quick and rotate, any non-zero Short counts as True, not only 1.
		If PrintReduce = 0 Then
			bPrintReduce = False
		Else
			bPrintReduce = True
		End If
		If PrintQuick = 0 Then
			bPrintQuick = False
		Else
			bPrintQuick = True
		End If
		If Rotate90 = 0 Then
			bRotate90 = False
		Else
			bRotate90 = True
		End If
		' The function returns no value; results come back only through the ByRef arguments.
		VBGetPrintMode = Nothing
	End Function
	''' <summary>
	''' Encodes the four Booleans as 0/1 Shorts and sends them in one DraPrintMode call with
	''' direction 1, so all four flags are written together, never one at a time.
	''' </summary>
	Friend Function VBSetPrintMode(ByRef bPrintLock As Boolean, ByRef bPrintReduce As Boolean, ByRef bPrintQuick As Boolean, ByRef bRotate90 As Boolean) As Object
        Dim PrintLock As Short
        Dim PrintReduce As Short
        Dim PrintQuick As Short
        Dim Rotate90 As Short

        ' Inverted to match VBGetPrintMode: True is stored as 0 and False as 1. For example,
        ' bPrintLock = True gives PrintLock = 0, which the getter reads back as True.
        If bPrintLock = False Then
			PrintLock = 1
		Else
			PrintLock = 0
		End If
		If bPrintReduce = False Then
			PrintReduce = 0
		Else
			PrintReduce = 1
		End If
		If bPrintQuick = False Then
			PrintQuick = 0
		Else
			PrintQuick = 1
		End If
		If bRotate90 = False Then
			Rotate90 = 0
		Else
			Rotate90 = 1
		End If
        ' Only local copies are passed, so anything the handler writes into these Shorts does not
        ' reach the caller's Booleans.
        RaiseEvent DraPrintMode(1, PrintLock, PrintReduce, PrintQuick, Rotate90)
		VBSetPrintMode = Nothing
	End Function
	''' <summary>
	''' The caller's own variables go straight to DraPrintPosition with direction 0, so whatever the
	''' handler writes into PositionFlag and nPosition is the result. No conversion or defaulting
	''' happens here.
	''' </summary>
	Friend Function VBGetPrintPosition(ByRef PositionFlag As Integer, ByRef nPosition As Integer) As Object
        RaiseEvent DraPrintPosition(0, PositionFlag, nPosition)
		VBGetPrintPosition = Nothing
	End Function
	''' <summary>
	''' Same event as the getter with direction 1; PositionFlag and nPosition are forwarded as
	''' given, with no range check.
	''' </summary>
	Friend Function VBSetPrintPosition(ByRef PositionFlag As Integer, ByRef nPosition As Integer) As Object
        RaiseEvent DraPrintPosition(1, PositionFlag, nPosition)
		VBSetPrintPosition = Nothing
	End Function
	''' <summary>
	''' The area flag goes through a Short local and becomes a Boolean, where any non-zero value
	''' means True. The four coordinates are the caller's own Doubles and are passed straight to the
	''' handler.
	''' </summary>
	Friend Function VBGetPrintArea(ByRef bPrintArea As Boolean, ByRef dPrintX1 As Double, ByRef dPrintY1 As Double, ByRef dPrintX2 As Double, ByRef dPrintY2 As Double) As Object
        Dim PrintArea As Short

        ' If no handler writes PrintArea, it stays 0 and bPrintArea comes back False.
        RaiseEvent DraPrintArea(0, PrintArea, dPrintX1, dPrintY1, dPrintX2, dPrintY2)
		If PrintArea = 0 Then
			bPrintArea = False
		Else
			bPrintArea = True
		End If
		VBGetPrintArea = Nothing
	End Function
	''' <summary>
	''' Sends the area flag as 0/1 together with the two corner points in one DraPrintArea write.
	''' The coordinates are passed on unchanged, with no ordering or range check.
	''' </summary>
	Friend Function VBSetPrintArea(ByRef bPrintArea As Boolean, ByRef dPrintX1 As Double, ByRef dPrintY1 As Double, ByRef dPrintX2 As Double, ByRef dPrintY2 As Double) As Object
        Dim PrintArea As Short

        If bPrintArea = False Then
			PrintArea = 0
		Else
			PrintArea = 1
		End If
        RaiseEvent DraPrintArea(1, PrintArea, dPrintX1, dPrintY1, dPrintX2, dPrintY2)
		VBSetPrintArea = Nothing
	End Function
	''' <summary>
	''' Looks up pen entry no through DraGetColorStr and returns its width and two colors; PenNr,
	''' PenKind and Kurzname are also filled but thrown away. The result is always True, whatever
	''' the handler does.
	''' </summary>
	Friend Function VBGetColorInfo(ByRef no As Integer, ByRef PenWidth As Integer, ByRef rgb_Renamed As Integer, ByRef rgbOutput As Integer) As Boolean
        Dim GetColorStr As Boolean
        Dim PenNr, PenKind As Integer
        Dim Kurzname As String = ""

        GetColorStr = True
        RaiseEvent DraGetColorStr(no, PenNr, PenKind, PenWidth, rgb_Renamed, rgbOutput, Kurzname)
        ' Keeps only the low 24 bits, so any value in the top byte is dropped. For example,
        ' &H12345678 becomes &H345678, and -1 (&HFFFFFFFF) becomes &HFFFFFF.
        rgb_Renamed = rgb_Renamed And &HFFFFFF
        rgbOutput = rgbOutput And &HFFFFFF
        VBGetColorInfo = GetColorStr
	End Function
	''' <summary>
	''' Updates pen entry no in two steps: it first reads the entry, then writes it back with the
	''' caller's width and colors. Like the getter, it always returns True.
	''' </summary>
	Friend Function VBSetColorInfo(ByRef no As Integer, ByRef PenWidth As Integer, ByRef rgb_Renamed As Integer, ByRef rgbOutput As Integer) As Boolean
        Dim GetColorStr As Boolean
        Dim PenNr, PenKind As Integer
        Dim OldPenWidth, OldRgb, OldRgbOutput As Integer
        Dim Kurzname As String = ""

        GetColorStr = True
        ' This read supplies PenNr, PenKind and Kurzname for the write below, so those fields keep
        ' their current values. The old width and colors read here are never used.
        RaiseEvent DraGetColorStr(no, PenNr, PenKind, OldPenWidth, OldRgb, OldRgbOutput, Kurzname)
        ' The caller's own variables are masked in place, so after the call rgb_Renamed and
        ' rgbOutput hold the 24-bit values that were stored.
        rgb_Renamed = rgb_Renamed And &HFFFFFF
        rgbOutput = rgbOutput And &HFFFFFF
        ' The write sends the entry's existing number, kind and name together with the new width
        ' and colors; without the read above, those three would be sent as 0 and an empty string.
        RaiseEvent DraSetColorStr(no, PenNr, PenKind, PenWidth, rgb_Renamed, rgbOutput, Kurzname)
        VBSetColorInfo = GetColorStr
	End Function
	''' <summary>
	''' The Short options from here on follow one pattern. The getter passes a zeroed local with its
	''' option id, and the setter forwards the caller's variable with the same id. If no handler
	''' writes the value, the getter returns 0.
	''' </summary>
	Friend Function VBGetModal() As Short
        Dim m_Modal As Short

        RaiseEvent DraGetInteger(1005, m_Modal)
		VBGetModal = m_Modal
	End Function
	''' <summary>
	''' Setters return no value and do no range check; the caller's variable is passed straight to
	''' the event by reference.
	''' </summary>
	Friend Function VBSetModal(ByRef m_Modal As Short) As Object
        RaiseEvent DraSetInteger(1005, m_Modal)
		VBSetModal = Nothing
	End Function
	Friend Function VBGetExecCommand() As Short
        Dim m_ExecCommand As Short

        RaiseEvent DraGetInteger(1006, m_ExecCommand)
		VBGetExecCommand = m_ExecCommand
	End Function
	Friend Function VBSetExecCommand(ByRef m_ExecCommand As Short) As Object
        RaiseEvent DraSetInteger(1006, m_ExecCommand)
		VBSetExecCommand = Nothing
	End Function
	Friend Function VBGetStrictSnap() As Short
        Dim m_StrictSnap As Short

        RaiseEvent DraGetInteger(1007, m_StrictSnap)
		VBGetStrictSnap = m_StrictSnap
	End Function
	Friend Function VBSetStrictSnap(ByRef m_StrictSnap As Short) As Object
        RaiseEvent DraSetInteger(1007, m_StrictSnap)
		VBSetStrictSnap = Nothing
	End Function
	''' <summary>
	''' Writes option 1008 through DraSetInteger, like the other Short setters.
	''' </summary>
	Friend Function VBSetDimDraft(ByRef m_DimDraft As Short) As Object
        RaiseEvent DraSetInteger(1008, m_DimDraft)
		VBSetDimDraft = Nothing
	End Function
	Friend Function VBGetAutoFEP() As Short
        Dim m_AutoFEP As Short

        RaiseEvent DraGetInteger(1009, m_AutoFEP)
		VBGetAutoFEP = m_AutoFEP
	End Function
	Friend Function VBSetAutoFEP(ByRef m_AutoFEP As Short) As Object
        RaiseEvent DraSetInteger(1009, m_AutoFEP)
		VBSetAutoFEP = Nothing
	End Function
	''' <summary>
	''' Integer-sized options use DraGet4 for reading and DraSetLong for writing, instead of the
	''' Short events.
	''' </summary>
	Friend Function VBGetUndoMax() As Integer
        Dim m_UndoMax As Integer

        RaiseEvent DraGet4(1011, m_UndoMax)
		VBGetUndoMax = m_UndoMax
	End Function
	Friend Function VBSetUndoMax(ByRef m_UndoMax As Integer) As Object
        RaiseEvent DraSetLong(1011, m_UndoMax)
		VBSetUndoMax = Nothing
	End Function
	''' <summary>
	''' Double options use DraGetDouble/DraSetDouble. The local starts at 0.0, so the getter returns
	''' 0.0 when nothing writes it.
	''' </summary>
	Friend Function VBGetCtrlRAngle() As Double
        Dim m_CtrlRAngle As Double

        RaiseEvent DraGetDouble(1012, m_CtrlRAngle)
		VBGetCtrlRAngle = m_CtrlRAngle
	End Function
	Friend Function VBSetCtrlRAngle(ByRef m_CtrlRAngle As Double) As Object
        RaiseEvent DraSetDouble(1012, m_CtrlRAngle)
		VBSetCtrlRAngle = Nothing
	End Function
	Friend Function VBGetWheelRotate() As Integer
        Dim m_WheelRotate As Integer

        RaiseEvent DraGet4(1013, m_WheelRotate)
		VBGetWheelRotate = m_WheelRotate
	End Function
	Friend Function VBSetWheelRotate(ByRef m_WheelRotate As Integer) As Object
        RaiseEvent DraSetLong(1013, m_WheelRotate)
		VBSetWheelRotate = Nothing
	End Function
	Friend Function VBGetWheelClick() As Integer
        Dim m_WheelClick As Integer

        RaiseEvent DraGet4(1014, m_WheelClick)
		VBGetWheelClick = m_WheelClick
	End Function
	Friend Function VBSetWheelClick(ByRef m_WheelClick As Integer) As Object
        RaiseEvent DraSetLong(1014, m_WheelClick)
		VBSetWheelClick = Nothing
	End Function
	Friend Function VBGetKeepOptionSelect() As Short
        Dim m_KeepOptionSelect As Short

        RaiseEvent DraGetInteger(1015, m_KeepOptionSelect)
		VBGetKeepOptionSelect = m_KeepOptionSelect
	End Function
	Friend Function VBSetKeepOptionSelect(ByRef m_KeepOptionSelect As Short) As Object
        RaiseEvent DraSetInteger(1015, m_KeepOptionSelect)
		VBSetKeepOptionSelect = Nothing
	End Function
	Friend Function VBGetShiftSnap() As Short
        Dim m_ShiftSnap As Short

        RaiseEvent DraGetInteger(1016, m_ShiftSnap)
		VBGetShiftSnap = m_ShiftSnap
	End Function
	Friend Function VBSetShiftSnap(ByRef m_ShiftSnap As Short) As Object
        RaiseEvent DraSetInteger(1016, m_ShiftSnap)
		VBSetShiftSnap = Nothing
	End Function
	Friend Function VBGetPanDynamic() As Short
        Dim m_PanDynamic As Short

        RaiseEvent DraGetInteger(1017, m_PanDynamic)
		VBGetPanDynamic = m_PanDynamic
	End Function
	Friend Function VBSetPanDynamic(ByRef m_PanDynamic As Short) As Object
        RaiseEvent DraSetInteger(1017, m_PanDynamic)
		VBSetPanDynamic = Nothing
	End Function
	Friend Function VBGetMoveSelectData() As Short
        Dim m_MoveSelectData As Short

        RaiseEvent DraGetInteger(1018, m_MoveSelectData)
		VBGetMoveSelectData = m_MoveSelectData
	End Function
	Friend Function VBSetMoveSelectData(ByRef m_MoveSelectData As Short) As Object
        RaiseEvent DraSetInteger(1018, m_MoveSelectData)
		VBSetMoveSelectData = Nothing
	End Function
	Friend Function VBGetSelectBigCross() As Short
        Dim m_SelectBigCross As Short

        RaiseEvent DraGetInteger(1019, m_SelectBigCross)
		VBGetSelectBigCross = m_SelectBigCross
	End Function
	Friend Function VBSetSelectBigCross(ByRef m_SelectBigCross As Short) As Object
        RaiseEvent DraSetInteger(1019, m_SelectBigCross)
		VBSetSelectBigCross = Nothing
	End Function
	Friend Function VBGetBasePointCopy() As Short
        Dim m_BasePointCopy As Short

        RaiseEvent DraGetInteger(1020, m_BasePointCopy)
		VBGetBasePointCopy = m_BasePointCopy
	End Function
	Friend Function VBSetBasePointCopy(ByRef m_BasePointCopy As Short) As Object
        RaiseEvent DraSetInteger(1020, m_BasePointCopy)
		VBSetBasePointCopy = Nothing
	End Function
	''' <summary>
	''' The option ids jump from 1020 to 1103 here. Each getter/setter pair still shares one id, so
	''' a new option needs an id that no other pair uses.
	''' </summary>
	Friend Function VBGetPolyBox() As Short
        Dim m_PolyBox As Short

        RaiseEvent DraGetInteger(1103, m_PolyBox)
		VBGetPolyBox = m_PolyBox
	End Function
	Friend Function VBSetPolyBox(ByRef m_PolyBox As Short) As Object
        RaiseEvent DraSetInteger(1103, m_PolyBox)
		VBSetPolyBox = Nothing
	End Function
	Friend Function VBGetSplineDraw() As Short
        Dim m_SplineDraw As Short

        RaiseEvent DraGetInteger(1104, m_SplineDraw)
		VBGetSplineDraw = m_SplineDraw
	End Function
	Friend Function VBSetSplineDraw(ByRef m_SplineDraw As Short) As Object
        RaiseEvent DraSetInteger(1104, m_SplineDraw)
		VBSetSplineDraw = Nothing
	End Function
	Friend Function VBGetBlockRect() As Short
        Dim m_BlockRect As Short

        RaiseEvent DraGetInteger(1105, m_BlockRect)
		VBGetBlockRect = m_BlockRect
	End Function
	Friend Function VBSetBlockRect(ByRef m_BlockRect As Short) As Object
        RaiseEvent DraSetInteger(1105, m_BlockRect)
		VBSetBlockRect = Nothing
	End Function
	Friend Function VBGetArcLine() As Short
        Dim m_ArcLine As Short

        RaiseEvent DraGetInteger(1106, m_ArcLine)
		VBGetArcLine = m_ArcLine
	End Function
	Friend Function VBSetArcLine(ByRef m_ArcLine As Short) As Object
        RaiseEvent DraSetInteger(1106, m_ArcLine)
		VBSetArcLine = Nothing
	End Function
	Friend Function VBGetTextDra() As Short
        Dim m_TextDra As Short

        RaiseEvent DraGetInteger(1108, m_TextDra)
		VBGetTextDra = m_TextDra
	End Function
	Friend Function VBSetTextDra(ByRef m_TextDra As Short) As Object
        RaiseEvent DraSetInteger(1108, m_TextDra)
		VBSetTextDra = Nothing
	End Function
	Friend Function VBGetDrawPrintLineType() As Short
        Dim m_DrawPrintLineType As Short

        RaiseEvent DraGetInteger(1112, m_DrawPrintLineType)
		VBGetDrawPrintLineType = m_DrawPrintLineType
	End Function
	Friend Function VBSetDrawPrintLineType(ByRef m_DrawPrintLineType As Short) As Object
        RaiseEvent DraSetInteger(1112, m_DrawPrintLineType)
		VBSetDrawPrintLineType = Nothing
	End Function
	Friend Function VBGetDrawPrintLineColor() As Short
        Dim m_DrawPrintLineColor As Short

        RaiseEvent DraGetInteger(1113, m_DrawPrintLineColor)
		VBGetDrawPrintLineColor = m_DrawPrintLineColor
	End Function
	Friend Function VBSetDrawPrintLineColor(ByRef m_DrawPrintLineColor As Short) As Object
        RaiseEvent DraSetInteger(1113, m_DrawPrintLineColor)
		VBSetDrawPrintLineColor = Nothing
	End Function
	Friend Function VBGetDrawPrintLineWidth() As Short
        Dim m_DrawPrintLineWidth As Short

        RaiseEvent DraGetInteger(1114, m_DrawPrintLineWidth)
		VBGetDrawPrintLineWidth = m_DrawPrintLineWidth
	End Function
	Friend Function VBSetDrawPrintLineWidth(ByRef m_DrawPrintLineWidth As Short) As Object
        RaiseEvent DraSetInteger(1114, m_DrawPrintLineWidth)
		VBSetDrawPrintLineWidth = Nothing
	End Function
	''' <summary>
	''' Like the other Integer-sized options, id 1115 goes through DraGet4/DraSetLong; using
	''' DraSetInteger here would send a different event for the same id.
	''' </summary>
	Friend Function VBGetCtrlSize() As Integer
        Dim m_CtrlSize As Integer

        RaiseEvent DraGet4(1115, m_CtrlSize)
		VBGetCtrlSize = m_CtrlSize
	End Function
	Friend Function VBSetCtrlSize(ByRef m_CtrlSize As Integer) As Object
        RaiseEvent DraSetLong(1115, m_CtrlSize)
		VBSetCtrlSize = Nothing
	End Function
	Friend Function VBGetPolyBoxSize() As Integer
        Dim m_PolyBoxSize As Integer

        RaiseEvent DraGet4(1116, m_PolyBoxSize)
		VBGetPolyBoxSize = m_PolyBoxSize
	End Function
	Friend Function VBSetPolyBoxSize(ByRef m_PolyBoxSize As Integer) As Object
        RaiseEvent DraSetLong(1116, m_PolyBoxSize)
		VBSetPolyBoxSize = Nothing
	End Function
	''' <summary>
	''' Read and written as a Double through DraGetDouble/DraSetDouble with id 1117.
	''' </summary>
	Friend Function VBGetFontHeightX() As Double
        Dim m_FontHeightX As Double

        RaiseEvent DraGetDouble(1117, m_FontHeightX)
		VBGetFontHeightX = m_FontHeightX
	End Function
	Friend Function VBSetFontHeightX(ByRef m_FontHeightX As Double) As Object
        RaiseEvent DraSetDouble(1117, m_FontHeightX)
		VBSetFontHeightX = Nothing
	End Function
	Friend Function VBGetDragLine() As Integer
        Dim m_DragLine As Integer

        RaiseEvent DraGet4(1118, m_DragLine)
		VBGetDragLine = m_DragLine
	End Function
	Friend Function VBSetDragLine(ByRef m_DragLine As Integer) As Object
        RaiseEvent DraSetLong(1118, m_DragLine)
		VBSetDragLine = Nothing
	End Function
	Friend Function VBGetDiv3DCircle() As Integer
        Dim m_Div3DCircle As Integer

        RaiseEvent DraGet4(1119, m_Div3DCircle)
		VBGetDiv3DCircle = m_Div3DCircle
	End Function
	Friend Function VBSetDiv3DCircle(ByRef m_Div3DCircle As Integer) As Object
        RaiseEvent DraSetLong(1119, m_Div3DCircle)
		VBSetDiv3DCircle = Nothing
	End Function
	Friend Function VBGetZoomRatio() As Double
        Dim m_ZoomRatio As Double

        RaiseEvent DraGetDouble(1120, m_ZoomRatio)
		VBGetZoomRatio = m_ZoomRatio
	End Function
	Friend Function VBSetZoomRatio(ByRef m_ZoomRatio As Double) As Object
        RaiseEvent DraSetDouble(1120, m_ZoomRatio)
		VBSetZoomRatio = Nothing
	End Function
	Friend Function VBGetPanRatio() As Double
        Dim m_PanRatio As Double

        RaiseEvent DraGetDouble(1121, m_PanRatio)
		VBGetPanRatio = m_PanRatio
	End Function
	Friend Function VBSetPanRatio(ByRef m_PanRatio As Double) As Object
        RaiseEvent DraSetDouble(1121, m_PanRatio)
		VBSetPanRatio = Nothing
	End Function
	''' <summary>
	''' Ids in the 1200s are handled the same way as the others; only the number differs.
	''' </summary>
	Friend Function VBGetPrintPoint() As Short
        Dim m_PrintPoint As Short

        RaiseEvent DraGetInteger(1201, m_PrintPoint)
		VBGetPrintPoint = m_PrintPoint
	End Function
	Friend Function VBSetPrintPoint(ByRef m_PrintPoint As Short) As Object
        RaiseEvent DraSetInteger(1201, m_PrintPoint)
		VBSetPrintPoint = Nothing
	End Function
	Friend Function VBGetPrintNoWhite() As Short
        Dim m_PrintNoWhite As Short

        RaiseEvent DraGetInteger(1202, m_PrintNoWhite)
		VBGetPrintNoWhite = m_PrintNoWhite
	End Function
	Friend Function VBSetPrintNoWhite(ByRef m_PrintNoWhite As Short) As Object
        RaiseEvent DraSetInteger(1202, m_PrintNoWhite)
		VBSetPrintNoWhite = Nothing
	End Function
	Friend Function VBGetPrintNoWidth0() As Short
        Dim m_PrintNoWidth0 As Short

        RaiseEvent DraGetInteger(1203, m_PrintNoWidth0)
		VBGetPrintNoWidth0 = m_PrintNoWidth0
	End Function
	Friend Function VBSetPrintNoWidth0(ByRef m_PrintNoWidth0 As Short) As Object
        RaiseEvent DraSetInteger(1203, m_PrintNoWidth0)
		VBSetPrintNoWidth0 = Nothing
	End Function
	Friend Function VBGetArcLinePr() As Short
        Dim m_ArcLinePr As Short

        RaiseEvent DraGetInteger(1204, m_ArcLinePr)
		VBGetArcLinePr = m_ArcLinePr
	End Function
	Friend Function VBSetArcLinePr(ByRef m_ArcLinePr As Short) As Object
        RaiseEvent DraSetInteger(1204, m_ArcLinePr)
		VBSetArcLinePr = Nothing
	End Function
	Friend Function VBGetFontWidthPr() As Short
        Dim m_FontWidthPr As Short

        RaiseEvent DraGetInteger(1205, m_FontWidthPr)
		VBGetFontWidthPr = m_FontWidthPr
	End Function
	Friend Function VBSetFontWidthPr(ByRef m_FontWidthPr As Short) As Object
        RaiseEvent DraSetInteger(1205, m_FontWidthPr)
		VBSetFontWidthPr = Nothing
	End Function
	Friend Function VBGetTextDraPr() As Short
        Dim m_TextDraPr As Short

        RaiseEvent DraGetInteger(1206, m_TextDraPr)
		VBGetTextDraPr = m_TextDraPr
	End Function
	Friend Function VBSetTextDraPr(ByRef m_TextDraPr As Short) As Object
        RaiseEvent DraSetInteger(1206, m_TextDraPr)
		VBSetTextDraPr = Nothing
	End Function
	Friend Function VBGetFillPolyPr() As Short
        Dim m_FillPolyPr As Short

        RaiseEvent DraGetInteger(1207, m_FillPolyPr)
		VBGetFillPolyPr = m_FillPolyPr
	End Function
	Friend Function VBSetFillPolyPr(ByRef m_FillPolyPr As Short) As Object
        RaiseEvent DraSetInteger(1207, m_FillPolyPr)
		VBSetFillPolyPr = Nothing
	End Function
	''' <summary>
	''' Double option 1208; the getter returns 0.0 if no handler fills the local.
	''' </summary>
	Friend Function VBGetPrintPointSize() As Double
        Dim m_PrintPointSize As Double

        RaiseEvent DraGetDouble(1208, m_PrintPointSize)
		VBGetPrintPointSize = m_PrintPointSize
	End Function
	Friend Function VBSetPrintPointSize(ByRef m_PrintPointSize As Double) As Object
        RaiseEvent DraSetDouble(1208, m_PrintPointSize)
		VBSetPrintPointSize = Nothing
	End Function
	''' <summary>
	''' Integer-sized option 1209 is read through DraGet4; a zero result can mean the value is 0 or
	''' that nothing wrote it.
	''' </summary>
	Friend Function VBGetPrintPointType() As Integer
        Dim m_PrintPointType As Integer

        RaiseEvent DraGet4(1209, m_PrintPointType)
		VBGetPrintPointType = m_PrintPointType
	End Function
	
End Class
