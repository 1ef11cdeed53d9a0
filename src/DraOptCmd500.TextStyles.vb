' Forwards text-style, printing, cursor, zoom, text-attribute, table and path requests from this
' control to whatever handles the DraSimpleCommand5 event, with one fixed request code per method.
' Each method first passes a string to VersionCheck. When that check fails, the method returns its
' default (False, 0, an empty string or Nothing) without raising the event. Otherwise it raises
' DraSimpleCommand5 with the request code and its integer, double and string slots, then reads its
' result from the variables the handler leaves behind, so a call with no handler attached sees
' only the zero or empty starting values. Text-style data travels as groups of four fields
' combined by makeByteLong and split by getLongByte, and each write takes two events in a fixed
' order, where the second is raised only after the first reports success.
Option Strict Off
Option Explicit On

Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl
    Implements DraOptCmd500Method
    ''' <summary>
    ''' Raises its request with every input slot zero or empty and turns the handler's reply into a
    ''' Boolean: any nonzero result, such as 1 or -1, gives True, and an untouched 0 gives False.
    ''' </summary>
    Friend Function VBDupSelectedDataUndo() As Boolean
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim dmode, retd As Integer
        Dim result As Integer
        Dim req As Integer = 5030

        ' Every method down to VBGetTiffCompression passes this same string to VersionCheck, so a
        ' change here must be kept consistent across that group.
        Dim rets As String = "6,1,0,9"
        If Not VersionCheck(rets) Then
            Return False
        End If
        ' s1 and s2 are set to empty strings rather than left as Nothing before they are handed to
        ' the handler.
        s1 = ""
        s2 = ""
        ' nMode, nKey, dmode and the doubles are never assigned, so the handler receives zeros in
        ' those slots.
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, dmode, retd, 0, lx0, ly0, ldata, s1, s2, result)
        VBDupSelectedDataUndo = IIf(result = 0, False, True)
    End Function
    ''' <summary>
    ''' Returns whatever the handler leaves in the last slot, d11. On a failed check the Return
    ''' False converts to 0 under Option Strict Off, so callers see 0 in that case, the same as with
    ''' no handler.
    ''' </summary>
    Friend Function VBGetnTextStyle() As Short
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9, d10, d11, ds As Integer
        Dim req As Integer = 5031

        Dim rets As String = "6,1,0,9"
        If Not VersionCheck(rets) Then
            Return False
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d7, d8, 0, lx0, ly0, ldata, s1, s2, d11)
        ' d11 is an Integer and the return type is Short, so a reply outside -32768..32767 cannot
        ' be represented here.
        VBGetnTextStyle = d11
    End Function
    ''' <summary>
    ''' Reads one text style into T with two events. The first fills the size fields, style name and
    ''' font name directly and returns four packed Integers. The second fills katamuki, pitch and
    ''' Description and returns two more packed Integers. Each event must echo Index back in tag2;
    ''' any other value ends the method with False, and a failure in the second step leaves T
    ''' already holding the fields from the first.
    ''' </summary>
    Friend Function VBGetTextStyleByIndex(ByRef Index As Integer, ByRef T As DraOptModule.textstyle_tag) As Boolean
        Dim nMode, nKey As Integer
        Dim textTag1 As Integer
        Dim textTag2 As Integer
        Dim a1, a2, a3 As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim req As Integer
        Dim tag1 As Integer
        Dim tag2 As Integer
        Dim result As Integer
        Dim tag As Integer

        Dim rets As String = "6,1,0,9"
        If Not VersionCheck(rets) Then
            Return False
        End If
        s1 = ""
        s2 = ""
        req = 5032
        ' The T fields are handed straight to the handler, so whatever it writes to those slots
        ' lands in T; nMode, nKey, tag1 and result start at zero and come back packed.
        RaiseEvent DraSimpleCommand5(req, Index, nMode, nKey, tag1, result, T.takasa, T.haba, T.kankaku, T.StyleName, T.Fontname, tag2)
        ' The echo check: with Index 3 the handler must leave tag2 at 3. With no handler tag2
        ' stays 0, so Index 0 passes both checks and the method returns True with the byte fields
        ' unpacked from zero values.
        If tag2 = Index Then
            ' Each getLongByte call spreads one Integer over four fields of T. The grouping and
            ' order here mirror the makeByteLong calls in VBSetTextStyleByIndex and
            ' VBAddTextStyle, so a change to one must be made in all three.
            getLongByte(nMode, T.fonttype, T.rectflag, T.pitchflag, T.pointflag)
            getLongByte(nKey, T.scaleflag, T.tateflag, T.charset, T.family)
            getLongByte(tag1, T.italic, T.bold, T.underline, T.strikeout)
            getLongByte(result, T.unit, T.unitdisp, T.item, T.hi5)

            ' tag2 still equals Index at this point, so the second event starts holding the same
            ' value it must return.
            req = 5033
            RaiseEvent DraSimpleCommand5(req, Index, nMode, nKey, tag1, result, T.katamuki, T.pitch, ldata, T.Description, s2, tag2)
            If tag2 <> Index Then
                Return False
            End If
            ' Only three fields of this group go into T; the fourth position matches the slot the
            ' setters fill with 0.
            getLongByte(nMode, T.textflag, T.fitflag, T.flag, textTag1)
            getLongByte(nKey, T.dgsymbol, T.decsymbol, T.nodg, T.nodec)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Writes T into the style at Index using the reverse of the getter's packing. Success is
    ''' judged differently from the getter: any nonzero tag2 counts, rather than an echo of Index.
    ''' </summary>
    Friend Function VBSetTextStyleByIndex(ByRef Index As Integer, ByRef T As DraOptModule.textstyle_tag) As Boolean
        Dim nMode, nKey As Integer
        Dim result As Integer
        Dim req As Integer
        Dim tag1 As Integer
        Dim tag2 As Integer
        Dim a1, a2, a3 As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String

        Dim rets As String = "6,1,0,9"
        If Not VersionCheck(rets) Then
            Return False
        End If
        s1 = ""
        s2 = ""
        req = 5034

        ' The argument order of each makeByteLong call must match the getLongByte call for the
        ' same group in VBGetTextStyleByIndex.
        nMode = makeByteLong(T.fonttype, T.rectflag, T.pitchflag, T.pointflag)

        nKey = makeByteLong(T.scaleflag, T.tateflag, T.charset, T.family)

        tag1 = makeByteLong(T.italic, T.bold, T.underline, T.strikeout)

        ' result is used here as an outgoing slot holding the unit group, not as a return value.
        result = makeByteLong(T.unit, T.unitdisp, T.item, T.hi5)

        RaiseEvent DraSimpleCommand5(req, Index, nMode, nKey, tag1, result, T.takasa, T.haba, T.kankaku, T.StyleName, T.Fontname, tag2)
        ' A zero tag2, including the untouched starting value when no handler runs, returns False
        ' before the second request, so katamuki, pitch and Description are never sent without the
        ' first half.
        If tag2 <> 0 Then
            req = 5035

            ' The fourth position is fixed at 0; VBSetAtributeText puts MpzCurrent.style in the
            ' same position of its second request.
            nMode = makeByteLong(T.textflag, T.fitflag, T.flag, 0)

            nKey = makeByteLong(T.dgsymbol, T.decsymbol, T.nodg, T.nodec)

            ' tag2 still holds the first request's nonzero reply, so this step fails only if the
            ' handler sets tag2 to 0. tag1 and result still carry the italic and unit groups from
            ' the first request.
            RaiseEvent DraSimpleCommand5(req, Index, nMode, nKey, tag1, result, T.katamuki, T.pitch, ldata, T.Description, s2, tag2)
            If tag2 = 0 Then
                Return False
            End If
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Adds T as a new style and returns the index the handler reports, or its negative reply when
    ''' it refuses. Unlike the index-based setter, the slot after req carries nMode rather than an
    ''' index, and the new index comes back in the last slot.
    ''' </summary>
    Friend Function VBAddTextStyle(ByRef T As DraOptModule.textstyle_tag) As Short
        Dim nMode, nKey As Integer
        Dim result As Integer
        Dim req As Integer
        Dim tag1 As Integer
        Dim tag2 As Integer
        Dim nIndex, a2, a3 As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String

        Dim rets As String = "6,1,0,9"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s1 = ""
        s2 = ""
        req = 5036
        ' The four packed groups are built exactly as in VBSetTextStyleByIndex.
        nMode = makeByteLong(T.fonttype, T.rectflag, T.pitchflag, T.pointflag)

        nKey = makeByteLong(T.scaleflag, T.tateflag, T.charset, T.family)

        tag1 = makeByteLong(T.italic, T.bold, T.underline, T.strikeout)

        result = makeByteLong(T.unit, T.unitdisp, T.item, T.hi5)

        RaiseEvent DraSimpleCommand5(req, nMode, nKey, tag1, result, 0, T.takasa, T.haba, T.kankaku, T.StyleName, T.Fontname, nIndex)
        ' A negative nIndex skips the second request. With no handler nIndex stays 0, both
        ' requests are raised, and 0 is returned.
        If nIndex >= 0 Then
            req = 5037

            nMode = makeByteLong(T.textflag, T.fitflag, T.flag, 0)

            nKey = makeByteLong(T.dgsymbol, T.decsymbol, T.nodg, T.nodec)


            ' nIndex is both input and output here: it carries the new index from the first
            ' request into the second, and whatever the handler leaves in it becomes the return
            ' value.
            RaiseEvent DraSimpleCommand5(req, nMode, nKey, tag1, result, 0, T.katamuki, T.pitch, ldata, T.Description, s1, nIndex)
        End If
        ' An index above 32767 does not fit the Short return type.
        VBAddTextStyle = CShort(nIndex)
    End Function
    ''' <summary>
    ''' Looks up a style by name: StyleName goes in the first string slot, and the handler's answer
    ''' comes back in d11.
    ''' </summary>
    Friend Function VBGetTextStyleIndex(ByRef StyleName As String) As Short
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9, d10, d11, ds As Integer
        Dim req As Integer = 5038

        Dim rets As String = "6,1,0,9"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d7, d8, 0, lx0, ly0, ldata, StyleName, s2, d11)
        ' Every negative answer collapses to -1, so -5 and -1 both return -1. A failed check
        ' returns 0, and so does an untouched d11.
        If d11 < 0 Then
            d11 = -1
        End If
        VBGetTextStyleIndex = CShort(d11)
    End Function
    ''' <summary>
    ''' A nonzero d11 gives True. The Return 0 on a failed check converts to False.
    ''' </summary>
    Friend Function VBGetUseSysTextStyle() As Boolean
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9, d10, d11, ds As Integer
        Dim req As Integer = 5039

        Dim rets As String = "6,1,0,9"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d7, d8, 0, lx0, ly0, ldata, s1, s2, d11)
        VBGetUseSysTextStyle = IIf(d11 = 0, False, True)
    End Function
    ''' <summary>
    ''' Sends UseSystem as 1 or 0 in nMode and reads no reply. The method returns Nothing whether or
    ''' not the check passes.
    ''' </summary>
    Friend Function VBSetUseSysTextStyle(ByRef UseSystem As Boolean) As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9, d10, d11, ds As Integer
        Dim req As Integer = 5040

        Dim rets As String = "6,1,0,9"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""
        ' IIf returns Object, which Option Strict Off converts to the Integer 1 or 0 here.
        nMode = IIf(UseSystem, 1, 0)
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d8, d9, 0, ldata, lx0, ly0, s1, s2, ds)

        Return Nothing
    End Function
    ''' <summary>
    ''' Passes filename in the first string slot and returns the Integer the handler leaves in d10.
    ''' The result is 0 when the check fails or when nothing writes d10.
    ''' </summary>
    Friend Function VBGetTiffCompression(ByRef filename As String) As Integer
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s2 As String
        Dim d7, d8, d9, d10, ds As Integer
        Dim req As Integer = 5041

        Dim rets As String = "6,1,0,9"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d7, d8, 0, ldata, lx0, ly0, filename, s2, d10)
        Return d10
    End Function
    ''' <summary>
    ''' Uses a different VersionCheck string from the text-style methods above. num rides in the
    ''' slot that carries Index elsewhere, and the name comes back through s1, so an unhandled
    ''' request gives an empty string, the same as a failed check.
    ''' </summary>
    Friend Function VBGetHatchName(ByRef num As Integer) As String
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d8, d9, d10, ds As Integer
        Dim req As Integer = 5043

        Dim rets As String = "7,1,0,3"
        If Not VersionCheck(rets) Then
            Return ""
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, num, nMode, nKey, d8, 0, ly0, lx0, ldata, s1, s2, ds)
        VBGetHatchName = s1
    End Function
    ''' <summary>
    ''' Raises its request with all input slots zero or empty and returns Nothing regardless of what
    ''' the handler writes.
    ''' </summary>
    Friend Function VBExitDRACAD() As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9, d10, ds As Integer
        Dim req As Integer = 5044

        Dim rets As String = "7,1,0,3"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""

        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d7, d8, 0, ldata, lx0, ly0, s1, s2, d10)

        Return Nothing
    End Function
    ''' <summary>
    ''' Its VersionCheck string is shared by every method down to VBGetSecurityFlag. A nonzero d11
    ''' gives True.
    ''' </summary>
    Friend Function VBGetcoDRAMode() As Boolean
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9, d10, d11, ds As Integer
        Dim req As Integer = 5045

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return False
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d7, d8, 0, ldata, lx0, ly0, s1, s2, d11)
        VBGetcoDRAMode = IIf(d11 = 0, False, True)
    End Function
    ''' <summary>
    ''' The position comes back in nMode and nKey and is narrowed into the Short parameters, so a
    ''' coordinate outside the Short range cannot be stored. On a failed check x and y keep the
    ''' values the caller passed.
    ''' </summary>
    Friend Function VBGetCursorPos(ByRef x As Short, ByRef y As Short) As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim ds, ds1 As Integer
        Dim d8 As Integer = 0
        Dim req As Integer = 5046

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, ds, ds1, 0, ldata, lx0, ly0, s1, s2, d8)
        x = CShort(nMode)
        y = CShort(nKey)
        Return Nothing
    End Function
    Friend Function VBSetCursorPos(ByRef x As Short, ByRef y As Short) As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d6, d7, req, ds6 As Integer
        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""
        req = 5047
        ' CInt produces new values, so nothing the handler writes to those slots reaches the
        ' caller's x and y, even though they are ByRef.
        RaiseEvent DraSimpleCommand5(req, CInt(x), CInt(y), nMode, nKey, 0, ly0, lx0, ldata, s1, s2, ds6)


        Return Nothing
    End Function
    ''' <summary>
    ''' Title travels in the first string slot; the method reads no reply and returns Nothing.
    ''' </summary>
    Friend Function VBSetTitle(ByRef Title As String) As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d8, d9, d10 As Integer
        Dim req As Integer = 5048

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""

        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d8, d9, 0, ly0, lx0, ldata, Title, s2, d10)

        Return Nothing
    End Function
    ''' <summary>
    ''' SetString goes in the first string slot. A nonzero reply in ds gives True, and an untouched
    ''' 0 gives False.
    ''' </summary>
    Friend Function VBSetFunction(ByRef SetString As String) As Boolean
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9, d10, ds As Integer
        Dim req As Integer = 5049

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return False
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d7, d8, 0, ly0, lx0, ldata, SetString, s2, ds)
        VBSetFunction = IIf(ds = 0, False, True)
    End Function
    ''' <summary>
    ''' Direction goes in the second slot and no reply is read. ZoomKey has the same layout and
    ''' differs only in its request code.
    ''' </summary>
    Friend Function VBZoomPankey(ByRef Direction As Integer) As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d9, d10, d11, ds As Integer
        Dim req As Integer = 5051

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, Direction, nMode, nKey, d9, 0, ly0, lx0, ldata, s1, s2, d11)

        Return Nothing
    End Function
    ''' <summary>
    ''' Identical to VBZoomPankey apart from the request code, so only the handler tells the two
    ''' apart.
    ''' </summary>
    Friend Function ZoomKey(ByRef Direction As Integer) As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d9, d10, d11, ds As Integer
        Dim req As Integer = 5052

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""

        RaiseEvent DraSimpleCommand5(req, Direction, nMode, nKey, d9, 0, ly0, lx0, ldata, s1, s2, d11)
        Return Nothing
    End Function
    ''' <summary>
    ''' Source goes in the second slot, and the handler's ds is returned unchanged; the result is 0
    ''' on a failed check.
    ''' </summary>
    Friend Function GetNhWbz(ByRef Source As Integer) As Integer
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d9, d10, d11, ds As Integer
        Dim req As Integer = 5053

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, Source, nMode, nKey, d9, 0, ly0, lx0, ldata, s1, s2, ds)
        Return ds
    End Function
    ''' <summary>
    ''' The get/set pairs from here through VBSetPrintRotate share one pattern: each getter returns
    ''' the handler's last-slot Integer narrowed to Short, and each setter widens its Short argument
    ''' with CInt into the second slot.
    ''' </summary>
    Friend Function VBGetNoPrintLock() As Short
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d8, d9, d10, d11, ds As Integer
        Dim req As Integer = 5054

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d8, d9, 0, ly0, lx0, ldata, s1, s2, d11)
        VBGetNoPrintLock = CShort(d11)
    End Function
    ''' <summary>
    ''' CInt sends a copy, so m_NoPrintLock is not changed by the handler, and the reply in d7 is
    ''' not read.
    ''' </summary>
    Friend Function VBSetNoPrintLock(ByRef m_NoPrintLock As Short) As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9 As Integer
        Dim req As Integer = 5055

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, CInt(m_NoPrintLock), nMode, nKey, d8, 0, ly0, lx0, ldata, s1, s2, d7)

        Return Nothing
    End Function
    Friend Function VBGetPrintReduce() As Short
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9, d10, ds As Integer
        Dim req As Integer = 5056

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d7, d8, 0, ldata, lx0, ly0, s1, s2, d10)
        VBGetPrintReduce = CShort(d10)
    End Function
    Friend Function VBSetPrintReduce(ByRef m_PrintReduce As Short) As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9 As Integer
        Dim req As Integer = 5057

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, CInt(m_PrintReduce), nMode, nKey, d8, 0, ly0, lx0, ldata, s1, s2, d7)

        Return Nothing
    End Function
    Friend Function VBGetPrintQuick() As Short
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9, d10, ds As Integer
        Dim req As Integer = 5058

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d7, d8, 0, ldata, lx0, ly0, s1, s2, d10)
        VBGetPrintQuick = CShort(d10)
    End Function
    Friend Function VBSetPrintQuick(ByRef m_SetPrintQuick As Short) As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9 As Integer
        Dim req As Integer = 5059

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, CInt(m_SetPrintQuick), nMode, nKey, d8, 0, ly0, lx0, ldata, s1, s2, d7)

        Return Nothing
    End Function
    Friend Function VBGetPrintRotate() As Short
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9, d10, ds As Integer
        Dim req As Integer = 5060

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d7, d8, 0, ldata, lx0, ly0, s1, s2, d10)
        VBGetPrintRotate = CShort(d10)
    End Function
    Friend Function VBSetPrintRotate(ByRef m_SetPrintRotate As Short) As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9 As Integer
        Dim req As Integer = 5061

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, CInt(m_SetPrintRotate), nMode, nKey, d8, 0, ly0, lx0, ldata, s1, s2, d7)

        Return Nothing
    End Function
    ''' <summary>
    ''' no selects the target in the second slot, and ReplaseString goes in the first string slot;
    ''' no reply is read.
    ''' </summary>
    Friend Function VBChangeTextData(ByRef no As Integer, ByRef ReplaseString As String) As Object
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d8, d9, d10 As Integer
        Dim req As Integer = 5062

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, no, nMode, nKey, d8, 0, ly0, lx0, ldata, ReplaseString, s2, d10)

        Return Nothing
    End Function
    ''' <summary>
    ''' Same argument layout as VBChangeTextData; only the request code differs.
    ''' </summary>
    Friend Function VBChangeTextDataWBZ(ByRef no As Integer, ByRef ReplaseString As String) As Object
        Dim nMode, nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d8, d9, d10 As Integer
        Dim req As Integer = 5063

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return Nothing
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, no, nMode, nKey, d8, 0, ly0, lx0, ldata, ReplaseString, s2, d10)

        Return Nothing
    End Function
    ''' <summary>
    ''' Applies the style held in the shared DraOptModule.MpzCurrent to item no, using the same
    ''' two-request packed layout as VBSetTextStyleByIndex with no in the index slot. Whatever was
    ''' last stored in MpzCurrent is what gets sent, so it must be filled before this call.
    ''' </summary>
    Friend Function VBSetAtributeText(ByRef no As Integer) As Boolean
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim req, ret As Integer
        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return False
        End If
        s1 = ""
        s2 = ""
        req = 5064
        nMode = makeByteLong(DraOptModule.MpzCurrent.ts_fonttype, DraOptModule.MpzCurrent.ts_rectflag, DraOptModule.MpzCurrent.ts_pitchflag, DraOptModule.MpzCurrent.ts_pointflag)
        nKey = makeByteLong(DraOptModule.MpzCurrent.ts_scaleflag, DraOptModule.MpzCurrent.ts_tateflag, DraOptModule.MpzCurrent.ts_charset, DraOptModule.MpzCurrent.ts_family)
        Dim d3 As Integer = makeByteLong(DraOptModule.MpzCurrent.ts_italic, DraOptModule.MpzCurrent.ts_bold, DraOptModule.MpzCurrent.ts_underline, DraOptModule.MpzCurrent.ts_strikeout)
        Dim d4 As Integer = makeByteLong(DraOptModule.MpzCurrent.ts_unit, DraOptModule.MpzCurrent.ts_unitdisp, DraOptModule.MpzCurrent.ts_item, DraOptModule.MpzCurrent.ts_hi5)
        ' s1 is empty, so no style name is sent. ts_kankaku fills the slot that carries kankaku
        ' in VBSetTextStyleByIndex.
        RaiseEvent DraSimpleCommand5(req, no, nMode, nKey, d3, d4, DraOptModule.MpzCurrent.ts_takasa, DraOptModule.MpzCurrent.ts_haba, DraOptModule.MpzCurrent.ts_kankaku, s1, DraOptModule.MpzCurrent.ts_Fontname, ret)
        ' A zero reply, including an untouched ret when no handler runs, returns False before the
        ' second request.
        If ret <> 0 Then
            req = 5065
            ' Unlike VBSetTextStyleByIndex, the fourth position carries MpzCurrent.style instead
            ' of 0, and flag and style are read from MpzCurrent without the ts_ prefix.
            nMode = makeByteLong(DraOptModule.MpzCurrent.ts_textflag, DraOptModule.MpzCurrent.ts_fitflag, DraOptModule.MpzCurrent.flag, DraOptModule.MpzCurrent.style)
            nKey = makeByteLong(DraOptModule.MpzCurrent.ts_dgsymbol, DraOptModule.MpzCurrent.ts_decsymbol, DraOptModule.MpzCurrent.ts_nodg, DraOptModule.MpzCurrent.ts_nodec)
            ' ret still holds the first nonzero reply, so this step fails only if the handler sets
            ' ret to 0. Both string slots are empty here, so no description is sent.
            RaiseEvent DraSimpleCommand5(req, no, nMode, nKey, d3, d4, DraOptModule.MpzCurrent.ts_katamuki, DraOptModule.MpzCurrent.ts_pitch, ldata, s1, s2, ret)
            If ret = 0 Then
                Return False
            End If
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Identical to VBSetAtributeText except for its two request codes, so any change to the
    ''' packing must be made in both.
    ''' </summary>
    Friend Function VBSetAtributeTextWBZ(ByRef no As Integer) As Boolean
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim req, ret As Integer
        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return False
        End If
        s1 = ""
        s2 = ""
        req = 5066
        nMode = makeByteLong(DraOptModule.MpzCurrent.ts_fonttype, DraOptModule.MpzCurrent.ts_rectflag, DraOptModule.MpzCurrent.ts_pitchflag, DraOptModule.MpzCurrent.ts_pointflag)
        nKey = makeByteLong(DraOptModule.MpzCurrent.ts_scaleflag, DraOptModule.MpzCurrent.ts_tateflag, DraOptModule.MpzCurrent.ts_charset, DraOptModule.MpzCurrent.ts_family)
        Dim d3 As Integer = makeByteLong(DraOptModule.MpzCurrent.ts_italic, DraOptModule.MpzCurrent.ts_bold, DraOptModule.MpzCurrent.ts_underline, DraOptModule.MpzCurrent.ts_strikeout)
        Dim d4 As Integer = makeByteLong(DraOptModule.MpzCurrent.ts_unit, DraOptModule.MpzCurrent.ts_unitdisp, DraOptModule.MpzCurrent.ts_item, DraOptModule.MpzCurrent.ts_hi5)
        RaiseEvent DraSimpleCommand5(req, no, nMode, nKey, d3, d4, DraOptModule.MpzCurrent.ts_takasa, DraOptModule.MpzCurrent.ts_haba, DraOptModule.MpzCurrent.ts_kankaku, s1, DraOptModule.MpzCurrent.ts_Fontname, ret)
        If ret <> 0 Then
            req = 5067
            nMode = makeByteLong(DraOptModule.MpzCurrent.ts_textflag, DraOptModule.MpzCurrent.ts_fitflag, DraOptModule.MpzCurrent.flag, DraOptModule.MpzCurrent.style)
            nKey = makeByteLong(DraOptModule.MpzCurrent.ts_dgsymbol, DraOptModule.MpzCurrent.ts_decsymbol, DraOptModule.MpzCurrent.ts_nodg, DraOptModule.MpzCurrent.ts_nodec)
            RaiseEvent DraSimpleCommand5(req, no, nMode, nKey, d3, d4, DraOptModule.MpzCurrent.ts_katamuki, DraOptModule.MpzCurrent.ts_pitch, ldata, s1, s2, ret)
            If ret = 0 Then
                Return False
            End If
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns the handler's d11 narrowed to Short: 0 on a failed check or when no handler runs.
    ''' </summary>
    Friend Function VBGetSecurityFlag() As Short
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d9, d10, d11, ds As Integer
        Dim req As Integer = 5068

        Dim rets As String = "7,1,0,4"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d9, d10, 0, ly0, lx0, ldata, s1, s2, d11)
        VBGetSecurityFlag = CShort(d11)
    End Function
    ''' <summary>
    ''' Uses a VersionCheck string shared only with VBSetTableSeetWBZ. Row and column counts, bMode,
    ''' the package flag, the start point and TableString go out in one request, and retv is
    ''' returned.
    ''' </summary>
    Friend Function VBSetTableSeet(ByVal nRow As Integer, ByVal nCol As Integer, ByVal TableString As String, ByVal bMode As Integer, ByVal bPackge As Boolean, ByVal x0 As Double, ByVal y0 As Double, ByRef ndata As Integer, ByRef endX As Double, ByRef endY As Double) As Integer
        Dim nMode As Integer
        Dim nKey As Integer
        Dim s1, s2 As String
        Dim req, dmode As Integer
        Dim leng As Double
        Dim retv As Integer

        Dim rets As String = "8,0,1,3"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s1 = ""
        s2 = ""
        req = 5069
        ' bPackge becomes 1 or 0 in dmode, the slot the handler reads as an integer.
        If bPackge = True Then dmode = 1 Else dmode = 0
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nRow, nCol, bMode, dmode, 0, x0, y0, leng, TableString, s2, retv)
        ' endX, endY and ndata are copied from x0, y0 and nRow as they stand after the event.
        ' Because those are ByVal locals, any handler write to those slots shows up only in these
        ' outputs; without such a write, the outputs repeat the inputs.
        endX = x0
        endY = y0
        ndata = nRow
        Return retv
    End Function
    ''' <summary>
    ''' Same as VBSetTableSeet apart from its request code.
    ''' </summary>
    Friend Function VBSetTableSeetWBZ(ByVal nRow As Integer, ByVal nCol As Integer, ByVal TableString As String, ByVal bMode As Integer, ByVal bPackge As Boolean, ByVal x0 As Double, ByVal y0 As Double, ByRef ndata As Integer, ByRef endX As Double, ByRef endY As Double) As Integer
        Dim nMode As Integer
        Dim nKey As Integer
        Dim s1, s2 As String
        Dim req, dmode As Integer
        Dim leng As Double
        Dim retv As Integer

        Dim rets As String = "8,0,1,3"
        If Not VersionCheck(rets) Then
            Return 0
        End If
        s1 = ""
        s2 = ""
        req = 5070
        If bPackge = True Then dmode = 1 Else dmode = 0
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nRow, nCol, bMode, dmode, 0, x0, y0, leng, TableString, s2, retv)
        endX = x0
        endY = y0
        ndata = nRow
        Return retv
    End Function
    ''' <summary>
    ''' Uses its own VersionCheck string. The path comes back through s1, so an unhandled request
    ''' and a failed check both return an empty string.
    ''' </summary>
    Friend Function VBGetTemplatePath() As String
        Dim nMode As Integer
        Dim nKey As Integer
        Dim lx0, ly0, ldata As Double
        Dim s1, s2 As String
        Dim d7, d8, d9, d10, ds As Integer
        Dim req As Integer = 5071

        Dim rets As String = "9,0,0,16"
        If Not VersionCheck(rets) Then
            Return ""
        End If
        s1 = ""
        s2 = ""
        RaiseEvent DraSimpleCommand5(req, nMode, nKey, d7, d8, 0, ldata, lx0, ly0, s1, s2, d10)
        VBGetTemplatePath = s1
    End Function
End Class
