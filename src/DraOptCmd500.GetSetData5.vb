' Moves one drawing record between the shared DraOptModule.MpzCurrent object and the host, through
' the DraGetSetData5 event, in the direction chosen by getset. When getset is 0 or 2, the event is
' raised first so the handler can fill a flat list of local slots; then MpzCurrent is reset with
' Initialize, and the header and the fields for the record's dataId are copied in. For any other
' getset, the header and type fields are read out of MpzCurrent into the same slots, and the event
' is raised last so the handler receives them. The slots form a positional pool of integers,
' doubles and strings whose meaning depends on dataId, so the Select Case alone ties each slot to
' a field, with each case's two branches written as mirror images. Set mode returns -1, and get
' mode returns n1 as it reads after the event.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl
    Implements DraOptCmd500Method
	'=====================================================================================
	' データＩ／Ｆ
	'=====================================================================================
	Friend Function GetSetData5(ByRef getset As Integer, Optional ByRef n As Integer = 0) As Integer
		' Header slots. In set mode they come from the event handler, and in get mode from
		' MpzCurrent. dataId is the value that picks the case in the Select below, in both
		' directions.
		Dim dataId, flag, layer, lcolor, ltype, lwidth, pageNo, ndata, Group, undo, dimension As Integer
		' Integer payload slots. Their names fit the text types, but other types reuse the same
		' slot for unrelated fields: lfillrgb is nbytes for type 51, refno for type 12 and ndivide
		' for type 10.
		Dim atrtype, paintmarker, tp, lfillrgb, atrflag, ts_item, fvpyview, szgx, selmode, fogfar As Integer
		' These slots carry text-style values only by name. The text types pack underline,
		' strikeout and the rest into szgx, selmode and fogfar instead, while types 23 and 24 send
		' the first six of these into layerbit(6) to layerbit(11).
		Dim ts_underline, ts_strikeout, ts_prepost, ts_dgsymbol, ts_decsymbol, ts_nodg, ts_nodec As Integer
		Dim iwork1, iwork2, iwork3, iwork4, iwork5, iwork6, iwork7 As Integer
		' n1 is the working copy of n that is handed to the event in both modes.
		Dim n1 As Integer
		' Double slots whose content depends on the type. For example, type 2 stores h and T as
		' the line's second point X22 and Y22, and type 26 stores x1 as a rotation, so the names
		' promise nothing fixed.
		Dim x1, y1, h, T, zrotate, sdeg, edeg, x2, y2, xr, yr, r As Double
		' ts_katamuki, genten and zmax are used by the text types and by types 23 and 24. For the
		' latter, ts_katamuki and genten carry xmax and ymax.
		Dim ts_katamuki, genten, zmax, dwork1, dwork2, dwork3 As Double
		Dim ts_Fontname, mtext, stext, ss As String
		' The strings get an explicit start value, so in get mode the handler never receives an
		' unassigned string for one that the selected case leaves alone.
		ts_Fontname = ""
		mtext = ""
		stext = ""
		ss = ""
		' -1 is the result for set mode and stays so. Only the get path at the end replaces it
		' with n1.
		GetSetData5 = -1
		
		' データセット要求
		Dim Getset_Renamed As Boolean
		' getset 0 and 2 both mean set mode, taking values from the handler into MpzCurrent. Every
		' other value, 1 included, means get mode.
		If getset = 0 Or getset = 2 Then
			Getset_Renamed = True
		Else
			Getset_Renamed = False
		End If
		
		n1 = n
		' work1 and ans are scratch destinations for the parts that the text-type case unpacks but
		' no MpzCurrent field keeps.
		Dim work1, ans As Integer
		If Getset_Renamed Then
			' Set mode asks the handler before any copy, so every slot already holds the caller's
			' values when the copies below read them. Raised after the copies instead, the event
			' would leave MpzCurrent holding only zeros and start values.
			RaiseEvent DraGetSetData5(getset, n1, dataId, flag, layer, lcolor, ltype, lwidth, pageNo, ndata, Group, undo, dimension, atrtype, paintmarker, tp, lfillrgb, atrflag, ts_item, fvpyview, szgx, selmode, fogfar, ts_underline, ts_strikeout, ts_prepost, ts_dgsymbol, ts_decsymbol, ts_nodg, ts_nodec, iwork1, iwork2, iwork3, iwork4, iwork5, iwork6, iwork7, x1, y1, h, T, zrotate, sdeg, edeg, x2, y2, xr, yr, r, ts_katamuki, genten, zmax, dwork1, dwork2, dwork3, ts_Fontname, mtext, stext, ss)
		End If
		
		' クラスモジュールへ
		' Only in set mode: Initialize clears layerbit, which types 23 and 24 read in get mode.
		If Getset_Renamed Then DraOptModule.MpzCurrent.Initialize()
		' The header fields below are moved for every dataId, including the end and empty codes and
		' any code with no case.
		If Getset_Renamed Then
			' These assignments come after Initialize in the same call, so the header written here
			' is not wiped by the reset.
			DraOptModule.MpzCurrent.Id = dataId
			DraOptModule.MpzCurrent.flag = flag
			DraOptModule.MpzCurrent.layer = layer
			DraOptModule.MpzCurrent.color = lcolor
			DraOptModule.MpzCurrent.ltype = ltype
			DraOptModule.MpzCurrent.width = lwidth
			DraOptModule.MpzCurrent.Page = pageNo
			DraOptModule.MpzCurrent.ndata = ndata
			DraOptModule.MpzCurrent.Group = Group
			DraOptModule.MpzCurrent.undo = undo
			DraOptModule.MpzCurrent.dimension = dimension
		Else
			' In get mode dataId is taken from MpzCurrent.Id. The case chosen below therefore
			' matches the record last stored in MpzCurrent, and the caller cannot pick the layout.
			dataId = DraOptModule.MpzCurrent.Id
			flag = DraOptModule.MpzCurrent.flag
			layer = DraOptModule.MpzCurrent.layer
			lcolor = DraOptModule.MpzCurrent.color
			ltype = DraOptModule.MpzCurrent.ltype
			lwidth = DraOptModule.MpzCurrent.width
			pageNo = DraOptModule.MpzCurrent.Page
			ndata = DraOptModule.MpzCurrent.ndata
			Group = DraOptModule.MpzCurrent.Group
			undo = DraOptModule.MpzCurrent.undo
			dimension = DraOptModule.MpzCurrent.dimension
		End If
		
		' データセットタイプ別に処理
		Select Case dataId
			' Circle. Here the atrtype slot lands in a field of the same name, unlike most types,
			' which send atrtype to atrid, fillcolor, nHole or rgb1.
			Case 1 ' ●円データセット(4)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.Height2 = h
					DraOptModule.MpzCurrent.Tilt = T
					DraOptModule.MpzCurrent.zrotate = zrotate
					DraOptModule.MpzCurrent.atrtype = atrtype
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.Height2
					T = DraOptModule.MpzCurrent.Tilt
					zrotate = DraOptModule.MpzCurrent.zrotate
					atrtype = DraOptModule.MpzCurrent.atrtype
				End If
			' Line. The second point rides in h and T (X22 and Y22), and zrotate and sdeg carry
			' Height2 and Tilt. A caller filling slots by their names would misplace every value
			' after the first point.
			Case 2 ' ●線データセット(2)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.X22 = h
					DraOptModule.MpzCurrent.Y22 = T
					DraOptModule.MpzCurrent.Height2 = zrotate
					DraOptModule.MpzCurrent.Tilt = sdeg
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.X22
					T = DraOptModule.MpzCurrent.Y22
					zrotate = DraOptModule.MpzCurrent.Height2
					sdeg = DraOptModule.MpzCurrent.Tilt
				End If
			' Arc. The zrotate slot is the radius, atrtype is the fill colour, and paintmarker
			' through atrflag carry the remaining fill settings. Type 4 below shares the double
			' layout but not the fill integers.
			Case 3 ' ●弧データセット(4)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.Height2 = h
					DraOptModule.MpzCurrent.Tilt = T
					DraOptModule.MpzCurrent.Radius = zrotate
					DraOptModule.MpzCurrent.sdeg = sdeg
					DraOptModule.MpzCurrent.edeg = edeg
					DraOptModule.MpzCurrent.fillcolor = atrtype
					DraOptModule.MpzCurrent.paintmarker = paintmarker
					DraOptModule.MpzCurrent.tp = tp
					DraOptModule.MpzCurrent.FillRgb = lfillrgb
					DraOptModule.MpzCurrent.atrflag = atrflag
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.Height2
					T = DraOptModule.MpzCurrent.Tilt
					zrotate = DraOptModule.MpzCurrent.Radius
					sdeg = DraOptModule.MpzCurrent.sdeg
					edeg = DraOptModule.MpzCurrent.edeg
					atrtype = DraOptModule.MpzCurrent.fillcolor
					paintmarker = DraOptModule.MpzCurrent.paintmarker
					tp = DraOptModule.MpzCurrent.tp
					lfillrgb = DraOptModule.MpzCurrent.FillRgb
					atrflag = DraOptModule.MpzCurrent.atrflag
				End If
			' Same double mapping as type 3, but the fill integer slots are neither stored nor
			' returned, so in get mode they reach the handler as 0.
			Case 4
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.Height2 = h
					DraOptModule.MpzCurrent.Tilt = T
					DraOptModule.MpzCurrent.Radius = zrotate
					DraOptModule.MpzCurrent.sdeg = sdeg
					DraOptModule.MpzCurrent.edeg = edeg
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.Height2
					T = DraOptModule.MpzCurrent.Tilt
					zrotate = DraOptModule.MpzCurrent.Radius
					sdeg = DraOptModule.MpzCurrent.sdeg
					edeg = DraOptModule.MpzCurrent.edeg
				End If
			' Text records for codes 5, 20 and 69 share one layout. The doubles map one to one,
			' while eight integer slots are each handed to getLongByte with four destinations, and
			' in get mode are rebuilt by makeByteLong from the same four fields.
			Case 5, 20, 69
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.Height2 = h
					DraOptModule.MpzCurrent.ts_haba = T
					DraOptModule.MpzCurrent.ts_takasa = zrotate
					DraOptModule.MpzCurrent.ts_kankaku = sdeg
					DraOptModule.MpzCurrent.ts_pitch = edeg
					DraOptModule.MpzCurrent.cx1 = x2
					DraOptModule.MpzCurrent.cy1 = y2
					DraOptModule.MpzCurrent.cx2 = xr
					DraOptModule.MpzCurrent.cy2 = yr
					DraOptModule.MpzCurrent.kaiten = r
					DraOptModule.MpzCurrent.ts_katamuki = ts_katamuki
					' genten, a Double, goes to field n, and on a later line tp, an Integer, goes
					' to field genten. The get branch reverses both, so the crossover is
					' consistent in both directions.
					DraOptModule.MpzCurrent.n = genten
					' The destinations of each getLongByte call appear in the same order as the
					' arguments of the matching makeByteLong call in the get branch. Keeping that
					' order is what lets a get return what a set stored.
					getLongByte(atrtype, DraOptModule.MpzCurrent.ts_fonttype, DraOptModule.MpzCurrent.ts_rectflag, DraOptModule.MpzCurrent.ts_pitchflag, DraOptModule.MpzCurrent.ts_pointflag)
					getLongByte(paintmarker, DraOptModule.MpzCurrent.ts_scaleflag, DraOptModule.MpzCurrent.ts_tateflag, DraOptModule.MpzCurrent.style, DraOptModule.MpzCurrent.ts_fitflag)
					' style is taken from paintmarker's third destination and is then rewritten by
					' makeSignedChar before any other code in this call reads it.
					DraOptModule.MpzCurrent.style = makeSignedChar(DraOptModule.MpzCurrent.style)
					DraOptModule.MpzCurrent.genten = tp
					' lfillrgb goes only into the scratch work1, which the next call receives as a
					' destination. No MpzCurrent field receives lfillrgb for these types, and get
					' mode returns it as 0.
					work1 = lfillrgb
					' The first two parts of atrflag land in scratch and are dropped, so only
					' ts_unit and ts_unitdisp survive. Get mode rebuilds atrflag with 0 in those
					' two positions.
					getLongByte(atrflag, work1, ans, DraOptModule.MpzCurrent.ts_unit, DraOptModule.MpzCurrent.ts_unitdisp)
					' The fourth part of ts_item is dropped here. In the same way, szgx loses its
					' fourth part, selmode its first two and fogfar its last two, and the get
					' branch supplies 0 for each lost position.
					getLongByte(ts_item, DraOptModule.MpzCurrent.ts_item, DraOptModule.MpzCurrent.ts_hi5, DraOptModule.MpzCurrent.ts_textflag, work1)
					getLongByte(fvpyview, DraOptModule.MpzCurrent.ts_charset, DraOptModule.MpzCurrent.ts_family, DraOptModule.MpzCurrent.ts_italic, DraOptModule.MpzCurrent.ts_bold)
					getLongByte(szgx, DraOptModule.MpzCurrent.ts_underline, DraOptModule.MpzCurrent.ts_strikeout, DraOptModule.MpzCurrent.ts_prepost, ans)
					getLongByte(selmode, work1, ans, DraOptModule.MpzCurrent.ts_dgsymbol, DraOptModule.MpzCurrent.ts_decsymbol)
					getLongByte(fogfar, DraOptModule.MpzCurrent.ts_nodg, DraOptModule.MpzCurrent.ts_nodec, work1, ans)
					DraOptModule.MpzCurrent.ts_Fontname = ts_Fontname
					DraOptModule.MpzCurrent.text = mtext
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.Height2
					T = DraOptModule.MpzCurrent.ts_haba
					zrotate = DraOptModule.MpzCurrent.ts_takasa
					sdeg = DraOptModule.MpzCurrent.ts_kankaku
					edeg = DraOptModule.MpzCurrent.ts_pitch
					x2 = DraOptModule.MpzCurrent.cx1
					y2 = DraOptModule.MpzCurrent.cy1
					xr = DraOptModule.MpzCurrent.cx2
					yr = DraOptModule.MpzCurrent.cy2
					r = DraOptModule.MpzCurrent.kaiten
					ts_katamuki = DraOptModule.MpzCurrent.ts_katamuki
					genten = DraOptModule.MpzCurrent.n
					' Each rebuild takes its four fields in the same order the set branch filled
					' them, so the positions a set kept come back unchanged.
					atrtype = makeByteLong(DraOptModule.MpzCurrent.ts_fonttype, DraOptModule.MpzCurrent.ts_rectflag, DraOptModule.MpzCurrent.ts_pitchflag, DraOptModule.MpzCurrent.ts_pointflag)
					paintmarker = makeByteLong(DraOptModule.MpzCurrent.ts_scaleflag, DraOptModule.MpzCurrent.ts_tateflag, DraOptModule.MpzCurrent.style, DraOptModule.MpzCurrent.ts_fitflag)
					tp = DraOptModule.MpzCurrent.genten
					lfillrgb = 0
					atrflag = makeByteLong(0, 0, DraOptModule.MpzCurrent.ts_unit, DraOptModule.MpzCurrent.ts_unitdisp)
					ts_item = makeByteLong(DraOptModule.MpzCurrent.ts_item, DraOptModule.MpzCurrent.ts_hi5, DraOptModule.MpzCurrent.ts_textflag, 0)
					fvpyview = makeByteLong(DraOptModule.MpzCurrent.ts_charset, DraOptModule.MpzCurrent.ts_family, DraOptModule.MpzCurrent.ts_italic, DraOptModule.MpzCurrent.ts_bold)
					szgx = makeByteLong(DraOptModule.MpzCurrent.ts_underline, DraOptModule.MpzCurrent.ts_strikeout, DraOptModule.MpzCurrent.ts_prepost, 0)
					' Example: if a set passed a selmode whose four getLongByte parts were 7, 8, 1
					' and 2, a later get rebuilds selmode from 0, 0, 1 and 2, because only
					' ts_dgsymbol and ts_decsymbol were kept.
					selmode = makeByteLong(0, 0, DraOptModule.MpzCurrent.ts_dgsymbol, DraOptModule.MpzCurrent.ts_decsymbol)
					fogfar = makeByteLong(DraOptModule.MpzCurrent.ts_nodg, DraOptModule.MpzCurrent.ts_nodec, 0, 0)
					ts_Fontname = DraOptModule.MpzCurrent.ts_Fontname
					mtext = DraOptModule.MpzCurrent.text
				End If
				
			' Old-type face. The integer slots go to atrid, atrflag and refno, and the doubles
			' hold a position in X12, Y12 and Z1, then scales and rotations in a shuffled order:
			' sdeg becomes zrotate, edeg xrotate, x2 yrotate and y2 zscale.
			Case 6 ' ●面データセット（旧タイプ)(3)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.refno = tp
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.Z1 = h
					DraOptModule.MpzCurrent.xscale = T
					DraOptModule.MpzCurrent.yscale = zrotate
					DraOptModule.MpzCurrent.zrotate = sdeg
					DraOptModule.MpzCurrent.xrotate = edeg
					DraOptModule.MpzCurrent.yrotate = x2
					DraOptModule.MpzCurrent.zscale = y2
					' For this type text travels in ts_Fontname, not mtext. Types 23, 24, 25, 48,
					' 49, 50 and 78 do the same, while the text types and type 51 use mtext for
					' text.
					DraOptModule.MpzCurrent.text = ts_Fontname
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.refno
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.Z1
					T = DraOptModule.MpzCurrent.xscale
					zrotate = DraOptModule.MpzCurrent.yscale
					sdeg = DraOptModule.MpzCurrent.zrotate
					edeg = DraOptModule.MpzCurrent.xrotate
					x2 = DraOptModule.MpzCurrent.yrotate
					y2 = DraOptModule.MpzCurrent.zscale
					ts_Fontname = DraOptModule.MpzCurrent.text
				End If
			' h and T carry xr and yr, and each later double moves one field along compared with
			' type 3. The five integer slots from atrtype on match type 3's fill fields exactly.
			Case 7 ' ●面データセット（反テーパー)(4)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.xr = h
					DraOptModule.MpzCurrent.yr = T
					DraOptModule.MpzCurrent.Height2 = zrotate
					DraOptModule.MpzCurrent.Tilt = sdeg
					DraOptModule.MpzCurrent.zrotate = edeg
					DraOptModule.MpzCurrent.sdeg = x2
					DraOptModule.MpzCurrent.edeg = y2
					DraOptModule.MpzCurrent.fillcolor = atrtype
					DraOptModule.MpzCurrent.paintmarker = paintmarker
					DraOptModule.MpzCurrent.tp = tp
					DraOptModule.MpzCurrent.FillRgb = lfillrgb
					DraOptModule.MpzCurrent.atrflag = atrflag
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.xr
					T = DraOptModule.MpzCurrent.yr
					zrotate = DraOptModule.MpzCurrent.Height2
					sdeg = DraOptModule.MpzCurrent.Tilt
					edeg = DraOptModule.MpzCurrent.zrotate
					x2 = DraOptModule.MpzCurrent.sdeg
					y2 = DraOptModule.MpzCurrent.edeg
					atrtype = DraOptModule.MpzCurrent.fillcolor
					paintmarker = DraOptModule.MpzCurrent.paintmarker
					tp = DraOptModule.MpzCurrent.tp
					lfillrgb = DraOptModule.MpzCurrent.FillRgb
					atrflag = DraOptModule.MpzCurrent.atrflag
				End If
			' Same double layout as type 7, but the integer fill slots are not carried, so they
			' come back as 0 in get mode.
			Case 8 ' ●中空面データセット（反テーパー）(4)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.xr = h
					DraOptModule.MpzCurrent.yr = T
					DraOptModule.MpzCurrent.Height2 = zrotate
					DraOptModule.MpzCurrent.Tilt = sdeg
					DraOptModule.MpzCurrent.zrotate = edeg
					DraOptModule.MpzCurrent.sdeg = x2
					DraOptModule.MpzCurrent.edeg = y2
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.xr
					T = DraOptModule.MpzCurrent.yr
					zrotate = DraOptModule.MpzCurrent.Height2
					sdeg = DraOptModule.MpzCurrent.Tilt
					edeg = DraOptModule.MpzCurrent.zrotate
					x2 = DraOptModule.MpzCurrent.sdeg
					y2 = DraOptModule.MpzCurrent.edeg
				End If
			' Freehand. The first seven integer slots map to attribute and fill fields, and x1 and
			' y1 carry Height2 and Tilt rather than a point.
			Case 10 ' フリーハンドデータセット(3)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.fillcolor = tp
					DraOptModule.MpzCurrent.ndivide = lfillrgb
					DraOptModule.MpzCurrent.refno = atrflag
					DraOptModule.MpzCurrent.tp = ts_item
					DraOptModule.MpzCurrent.FillRgb = fvpyview
					DraOptModule.MpzCurrent.Height2 = x1
					DraOptModule.MpzCurrent.Tilt = y1
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.fillcolor
					lfillrgb = DraOptModule.MpzCurrent.ndivide
					atrflag = DraOptModule.MpzCurrent.refno
					ts_item = DraOptModule.MpzCurrent.tp
					fvpyview = DraOptModule.MpzCurrent.FillRgb
					x1 = DraOptModule.MpzCurrent.Height2
					y1 = DraOptModule.MpzCurrent.Tilt
				End If
				
			' Integer slots only, with atrtype holding the hole count nHole. The doubles and
			' strings are not used, so get mode hands them to the handler at their start values.
			Case 11 ' ●ソリッド（小孔）データセット(2)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.nHole = atrtype
					DraOptModule.MpzCurrent.fillcolor = paintmarker
					DraOptModule.MpzCurrent.ndivide = tp
					DraOptModule.MpzCurrent.refno = lfillrgb
					DraOptModule.MpzCurrent.tp = atrflag
					DraOptModule.MpzCurrent.FillRgb = ts_item
				Else
					atrtype = DraOptModule.MpzCurrent.nHole
					paintmarker = DraOptModule.MpzCurrent.fillcolor
					tp = DraOptModule.MpzCurrent.ndivide
					lfillrgb = DraOptModule.MpzCurrent.refno
					atrflag = DraOptModule.MpzCurrent.tp
					ts_item = DraOptModule.MpzCurrent.FillRgb
				End If
				
			' Point record. It uses integer slots only, with the same six mappings as the first
			' six of type 10. Its doubles are neither stored nor returned.
			Case 18 ' ●点データセット(3)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.fillcolor = tp
					DraOptModule.MpzCurrent.ndivide = lfillrgb
					DraOptModule.MpzCurrent.refno = atrflag
					DraOptModule.MpzCurrent.tp = ts_item
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.fillcolor
					lfillrgb = DraOptModule.MpzCurrent.ndivide
					atrflag = DraOptModule.MpzCurrent.refno
					ts_item = DraOptModule.MpzCurrent.tp
				End If
			' Two corners in X12/Y12 and X22/Y22, plus Z1 and Z2 taken from the zrotate and sdeg
			' slots.
			Case 19 ' ●ソリッド面データセット（１面分）(3)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.X22 = h
					DraOptModule.MpzCurrent.Y22 = T
					DraOptModule.MpzCurrent.Z1 = zrotate
					DraOptModule.MpzCurrent.Z2 = sdeg
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.X22
					T = DraOptModule.MpzCurrent.Y22
					zrotate = DraOptModule.MpzCurrent.Z1
					sdeg = DraOptModule.MpzCurrent.Z2
				End If
			' Besides the header, only nHole travels for this type, through atrtype. Every other
			' slot stays at its start value.
			Case 22 ' ●折曲面データセット(2)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.nHole = atrtype
				Else
					atrtype = DraOptModule.MpzCurrent.nHole
				End If
				
			' Part record. Four integer attribute slots, fifteen doubles for position, scale,
			' rotation and an xmin-to-zmax box, twelve integers for layerbit, and the name in
			' ts_Fontname. The zrotate field is fed by y2, not by the zrotate slot, which holds
			' yscale.
			Case 23 ' ●部品データセット　旧タイプ(十字PIN集信号名)(2)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.atrlayer = tp
					DraOptModule.MpzCurrent.refno = lfillrgb
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.Z1 = h
					DraOptModule.MpzCurrent.xscale = T
					DraOptModule.MpzCurrent.yscale = zrotate
					DraOptModule.MpzCurrent.zscale = sdeg
					DraOptModule.MpzCurrent.xrotate = edeg
					DraOptModule.MpzCurrent.yrotate = x2
					DraOptModule.MpzCurrent.zrotate = y2
					DraOptModule.MpzCurrent.xmin = xr
					DraOptModule.MpzCurrent.ymin = yr
					DraOptModule.MpzCurrent.zmin = r
					DraOptModule.MpzCurrent.xmax = ts_katamuki
					DraOptModule.MpzCurrent.ymax = genten
					DraOptModule.MpzCurrent.zmax = zmax
					' Twelve integer slots fill layerbit(0) to layerbit(11) in a fixed order, and
					' the get branch reads them back by the same indices.
					DraOptModule.MpzCurrent.layerbit(0) = atrflag
					DraOptModule.MpzCurrent.layerbit(1) = ts_item
					DraOptModule.MpzCurrent.layerbit(2) = fvpyview
					DraOptModule.MpzCurrent.layerbit(3) = szgx
					DraOptModule.MpzCurrent.layerbit(4) = selmode
					DraOptModule.MpzCurrent.layerbit(5) = fogfar
					DraOptModule.MpzCurrent.layerbit(6) = ts_underline
					DraOptModule.MpzCurrent.layerbit(7) = ts_strikeout
					DraOptModule.MpzCurrent.layerbit(8) = ts_prepost
					DraOptModule.MpzCurrent.layerbit(9) = ts_dgsymbol
					DraOptModule.MpzCurrent.layerbit(10) = ts_decsymbol
					DraOptModule.MpzCurrent.layerbit(11) = ts_nodg
					DraOptModule.MpzCurrent.text = ts_Fontname
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.atrlayer
					lfillrgb = DraOptModule.MpzCurrent.refno
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.Z1
					T = DraOptModule.MpzCurrent.xscale
					zrotate = DraOptModule.MpzCurrent.yscale
					sdeg = DraOptModule.MpzCurrent.zscale
					edeg = DraOptModule.MpzCurrent.xrotate
					x2 = DraOptModule.MpzCurrent.yrotate
					y2 = DraOptModule.MpzCurrent.zrotate
					xr = DraOptModule.MpzCurrent.xmin
					yr = DraOptModule.MpzCurrent.ymin
					r = DraOptModule.MpzCurrent.zmin
					ts_katamuki = DraOptModule.MpzCurrent.xmax
					genten = DraOptModule.MpzCurrent.ymax
					zmax = DraOptModule.MpzCurrent.zmax
					atrflag = DraOptModule.MpzCurrent.layerbit(0)
					ts_item = DraOptModule.MpzCurrent.layerbit(1)
					fvpyview = DraOptModule.MpzCurrent.layerbit(2)
					szgx = DraOptModule.MpzCurrent.layerbit(3)
					selmode = DraOptModule.MpzCurrent.layerbit(4)
					fogfar = DraOptModule.MpzCurrent.layerbit(5)
					ts_underline = DraOptModule.MpzCurrent.layerbit(6)
					ts_strikeout = DraOptModule.MpzCurrent.layerbit(7)
					ts_prepost = DraOptModule.MpzCurrent.layerbit(8)
					ts_dgsymbol = DraOptModule.MpzCurrent.layerbit(9)
					ts_decsymbol = DraOptModule.MpzCurrent.layerbit(10)
					ts_nodg = DraOptModule.MpzCurrent.layerbit(11)
					ts_Fontname = DraOptModule.MpzCurrent.text
				End If
			' The slot-to-field mapping is identical to type 23. A change to one case needs the
			' same change in the other, or records of the two codes will no longer round-trip
			' alike.
			Case 24 ' ●部品データセット(23.の座標を６配列に)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.atrlayer = tp
					DraOptModule.MpzCurrent.refno = lfillrgb
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.Z1 = h
					DraOptModule.MpzCurrent.xscale = T
					DraOptModule.MpzCurrent.yscale = zrotate
					DraOptModule.MpzCurrent.zscale = sdeg
					DraOptModule.MpzCurrent.xrotate = edeg
					DraOptModule.MpzCurrent.yrotate = x2
					DraOptModule.MpzCurrent.zrotate = y2
					DraOptModule.MpzCurrent.xmin = xr
					DraOptModule.MpzCurrent.ymin = yr
					DraOptModule.MpzCurrent.zmin = r
					DraOptModule.MpzCurrent.xmax = ts_katamuki
					DraOptModule.MpzCurrent.ymax = genten
					DraOptModule.MpzCurrent.zmax = zmax
					DraOptModule.MpzCurrent.layerbit(0) = atrflag
					DraOptModule.MpzCurrent.layerbit(1) = ts_item
					DraOptModule.MpzCurrent.layerbit(2) = fvpyview
					DraOptModule.MpzCurrent.layerbit(3) = szgx
					DraOptModule.MpzCurrent.layerbit(4) = selmode
					DraOptModule.MpzCurrent.layerbit(5) = fogfar
					DraOptModule.MpzCurrent.layerbit(6) = ts_underline
					DraOptModule.MpzCurrent.layerbit(7) = ts_strikeout
					DraOptModule.MpzCurrent.layerbit(8) = ts_prepost
					DraOptModule.MpzCurrent.layerbit(9) = ts_dgsymbol
					DraOptModule.MpzCurrent.layerbit(10) = ts_decsymbol
					DraOptModule.MpzCurrent.layerbit(11) = ts_nodg
					DraOptModule.MpzCurrent.text = ts_Fontname
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.atrlayer
					lfillrgb = DraOptModule.MpzCurrent.refno
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.Z1
					T = DraOptModule.MpzCurrent.xscale
					zrotate = DraOptModule.MpzCurrent.yscale
					sdeg = DraOptModule.MpzCurrent.zscale
					edeg = DraOptModule.MpzCurrent.xrotate
					x2 = DraOptModule.MpzCurrent.yrotate
					y2 = DraOptModule.MpzCurrent.zrotate
					xr = DraOptModule.MpzCurrent.xmin
					yr = DraOptModule.MpzCurrent.ymin
					r = DraOptModule.MpzCurrent.zmin
					ts_katamuki = DraOptModule.MpzCurrent.xmax
					genten = DraOptModule.MpzCurrent.ymax
					zmax = DraOptModule.MpzCurrent.zmax
					atrflag = DraOptModule.MpzCurrent.layerbit(0)
					ts_item = DraOptModule.MpzCurrent.layerbit(1)
					fvpyview = DraOptModule.MpzCurrent.layerbit(2)
					szgx = DraOptModule.MpzCurrent.layerbit(3)
					selmode = DraOptModule.MpzCurrent.layerbit(4)
					fogfar = DraOptModule.MpzCurrent.layerbit(5)
					ts_underline = DraOptModule.MpzCurrent.layerbit(6)
					ts_strikeout = DraOptModule.MpzCurrent.layerbit(7)
					ts_prepost = DraOptModule.MpzCurrent.layerbit(8)
					ts_dgsymbol = DraOptModule.MpzCurrent.layerbit(9)
					ts_decsymbol = DraOptModule.MpzCurrent.layerbit(10)
					ts_nodg = DraOptModule.MpzCurrent.layerbit(11)
					ts_Fontname = DraOptModule.MpzCurrent.text
				End If
				
			' Masked part. The atrflag slot carries maskrgb and lfillrgb carries tp, while edeg
			' and x2 carry xsize and ysize, and y2 is the rotation.
			Case 25 ' ●マスク部品（旧タイプ）(2)(2)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.refno = tp
					DraOptModule.MpzCurrent.tp = lfillrgb
					DraOptModule.MpzCurrent.maskrgb = atrflag
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.Z1 = h
					DraOptModule.MpzCurrent.xscale = T
					DraOptModule.MpzCurrent.yscale = zrotate
					DraOptModule.MpzCurrent.zscale = sdeg
					DraOptModule.MpzCurrent.xsize = edeg
					DraOptModule.MpzCurrent.ysize = x2
					DraOptModule.MpzCurrent.zrotate = y2
					DraOptModule.MpzCurrent.text = ts_Fontname
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.refno
					lfillrgb = DraOptModule.MpzCurrent.tp
					atrflag = DraOptModule.MpzCurrent.maskrgb
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.Z1
					T = DraOptModule.MpzCurrent.xscale
					zrotate = DraOptModule.MpzCurrent.yscale
					sdeg = DraOptModule.MpzCurrent.zscale
					edeg = DraOptModule.MpzCurrent.xsize
					x2 = DraOptModule.MpzCurrent.ysize
					y2 = DraOptModule.MpzCurrent.zrotate
					ts_Fontname = DraOptModule.MpzCurrent.text
				End If
				
			' Arrow. Ten integer slots map to attributes and to the styles and directions of both
			' ends, with fogfar as style. Only three doubles are used: x1 is the rotation, y1 the
			' oblique value and h the offset.
			Case 26 ' ●矢印データセット(4)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.atrflag2 = tp
					DraOptModule.MpzCurrent.arrowstyle1 = lfillrgb
					DraOptModule.MpzCurrent.arrowdir1 = atrflag
					DraOptModule.MpzCurrent.arrowstyle2 = ts_item
					DraOptModule.MpzCurrent.arrowdir2 = fvpyview
					DraOptModule.MpzCurrent.textpos = szgx
					DraOptModule.MpzCurrent.refno = selmode
					DraOptModule.MpzCurrent.style = fogfar
					DraOptModule.MpzCurrent.zrotate = x1
					DraOptModule.MpzCurrent.oblique = y1
					DraOptModule.MpzCurrent.offset = h
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.atrflag2
					lfillrgb = DraOptModule.MpzCurrent.arrowstyle1
					atrflag = DraOptModule.MpzCurrent.arrowdir1
					ts_item = DraOptModule.MpzCurrent.arrowstyle2
					fvpyview = DraOptModule.MpzCurrent.arrowdir2
					szgx = DraOptModule.MpzCurrent.textpos
					selmode = DraOptModule.MpzCurrent.refno
					fogfar = DraOptModule.MpzCurrent.style
					x1 = DraOptModule.MpzCurrent.zrotate
					y1 = DraOptModule.MpzCurrent.oblique
					h = DraOptModule.MpzCurrent.offset
				End If
			' The first four integers match type 26, but atrflag carries nline and the rest shift:
			' ts_item is textpos, fvpyview refno and szgx style. x1 through T are two points in
			' X12/Y12 and X22/Y22.
			Case 27 ' ●複数直線矢印データセット(6)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.atrflag2 = tp
					DraOptModule.MpzCurrent.arrowstyle1 = lfillrgb
					DraOptModule.MpzCurrent.nline = atrflag
					DraOptModule.MpzCurrent.textpos = ts_item
					DraOptModule.MpzCurrent.refno = fvpyview
					DraOptModule.MpzCurrent.style = szgx
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.X22 = h
					DraOptModule.MpzCurrent.Y22 = T
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.atrflag2
					lfillrgb = DraOptModule.MpzCurrent.arrowstyle1
					atrflag = DraOptModule.MpzCurrent.nline
					ts_item = DraOptModule.MpzCurrent.textpos
					fvpyview = DraOptModule.MpzCurrent.refno
					szgx = DraOptModule.MpzCurrent.style
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.X22
					T = DraOptModule.MpzCurrent.Y22
				End If
				
			' Two points in X12/Y12 and X22/Y22, plus atrid from the atrtype slot.
			Case 32 ' ●グループ指示データセット(2)(3)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.X22 = h
					DraOptModule.MpzCurrent.Y22 = T
					DraOptModule.MpzCurrent.atrid = atrtype
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.X22
					T = DraOptModule.MpzCurrent.Y22
					atrtype = DraOptModule.MpzCurrent.atrid
				End If
				
			' Only integer attributes and text travel. lfillrgb and atrflag carry pid1 and pid2.
			Case 48 ' ●配管穴データセット(2)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.refno = tp
					DraOptModule.MpzCurrent.pid1 = lfillrgb
					DraOptModule.MpzCurrent.pid2 = atrflag
					DraOptModule.MpzCurrent.text = ts_Fontname
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.refno
					lfillrgb = DraOptModule.MpzCurrent.pid1
					atrflag = DraOptModule.MpzCurrent.pid2
					ts_Fontname = DraOptModule.MpzCurrent.text
				End If
				
			' View control. tp goes to the atrtype field, and the doubles hold two triples
			' (X12..Z1 and X22..Z2), then cameraFocus, cameraHead, cameraPitch and cameraBank from
			' edeg, x2, y2 and xr.
			Case 49 ' ●ビュー制御データセット(2)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.atrtype = tp
					DraOptModule.MpzCurrent.refno = lfillrgb
					DraOptModule.MpzCurrent.text = ts_Fontname
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.Z1 = h
					DraOptModule.MpzCurrent.X22 = T
					DraOptModule.MpzCurrent.Y22 = zrotate
					DraOptModule.MpzCurrent.Z2 = sdeg
					DraOptModule.MpzCurrent.cameraFocus = edeg
					DraOptModule.MpzCurrent.cameraHead = x2
					DraOptModule.MpzCurrent.cameraPitch = y2
					DraOptModule.MpzCurrent.cameraBank = xr
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.atrtype
					lfillrgb = DraOptModule.MpzCurrent.refno
					ts_Fontname = DraOptModule.MpzCurrent.text
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.Z1
					T = DraOptModule.MpzCurrent.X22
					zrotate = DraOptModule.MpzCurrent.Y22
					sdeg = DraOptModule.MpzCurrent.Z2
					edeg = DraOptModule.MpzCurrent.cameraFocus
					x2 = DraOptModule.MpzCurrent.cameraHead
					y2 = DraOptModule.MpzCurrent.cameraPitch
					xr = DraOptModule.MpzCurrent.cameraBank
				End If
				
			' Light. It has the same first four integers and two triples as type 49, plus four
			' light colours from atrflag through szgx, and five light parameters from edeg through
			' yr.
			Case 50 ' ●ライトデータセット(3)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.atrtype = tp
					DraOptModule.MpzCurrent.refno = lfillrgb
					DraOptModule.MpzCurrent.lightcolor = atrflag
					DraOptModule.MpzCurrent.lightcolord = ts_item
					DraOptModule.MpzCurrent.lightcolore = fvpyview
					DraOptModule.MpzCurrent.lightcolors = szgx
					DraOptModule.MpzCurrent.text = ts_Fontname
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.Z1 = h
					DraOptModule.MpzCurrent.X22 = T
					DraOptModule.MpzCurrent.Y22 = zrotate
					DraOptModule.MpzCurrent.Z2 = sdeg
					DraOptModule.MpzCurrent.lighta = edeg
					DraOptModule.MpzCurrent.lightb = x2
					DraOptModule.MpzCurrent.LightKc = y2
					DraOptModule.MpzCurrent.lightkd = xr
					DraOptModule.MpzCurrent.LightKq = yr
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.atrtype
					lfillrgb = DraOptModule.MpzCurrent.refno
					atrflag = DraOptModule.MpzCurrent.lightcolor
					ts_item = DraOptModule.MpzCurrent.lightcolord
					fvpyview = DraOptModule.MpzCurrent.lightcolore
					szgx = DraOptModule.MpzCurrent.lightcolors
					ts_Fontname = DraOptModule.MpzCurrent.text
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.Z1
					T = DraOptModule.MpzCurrent.X22
					zrotate = DraOptModule.MpzCurrent.Y22
					sdeg = DraOptModule.MpzCurrent.Z2
					edeg = DraOptModule.MpzCurrent.lighta
					x2 = DraOptModule.MpzCurrent.lightb
					y2 = DraOptModule.MpzCurrent.LightKc
					xr = DraOptModule.MpzCurrent.lightkd
					yr = DraOptModule.MpzCurrent.LightKq
				End If
			' User data uses only the integer attributes and the two strings. No double slot is
			' stored or returned for this type.
			Case 51 ' ●ユーザーデータセット(3)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.refno = tp
					DraOptModule.MpzCurrent.nbytes = lfillrgb
					' For user data, ts_Fontname carries owner and mtext carries text, and
					' lfillrgb carries nbytes.
					DraOptModule.MpzCurrent.owner = ts_Fontname
					DraOptModule.MpzCurrent.text = mtext
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.refno
					lfillrgb = DraOptModule.MpzCurrent.nbytes
					ts_Fontname = DraOptModule.MpzCurrent.owner
					mtext = DraOptModule.MpzCurrent.text
				End If
			' Two points, plus ext1 and ext2 from the zrotate and sdeg slots.
			Case 65 ' ●中心線データセット
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.X22 = h
					DraOptModule.MpzCurrent.Y22 = T
					DraOptModule.MpzCurrent.ext1 = zrotate
					DraOptModule.MpzCurrent.ext2 = sdeg
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.X22
					T = DraOptModule.MpzCurrent.Y22
					zrotate = DraOptModule.MpzCurrent.ext1
					sdeg = DraOptModule.MpzCurrent.ext2
				End If
			' One point, then h as Radius, with T and zrotate as sdeg and edeg. The angles sit one
			' slot earlier than in type 3, where T is Tilt.
			Case 66 ' ●寸法線データセット
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.Radius = h
					DraOptModule.MpzCurrent.sdeg = T
					DraOptModule.MpzCurrent.edeg = zrotate
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.Radius
					T = DraOptModule.MpzCurrent.sdeg
					zrotate = DraOptModule.MpzCurrent.edeg
				End If
			' One point, plus offset from h and ext1 from T.
			Case 67 ' ●引出線付寸法線データセット
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.offset = h
					DraOptModule.MpzCurrent.ext1 = T
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.offset
					T = DraOptModule.MpzCurrent.ext1
				End If
				
			' The four doubles go to the Arrow1Start and Arrow2Start pairs, not to X12/Y12. After
			' a set of this type, X12 and Y12 stay as Initialize left them.
			Case 68 ' ●矢印線データセット
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.Arrow1Start1 = x1
					DraOptModule.MpzCurrent.Arrow1Start2 = y1
					DraOptModule.MpzCurrent.Arrow2Start1 = h
					DraOptModule.MpzCurrent.Arrow2Start2 = T
				Else
					x1 = DraOptModule.MpzCurrent.Arrow1Start1
					y1 = DraOptModule.MpzCurrent.Arrow1Start2
					h = DraOptModule.MpzCurrent.Arrow2Start1
					T = DraOptModule.MpzCurrent.Arrow2Start2
				End If
				
			' Two points only, in X12/Y12 and X22/Y22.
			Case 70 ' 寸法線（ラジアス）データセット
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.X22 = h
					DraOptModule.MpzCurrent.Y22 = T
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.X22
					T = DraOptModule.MpzCurrent.Y22
				End If
			' Two points, plus the zrotate slot, which for this type really is stored in the
			' zrotate field.
			Case 71 ' 寸法線（半径）データセット
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.X22 = h
					DraOptModule.MpzCurrent.Y22 = T
					DraOptModule.MpzCurrent.zrotate = zrotate
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.X22
					T = DraOptModule.MpzCurrent.Y22
					zrotate = DraOptModule.MpzCurrent.zrotate
				End If
			' Like type 71, but the second point goes to xr and yr rather than to X22 and Y22.
			Case 72 ' 角度寸法線(2)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.xr = h
					DraOptModule.MpzCurrent.yr = T
					DraOptModule.MpzCurrent.zrotate = zrotate
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.xr
					T = DraOptModule.MpzCurrent.yr
					zrotate = DraOptModule.MpzCurrent.zrotate
				End If
			' The first three integers match type 10, but lfillrgb goes to refno, atrflag to tp,
			' ts_item to FillRgb, fvpyview to hatchno and szgx to nHole. Case order in the Select
			' has no effect, since each code appears in only one Case.
			Case 12 ' 面データセット(3)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.fillcolor = tp
					DraOptModule.MpzCurrent.refno = lfillrgb
					DraOptModule.MpzCurrent.tp = atrflag
					DraOptModule.MpzCurrent.FillRgb = ts_item
					DraOptModule.MpzCurrent.hatchno = fvpyview
					DraOptModule.MpzCurrent.nHole = szgx
					DraOptModule.MpzCurrent.Height2 = x1
					DraOptModule.MpzCurrent.Tilt = y1
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.fillcolor
					lfillrgb = DraOptModule.MpzCurrent.refno
					atrflag = DraOptModule.MpzCurrent.tp
					ts_item = DraOptModule.MpzCurrent.FillRgb
					fvpyview = DraOptModule.MpzCurrent.hatchno
					szgx = DraOptModule.MpzCurrent.nHole
					x1 = DraOptModule.MpzCurrent.Height2
					y1 = DraOptModule.MpzCurrent.Tilt
				End If
				
			' Hatching. Only atrid, atrflag and hatchno travel, the last through tp.
			Case 13 ' ●ハッチングデータセット(2)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.atrid = atrtype
					DraOptModule.MpzCurrent.atrflag = paintmarker
					DraOptModule.MpzCurrent.hatchno = tp
				Else
					atrtype = DraOptModule.MpzCurrent.atrid
					paintmarker = DraOptModule.MpzCurrent.atrflag
					tp = DraOptModule.MpzCurrent.hatchno
				End If
				
			' One point, with spacing from h and angle1 from T.
			Case 75 ' ●平行線データセット(2)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.spacing = h
					DraOptModule.MpzCurrent.angle1 = T
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.spacing
					T = DraOptModule.MpzCurrent.angle1
				End If
			' One point with two length-and-angle pairs, taken from h and T and from zrotate and
			' sdeg.
			Case 76
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.length1 = h
					DraOptModule.MpzCurrent.angle1 = T
					DraOptModule.MpzCurrent.length2 = zrotate
					DraOptModule.MpzCurrent.angle2 = sdeg
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.length1
					T = DraOptModule.MpzCurrent.angle1
					zrotate = DraOptModule.MpzCurrent.length2
					sdeg = DraOptModule.MpzCurrent.angle2
				End If
				
			' Only the seventh to ninth doubles are used: edeg, x2 and y2 go to xscale, yscale and
			' zrotate. x1 through sdeg are ignored in set mode and returned as 0 in get mode.
			Case 77 ' ●3Ｄビュー管理(2)
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.xscale = edeg
					DraOptModule.MpzCurrent.yscale = x2
					DraOptModule.MpzCurrent.zrotate = y2
				Else
					edeg = DraOptModule.MpzCurrent.xscale
					x2 = DraOptModule.MpzCurrent.yscale
					y2 = DraOptModule.MpzCurrent.zrotate
				End If
				
			' Besides the header, only the text travels, in the ts_Fontname slot.
			Case 78 ' ●ポイントピック、作画原点
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.text = ts_Fontname
				Else
					ts_Fontname = DraOptModule.MpzCurrent.text
				End If
			' Two points and two colour integers, with atrtype as rgb1 and paintmarker as rgb2.
			Case 79 ' 枠データセット
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.X12 = x1
					DraOptModule.MpzCurrent.Y12 = y1
					DraOptModule.MpzCurrent.X22 = h
					DraOptModule.MpzCurrent.Y22 = T
					DraOptModule.MpzCurrent.rgb1 = atrtype
					DraOptModule.MpzCurrent.rgb2 = paintmarker
				Else
					x1 = DraOptModule.MpzCurrent.X12
					y1 = DraOptModule.MpzCurrent.Y12
					h = DraOptModule.MpzCurrent.X22
					T = DraOptModule.MpzCurrent.Y22
					atrtype = DraOptModule.MpzCurrent.rgb1
					paintmarker = DraOptModule.MpzCurrent.rgb2
				End If
			' Four doubles go to s1arr1d, s2arr1d, s1arr2d and s2arr2d, in that order.
			Case 80
				If Getset_Renamed Then
					DraOptModule.MpzCurrent.s1arr1d = x1
					DraOptModule.MpzCurrent.s2arr1d = y1
					DraOptModule.MpzCurrent.s1arr2d = h
					DraOptModule.MpzCurrent.s2arr2d = T
				Else
					x1 = DraOptModule.MpzCurrent.s1arr1d
					y1 = DraOptModule.MpzCurrent.s2arr1d
					h = DraOptModule.MpzCurrent.s1arr2d
					T = DraOptModule.MpzCurrent.s2arr2d
				End If
				
			' End code. Nothing beyond the header is moved, so in get mode the handler receives
			' the header with every other slot at its start value.
			Case 254 ' 終了 データセットコード
				
			' Empty record. It behaves like code 254, and so does any dataId that has no Case,
			' since the Select simply finds no match.
			Case 255 ' 空データセット
				
		End Select
		
		' Get mode raises the event only after the Select, so the handler sees the slots the
		' selected case has just filled.
		If Not Getset_Renamed Then
			RaiseEvent DraGetSetData5(getset, n1, dataId, flag, layer, lcolor, ltype, lwidth, pageNo, ndata, Group, undo, dimension, atrtype, paintmarker, tp, lfillrgb, atrflag, ts_item, fvpyview, szgx, selmode, fogfar, ts_underline, ts_strikeout, ts_prepost, ts_dgsymbol, ts_decsymbol, ts_nodg, ts_nodec, iwork1, iwork2, iwork3, iwork4, iwork5, iwork6, iwork7, x1, y1, h, T, zrotate, sdeg, edeg, x2, y2, xr, yr, r, ts_katamuki, genten, zmax, dwork1, dwork2, dwork3, ts_Fontname, mtext, stext, ss)
			' Only get mode returns n1. Set mode keeps the -1 assigned at the start.
			GetSetData5 = n1
		End If
		
	End Function
End Class
