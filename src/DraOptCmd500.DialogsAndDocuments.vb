' Relays drawing-editor requests from host code to event handlers: every method raises one or more
' events and converts between the Boolean and optional arguments callers use and the numeric flags
' and result codes the events carry. The layer, color, fill, line-type and width pickers come in
' two forms; each "2" variant sends the generic DraSimpleCommand5 event with a numeric key when
' given a non-negative index, and otherwise falls back to the older dedicated event. Text
' attributes pass through the shared MpzCurrent record: the dialog and get methods write event
' results into it, and VBSetCurrentTextAtr reads it back out. The save methods compare NumVer
' values of m_DraVersion against fixed version strings to choose between a keyed
' DraSimpleCommandString call and the older save events.
Partial Public Class DraOptCmd500
    Inherits UserControl

    ''' <summary>
    ''' Asks handlers for the attributes of pen number no through DraGetWidthStr and returns only
    ''' the width; the count, color, line type and width string the event also fills are dropped.
    ''' Width starts at 0, so 0 comes back if no handler sets it.
    ''' </summary>
    Friend Function VBGetWidthPenWidth(ByRef no As Integer) As Integer
        Dim n As Integer
        Dim color As Integer
        Dim ltype As Integer
        Dim width As Integer
        Dim StrWidth As String
        StrWidth = ""
        RaiseEvent DraGetWidthStr(no, n, color, width, ltype, StrWidth)
        VBGetWidthPenWidth = width

    End Function
    Friend Function VBGetLayerfromDialog(ByRef x As Integer, ByRef y As Integer) As Integer

        ' The function's own return variable is passed as the last event argument, so whatever the
        ' handler stores there becomes the chosen layer.
        RaiseEvent DraGetLayerfromDialog(x, y, VBGetLayerfromDialog)

    End Function

    ''' <summary>
    ''' Shares DraGetColorfromDialog with VBGetFillColorfromDialog; the third argument, 0 here and 1
    ''' there, is the only thing that tells the handler a line color is wanted rather than a fill
    ''' color. The RGB slot starts at 0 and is not returned.
    ''' </summary>
    Friend Function VBGetColorfromDialog(ByRef x As Integer, ByRef y As Integer) As Integer
        Dim no As Integer = 0
        Dim rgb_Renamed As Integer = 0
        RaiseEvent DraGetColorfromDialog(x, y, no, rgb_Renamed, VBGetColorfromDialog)
    End Function
    ''' <summary>
    ''' Unlike the line-color version, the caller's rgb_Renamed goes into the event, so the handler
    ''' can read the current fill color and write the chosen one back to the caller.
    ''' </summary>
    Friend Function VBGetFillColorfromDialog(ByRef x As Integer, ByRef y As Integer, ByRef rgb_Renamed As Integer) As Integer
        Dim no As Integer = 1
        RaiseEvent DraGetColorfromDialog(x, y, no, rgb_Renamed, VBGetFillColorfromDialog)
    End Function
    Friend Function VBGetLtypefromDialog(ByRef x As Integer, ByRef y As Integer) As Integer

        RaiseEvent DraGetLtypefromDialog(x, y, VBGetLtypefromDialog)

    End Function
    Friend Function VBGetWidthfromDialog(ByRef x As Integer, ByRef y As Integer) As Integer

        RaiseEvent DraGetWidthfromDialog(x, y, VBGetWidthfromDialog)

    End Function

    ''' <summary>
    ''' When no is 0 or more, the picker runs through DraSimpleCommand5 with style set to no, and
    ''' the result is read from unitdisp. With the default of -1, the older DraGetLayerfromDialog
    ''' event is raised with no as its result slot, and the value the handler leaves there is
    ''' returned.
    ''' </summary>
    Friend Function VBGetLayerfromDialog2(ByRef x As Integer, ByRef y As Integer, Optional ByRef no As Integer = -1) As Integer
        Dim WkLayerName As String
        Dim WkLayerStr As String
        Dim key As Long
        Dim style As Long
        Dim cx As Long
        Dim cy As Long
        Dim width As Long
        Dim unitdisp As Long
        Dim item2 As Long
        Dim W_Radius, W_Start, W_End As Double
        ' The sign of no selects the path; for example, no = 3 takes the keyed command, while an
        ' omitted no (-1) takes the old event.
        If no >= 0 Then
            WkLayerName = ""
            WkLayerStr = ""
            unitdisp = 0
            ' Each picker has its own key; the color and fill pickers share one key and are told
            ' apart by style (0 or 1).
            key = &H13E4
            cx = x
            cy = y
            style = no
            ' The arguments go in the order key, cx, cy, style; the color and fill variants
            ' instead pass style before cx and cy.
            RaiseEvent DraSimpleCommand5(key, cx, cy, style, width, item2, W_Radius, W_Start, W_End, WkLayerName, WkLayerStr, unitdisp)
            VBGetLayerfromDialog2 = unitdisp
        Else
            RaiseEvent DraGetLayerfromDialog(x, y, no)
            VBGetLayerfromDialog2 = no
        End If

    End Function

    ''' <summary>
    ''' With no at 0 or above, the color picker runs through DraSimpleCommand5: bUseByLayer becomes
    ''' item2 (1 or 0), no is passed as the Double slot width2, and the result comes back in
    ''' unitdisp. Otherwise the old DraGetColorfromDialog event is raised with index 0, and no
    ''' receives the result.
    ''' </summary>
    Friend Function VBGetColorfromDialog2(ByRef x As Integer, ByRef y As Integer, Optional ByRef no As Integer = -1, Optional ByRef bUseByLayer As Boolean = False) As Integer
        Dim WkLayerName As String
        Dim WkLayerStr As String
        Dim key As Long
        Dim style As Long
        Dim cx As Long
        Dim cy As Long
        Dim unitdisp As Long
        Dim item2 As Long
        Dim width As Long
        Dim width2 As Double
        Dim W_Start, W_End As Double

        If no >= 0 Then
            WkLayerName = ""
            WkLayerStr = ""
            unitdisp = 0
            key = &H13E5 '  for 2000
            style = 0
            cx = x
            cy = y
            width = 0
            If bUseByLayer = True Then
                item2 = 1
            Else
                item2 = 0
            End If
            ' The starting color index travels in the Double slot width2; for example, no = 7 is
            ' sent as 7.0.
            width2 = no
            ' cy has already captured the caller's y, and y is ByRef, so after this call the
            ' caller's y variable reads 0.
            y = 0
            RaiseEvent DraSimpleCommand5(key, style, cx, cy, width, item2, width2, W_Start, W_End, WkLayerName, WkLayerStr, unitdisp)
            VBGetColorfromDialog2 = unitdisp
        Else
            Dim nColorIndex As Integer = 0
            Dim bFillColor As Integer = 0
            RaiseEvent DraGetColorfromDialog(x, y, nColorIndex, bFillColor, no)
            VBGetColorfromDialog2 = no
        End If

    End Function


    ''' <summary>
    ''' This is the fill-color form of the keyed picker: style is 1, the caller's RGB is sent in
    ''' width, no goes in width2, and bUseCustom and bUseBack become 1 or 0 in W_Start and W_End.
    ''' With no below 0, it falls back to DraGetColorfromDialog with index 1, as
    ''' VBGetFillColorfromDialog does.
    ''' </summary>
    Friend Function VBGetFillColorfromDialog2(ByRef x As Integer, ByRef y As Integer, ByRef rgb_Renamed As Integer, Optional ByRef no As Integer = -1, Optional ByRef bUseCustom As Boolean = True, Optional ByRef bUseBack As Boolean = False) As Integer
        Dim WkLayerName As String
        Dim WkLayerStr As String
        Dim key As Long
        Dim style As Long
        Dim cx As Long
        Dim cy As Long
        Dim unitdisp As Long
        Dim item2 As Long
        Dim width As Long
        Dim width2, W_Start, W_End As Double

        If no >= 0 Then
            WkLayerName = ""
            WkLayerStr = ""
            unitdisp = 0
            key = &H13E5 '  for 2000
            style = 1
            cx = x
            cy = y
            width = rgb_Renamed
            item2 = 0
            width2 = no
            ' With the defaults (bUseCustom True, bUseBack False), the handler receives W_Start =
            ' 1 and W_End = 0.
            If bUseCustom = True Then
                W_Start = 1
            Else
                W_Start = 0
            End If
            If bUseBack = True Then
                W_End = 1
            Else
                W_End = 0
            End If
            RaiseEvent DraSimpleCommand5(key, style, cx, cy, width, item2, width2, W_Start, W_End, WkLayerName, WkLayerStr, unitdisp)
            VBGetFillColorfromDialog2 = unitdisp
        Else
            Dim no3 As Integer = 1
            ' The handler may overwrite rgb_Renamed, and the change flows back to the caller
            ' through the ByRef parameter.
            RaiseEvent DraGetColorfromDialog(x, y, no3, rgb_Renamed, no)
            VBGetFillColorfromDialog2 = no
        End If

    End Function

    ''' <summary>
    ''' For the keyed path, bUseByLayer becomes style (1 or 0) and the starting line type no goes in
    ''' width; item2, width2, W_Start and W_End are left at 0. The result comes back in unitdisp.
    ''' </summary>
    Friend Function VBGetLtypefromDialog2(ByRef x As Integer, ByRef y As Integer, Optional ByRef no As Integer = -1, Optional ByRef bUseByLayer As Boolean = False) As Integer
        Dim WkLayerName As String
        Dim WkLayerStr As String
        Dim key As Long
        Dim style As Long
        Dim cx As Long
        Dim cy As Long
        Dim width As Long
        Dim item2 As Long
        Dim width2 As Double
        Dim W_Start, W_End As Double
        Dim unitdisp As Long

        If no >= 0 Then
            WkLayerName = ""
            WkLayerStr = ""
            unitdisp = 0
            key = &H13E6 '  for 2000
            cx = x
            cy = y
            If bUseByLayer = True Then
                style = 1
            Else
                style = 0
            End If
            width = no
            RaiseEvent DraSimpleCommand5(key, cx, cy, style, width, item2, width2, W_Start, W_End, WkLayerName, WkLayerStr, unitdisp)
            VBGetLtypefromDialog2 = unitdisp
        Else
            RaiseEvent DraGetLtypefromDialog(x, y, no)
            VBGetLtypefromDialog2 = no
        End If

    End Function

    ''' <summary>
    ''' Same scheme as the line-type picker, but with its own key: style carries the by-layer flag
    ''' and width carries the starting width index no. A negative no uses DraGetWidthfromDialog and
    ''' returns whatever it leaves in no.
    ''' </summary>
    Friend Function VBGetWidthfromDialog2(ByRef x As Integer, ByRef y As Integer, Optional ByRef no As Integer = -1, Optional ByRef bUseByLayer As Boolean = False) As Integer
        Dim WkLayerName As String
        Dim WkLayerStr As String
        Dim key As Long
        Dim style As Long
        Dim cx As Long
        Dim cy As Long
        Dim width As Long
        Dim item2 As Long
        Dim width2 As Double
        Dim W_Start, W_End As Double
        Dim unitdisp As Long

        If no >= 0 Then
            WkLayerName = ""
            WkLayerStr = ""
            unitdisp = 0
            key = &H13E7 '  for 2000
            cx = x
            cy = y
            If bUseByLayer = True Then
                style = 1
            Else
                style = 0
            End If
            width = no
            RaiseEvent DraSimpleCommand5(key, cx, cy, style, width, item2, width2, W_Start, W_End, WkLayerName, WkLayerStr, unitdisp)
            VBGetWidthfromDialog2 = unitdisp
        Else
            RaiseEvent DraGetWidthfromDialog(x, y, no)
            VBGetWidthfromDialog2 = no
        End If

    End Function

    ''' <summary>
    ''' All attributes are passed ByRef, so the handler can both read and replace each one; the
    ''' Short status it returns is the function's result.
    ''' </summary>
    Friend Function VBAtrfromDialog(ByRef layer As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width As Integer, ByRef Group As Integer, ByRef segment As Integer, ByRef Height As Double, ByRef Thickness As Double, ByRef fillcolor As Integer, ByRef page As Integer, ByRef Name_Renamed As String) As Short

        RaiseEvent DraAtrfromDialog(layer, color, ltype, width, Group, segment, Height, Thickness, fillcolor, page, Name_Renamed, VBAtrfromDialog)

    End Function


    ''' <summary>
    ''' Converts the Snap flag to the Short 1 or 0 that DraFromDrawingStart expects; nPoint is
    ''' passed through unchanged. No return value is assigned.
    ''' </summary>
    Friend Function VBFromDrawingStart(ByRef nPoint As Integer, Optional ByRef Snap As Boolean = True)
        Dim iSnap As Short
        If Snap = True Then
            iSnap = 1
        Else
            iSnap = 0
        End If
        RaiseEvent DraFromDrawingStart(nPoint, iSnap)
    End Function
    ''' <summary>
    ''' Seeds every text attribute from MpzCurrent, lets the dialog handler edit them, then writes
    ''' the results back into MpzCurrent as a text record (id 5) with empty text and zeroed origin,
    ''' corners and rotation. Returns True only when the handler sets hkey to 1, but MpzCurrent is
    ''' overwritten in every case, including when hkey is 0.
    ''' </summary>
    Friend Function VBTextAtrFromDialog() As Boolean

        Dim wTextStyle, wWidth As Short
        Dim hkey As Integer
        Dim flag As Long

        Dim ts_takasa, ts_haba, ts_kankaku, ts_katamuki, ts_pitch As Double
        Dim ts_fonttype, ts_rectflag, ts_pitchflag, ts_pointflag, ts_scaleflag As Short
        Dim ts_tateflag As Short
        Dim ts_charset, ts_family, ts_italic, ts_bold, ts_underline, ts_strikeout As Short
        Dim ts_unit, ts_unitdisp, ts_item, ts_hi5, ts_textflag As Short
        Dim ts_dgsymbol, ts_decsymbol, ts_nodg, ts_nodec As Short
        Dim ts_Fontname As String

        ' These copies are what the dialog opens with; without them it would show zeros and an
        ' empty font name instead of the current settings.
        ts_takasa = MpzCurrent.ts_takasa
        ts_haba = MpzCurrent.ts_haba
        ts_kankaku = MpzCurrent.ts_kankaku
        ts_katamuki = MpzCurrent.ts_katamuki
        ts_pitch = MpzCurrent.ts_pitch

        ts_fonttype = MpzCurrent.ts_fonttype
        ts_rectflag = MpzCurrent.ts_rectflag
        ts_pitchflag = MpzCurrent.ts_pitchflag
        ts_pointflag = MpzCurrent.ts_pointflag
        ts_scaleflag = MpzCurrent.ts_scaleflag
        ts_tateflag = MpzCurrent.ts_tateflag
        ts_charset = MpzCurrent.ts_charset
        ts_family = MpzCurrent.ts_family
        ts_italic = MpzCurrent.ts_italic
        ts_bold = MpzCurrent.ts_bold
        ts_underline = MpzCurrent.ts_underline
        ts_strikeout = MpzCurrent.ts_strikeout
        ts_unit = MpzCurrent.ts_unit
        ts_unitdisp = MpzCurrent.ts_unitdisp
        ts_item = MpzCurrent.ts_item
        ts_hi5 = MpzCurrent.ts_hi5
        ts_textflag = MpzCurrent.ts_textflag
        ts_dgsymbol = MpzCurrent.ts_dgsymbol
        ts_decsymbol = MpzCurrent.ts_decsymbol
        ts_nodg = MpzCurrent.ts_nodg
        ts_nodec = MpzCurrent.ts_nodec
        ts_Fontname = MpzCurrent.ts_Fontname

        ' wTextStyle is not seeded from MpzCurrent.style, so the handler receives 0 for the style.
        ' The value it leaves there is stored as .style afterwards.
        RaiseEvent DraTextAtrFromDialog(wTextStyle, ts_takasa, ts_haba, _
                                            ts_kankaku, ts_katamuki, ts_pitch, _
                                            ts_fonttype, ts_rectflag, _
                                            ts_pitchflag, ts_pointflag, ts_scaleflag, ts_tateflag, ts_charset, _
                                            ts_family, ts_italic, ts_bold, ts_underline, ts_strikeout, _
                                            ts_unit, ts_unitdisp, ts_item, ts_hi5, ts_textflag, _
                                            ts_dgsymbol, ts_decsymbol, ts_nodg, ts_nodec, _
                                            ts_Fontname, hkey)

        ' Clearing text, coordinates and rotation here makes MpzCurrent a template carrying only
        ' style attributes, whatever record it held before.
        With MpzCurrent
            .id = 5
            .text = ""
            .style = wTextStyle
            .genten = 0
            .cx1 = 0
            .cy1 = 0
            .cx2 = 0
            .cy2 = 0
            .kaiten = 0

            .ts_takasa = ts_takasa
            .ts_haba = ts_haba
            .ts_kankaku = ts_kankaku
            .ts_katamuki = ts_katamuki
            .ts_pitch = ts_pitch

            .ts_fonttype = ts_fonttype
            .ts_rectflag = ts_rectflag
            .ts_pitchflag = ts_pitchflag
            .ts_pointflag = ts_pointflag
            .ts_scaleflag = ts_scaleflag
            .ts_tateflag = ts_tateflag
            .ts_charset = ts_charset
            .ts_family = ts_family
            .ts_italic = ts_italic
            .ts_bold = ts_bold
            .ts_underline = ts_underline
            .ts_strikeout = ts_strikeout
            .ts_unit = ts_unit
            .ts_unitdisp = ts_unitdisp
            .ts_item = ts_item
            .ts_hi5 = ts_hi5
            .ts_textflag = ts_textflag
            .ts_dgsymbol = ts_dgsymbol
            .ts_decsymbol = ts_decsymbol
            .ts_nodg = ts_nodg
            .ts_nodec = ts_nodec
            .ts_Fontname = ts_Fontname

        End With

        ' Any hkey value other than 1, such as 0 or 2, yields False.
        If hkey = 1 Then
            VBTextAtrFromDialog = True
        Else
            VBTextAtrFromDialog = False
        End If

    End Function

    ''' <summary>
    ''' Fetches the current text attributes from the handler into locals that start at 0 and an
    ''' empty font name, then stores them in MpzCurrent the same way VBTextAtrFromDialog does. If no
    ''' handler fills a value, it lands in MpzCurrent as 0 or "".
    ''' </summary>
    Friend Function VBGetCurrentTextAtr()

        Dim wTextStyle, wWidth As Short
        Dim hkey As Long

        Dim ts_takasa, ts_haba, ts_kankaku, ts_katamuki, ts_pitch As Double
        Dim ts_fonttype, ts_rectflag, ts_pitchflag, ts_pointflag, ts_scaleflag As Short
        Dim ts_tateflag As Short
        Dim ts_charset, ts_family, ts_italic, ts_bold, ts_underline, ts_strikeout As Short
        Dim ts_unit, ts_unitdisp, ts_item, ts_hi5, ts_textflag As Short
        Dim ts_dgsymbol, ts_decsymbol, ts_nodg, ts_nodec As Short
        Dim ts_Fontname As String = ""
        RaiseEvent DraGetCurrentTextAtr(wTextStyle, ts_takasa, ts_haba, _
                                      ts_kankaku, ts_katamuki, ts_pitch, _
                                      ts_fonttype, ts_rectflag, _
                                      ts_pitchflag, ts_pointflag, ts_scaleflag, ts_tateflag, ts_charset, _
                                      ts_family, ts_italic, ts_bold, ts_underline, ts_strikeout, _
                                      ts_unit, ts_unitdisp, ts_item, ts_hi5, ts_textflag, _
                                      ts_dgsymbol, ts_decsymbol, ts_nodg, ts_nodec, _
                                      ts_Fontname)

        With MpzCurrent
            .id = 5
            .text = ""
            .style = wTextStyle
            .genten = 0
            .cx1 = 0
            .cy1 = 0
            .cx2 = 0
            .cy2 = 0
            .kaiten = 0

            .ts_takasa = ts_takasa
            .ts_haba = ts_haba
            .ts_kankaku = ts_kankaku
            .ts_katamuki = ts_katamuki
            .ts_pitch = ts_pitch

            .ts_fonttype = ts_fonttype
            .ts_rectflag = ts_rectflag
            .ts_pitchflag = ts_pitchflag
            .ts_pointflag = ts_pointflag
            .ts_scaleflag = ts_scaleflag
            .ts_tateflag = ts_tateflag
            .ts_charset = ts_charset
            .ts_family = ts_family
            .ts_italic = ts_italic
            .ts_bold = ts_bold
            .ts_underline = ts_underline
            .ts_strikeout = ts_strikeout
            .ts_unit = ts_unit
            .ts_unitdisp = ts_unitdisp
            .ts_item = ts_item
            .ts_hi5 = ts_hi5
            .ts_textflag = ts_textflag
            .ts_dgsymbol = ts_dgsymbol
            .ts_decsymbol = ts_decsymbol
            .ts_nodg = ts_nodg
            .ts_nodec = ts_nodec
            .ts_Fontname = ts_Fontname

        End With

    End Function
    ''' <summary>
    ''' This is the reverse of VBGetCurrentTextAtr: it reads style and every ts_ field from
    ''' MpzCurrent and sends them out through DraSetCurrentTextAtr. Call it after MpzCurrent has
    ''' been filled, for example by VBTextAtrFromDialog, so the handler does not receive stale or
    ''' zero values.
    ''' </summary>
    Friend Function VBSetCurrentTextAtr()

        Dim wTextStyle, wWidth As Short
        Dim hkey As Long

        Dim ts_takasa, ts_haba, ts_kankaku, ts_katamuki, ts_pitch As Double
        Dim ts_fonttype, ts_rectflag, ts_pitchflag, ts_pointflag, ts_scaleflag As Short
        Dim ts_tateflag As Short
        Dim ts_charset, ts_family, ts_italic, ts_bold, ts_underline, ts_strikeout As Short
        Dim ts_unit, ts_unitdisp, ts_item, ts_hi5, ts_textflag As Short
        Dim ts_dgsymbol, ts_decsymbol, ts_nodg, ts_nodec As Short
        Dim ts_Fontname As String
        With MpzCurrent
            wTextStyle = .style
            ts_takasa = .ts_takasa
            ts_haba = .ts_haba
            ts_kankaku = .ts_kankaku
            ts_katamuki = .ts_katamuki
            ts_pitch = .ts_pitch
            ts_fonttype = .ts_fonttype
            ts_rectflag = .ts_rectflag
            ts_pitchflag = .ts_pitchflag
            ts_pointflag = .ts_pointflag
            ts_scaleflag = .ts_scaleflag
            ts_tateflag = .ts_tateflag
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
        End With

        RaiseEvent DraSetCurrentTextAtr(wTextStyle, ts_takasa, ts_haba, _
                                      ts_kankaku, ts_katamuki, ts_pitch, _
                                      ts_fonttype, ts_rectflag, _
                                      ts_pitchflag, ts_pointflag, ts_scaleflag, ts_tateflag, ts_charset, _
                                      ts_family, ts_italic, ts_bold, ts_underline, ts_strikeout, _
                                      ts_unit, ts_unitdisp, ts_item, ts_hi5, ts_textflag, _
                                      ts_dgsymbol, ts_decsymbol, ts_nodg, ts_nodec, _
                                      ts_Fontname)

    End Function
    ''' <summary>
    ''' Maps the two Boolean options to 0 or 1 Short flags for DraOpenDrawinDoc. Any nonzero result
    ''' counts as success. Result 2 also sets bOpened to True, so result 1 gives True with bOpened
    ''' False, and result 0 gives False with bOpened False.
    ''' </summary>
    Friend Function VBOpenDrawinDoc(ByRef filename As String, Optional ByRef bDialog As Boolean = True, Optional ByRef bView As Boolean = True, Optional ByRef bOpened As Boolean = False) As Boolean
        Dim result As Short
        Dim bdia, iview As Short
        If bDialog = False Then
            bdia = 0
        Else
            bdia = 1
        End If
        If bView = False Then
            iview = 0
        Else
            iview = 1
        End If
        RaiseEvent DraOpenDrawinDoc(filename, bdia, iview, result)
        If result = 0 Then
            VBOpenDrawinDoc = False
        Else
            VBOpenDrawinDoc = True
        End If
        If result = 2 Then
            bOpened = True
        Else
            bOpened = False
        End If
    End Function
    ''' <summary>
    ''' Forwards the close request with no arguments; no return value is assigned.
    ''' </summary>
    Friend Function VBCloseDrawinDoc()

        RaiseEvent DraCloseDrawinDoc()

    End Function
    ''' <summary>
    ''' Uses the keyed DraSimpleCommandString call (key &amp;H816) when NumVer of m_DraVersion is at
    ''' least NumVer("5,0,2,4"), and otherwise the older DraSaveDrawinDoc event. In the keyed path,
    ''' success is nRes4 being nonzero; in the older path, it is result being nonzero.
    ''' </summary>
    Friend Function VBSaveDrawinDoc(ByRef filename As String, Optional ByRef alert As Integer = 0) As Boolean
        Dim result As Short
        Dim nRes, nRes2, nRes3, nRes4 As Integer
        Dim key As Integer
        Dim DllColor As String
        Dim color As String

        nRes = NumVer("5,0,2,4")
        nRes2 = NumVer(m_DraVersion)

        DllColor = ""
        color = ""

        If nRes <= nRes2 Then

            key = &H816
            ' alert is passed along as given; nRes3 and the color string are sent as 0 and "".
            RaiseEvent DraSimpleCommandString(key, alert, nRes3, filename, color, nRes4)
            VBSaveDrawinDoc = IIf(nRes4 = 0, False, True)

        Else

            RaiseEvent DraSaveDrawinDoc(filename, result)
            If result = 0 Then
                VBSaveDrawinDoc = False
            Else
                VBSaveDrawinDoc = True
            End If

        End If

    End Function
    ''' <summary>
    ''' The version needed for the keyed save-as call (key &amp;H818) depends on the first decimal
    ''' digit of NumVer(m_DraVersion): 5 compares against "5,0,3,3", and 6 or more against
    ''' "6,0,1,7".
    ''' </summary>
    Friend Function VBSaveAsDrawinDoc(ByRef FileName As String, Optional ByRef alert As Integer = 0) As Boolean
        Dim result As Short
        Dim nRes, nRes2, nRes3, nRes4 As Integer

        Dim nVerStr1 As Short
        Dim DllColor As String
        Dim color As String
        Dim key As Integer

        nRes2 = NumVer(m_DraVersion)

        ' For example, if nRes2 were 60107, its text "60107" starts with "6", so the "6,0,1,7"
        ' threshold is used.
        nVerStr1 = CShort(Strings.Left(CStr(nRes2), 1))

        If nVerStr1 = 5 Then
            nRes = NumVer("5,0,3,3")
        ElseIf nVerStr1 >= 6 Then
            nRes = NumVer("6,0,1,7")
        Else
            ' nRes is still 0 at this point, so it becomes nRes2, and the comparison below is
            ' true; a leading digit below 5 therefore also takes the keyed path.
            nRes = nRes + nRes2
        End If

        DllColor = ""
        color = ""

        If nRes <= nRes2 Then

            key = &H818
            RaiseEvent DraSimpleCommandString(key, alert, nRes3, FileName, color, nRes4)
            VBSaveAsDrawinDoc = IIf(nRes4 = 0, False, True)

        Else

            RaiseEvent DraSaveAsDrawinDoc(FileName, result)
            If result = 0 Then
                VBSaveAsDrawinDoc = False
            Else
                VBSaveAsDrawinDoc = True
            End If

        End If

    End Function

    ''' <summary>
    ''' Both titles are reset to a run of spaces before the event, so if the handler leaves them
    ''' untouched the caller gets blanks rather than its own earlier text. Returns True when the
    ''' handler reports a nonzero result.
    ''' </summary>
    Friend Function VBGetActiveDrawinTitle(ByRef DocTitle As String, ByRef VwTitle As String) As Boolean
        DocTitle = "                           "
        VwTitle = "                           "
        Dim result As Short
        RaiseEvent DraGetActiveDrawinTitle(DocTitle, VwTitle, result)
        If result = 0 Then
            VBGetActiveDrawinTitle = False
        Else
            VBGetActiveDrawinTitle = True
        End If
    End Function
    ''' <summary>
    ''' bShow becomes the Short 1 or 0, and the view title defaults to an empty string. Success is a
    ''' nonzero result from DraSetActiveDrawinTitle.
    ''' </summary>
    Friend Function VBSetActiveDrawinTitle(ByRef DocTitle As String, Optional ByRef VwTitle As String = "", Optional ByRef bShow As Boolean = True) As Boolean
        Dim ishow, result As Short
        If bShow = False Then
            ishow = 0
        Else
            ishow = 1
        End If

        RaiseEvent DraSetActiveDrawinTitle(DocTitle, VwTitle, ishow, result)
        If result = 0 Then
            VBSetActiveDrawinTitle = False
        Else
            VBSetActiveDrawinTitle = True
        End If

    End Function
    ''' <summary>
    ''' Section, key and value go straight to the handler; nothing is returned.
    ''' </summary>
    Friend Function VBSetProfileString(ByRef section As String, ByRef Key As String, ByRef setting As String)
        RaiseEvent DraSetProfileString(section, Key, setting)
    End Function
    ''' <summary>
    ''' The result starts as "", so an empty string comes back if no handler answers;
    ''' default_Renamed is only passed on for the handler to use.
    ''' </summary>
    Friend Function VBGetProfileString(ByRef section As String, ByRef Key As String, ByRef default_Renamed As String) As String
        Dim result As String
        result = ""
        RaiseEvent DraGetProfileString(section, Key, default_Renamed, result)
        VBGetProfileString = result
    End Function
    Friend Function VBSetProfileInt(ByRef section As String, ByRef Key As String, ByRef setting As Integer)
        RaiseEvent DraSetProfileInt(section, Key, setting)
    End Function
    ''' <summary>
    ''' result is not preset, so if no handler fills it the Integer default 0 is returned, not
    ''' default_Renamed.
    ''' </summary>
    Friend Function VBGetProfileInt(ByRef section As String, ByRef Key As String, ByRef default_Renamed As Integer) As Integer
        Dim result As Integer
        RaiseEvent DraGetProfileInt(section, Key, default_Renamed, result)
        VBGetProfileInt = result
    End Function

    ''' <summary>
    ''' An empty string is returned when no handler supplies the start drive.
    ''' </summary>
    Friend Function VBGetStartDrv() As String
        Dim result As String
        result = ""
        RaiseEvent DraGetStartDrv(result)
        VBGetStartDrv = result

    End Function
    ''' <summary>
    ''' As with the drive, the start path is "" unless a handler fills it.
    ''' </summary>
    Friend Function VBGetStartPath() As String
        Dim result As String
        result = ""
        RaiseEvent DraGetStartPath(result)
        VBGetStartPath = result
    End Function


    ''' <summary>
    ''' Each Get method below raises a single event with a local result and returns it, so an
    ''' unanswered event yields 0.
    ''' </summary>
    Friend Function VBGetBackColor() As Integer
        Dim result As Integer = 0
        RaiseEvent DraGetBackColor(result)
        VBGetBackColor = result
    End Function
    ''' <summary>
    ''' This Set method takes its color ByVal, while the other Set methods below pass their value
    ''' ByRef, which lets their handlers write back into the caller's variable.
    ''' </summary>
    Friend Function VBSetBackColor(ByVal m_BackColor As Integer)
        RaiseEvent DraSetBackColor(m_BackColor)
    End Function
    Friend Function VBGetHighColor() As Integer
        Dim result As Integer = 0
        RaiseEvent DraGetHighColor(result)
        VBGetHighColor = result
    End Function
    Friend Function VBSetHighColor(ByRef m_HighColor As Integer)

        RaiseEvent DraSetHighColor(m_HighColor)

    End Function

    Friend Function VBGetCtrlColor() As Integer
        Dim result As Integer = 0
        RaiseEvent DraGetCtrlColor(result)
        VBGetCtrlColor = result
    End Function
    Friend Function VBSetCtrlColor(ByRef m_CtrlColor As Integer)

        RaiseEvent DraSetCtrlColor(m_CtrlColor)

    End Function
    Friend Function VBGetCursorColor() As Integer
        Dim result As Integer = 0
        RaiseEvent DraGetCursorColor(result)
        VBGetCursorColor = result
    End Function
    Friend Function VBSetCursorColor(ByRef m_CursorColor As Integer)

        RaiseEvent DraSetCursorColor(m_CursorColor)

    End Function
    Friend Function VBGetSnapMode() As Integer
        Dim result As Integer = 0
        RaiseEvent DraGetSnapMode(result)
        VBGetSnapMode = result
    End Function
    Friend Function VBSetSnapMode(ByRef m_SnapMode As Integer)
        RaiseEvent DraSetSnapMode(m_SnapMode)
    End Function
    Friend Function VBGetSearchDot() As Integer
        Dim result As Integer = 0
        RaiseEvent DraGetSearchDot(result)
        VBGetSearchDot = result
    End Function
    Friend Function VBSetSearchDot(ByRef m_SearchDot As Integer)
        RaiseEvent DraSetSearchDot(m_SearchDot)
    End Function
    ''' <summary>
    ''' The control-box setting travels as a Short, unlike the Integer color and mode settings.
    ''' </summary>
    Friend Function VBGetCtrlBox() As Short
        Dim result As Short
        RaiseEvent DraGetCtrlBox(result)
        VBGetCtrlBox = result

    End Function
    Friend Function VBSetCtrlBox(ByRef m_CtrlBox As Short)
        RaiseEvent DraSetCtrlBox(m_CtrlBox)
    End Function
    Friend Function VBGetESCCheck() As Integer
        Dim result As Integer
        RaiseEvent DraGetESCCheck(result)
        VBGetESCCheck = result
    End Function
    Friend Function VBSetESCCheck(ByRef m_nESCCheck As Integer)
        RaiseEvent DraSetESCCheck(m_nESCCheck)

    End Function
    Friend Function VBGetIconSize() As Integer
        Dim result As Integer
        RaiseEvent DraGetIconSize(result)
        VBGetIconSize = result
    End Function
    ''' <summary>
    ''' The toolbar rebuild is raised after the new size has been handed on, so it sees the updated
    ''' icon size; setting the size alone does not trigger it.
    ''' </summary>
    Friend Function VBSetIconSize(ByRef IconSize As Integer)
        RaiseEvent DraSetIconSize(IconSize)
        RaiseEvent DraReCreateToolBar()
    End Function

    ''' <summary>
    ''' Only signals the handler to refresh the status bar; nothing is passed or returned.
    ''' </summary>
    Friend Function VBUpdateStatusBar()

        RaiseEvent DraUpdateStatusBar()

    End Function
    ''' <summary>
    ''' The font-width setting is a Short; 0 is returned when no handler answers.
    ''' </summary>
    Friend Function VBGetFontWidth() As Short
        Dim result As Short
        RaiseEvent DraGetFontWidth(result)
        VBGetFontWidth = result

    End Function
    Friend Function VBSetFontWidth(ByRef m_bFontWidth As Short)

        RaiseEvent DraSetFontWidth(m_bFontWidth)
    End Function
    ''' <summary>
    ''' The idle-selection setting comes back as a Short, 0 by default when no handler answers.
    ''' </summary>
    Friend Function VBGetIdleSel() As Short
        Dim result As Short
        RaiseEvent DraGetIdleSel(result)
        VBGetIdleSel = result

    End Function

End Class
