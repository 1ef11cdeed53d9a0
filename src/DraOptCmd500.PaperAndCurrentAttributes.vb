' Exposes paper and plot settings, the current drawing attributes, layer state and element data to
' Friend callers by raising one event per operation; no value is stored in these members, so each
' one holds whatever the event handlers supply or keep. Getters declare a local at its type
' default, raise the matching DraGet event with that local by reference, and return what the
' handler wrote back. Setters raise the matching DraSet event and return Nothing. Flags cross the
' event boundary as Short 1 or 0, and on the way back only 1 counts as true. GetSetGetData unpacks
' a generic element record from DraGetSetData into MpzCurrent according to its id, while
' GetSetAddData first passes the same argument set through SetDataGlobal and then raises the
' event.
Partial Public Class DraOptCmd500
    Inherits UserControl
    Implements DraOptCmd500Method

    ''' <summary>
    ''' Setters like this one have no As clause, so they return Object, and the value is always
    ''' Nothing; any effect comes only from the DraSetIdleSel handler.
    ''' </summary>
    Friend Function VBSetIdleSel(ByRef m_IdleSel As Short)
        RaiseEvent DraSetIdleSel(m_IdleSel)
        Return Nothing
    End Function
    ''' <summary>
    ''' The result comes back only if the handler writes into rb by reference; with no handler
    ''' attached, RaiseEvent does nothing and rb stays at its default of 0. Every getter of this
    ''' shape in the class behaves the same way.
    ''' </summary>
    Friend Function VBGetRButtonPMenu() As Short
        Dim rb As Short
        RaiseEvent DraGetRButtonPMenu(rb)
        Return rb
    End Function

    Friend Function VBSetRButtonPMenu(ByRef m_RButtonPMenu As Short)
        RaiseEvent DraSetRButtonPMenu(m_RButtonPMenu)
        Return Nothing
    End Function

    Friend Function VBGetMSelectInCmd() As Short
        Dim rb As Short
        RaiseEvent DraGetMSelectInCmd(rb)
        Return rb
    End Function

    Friend Function VBSetMSelectInCmd(ByRef m_MSelectInCmd As Short)
        RaiseEvent DraSetMSelectInCmd(m_MSelectInCmd)
        Return Nothing
    End Function

    Friend Function VBGetKeepSel() As Short
        Dim rb As Short
        RaiseEvent DraGetKeepSel(rb)
        Return rb
    End Function

    Friend Function VBSetKeepSel(ByRef m_KeepSel As Short)
        RaiseEvent DraSetKeepSel(m_KeepSel)
        Return Nothing
    End Function

    ''' <summary>
    ''' Only exactly 1 yields True; 0, 2 and -1 yield False, and so does the 0 left in place when no
    ''' handler is attached.
    ''' </summary>
    Friend Function VBGetHighLight() As Boolean
        Dim wHighLight As Short
        RaiseEvent DraGetHighLight(wHighLight)
        If (wHighLight = 1) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Takes the raw Short rather than a Boolean, while VBGetHighLight maps what it receives to
    ''' Boolean; passing 1 matches the value that getter treats as True.
    ''' </summary>
    Friend Function VBSetHighLight(ByRef m_HighLight As Short)
        RaiseEvent DraSetHighLight(m_HighLight)
        Return Nothing
    End Function

    ''' <summary>
    ''' InitDrawing starts as an empty string, so with no handler attached the caller gets "" rather
    ''' than Nothing.
    ''' </summary>
    Friend Function VBGetInitDrawing() As String
        Dim InitDrawing As String = ""
        RaiseEvent DraGetInitDrawing(InitDrawing)
        Return InitDrawing
    End Function

    Friend Function VBSetInitDrawing(ByRef m_InitDrawing As String)
        RaiseEvent DraSetInitDrawing(m_InitDrawing)
        Return Nothing
    End Function

    Friend Function VBGetSelectType() As Integer
        Dim rb As Integer
        RaiseEvent DraGetSelectType(rb)
        Return rb
    End Function

    Friend Function VBSetSelectType(ByRef m_SelectType As Integer)
        RaiseEvent DraSetSelectType(m_SelectType)
        Return Nothing
    End Function

    ''' <summary>
    ''' The four corner values come back through the caller's own ByRef parameters, which go
    ''' straight to DraGetSelectXY, so this relies on the handler writing through them; the function
    ''' result itself is Nothing.
    ''' </summary>
    Friend Function VBGetSelectXY(ByRef m_SelectX1 As Double, ByRef m_SelectY1 As Double, ByRef m_SelectX2 As Double, ByRef m_SelectY2 As Double)
        RaiseEvent DraGetSelectXY(m_SelectX1, m_SelectY1, m_SelectX2, m_SelectY2)
        Return Nothing
    End Function

    Friend Function VBSetSelectXY(ByRef m_SelectX1 As Double, ByRef m_SelectY1 As Double, ByRef m_SelectX2 As Double, ByRef m_SelectY2 As Double)
        RaiseEvent DraSetSelectXY(m_SelectX1, m_SelectY1, m_SelectX2, m_SelectY2)
        Return Nothing
    End Function

    Friend Function VBGetPlotScale() As Double
        Dim rb As Double
        RaiseEvent DraGetPlotScale(rb)
        Return rb
    End Function

    Friend Function VBSetPlotScale(ByRef m_PlotScale As Double)
        RaiseEvent DraSetPlotScale(m_PlotScale)
        Return Nothing
    End Function

    Friend Function VBGetPaperType() As Integer
        Dim rb As Integer
        RaiseEvent DraGetPaperType(rb)
        Return rb
    End Function

    Friend Function VBSetPaperType(ByRef m_PaperType As Integer)
        RaiseEvent DraSetPaperType(m_PaperType)
        Return Nothing
    End Function

    Friend Function VBGetPaperDirection() As Integer
        Dim rb As Integer
        RaiseEvent DraGetPaperDirection(rb)
        Return rb
    End Function

    Friend Function VBSetPaperDirection(ByRef m_PaperDirection As Integer)
        RaiseEvent DraSetPaperDirection(m_PaperDirection)
        Return Nothing
    End Function

    ''' <summary>
    ''' Like VBGetSelectXY, the X and Y sizes return through the ByRef arguments and not through the
    ''' return value.
    ''' </summary>
    Friend Function VBGetPaperSize(ByRef m_PaperSizeX As Double, ByRef m_PaperSizeY As Double)
        RaiseEvent DraGetPaperSize(m_PaperSizeX, m_PaperSizeY)
        Return Nothing
    End Function

    Friend Function VBSetPaperSize(ByRef m_PaperSizeX As Double, ByRef m_PaperSizeY As Double)
        RaiseEvent DraSetPaperSize(m_PaperSizeX, m_PaperSizeY)
        Return Nothing
    End Function

    ''' <summary>
    ''' The origin is returned through the ByRef pair in the same way as the paper size.
    ''' </summary>
    Friend Function VBGetPaperOrg(ByRef m_PaperOrgX As Double, ByRef m_PaperOrgY As Double)
        RaiseEvent DraGetPaperOrg(m_PaperOrgX, m_PaperOrgY)
        Return Nothing
    End Function

    Friend Function VBSetPaperOrg(ByRef m_PaperOrgX As Double, ByRef m_PaperOrgY As Double)
        RaiseEvent DraSetPaperOrg(m_PaperOrgX, m_PaperOrgY)
        Return Nothing
    End Function

    Friend Function VBGetPlotFactor() As Double
        Dim rb As Double
        RaiseEvent DraGetPlotFactor(rb)
        Return rb
    End Function

    Friend Function VBSetPlotFactor(ByRef m_PlotFactor As Double)
        RaiseEvent DraSetPlotFactor(m_PlotFactor)
        Return Nothing
    End Function

    Friend Function VBGetWakuStyle() As Integer
        Dim rb As Integer
        RaiseEvent DraGetWakuStyle(rb)
        Return rb
    End Function

    Friend Function VBSetWakuStyle(ByRef m_WakuStyle As Integer)
        RaiseEvent DraSetWakuStyle(m_WakuStyle)
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the value behind DraGetWakuWidth; its setter counterpart is VBSetWakuWidth even though
    ''' the names do not match.
    ''' </summary>
    Friend Function GetFrameWidth() As Integer
        Dim rb As Integer
        RaiseEvent DraGetWakuWidth(rb)
        Return rb
    End Function

    Friend Function VBSetWakuWidth(ByRef m_WakuWidth As Integer)
        RaiseEvent DraSetWakuWidth(m_WakuWidth)
        Return Nothing
    End Function

    Friend Function VBGetWakuColor() As Integer
        Dim rb As Integer
        RaiseEvent DraGetWakuColor(rb)
        ' The mask keeps the low 24 bits and clears the top byte, so the result is never negative;
        ' for example, &H12345678 becomes &H345678, and -1 becomes &HFFFFFF (16777215).
        rb = (rb And &HFFFFFF)
        Return rb
    End Function

    ''' <summary>
    ''' The value is sent without masking, so a top byte set by the caller reaches the handler, even
    ''' though VBGetWakuColor strips that byte from what it reads.
    ''' </summary>
    Friend Function VBSetWakuColor(ByRef m_WakuColor As Integer)
        RaiseEvent DraSetWakuColor(m_WakuColor)

        Return Nothing
    End Function

    ''' <summary>
    ''' The current-attribute accessors from here on follow the same pairing: each Get raises a
    ''' DraGetC event with a zero-initialised local, and each Set forwards its argument unchanged.
    ''' </summary>
    Friend Function VBGetCLayer() As Integer
        Dim rb As Integer
        RaiseEvent DraGetCLayer(rb)
        Return rb
    End Function
    Friend Function VBSetCLayer(ByRef layer As Integer)
        RaiseEvent DraSetCLayer(layer)
        Return Nothing
    End Function
    Friend Function VBGetCColor() As Integer
        Dim rb As Integer
        RaiseEvent DraGetCColor(rb)
        Return rb
    End Function
    Friend Function VBSetCColor(ByRef color As Integer)
        RaiseEvent DraSetCColor(color)
        Return Nothing
    End Function
    Friend Function VBGetCLType() As Integer
        Dim rb As Integer
        RaiseEvent DraGetCLType(rb)
        Return rb
    End Function
    Friend Function VBSetCLType(ByRef ltype As Integer)
        RaiseEvent DraSetCLType(ltype)
        Return Nothing
    End Function
    ''' <summary>
    ''' Paired with VBSetCWidth and read through DraGetCWidth.
    ''' </summary>
    Friend Function GetCurrentWidth() As Integer
        Dim rb As Integer
        RaiseEvent DraGetCWidth(rb)
        Return rb
    End Function
    Friend Function VBSetCWidth(ByRef width As Integer)
        RaiseEvent DraSetCWidth(width)
        Return Nothing
    End Function
    Friend Function VBGetCGroup() As Integer
        Dim rb As Integer
        RaiseEvent DraGetCGroup(rb)
        Return rb
    End Function
    Friend Function VBSetCGroup(ByRef Group As Integer)
        RaiseEvent DraSetCGroup(Group)
        Return Nothing
    End Function
    Friend Function VBGetCSegment() As Integer
        Dim rb As Integer
        RaiseEvent DraGetCSegment(rb)
        Return rb
    End Function
    Friend Function VBSetCSegment(ByRef seg As Integer)
        RaiseEvent DraSetCSegment(seg)
        Return Nothing
    End Function
    Friend Function VBGetCHeight() As Double
        Dim rb As Double
        RaiseEvent DraGetCHeight(rb)
        Return rb
    End Function
    Friend Function VBSetCHeight(ByRef Height As Double)
        RaiseEvent DraSetCHeight(Height)
        Return Nothing
    End Function
    Friend Function VBGetCThickness() As Double
        Dim rb As Double
        RaiseEvent DraGetCThickness(rb)
        Return rb
    End Function
    Friend Function VBSetCThickness(ByRef thick As Double)
        RaiseEvent DraSetCThickness(thick)
        Return Nothing
    End Function
    Friend Function VBGetCFillColor() As Integer
        Dim rb As Integer
        RaiseEvent DraGetCFillColor(rb)
        Return rb
    End Function
    Friend Function VBSetCFillColor(ByRef cFillColor As Integer)
        RaiseEvent DraSetCFillColor(cFillColor)
        Return Nothing
    End Function
    ''' <summary>
    ''' Paired with VBSetCFillRGB; unlike VBGetWakuColor, the value is returned without masking.
    ''' </summary>
    Friend Function GetCurrentFillRgb() As Integer
        Dim rb As Integer
        RaiseEvent DraGetCFillRGB(rb)
        Return rb
    End Function
    Friend Function VBSetCFillRGB(ByRef cFillRGB As Integer)
        RaiseEvent DraSetCFillRGB(cFillRGB)
        Return Nothing
    End Function
    ''' <summary>
    ''' Disp is turned into Short 1 or 0 because the event carries the flag as a number; OnOff is
    ''' forwarded as given.
    ''' </summary>
    Friend Function VBAllLayer(ByRef OnOff As Integer, ByRef Disp As Boolean)
        Dim d As Short
        If (Disp) Then
            d = 1
        Else
            d = 0
        End If
        RaiseEvent DraAllLayer(OnOff, d)
        Return Nothing
    End Function
    ''' <summary>
    ''' Same Boolean-to-Short conversion as VBAllLayer, sent through DraAllLayerLock instead.
    ''' </summary>
    Friend Function VBAllLayerLock(ByRef OnOff As Integer, ByRef Disp As Boolean)
        Dim d As Short
        If (Disp) Then
            d = 1
        Else
            d = 0
        End If
        RaiseEvent DraAllLayerLock(OnOff, d)
        Return Nothing
    End Function
    ''' <summary>
    ''' The layer number goes in as no and the status comes back in disp; only 1 reads as True, so
    ''' an absent handler (disp left at 0) reads as False.
    ''' </summary>
    Friend Function VBAskLayer(ByRef no As Integer) As Boolean
        Dim disp As Short
        Dim dd As Boolean
        RaiseEvent DraAskLayer(no, disp)
        If (disp = 1) Then
            dd = True
        Else
            dd = False
        End If
        Return dd
    End Function
    ''' <summary>
    ''' Same mapping as VBAskLayer, answered through DraAskLayerLock.
    ''' </summary>
    Friend Function VBAskLayerLock(ByRef no As Integer) As Boolean
        Dim disp As Short
        Dim dd As Boolean
        RaiseEvent DraAskLayerLock(no, disp)
        If (disp = 1) Then
            dd = True
        Else
            dd = False
        End If
        Return dd
    End Function
    ''' <summary>
    ''' The requested flag goes out as disp0 and the outcome is read from the separate dispResult,
    ''' so the Boolean reflects what the handler reports, not what was asked. For example, Disp True
    ''' with dispResult 0 returns False.
    ''' </summary>
    Friend Function VBLayerOn(ByRef no As Integer, ByRef OnOff As Integer, ByRef Disp As Boolean) As Boolean
        Dim disp0 As Short
        Dim dispResult As Short
        Dim dd As Boolean
        If (Disp = True) Then
            disp0 = 1
        Else
            disp0 = 0
        End If
        RaiseEvent DraLayerOn(no, OnOff, disp0, dispResult)
        If (dispResult = 1) Then
            dd = True
        Else
            dd = False
        End If
        Return dd
    End Function
    ''' <summary>
    ''' Same request-and-result split as VBLayerOn, raised as DraLayerLock.
    ''' </summary>
    Friend Function VBLayerLock(ByRef no As Integer, ByRef OnOff As Integer, ByRef Disp As Boolean) As Boolean
        Dim disp0 As Short
        Dim dispResult As Short
        Dim dd As Boolean
        If (Disp = True) Then
            disp0 = 1
        Else
            disp0 = 0
        End If
        RaiseEvent DraLayerLock(no, OnOff, disp0, dispResult)
        If (dispResult = 1) Then
            dd = True
        Else
            dd = False
        End If
        Return dd
    End Function
    ''' <summary>
    ''' Returns True only when the handler reports 1 in d; with no handler, d stays 0 and the push
    ''' reads as failed.
    ''' </summary>
    Friend Function VBPushLayer() As Boolean
        Dim d As Short
        Dim dd As Boolean
        RaiseEvent DraPushLayer(d)
        If (d = 1) Then
            dd = True
        Else
            dd = False
        End If
        Return dd
    End Function
    ''' <summary>
    ''' Mirrors VBPushLayer: only 1 in d counts as success.
    ''' </summary>
    Friend Function VBPopLayer() As Boolean
        Dim d As Short
        Dim dd As Boolean
        RaiseEvent DraPopLayer(d)
        If (d = 1) Then
            dd = True
        Else
            dd = False
        End If
        Return dd
    End Function
    ''' <summary>
    ''' When omitted, no defaults to 0 and is sent as the requested number; the number returned is
    ''' the separate n written by the handler, or 0 if nothing writes it.
    ''' </summary>
    Friend Function VBNewLayer(Optional ByRef no As Integer = 0) As Integer
        Dim n As Integer
        RaiseEvent DraNewLayer(no, n)
        Return n
    End Function
    ''' <summary>
    ''' Same request-and-result split as VBNewLayer, applied to groups.
    ''' </summary>
    Friend Function VBNewGroup(Optional ByRef no As Integer = 0) As Integer
        Dim n As Integer
        RaiseEvent DraNewGroup(no, n)
        Return n
    End Function
    ''' <summary>
    ''' Same request-and-result split as VBNewLayer, applied to segments.
    ''' </summary>
    Friend Function VBNewSegment(Optional ByRef no As Integer = 0) As Integer
        Dim n As Integer
        RaiseEvent DraNewSegment(no, n)
        Return n
    End Function
    ''' <summary>
    ''' Returns n from DraGetiendp, or 0 if no handler assigns it.
    ''' </summary>
    Friend Function VBGetiendp() As Integer
        Dim n As Integer
        RaiseEvent DraGetiendp(n)
        Return n
    End Function
    ''' <summary>
    ''' Loads one element record into MpzCurrent. The handler fills the common header, the generic
    ''' slots iv1 to iv24 and dv1 to dv18, and the strings; the Select Case on id then decides what
    ''' each slot means for that kind of element. The return value is always Nothing, so the result
    ''' is the state of MpzCurrent.
    ''' </summary>
    Friend Function GetSetGetData(ByRef getset As Integer, ByRef n As Integer)
        Dim dd As Integer
        ' n is copied into dd so the handler gets the index but can write back without changing
        ' the caller's n.
        dd = n
        Dim id As Integer
        Dim flag As Integer
        Dim layer As Integer
        Dim color As Integer
        Dim ltype As Integer
        Dim width As Integer
        Dim page As Integer
        Dim ndata As Integer
        Dim Group As Integer
        Dim undo As Integer
        Dim dimension As Integer
        ' In VB.NET the trailing As Integer applies to every name in the list, so all of these are
        ' Integer and start at 0; the dv lists are likewise all Double.
        Dim iv1, iv2, iv3, iv4, iv5, iv6, iv7, iv8, iv9, iv10, iv11, iv12 As Integer
        Dim iv13, iv14, iv15, iv16, iv17, iv18, iv19, iv20, iv21, iv22, iv23, iv24 As Integer
        Dim dv1, dv2, dv3, dv4, dv5, dv6, dv7, dv8, dv9 As Double
        Dim dv10, dv11, dv12, dv13, dv14, dv15, dv16, dv17, dv18 As Double

        Dim s$ = ""
        Dim css As String = ""
        Dim fn As String = ""
        Dim own As String = ""
        ' Every slot starts at 0 or "", so any slot the handler leaves unwritten reads as zero or
        ' empty in the copy below.
        RaiseEvent DraGetSetData(getset, dd, id, flag, layer, color, ltype, width, page, ndata, Group, undo, dimension,
            iv1, iv2, iv3, iv4, iv5, iv6, iv7, iv8, iv9, iv10, iv11, iv12,
            iv13, iv14, iv15, iv16, iv17, iv18, iv19, iv20, iv21, iv22, iv23, iv24,
            dv1, dv2, dv3, dv4, dv5, dv6, dv7, dv8, dv9,
            dv10, dv11, dv12, dv13, dv14, dv15, dv16, dv17, dv18,
            s, css, fn, own)

        ' Initialize runs before any field is assigned, so fields the chosen case does not set
        ' hold what Initialize leaves rather than values from an earlier record.
        Call MpzCurrent.Initialize()
        With MpzCurrent
            ' The header fields are copied for every id, including ids with no case below.
            .id = id
            .flag = flag
            .layer = layer
            .color = color
            .ltype = ltype
            .width = width
            .page = page
            .ndata = ndata
            .Group = Group
            .undo = undo
            .dimension = dimension

            ' id picks the slot layout, and an id without a case, such as 9, gets only the header
            ' fields. The same slot means different things per id: dv3 is Height2 for id 1, X22
            ' for id 2 and xr for id 7.
            Select Case id
                Case 1
                    .X12 = dv1
                    .Y12 = dv2
                    .Height2 = dv3
                    .Tilt = dv4
                    .zrotate = dv5
                    .atrtype = iv1
                Case 2
                    .X12 = dv1
                    .Y12 = dv2
                    .X22 = dv3
                    .Y22 = dv4
                    .Height2 = dv5
                    .Tilt = dv6
                Case 3
                    .X12 = dv1
                    .Y12 = dv2
                    .Height2 = dv3
                    .Tilt = dv4
                    .Radius = dv5
                    .sdeg = dv6
                    .edeg = dv7
                    .fillcolor = iv1
                    .paintmarker = iv2
                    .tp = iv3
                    .fillrgb = iv4
                    .atrflag = iv5
                Case 4
                    .X12 = dv1
                    .Y12 = dv2
                    .Height2 = dv3
                    .Tilt = dv4
                    .Radius = dv5
                    .sdeg = dv6
                    .edeg = dv7
                ' Ids 5, 20 and 69 share one layout of fourteen doubles, nineteen integers and
                ' both strings, with s holding the font name and css the text.
                Case 5, 20, 69
                    .X12 = dv1
                    .Y12 = dv2
                    .Height2 = dv3
                    .ts_haba = dv4
                    .ts_takasa = dv5
                    .ts_kankaku = dv6
                    .ts_pitch = dv7
                    .cx1 = dv8
                    .cy1 = dv9
                    .cx2 = dv10
                    .cy2 = dv11
                    .kaiten = dv12
                    .ts_katamuki = dv13
                    .Ratio = dv14
                    .ts_fonttype = iv1
                    .ts_rectflag = iv2
                    .ts_pitchflag = iv3
                    .ts_pointflag = iv4
                    .ts_scaleflag = iv5
                    .ts_tateflag = iv6
                    .style = iv7
                    .genten = iv8
                    .ts_unit = iv9
                    .ts_unitdisp = iv10
                    .ts_item = iv11
                    .ts_hi5 = iv12
                    .ts_textflag = iv13
                    .ts_italic = iv14
                    .ts_bold = iv15
                    .ts_underline = iv16
                    .ts_strikeout = iv17
                    .ts_nodec = iv18
                    ' iv19 packs two values: the whole part of iv19/256 goes to ts_charset and the
                    ' remainder to ts_family. For example, 561 gives 561/256 = 2.19, Int gives 2,
                    ' and 561 Mod 256 = 49.
                    .ts_charset = Int(iv19 / 256)
                    .ts_family = Int(iv19 Mod 256)
                    .ts_Fontname = s
                    .text = css
                Case 6
                    .atrid = iv1
                    .atrflag = iv2
                    .refno = iv3
                    .X12 = dv1
                    .Y12 = dv2
                    .z1 = dv3
                    .xscale = dv4
                    .yscale = dv5
                    .zrotate = dv6
                    .xrotate = dv7
                    .yrotate = dv8
                    .zscale = dv9
                    ' Here s, not css, becomes the text; which string carries the text differs by
                    ' id.
                    .Text = s
                Case 7
                    .X12 = dv1
                    .Y12 = dv2
                    .xr = dv3
                    .yr = dv4
                    .Height2 = dv5
                    .Tilt = dv6
                    .zrotate = dv7
                    .sdeg = dv8
                    .edeg = dv9
                    .fillcolor = iv1
                    .paintmarker = iv2
                    .tp = iv3
                    .fillrgb = iv4
                    .atrflag = iv5
                Case 8
                    .X12 = dv1
                    .Y12 = dv2
                    .xr = dv3
                    .yr = dv4
                    .Height2 = dv5
                    .Tilt = dv6
                    .zrotate = dv7
                    .sdeg = dv8
                    .edeg = dv9
                ' Id 10 reads integers first and only two doubles, which go to Height2 and Tilt
                ' rather than to coordinates.
                Case 10
                    .atrid = iv1
                    .atrflag = iv2
                    .fillcolor = iv3
                    .ndivide = iv4
                    .refno = iv5
                    .tp = iv6
                    .fillrgb = iv7
                    .Height2 = dv1
                    .Tilt = dv2
                Case 11
                    .nHole = iv1
                    .fillcolor = iv2
                    .ndivide = iv3
                    .refno = iv4
                    .tp = iv5
                    .fillrgb = iv6
                Case 18
                    .atrid = iv1
                    .atrflag = iv2
                    .fillcolor = iv3
                    .ndivide = iv4
                    .refno = iv5
                    .tp = iv6
                Case 19
                    .X12 = dv1
                    .Y12 = dv2
                    .X22 = dv3
                    .Y22 = dv4
                    .z1 = dv5
                    .z2 = dv6
                ' Id 22 reads only the hole count from iv1.
                Case 22
                    .nHole = iv1
                Case 23
                    .atrid = iv1
                    .atrflag = iv2
                    .atrlayer = iv3
                    .refno = iv4
                    .X12 = dv1
                    .Y12 = dv2
                    .z1 = dv3
                    .xscale = dv4
                    .yscale = dv5
                    .zscale = dv6
                    .xrotate = dv7
                    .yrotate = dv8
                    .zrotate = dv9
                    ' iv5 through iv16 fill layerbit indices 0 to 11 in order, twelve entries in
                    ' all.
                    .layerbit(0) = iv5
                    .layerbit(1) = iv6
                    .layerbit(2) = iv7
                    .layerbit(3) = iv8
                    .layerbit(4) = iv9
                    .layerbit(5) = iv10
                    .layerbit(6) = iv11
                    .layerbit(7) = iv12
                    .layerbit(8) = iv13
                    .layerbit(9) = iv14
                    .layerbit(10) = iv15
                    .layerbit(11) = iv16
                    .Text = s
                ' Id 24 uses exactly the same slot mapping as id 23.
                Case 24
                    .atrid = iv1
                    .atrflag = iv2
                    .atrlayer = iv3
                    .refno = iv4
                    .X12 = dv1
                    .Y12 = dv2
                    .z1 = dv3
                    .xscale = dv4
                    .yscale = dv5
                    .zscale = dv6
                    .xrotate = dv7
                    .yrotate = dv8
                    .zrotate = dv9
                    .layerbit(0) = iv5
                    .layerbit(1) = iv6
                    .layerbit(2) = iv7
                    .layerbit(3) = iv8
                    .layerbit(4) = iv9
                    .layerbit(5) = iv10
                    .layerbit(6) = iv11
                    .layerbit(7) = iv12
                    .layerbit(8) = iv13
                    .layerbit(9) = iv14
                    .layerbit(10) = iv15
                    .layerbit(11) = iv16
                    .Text = s

                Case 25
                    .atrid = iv1
                    .atrflag = iv2
                    .refno = iv3
                    .tp = iv4
                    ' In id 25, maskrgb comes from iv5, and dv7 and dv8 give xsize and ysize in
                    ' place of rotations.
                    .maskrgb = iv5
                    .X12 = dv1
                    .Y12 = dv2
                    .z1 = dv3
                    .xscale = dv4
                    .yscale = dv5
                    .zscale = dv6
                    .xsize = dv7
                    .ysize = dv8
                    .zrotate = dv9
                    .Text = s
                Case 26
                    .atrid = iv1
                    .atrflag = iv2
                    .atrflag2 = iv3
                    .arrowstyle1 = iv4
                    .arrowdir1 = iv5
                    .arrowstyle2 = iv6
                    .arrowdir2 = iv7
                    .textpos = iv8
                    .refno = iv9
                    .style = iv10
                    .zrotate = dv1
                    .oblique = dv2
                    .offset = dv3

                Case 27
                    .atrid = iv1
                    .atrflag = iv2
                    .atrflag2 = iv3
                    .arrowstyle1 = iv4
                    .nline = iv5
                    .textpos = iv6
                    .refno = iv7
                    .style = iv8
                    .X12 = dv1
                    .Y12 = dv2
                Case 32
                    .X12 = dv1
                    .Y12 = dv2
                    .X22 = dv3
                    .Y22 = dv4
                    .atrid = iv1
                Case 48
                    .atrid = iv1
                    .atrflag = iv2
                    .refno = iv3
                    .pid1 = iv4
                    .pid2 = iv5
                    .Text = s
                Case 49
                    .atrid = iv1
                    .atrflag = iv2
                    .atrtype = iv3
                    .refno = iv4
                    .Text = s
                    .X12 = dv1
                    .Y12 = dv2
                    .z1 = dv3
                    .X22 = dv4
                    .Y22 = dv5
                    .z2 = dv6
                    .cameraFocus = dv7
                    .cameraHead = dv8
                    .cameraPitch = dv9
                    .cameraBank = dv10
                Case 50
                    .atrid = iv1
                    .atrflag = iv2
                    .atrtype = iv3
                    .refno = iv4
                    .lightcolor = iv5
                    .lightcolord = iv6
                    .lightcolore = iv7
                    .lightcolors = iv8
                    .Text = s
                    .X12 = dv1
                    .Y12 = dv2
                    .z1 = dv3
                    .X22 = dv4
                    .Y22 = dv5
                    .z2 = dv6
                    .lighta = dv7
                    .lightb = dv8
                    .lightkc = dv9
                    .lightkd = dv10
                    .lightkq = dv11
                Case 51
                    .atrid = iv1
                    .atrflag = iv2
                    .refno = iv3
                    .nbytes = iv4
                    ' For id 51, s becomes owner and css becomes text, unlike ids 6, 23 or 48,
                    ' where s holds the text.
                    .owner = s
                    .text = css

                Case 65
                    .X12 = dv1
                    .Y12 = dv2
                    .X22 = dv3
                    .Y22 = dv4
                    .ext1 = dv5
                    .ext2 = dv6

                Case 66
                    .X12 = dv1
                    .Y12 = dv2
                    .Radius = dv3
                    .sdeg = dv4
                    .edeg = dv5

                Case 67
                    .X12 = dv1
                    .Y12 = dv2
                    .offset = dv3
                    .ext1 = dv4
                Case 68
                    ' Id 68 sets only the four arr values and no coordinates; id 80 does the same
                    ' for the d-suffixed fields.
                    .s1arr1 = dv1
                    .s2arr1 = dv2
                    .s1arr2 = dv3
                    .s2arr2 = dv4
                Case 70
                    .X12 = dv1
                    .Y12 = dv2
                    .X22 = dv3
                    .Y22 = dv4
                Case 71
                    .X12 = dv1
                    .Y12 = dv2
                    .X22 = dv3
                    .Y22 = dv4
                    .zrotate = dv5
                Case 72
                    .X12 = dv1
                    .Y12 = dv2
                    .xr = dv3
                    .yr = dv4
                    .zrotate = dv5
                Case 80
                    .s1arr1d = dv1
                    .s2arr1d = dv2
                    .s1arr2d = dv3
                    .s2arr2d = dv4
                ' Ids 254 and 255 have empty cases, so they keep only the header fields, the same
                ' as any id not listed.
                Case 254

                Case 255
            End Select
        End With
        ' The result is Nothing, so callers read the loaded record from MpzCurrent.
        Return Nothing


    End Function
    ''' <summary>
    ''' Builds the argument set through SetDataGlobal, then raises DraGetSetData with the same
    ''' locals and returns n as it stands after the event; MpzCurrent is not touched here.
    ''' </summary>
    Friend Function GetSetAddData(ByRef getset As Integer) As Integer
        Dim n As Integer
        Dim id As Integer
        Dim flag As Integer
        Dim layer As Integer
        Dim color As Integer
        Dim ltype As Integer
        Dim width As Integer
        Dim ndata As Integer
        Dim undo As Integer
        Dim page As Integer
        Dim Group As Integer
        Dim dimension As Integer
        Dim iv1, iv2, iv3, iv4, iv5, iv6, iv7, iv8, iv9, iv10, iv11, iv12 As Integer
        Dim iv13, iv14, iv15, iv16, iv17, iv18, iv19, iv20, iv21, iv22, iv23, iv24 As Integer
        Dim dv1, dv2, dv3, dv4, dv5, dv6, dv7, dv8, dv9 As Double
        Dim dv10, dv11, dv12, dv13, dv14, dv15, dv16, dv17, dv18 As Double
        Dim s$ = ""

        Dim css As String = ""
        Dim fn As String = ""
        Dim own As String = ""


        ' Every local is 0 or "" when SetDataGlobal receives it, so any value it does not assign
        ' reaches the event as zero or empty.
        Call SetDataGlobal(getset, n, id, flag, layer, color, ltype, width, ndata, undo, page, Group,
        dimension,
        iv1, iv2, iv3, iv4, iv5, iv6, iv7, iv8, iv9, iv10, iv11, iv12,
        iv13, iv14, iv15, iv16, iv17, iv18, iv19, iv20, iv21, iv22, iv23, iv24,
        dv1, dv2, dv3, dv4, dv5, dv6, dv7, dv8, dv9,
        dv10, dv11, dv12, dv13, dv14, dv15, dv16, dv17, dv18,
        s, css, fn, own)
        RaiseEvent DraGetSetData(getset, n, id, flag, layer, color, ltype, width, ndata, undo, page, Group,
           dimension,
           iv1, iv2, iv3, iv4, iv5, iv6, iv7, iv8, iv9, iv10, iv11, iv12,
           iv13, iv14, iv15, iv16, iv17, iv18, iv19, iv20, iv21, iv22, iv23, iv24,
           dv1, dv2, dv3, dv4, dv5, dv6, dv7, dv8, dv9,
           dv10, dv11, dv12, dv13, dv14, dv15, dv16, dv17, dv18,
           s, css, fn, own)

        ' n is 0 unless SetDataGlobal or the handler assigns it.
        Return n
    End Function

End Class
