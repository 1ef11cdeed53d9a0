Option Strict Off
Option Explicit On
Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Writes key 1209 through DraSetLong; the Object return is always Nothing and only lets
    ''' callers use it as a function.
    ''' </summary>
    Friend Function VBSetPrintPointType(ByRef m_PrintPointType As Integer) As Object
        RaiseEvent DraSetLong(1209, m_PrintPointType)
        Return Nothing
    End Function

    ''' <summary>
    ''' The local starts at 0 and is filled by the DraGetInteger handler for key 1301, so with no
    ''' handler this returns 0.
    ''' </summary>
    Friend Function VBGetAutoBackUp() As Short
        Dim m_AutoBackUp As Short
        RaiseEvent DraGetInteger(1301, m_AutoBackUp)
        Return m_AutoBackUp
    End Function

    ''' <summary>
    ''' The argument is passed on ByRef, so a handler that writes to it also changes the caller's
    ''' variable.
    ''' </summary>
    Friend Function VBSetAutoBackUp(ByRef m_AutoBackUp As Short) As Object
        RaiseEvent DraSetInteger(1301, m_AutoBackUp)
        Return Nothing
    End Function
    ''' <summary>
    ''' Key 1302 must match VBSetAutoSave so that a value written there reads back here.
    ''' </summary>
    Friend Function VBGetAutoSave() As Short
        Dim m_AutoSave As Short
        RaiseEvent DraGetInteger(1302, m_AutoSave)
        Return m_AutoSave
    End Function

    Friend Function VBSetAutoSave(ByRef m_AutoSave As Short) As Object
        RaiseEvent DraSetInteger(1302, m_AutoSave)
        Return Nothing
    End Function
    ''' <summary>
    ''' Reads key 1303, the same key VBSetMakeThumbNailSaveAs writes.
    ''' </summary>
    Friend Function VBGetMakeThumbNailSaveAs() As Short
        Dim m_MakeThumbNailSaveAs As Short
        RaiseEvent DraGetInteger(1303, m_MakeThumbNailSaveAs)
        Return m_MakeThumbNailSaveAs
    End Function

    Friend Function VBSetMakeThumbNailSaveAs(ByRef m_MakeThumbNailSaveAs As Short) As Object
        RaiseEvent DraSetInteger(1303, m_MakeThumbNailSaveAs)
        Return Nothing
    End Function
    ''' <summary>
    ''' Key 1304 is shared with VBSetInitNoDoc; a default of 0 comes back if nothing answers the
    ''' event.
    ''' </summary>
    Friend Function VBGetInitNoDoc() As Short
        Dim m_InitNoDoc As Short
        RaiseEvent DraGetInteger(1304, m_InitNoDoc)
        Return m_InitNoDoc
    End Function

    Friend Function VBSetInitNoDoc(ByRef m_InitNoDoc As Short) As Object
        RaiseEvent DraSetInteger(1304, m_InitNoDoc)
        Return Nothing
    End Function
    ''' <summary>
    ''' Key 1305 pairs with VBSetInitMaximize below.
    ''' </summary>
    Friend Function VBGetInitMaximize() As Short
        Dim m_InitMaximize As Short
        RaiseEvent DraGetInteger(1305, m_InitMaximize)
        Return m_InitMaximize
    End Function

    Friend Function VBSetInitMaximize(ByRef m_InitMaximize As Short) As Object
        RaiseEvent DraSetInteger(1305, m_InitMaximize)
        Return Nothing
    End Function
    ''' <summary>
    ''' Key 1306 pairs with VBSetAutoLinkCheck below.
    ''' </summary>
    Friend Function VBGetAutoLinkCheck() As Short
        Dim m_AutoLinkCheck As Short
        RaiseEvent DraGetInteger(1306, m_AutoLinkCheck)
        Return m_AutoLinkCheck
    End Function

    Friend Function VBSetAutoLinkCheck(ByRef m_AutoLinkCheck As Short) As Object
        RaiseEvent DraSetInteger(1306, m_AutoLinkCheck)
        Return Nothing
    End Function
    ''' <summary>
    ''' Reads key 1307 through DraGet4 while the setter writes it through DraSetLong; both carry a
    ''' 32-bit Integer, so the same value round-trips.
    ''' </summary>
    Friend Function VBGetAutoSaveTime() As Integer
        Dim m_AutoSaveTime As Integer
        RaiseEvent DraGet4(1307, m_AutoSaveTime)
        Return m_AutoSaveTime
    End Function

    Friend Function VBSetAutoSaveTime(ByRef m_AutoSaveTime As Integer) As Object
        RaiseEvent DraSetLong(1307, m_AutoSaveTime)
        Return Nothing
    End Function
    ''' <summary>
    ''' Starting from "" hands the handler a non-Nothing string, and "" is returned if no handler
    ''' fills it.
    ''' </summary>
    Friend Function VBGetTmpPath() As String
        Dim m_TmpPath As String
        m_TmpPath = ""
        RaiseEvent DraGetString(1308, m_TmpPath)
        Return m_TmpPath
    End Function

    Friend Function VBSetTmpPath(ByRef m_TmpPath As String) As Object
        RaiseEvent DraSetString(1308, m_TmpPath)
        Return Nothing
    End Function
    ''' <summary>
    ''' Keys 1401 and 1402 cover the two copy settings; each getter/setter pair shares its key.
    ''' </summary>
    Friend Function VBGetCopyByPrint() As Short
        Dim m_CopyByPrint As Short
        RaiseEvent DraGetInteger(1401, m_CopyByPrint)
        Return m_CopyByPrint
    End Function

    Friend Function VBSetCopyByPrint(ByRef m_CopyByPrint As Short) As Object
        RaiseEvent DraSetInteger(1401, m_CopyByPrint)
        Return Nothing
    End Function
    ''' <summary>
    ''' Reads key 1402, written by VBSetCopyBlack.
    ''' </summary>
    Friend Function VBGetCopyBlack() As Short
        Dim m_CopyBlack As Short
        RaiseEvent DraGetInteger(1402, m_CopyBlack)
        Return m_CopyBlack
    End Function

    Friend Function VBSetCopyBlack(ByRef m_CopyBlack As Short) As Object
        RaiseEvent DraSetInteger(1402, m_CopyBlack)
        Return Nothing
    End Function
    ''' <summary>
    ''' Coordinates use the Double events: key 2001 for x and 2002 for y, each with a matching
    ''' setter.
    ''' </summary>
    Friend Function VBGetxOrg() As Double
        Dim m_xOrg As Double
        RaiseEvent DraGetDouble(2001, m_xOrg)
        Return m_xOrg
    End Function

    Friend Function VBSetxOrg(ByRef m_xOrg As Double) As Object
        RaiseEvent DraSetDouble(2001, m_xOrg)
        Return Nothing
    End Function
    Friend Function VBGetyOrg() As Double
        Dim m_yOrg As Double
        RaiseEvent DraGetDouble(2002, m_yOrg)
        Return m_yOrg
    End Function

    Friend Function VBSetyOrg(ByRef m_yOrg As Double) As Object
        RaiseEvent DraSetDouble(2002, m_yOrg)
        Return Nothing
    End Function
    ''' <summary>
    ''' Key 2101 pairs with VBSetDrawOrg.
    ''' </summary>
    Friend Function VBGetDrawOrg() As Short
        Dim m_DrawOrg As Short
        RaiseEvent DraGetInteger(2101, m_DrawOrg)
        Return m_DrawOrg
    End Function

    Friend Function VBSetDrawOrg(ByRef m_DrawOrg As Short) As Object
        RaiseEvent DraSetInteger(2101, m_DrawOrg)
        Return Nothing
    End Function
    ''' <summary>
    ''' Reads key 2103, which is the key VBSetDrawWaku writes, so these two form a pair despite
    ''' their different names.
    ''' </summary>
    Friend Function GetDrawFrame() As Short
        Dim m_DrawWaku As Short
        RaiseEvent DraGetInteger(2103, m_DrawWaku)
        Return m_DrawWaku
    End Function

    Friend Function VBSetDrawWaku(ByRef m_DrawWaku As Short) As Object
        RaiseEvent DraSetInteger(2103, m_DrawWaku)
        Return Nothing
    End Function
    ''' <summary>
    ''' The three dump methods differ only in the selector passed to DraDumpData: 0 here, 1 for the
    ''' WBZ dump and 2 for the GCIN drag dump.
    ''' </summary>
    Friend Function DumpMpzData() As Object
        Dim n As Integer
        n = 0
        RaiseEvent DraDumpData(n)
        Return Nothing
    End Function

    Friend Function DumpWbzData() As Object
        Dim n As Integer
        n = 1
        RaiseEvent DraDumpData(n)
        Return Nothing
    End Function

    Friend Function VBDumpGCINDrag() As Object
        Dim n As Integer
        n = 2
        RaiseEvent DraDumpData(n)
        Return Nothing
    End Function

    ''' <summary>
    ''' All four corners and Mode go ByRef, so the handler may adjust them in the caller's
    ''' variables; Mode defaults to 0.
    ''' </summary>
    Friend Function VBSelectObject(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, Optional ByRef Mode As Integer = 0) As Object
        RaiseEvent DraSelectObject(X1, Y1, X2, Y2, Mode)
        Return Nothing
    End Function

    ''' <summary>
    ''' The point in x and y and the outputs px and py are ByRef; dgl is filled only in a local and
    ''' is discarded when the method returns. WakuIgnore defaults to 0.
    ''' </summary>
    Friend Function VBSearchSnap(ByRef x As Double, ByRef y As Double, ByRef px As Double, ByRef py As Double, Optional ByRef WakuIgnore As Short = 0) As Object
        Dim dgl As Double
        RaiseEvent DraSearchSnap(x, y, px, py, dgl, WakuIgnore)
        Return Nothing
    End Function

    ''' <summary>
    ''' Sends window message code 1050 with both parameters 0; the two methods below differ only in
    ''' their codes, 1047 and 1039.
    ''' </summary>
    Friend Function VBDisplaySelect() As Object
        RaiseEvent DraWndSendMessage(1050, 0, 0)
        Return Nothing
    End Function

    Friend Function VBDisplaySnap() As Object
        RaiseEvent DraWndSendMessage(1047, 0, 0)
        Return Nothing
    End Function

    Friend Function VBDisplayPoint() As Object
        RaiseEvent DraWndSendMessage(1039, 0, 0)
        Return Nothing
    End Function

    ''' <summary>
    ''' The Boolean is turned into a Short 1 or 0 because the event takes a number; leaving
    ''' bAddToMRU out sends 0.
    ''' </summary>
    Friend Function VBSetPathName(ByRef pathName As String, Optional ByRef bAddToMRU As Boolean = False) As Object
        Dim nAddToMRU As Short
        If bAddToMRU = True Then
            nAddToMRU = 1
        Else
            nAddToMRU = 0
        End If

        RaiseEvent DraSetPathName(pathName, nAddToMRU)
        Return Nothing
    End Function

    ''' <summary>
    ''' bDraw becomes 1 or 0 for the event. ret starts at 0, and only an exact 1 written back gives
    ''' True, so any other value, or no handler at all, gives False.
    ''' </summary>
    Friend Function VBSelectWindow(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, Optional ByRef Mode As Integer = 0, Optional ByRef bDraw As Boolean = True) As Boolean
        Dim nbDraw As Integer
        Dim ret As Integer
        If bDraw = True Then
            nbDraw = 1
        Else
            nbDraw = 0
        End If
        RaiseEvent DraSelectWindow(X1, Y1, X2, Y2, Mode, nbDraw, ret)
        If ret = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same flow as VBSelectWindow, with DraSelectCross instead of DraSelectWindow.
    ''' </summary>
    Friend Function VBSelectCross(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, Optional ByRef Mode As Integer = 0, Optional ByRef bDraw As Boolean = True) As Boolean
        Dim nbDraw As Integer
        Dim ret As Integer
        If bDraw = True Then
            nbDraw = 1
        Else
            nbDraw = 0
        End If
        RaiseEvent DraSelectCross(X1, Y1, X2, Y2, Mode, nbDraw, ret)
        If ret = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same flow again, raising DraSelectCrossLine; only a returned 1 means True.
    ''' </summary>
    Friend Function VBSelectCrossLine(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, Optional ByRef Mode As Integer = 0, Optional ByRef bDraw As Boolean = True) As Boolean
        Dim nbDraw As Integer
        Dim ret As Integer
        If bDraw = True Then
            nbDraw = 1
        Else
            nbDraw = 0
        End If
        RaiseEvent DraSelectCrossLine(X1, Y1, X2, Y2, Mode, nbDraw, ret)
        If ret = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Marks objects by an attribute mode/value pair; bDraw defaults to True and is sent as 1, and
    ''' no result comes back.
    ''' </summary>
    Friend Function VBSetSelectFlagByAttrib(ByRef AtrMode As Integer, ByRef AtrValue As Integer, Optional ByRef Mode As Integer = 0, Optional ByRef bDraw As Boolean = True) As Object
        Dim nbDraw As Integer
        If bDraw = True Then
            nbDraw = 1
        Else
            nbDraw = 0
        End If

        RaiseEvent DraSetSelectFlagByAttrib(AtrMode, AtrValue, Mode, nbDraw)
        Return Nothing
    End Function

    ''' <summary>
    ''' nret stays 0 unless the handler sets it. nStart is ByRef, so the handler may also move the
    ''' caller's start position.
    ''' </summary>
    Friend Function VBSearchTextDimAtr(ByRef dimno As Integer, ByRef nStart As Integer) As Integer
        Dim nret As Integer
        RaiseEvent DraSearchTextDimAtr(dimno, nStart, nret)
        Return nret
    End Function

    ''' <summary>
    ''' Same contract as VBSearchTextDimAtr, through the entity search event.
    ''' </summary>
    Friend Function VBSearchEntityDimAtr(ByRef dimno As Integer, ByRef nStart As Integer) As Integer
        Dim nret As Integer
        RaiseEvent DraSearchEntityDimAtr(dimno, nStart, nret)
        Return nret
    End Function

    ''' <summary>
    ''' Applies one attribute mode/value pair to the current selection; the WBZ variant below does
    ''' the same through its own event.
    ''' </summary>
    Friend Function VBChangeSelectedAtr(ByRef AtrMode As Integer, ByRef AtrValue As Integer) As Object
        RaiseEvent DraChangeSelectedAtr(AtrMode, AtrValue)
        Return Nothing
    End Function

    Friend Function VBChangeSelectedAtrWBZ(ByRef AtrMode As Integer, ByRef AtrValue As Integer) As Object
        RaiseEvent DraChangeSelectedAtrWBZ(AtrMode, AtrValue)
        Return Nothing
    End Function

    ''' <summary>
    ''' Copies the twelve attribute fields from MpzCurrent into locals before raising. Because the
    ''' event gets the locals, anything the handler writes back is lost and MpzCurrent stays
    ''' unchanged.
    ''' </summary>
    Friend Function VBSetAttribute(ByRef n As Integer) As Object
        Dim id, flag, layer, segment, color, ltype, width, page, ndata, Group, undo, dimension As Integer

        With MpzCurrent
            id = .id
            flag = .flag
            layer = .layer
            segment = .segment
            color = .color
            ltype = .ltype
            width = .width
            page = .page
            ndata = .ndata
            Group = .Group
            undo = .undo
            dimension = .dimension
        End With
        ' The argument order here must match the order in the event declaration, since every field
        ' is an Integer and a swap would not be caught at compile time.
        RaiseEvent DraSetAttribute(n, id, flag, layer, segment, color, ltype, width, page, ndata, Group, undo, dimension)
        Return Nothing
    End Function

    ''' <summary>
    ''' The reverse of VBSetAttribute: the locals start at 0, the handler fills them, and all twelve
    ''' are then copied into MpzCurrent without any check. With no handler, every one of these
    ''' MpzCurrent fields becomes 0.
    ''' </summary>
    Friend Function VBGetAttribute(ByRef n As Integer) As Object
        Dim id, flag, layer, segment, color, ltype, width, page, ndata, Group, undo, dimension As Integer

        RaiseEvent DraGetAttribute(n, id, flag, layer, segment, color, ltype, width, page, ndata, Group, undo, dimension)
        MpzCurrent.id = id
        MpzCurrent.flag = flag
        MpzCurrent.layer = layer
        MpzCurrent.segment = segment
        MpzCurrent.color = color
        MpzCurrent.ltype = ltype
        MpzCurrent.width = width
        MpzCurrent.page = page
        MpzCurrent.ndata = ndata
        MpzCurrent.Group = Group
        MpzCurrent.undo = undo
        MpzCurrent.dimension = dimension

        Return Nothing
    End Function

    ''' <summary>
    ''' WBZ counterpart of VBSetAttribute, with the same field order; only the raised event differs.
    ''' </summary>
    Friend Function VBSetAttributeWBZ(ByRef n As Integer) As Object
        Dim id, flag, layer, segment, color, ltype, width, page, ndata, Group, undo, dimension As Integer

        With MpzCurrent
            id = .id
            flag = .flag
            layer = .layer
            segment = .segment
            color = .color
            ltype = .ltype
            width = .width
            page = .page
            ndata = .ndata
            Group = .Group
            undo = .undo
            dimension = .dimension
        End With
        RaiseEvent DraSetAttributeWBZ(n, id, flag, layer, segment, color, ltype, width, page, ndata, Group, undo, dimension)
        Return Nothing
    End Function

    ''' <summary>
    ''' WBZ counterpart of VBGetAttribute; it overwrites the same twelve MpzCurrent fields in the
    ''' same way.
    ''' </summary>
    Friend Function VBGetAttributeWBZ(ByRef n As Integer) As Object
        Dim id, flag, layer, segment, color, ltype, width, page, ndata, Group, undo, dimension As Integer

        RaiseEvent DraGetAttributeWBZ(n, id, flag, layer, segment, color, ltype, width, page, ndata, Group, undo, dimension)
        MpzCurrent.id = id
        MpzCurrent.flag = flag
        MpzCurrent.layer = layer
        MpzCurrent.segment = segment
        MpzCurrent.color = color
        MpzCurrent.ltype = ltype
        MpzCurrent.width = width
        MpzCurrent.page = page
        MpzCurrent.ndata = ndata
        MpzCurrent.Group = Group
        MpzCurrent.undo = undo
        MpzCurrent.dimension = dimension

        Return Nothing
    End Function

    ''' <summary>
    ''' Hands command 4 with item n to GetSetData5; VBChangeDataWBZ sends 5 instead.
    ''' </summary>
    Friend Function VBChangeData(ByRef n As Integer) As Object
        Dim nCommand As Integer
        nCommand = 4
        GetSetData5(nCommand, n)
        Return Nothing
    End Function


    Friend Function VBChangeDataWBZ(ByRef n As Integer) As Object
        Dim nCommand As Integer
        nCommand = 5
        GetSetData5(nCommand, n)
        Return Nothing

    End Function

    ''' <summary>
    ''' Packs every field of MpzCurrent into locals and raises one full-record change event for item
    ''' n, choosing the WBZ or plain event by IsWBZ. The generic dValue, nValue and cx/cy slots
    ''' carry different fields depending on id.
    ''' </summary>
    Private Function ChageDraData(ByRef n As Integer, ByRef IsWBZ As Boolean) As Object

        With MpzCurrent
            Dim id As Integer
            Dim flag As Integer
            Dim layer As Integer
            Dim segment As Integer
            Dim color As Integer
            Dim ltype As Integer
            Dim width As Integer
            Dim page As Integer
            Dim ndata As Integer
            Dim Group As Integer
            Dim undo As Integer
            Dim dimension As Integer
            Dim dataX1 As Double
            Dim dataY1 As Double
            Dim x2 As Double
            Dim y2 As Double
            Dim h As Double
            Dim T As Double
            Dim r As Double
            Dim sdeg As Double
            Dim edeg As Double
            Dim fillcolor As Integer
            Dim fillrgb As Integer
            Dim text As String
            Dim style As Short
            Dim genten As Short
            Dim kaiten As Double
            Dim cx1 As Double
            Dim cy1 As Double
            Dim cx2 As Double
            Dim cy2 As Double
            Dim dValue1 As Double
            Dim dValue2 As Double
            Dim dValue3 As Double
            Dim dValue4 As Double
            Dim dValue5 As Double
            Dim nValue1 As Short
            Dim nValue2 As Short
            Dim nValue3 As Short
            Dim nValue4 As Short
            Dim nValue5 As Short
            Dim nValue6 As Short
            Dim ts_charset As Short
            Dim ts_family As Short
            Dim ts_italic As Short
            Dim ts_bold As Short
            Dim ts_underline As Short
            Dim ts_strikeout As Short
            Dim ts_unit As Short
            Dim ts_unitdisp As Short
            Dim ts_item As Short
            Dim ts_hi5 As Short
            Dim ts_textflag As Short
            Dim ts_dgsymbol As Short
            Dim ts_decsymbol As Short
            Dim ts_nodg As Short
            Dim ts_nodec As Short
            Dim ts_Fontname As String = ""

            ' The attribute header is copied the same way for every data type.
            id = .id
            flag = .flag
            layer = .layer
            segment = .segment
            color = .color
            ltype = .ltype
            width = .width
            page = .page
            ndata = .ndata
            Group = .Group
            undo = .undo
            dimension = .dimension

            ' Geometry, fill, text and rotation fields are copied for all types, whatever id is.
            dataX1 = .X12 : dataY1 = .Y12 : x2 = .X22 : y2 = .Y22 : h = .Height2 : T = .Tilt : r = .Radius : sdeg = .sdeg : edeg = .edeg : fillcolor = .fillcolor : fillrgb = .fillrgb : text = .text : style = .style : genten = .genten : kaiten = .kaiten
            ' For text types DP_T and DP_TS, dValue1–5 and nValue1–6 carry text-style values, and
            ' only this branch fills the separate ts_* locals. For other types those locals stay 0
            ' and ts_Fontname stays "".
            If id = enumDraDataType.DP_T Or id = enumDraDataType.DP_TS Then
                dValue1 = .ts_takasa
                dValue2 = .ts_haba
                dValue3 = .ts_kankaku
                dValue4 = .ts_katamuki
                dValue5 = .ts_pitch
                nValue1 = .ts_fonttype
                nValue2 = .ts_rectflag
                nValue3 = .ts_pitchflag
                nValue4 = .ts_pointflag
                nValue5 = .ts_scaleflag
                nValue6 = .ts_tateflag
                ts_charset = .ts_charset
                ts_family = .ts_family
                ts_italic = .ts_italic
                ts_bold = .ts_bold
                ts_underline = .ts_underline
                ts_strikeout = .ts_strikeout
                ts_unit = .ts_unit
                ts_unitdisp = .ts_unitdisp
                ts_item = .ts_item
                ts_hi5 = .ts_hi5
                ts_textflag = .ts_textflag
                ts_dgsymbol = .ts_dgsymbol
                ts_decsymbol = .ts_decsymbol
                ts_nodg = .ts_nodg
                ts_nodec = .ts_nodec
                ts_Fontname = .ts_Fontname
                cx1 = .cx1 : cy1 = .cy1 : cx2 = .cx2 : cy2 = .cy2
            Else
                ' For non-text types dValue1 and dValue2 carry z1 and z2, and dValue5 is never
                ' set, so it goes out as 0.
                dValue1 = .z1 : dValue2 = .z2
                ' When id is 49, the four cx/cy slots carry the camera focus, head, pitch and bank
                ' values, and dValue3/dValue4 stay 0.
                If id = 49 Then
                    cx1 = .cameraFocus
                    cy1 = .cameraHead
                    cx2 = .cameraPitch
                    cy2 = .cameraBank
                Else
                    ' For every other non-text id the slots carry the real control points, and
                    ' dValue3/dValue4 carry cz1/cz2.
                    cx1 = .cx1 : cy1 = .cy1 : cx2 = .cx2 : cy2 = .cy2
                    dValue3 = .cz1 : dValue4 = .cz2
                End If

                ' For non-text types the six short slots carry atrid, atrflag, ndivide, refno,
                ' nHole and atrtype, in that order.
                nValue1 = .atrid : nValue2 = .atrflag : nValue3 = .ndivide : nValue4 = .refno : nValue5 = .nHole : nValue6 = .atrtype
            End If

            ' Both events take the same argument list in the same order, so a change to one call
            ' has to be made to the other as well.
            If IsWBZ = True Then
                RaiseEvent DraChangeDataWBZ(n, id, flag, layer, segment, color, ltype, width, page, ndata, Group, undo, dimension, dataX1, dataY1, x2, y2, h, T, r, sdeg, edeg, fillcolor, fillrgb, text, style, genten, cx1, cy1, cx2, cy2, kaiten, dValue1, dValue2, dValue3, dValue4, dValue5, nValue1, nValue2, nValue3, nValue4, nValue5, nValue6, _
                                            ts_charset, ts_family, ts_italic, ts_bold, ts_underline, ts_strikeout, ts_unit, ts_unitdisp, ts_item, ts_hi5, ts_textflag, ts_dgsymbol, ts_decsymbol, ts_nodg, ts_nodec, ts_Fontname)
            Else
                RaiseEvent DraChangeData(n, id, flag, layer, segment, color, ltype, width, page, ndata, Group, undo, dimension, dataX1, dataY1, x2, y2, h, T, r, sdeg, edeg, fillcolor, fillrgb, text, style, genten, cx1, cy1, cx2, cy2, kaiten, dValue1, dValue2, dValue3, dValue4, dValue5, nValue1, nValue2, nValue3, nValue4, nValue5, nValue6, _
                                            ts_charset, ts_family, ts_italic, ts_bold, ts_underline, ts_strikeout, ts_unit, ts_unitdisp, ts_item, ts_hi5, ts_textflag, ts_dgsymbol, ts_decsymbol, ts_nodg, ts_nodec, ts_Fontname)
            End If
            Return Nothing
        End With
    End Function

    ''' <summary>
    ''' nfind stays 0 unless the handler reports a match; nStart is ByRef, so the handler may update
    ''' it.
    ''' </summary>
    Friend Function VBSearchByAttrib(ByRef AtrMode As Integer, ByRef AtrValue As Integer, ByRef nStart As Integer) As Integer
        Dim nfind As Integer
        RaiseEvent DraSearchByAttrib(AtrMode, AtrValue, nStart, nfind)
        Return nfind
    End Function
    Friend Function VBSearchByAttribWBZ(ByRef AtrMode As Integer, ByRef AtrValue As Integer, ByRef nStart As Integer) As Integer
        Dim nfind As Integer
        RaiseEvent DraSearchByAttribWBZ(AtrMode, AtrValue, nStart, nfind)
        Return nfind
    End Function

    ''' <summary>
    ''' Segment and data-count criteria are always sent as -1 and cannot be set by callers; AtrDim
    ''' also defaults to -1. The event's order differs from this method's parameters, with segment
    ''' before layer and ndata right after layer.
    ''' </summary>
    Friend Function VBSearchByMultiAttrib(ByRef nStart As Integer, ByRef atrid As Integer, ByRef atrlayer As Integer, ByRef AtrColor As Integer, ByRef AtrLtype As Integer, ByRef AtrWidth As Integer, ByRef AtrPage As Integer, ByRef AtrGroup As Integer, Optional ByRef AtrDim As Integer = -1) As Integer
        Dim AtrSegment As Integer = -1
        Dim AtrNData As Integer = -1
        Dim nfind As Integer

        RaiseEvent DraSearchByMultiAttrib(nStart, atrid, AtrSegment, atrlayer, AtrNData, AtrColor, AtrLtype, AtrWidth, AtrPage, AtrGroup, AtrDim, nfind)
        Return nfind
    End Function
    ''' <summary>
    ''' WBZ version with the same fixed -1 criteria and the same argument order.
    ''' </summary>
    Friend Function VBSearchByMultiAttribWBZ(ByRef nStart As Integer, ByRef atrid As Integer, ByRef atrlayer As Integer, ByRef AtrColor As Integer, ByRef AtrLtype As Integer, ByRef AtrWidth As Integer, ByRef AtrPage As Integer, ByRef AtrGroup As Integer, Optional ByRef AtrDim As Integer = -1) As Integer
        Dim AtrSegment As Integer = -1
        Dim AtrNData As Integer = -1
        Dim nfind As Integer

        RaiseEvent DraSearchByMultiAttribWBZ(nStart, atrid, AtrSegment, atrlayer, AtrNData, AtrColor, AtrLtype, AtrWidth, AtrPage, AtrGroup, AtrDim, nfind)
        Return nfind
    End Function

    ''' <summary>
    ''' text starts as a long run of spaces, giving the handler a filled buffer to write into. It is
    ''' returned exactly as the handler leaves it, with no trimming, so unused positions keep their
    ''' spaces.
    ''' </summary>
    Friend Function VBSetDimentionText(ByRef value As Double, ByRef bRound As Boolean, ByRef bComma As Boolean, ByRef bHideZero As Boolean, ByRef nodec As Integer, ByRef unit As Integer) As String
        Dim text As String
        text = "                                                                               "

        ' Each Boolean option is turned into 1 or 0 for the event, in the same way for rounding,
        ' commas and hiding zeros.
        Dim nRound As Integer
        If bRound Then
            nRound = 1
        Else
            nRound = 0
        End If

        Dim nComma As Integer
        If bComma Then
            nComma = 1
        Else
            nComma = 0
        End If

        Dim nHideZero As Integer
        If bHideZero Then
            nHideZero = 1
        Else
            nHideZero = 0
        End If

        RaiseEvent DraSetDimentionText(value, nRound, nComma, nHideZero, nodec, unit, text)
        Return text

    End Function

    ''' <summary>
    ''' z defaults to 0 for 2-D callers; all three values go ByRef.
    ''' </summary>
    Friend Function VBSetLP(ByRef x As Double, ByRef y As Double, Optional ByRef z As Double = 0#) As Object
        RaiseEvent DraSetLP(x, y, z)
        Return Nothing
    End Function

    ''' <summary>
    ''' bShow is sent as 1 or 0.
    ''' </summary>
    Friend Function VBShowPopupMenu(ByRef bShow As Boolean) As Object
        Dim nShow As Integer
        If bShow = True Then
            nShow = 1
        Else
            nShow = 0
        End If
        RaiseEvent DraShowPopupMenu(nShow)
        Return Nothing
    End Function


    ''' <summary>
    ''' Reads key 1501, starting from "" so "" comes back when no handler answers.
    ''' </summary>
    Friend Function VBGetFileComment() As String
        Dim m_FileComment As String
        m_FileComment = ""
        RaiseEvent DraGetString(1501, m_FileComment)
        Return m_FileComment
    End Function

    ''' <summary>
    ''' Writes key 1501 despite its parameter name, so this pairs with VBGetFileComment and not with
    ''' the temporary-path key 1308.
    ''' </summary>
    Friend Function VBSetFileComment(ByRef m_TmpPath As String) As Object
        RaiseEvent DraSetString(1501, m_TmpPath)
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads key 3001 through DraGet4; the result is 0 if no handler sets it.
    ''' </summary>
    Friend Function VBGetNdata() As Integer
        Dim m_Ndata As Integer
        RaiseEvent DraGet4(3001, m_Ndata)
        Return m_Ndata
    End Function

    ''' <summary>
    ''' Raises DraPackDataWBZ with no arguments and passes back no result.
    ''' </summary>
    Friend Function VBPackDataWBZ() As Object
        RaiseEvent DraPackDataWBZ()
        Return Nothing
    End Function

End Class
