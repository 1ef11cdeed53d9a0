' Passes the control's Friend VB* calls to its host by raising events, and moves primitive data
' between the shared DraOptModule.MpzCurrent record and flat argument lists. GetSetChangeData has
' SetDataGlobal spread the current record into fixed slots chosen by its id, then hands every slot
' to DraGetSetData. VBGetActiveAtr and VBSetActiveAtr copy the active attributes between
' MpzCurrent and the host, in opposite directions. Most creation methods raise a Dra* event whose
' handler returns a record number through a ByRef argument. When that number is non-negative they
' then raise DraSetCreateDate and usually DraDrawObject; VBAddData and VBAddPolyLineData get the
' number from GetSetData5 and DraOptModule instead.
Option Strict Off
Option Explicit On
Imports System.Math
Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds a full set of locals for the event: 11 header integers, 24 integer slots, 18 double
    ''' slots and 4 strings. It fills them from MpzCurrent through SetDataGlobal and raises
    ''' DraGetSetData with all of them by reference, so a handler sees the current record as slot
    ''' values. Slots that the record's id does not use stay at 0.
    ''' </summary>
    Private Function GetSetChangeData(ByRef getset As Integer, ByRef no As Integer) As Object
        Dim id, flag, layer, color, ltype, width, page, ndata, group, undo, dimension As Integer
        Dim l01, l02, l03, l04, l05, l06, l07, l08, l09, l10, l11, l12, l13, l14, l15, l16, l17, l18, l19, l20, l21, l22, l23, l24 As Integer
        Dim d01, d02, d03, d04, d05, d06, d07, d08, d09, d10, d11, d12, d13, d14, d15, d16, d17, d18 As Double
        Dim s03 As String
        ' The strings start as "" so that slots the id does not fill reach the handler as empty
        ' strings rather than Nothing; s03 gets the same value on its own line.
        Dim s01 As String = ""
        Dim s02 As String = ""
        s03 = ""
        Dim s04 As String = ""
        ' SetDataGlobal must run before the event, because the event arguments are only meaningful
        ' once the record has been copied into these locals.
        SetDataGlobal(getset, no, id, flag, layer, color, ltype, width, page, ndata, group, undo, dimension, l01, l02, l03, l04, l05, l06, l07, l08, l09, l10, l11, l12, l13, l14, l15, l16, l17, l18, l19, l20, l21, l22, l23, l24, d01, d02, d03, d04, d05, d06, d07, d08, d09, d10, d11, d12, d13, d14, d15, d16, d17, d18, s01, s02, s03, s04)
        RaiseEvent DraGetSetData(getset, no, id, flag, layer, color, ltype, width, page, ndata, group, undo, dimension, l01, l02, l03, l04, l05, l06, l07, l08, l09, l10, l11, l12, l13, l14, l15, l16, l17, l18, l19, l20, l21, l22, l23, l24, d01, d02, d03, d04, d05, d06, d07, d08, d09, d10, d11, d12, d13, d14, d15, d16, d17, d18, s01, s02, s03, s04)
    End Function

    ''' <summary>
    ''' Copies the header fields of MpzCurrent into the first ByRef parameters, then copies the
    ''' id-specific fields into numbered slots. It only writes to parameters and never clears slots
    ''' that its case does not assign, so those keep whatever the caller passed in. For example,
    ''' with id 2, d01..d04 receive X12, Y12, X22, Y22, d05 receives Height2 and d06 receives Tilt,
    ''' while d07..d18 and all l/s slots are left untouched.
    ''' </summary>
    Private Sub SetDataGlobal(ByRef getset As Integer, ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef Group As Integer, ByRef undo As Integer, ByRef dimension As Integer, ByRef l01 As Integer, ByRef l02 As Integer, ByRef l03 As Integer, ByRef l04 As Integer, ByRef l05 As Integer, ByRef l06 As Integer, ByRef l07 As Integer, ByRef l08 As Integer, ByRef l09 As Integer, ByRef l10 As Integer, ByRef l11 As Integer, ByRef l12 As Integer, ByRef l13 As Integer, ByRef l14 As Integer, ByRef l15 As Integer, ByRef l16 As Integer, ByRef l17 As Integer, ByRef l18 As Integer, ByRef l19 As Integer, ByRef l20 As Integer, ByRef l21 As Integer, ByRef l22 As Integer, ByRef l23 As Integer, ByRef l24 As Integer, ByRef d01 As Double, ByRef d02 As Double, ByRef d03 As Double, ByRef d04 As Double, ByRef d05 As Double, ByRef d06 As Double, ByRef d07 As Double, ByRef d08 As Double, ByRef d09 As Double, ByRef d10 As Double, ByRef d11 As Double, ByRef d12 As Double, ByRef d13 As Double, ByRef d14 As Double, ByRef d15 As Double, ByRef d16 As Double, ByRef d17 As Double, ByRef d18 As Double, ByRef s01 As String, ByRef s02 As String, ByRef s03 As String, ByRef s04 As String)
        With DraOptModule.MpzCurrent
            id = .id
            flag = .flag
            layer = .layer
            color = .color
            ltype = .ltype
            width = .width
            page = .page
            ndata = .ndata
            Group = .Group
            undo = .undo
            dimension = .dimension
            ' The slot layout depends entirely on id. Any id without a case below, 254 and 255
            ' included, gets only the header fields copied above. A handler that reads a slot must
            ' therefore know the id's layout, because the same slot name carries different fields
            ' across cases.
            Select Case id
                Case 1
                    d01 = .X12
                    d02 = .Y12
                    d03 = .Height2
                    d04 = .Tilt
                    d05 = .zrotate
                    l01 = .atrtype
                ' d01..d04 here are two endpoints, so this id uses twice as many coordinate slots
                ' as id 1. That pushes Height2 and Tilt to d05 and d06 instead of d03 and d04.
                Case 2
                    d01 = .X12
                    d02 = .Y12
                    d03 = .X22
                    d04 = .Y22
                    d05 = .Height2
                    d06 = .Tilt
                ' Cases 3 and 4 share d01..d07 in the same order; only case 3 adds the fill and
                ' paint fields in l01..l05.
                Case 3
                    d01 = .X12
                    d02 = .Y12
                    d03 = .Height2
                    d04 = .Tilt
                    d05 = .Radius
                    d06 = .sdeg
                    d07 = .edeg
                    l01 = .fillcolor
                    l02 = .paintmarker
                    l03 = .tp
                    l04 = .fillrgb
                    l05 = .atrflag
                Case 4
                    d01 = .X12
                    d02 = .Y12
                    d03 = .Height2
                    d04 = .Tilt
                    d05 = .Radius
                    d06 = .sdeg
                    d07 = .edeg
                ' Ids 5, 20 and 69 share one layout, which is the largest in this method:
                ' d01..d14, l01..l19 and two strings.
                Case 5, 20, 69
                    d01 = .X12
                    d02 = .Y12
                    d03 = .Height2
                    d04 = .ts_haba
                    d05 = .ts_takasa
                    d06 = .ts_kankaku
                    d07 = .ts_pitch
                    d08 = .cx1
                    d09 = .cy1
                    d10 = .cx2
                    d11 = .cy2
                    d12 = .kaiten
                    d13 = .ts_katamuki
                    d14 = .Ratio
                    l01 = .ts_fonttype
                    l02 = .ts_rectflag
                    l03 = .ts_pitchflag
                    l04 = .ts_pointflag
                    l05 = .ts_scaleflag
                    l06 = .ts_tateflag
                    l07 = .style
                    l08 = .genten
                    l09 = .ts_unit
                    l10 = .ts_unitdisp
                    l11 = .ts_item
                    l12 = .ts_hi5
                    l13 = .ts_textflag
                    l14 = .ts_italic
                    l15 = .ts_bold
                    l16 = .ts_underline
                    l17 = .ts_strikeout
                    l18 = .ts_nodec
                    ' Two values are packed into one slot as charset * 256 + family. For example,
                    ' charset 1 and family 2 give 1 * 256 + 2 = 258. When family is below 256, a
                    ' reader recovers the pair as l19 \ 256 and l19 Mod 256.
                    l19 = .ts_charset * 256 + .ts_family
                    s01 = .ts_Fontname
                    s02 = .text
                ' Here the rotations go in z, x, y order (d06 zrotate, d07 xrotate, d08 yrotate),
                ' and zscale comes last in d09. Ids 23 and 24 instead put zscale in d06 and the
                ' rotations in x, y, z order in d07..d09, so identical slot numbers hold different
                ' fields.
                Case 6
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .refno
                    d01 = .X12
                    d02 = .Y12
                    d03 = .z1
                    d04 = .xscale
                    d05 = .yscale
                    d06 = .zrotate
                    d07 = .xrotate
                    d08 = .yrotate
                    d09 = .zscale
                    s01 = .text
                ' Cases 7 and 8 fill d01..d09 identically, using xr and yr in place of the single
                ' Radius of cases 3 and 4. Only case 7 adds the fill fields in l01..l05.
                Case 7
                    d01 = .X12
                    d02 = .Y12
                    d03 = .xr
                    d04 = .yr
                    d05 = .Height2
                    d06 = .Tilt
                    d07 = .zrotate
                    d08 = .sdeg
                    d09 = .edeg
                    l01 = .fillcolor
                    l02 = .paintmarker
                    l03 = .tp
                    l04 = .fillrgb
                    l05 = .atrflag
                Case 8
                    d01 = .X12
                    d02 = .Y12
                    d03 = .xr
                    d04 = .yr
                    d05 = .Height2
                    d06 = .Tilt
                    d07 = .zrotate
                    d08 = .sdeg
                    d09 = .edeg
                ' Ids 10 and 18 share l01..l06 and d-slots are unused by 18. Case 10 adds fillrgb
                ' in l07 and Height2/Tilt in d01..d02.
                Case 10
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .fillcolor
                    l04 = .ndivide
                    l05 = .refno
                    l06 = .tp
                    l07 = .fillrgb
                    d01 = .Height2
                    d02 = .Tilt
                ' In this layout l01 holds nHole, so fillcolor, ndivide, refno, tp and fillrgb sit
                ' one slot lower than in case 10. Their positions are l02..l06 here, against
                ' l03..l07 there.
                Case 11
                    l01 = .nHole
                    l02 = .fillcolor
                    l03 = .ndivide
                    l04 = .refno
                    l05 = .tp
                    l06 = .fillrgb
                Case 18
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .fillcolor
                    l04 = .ndivide
                    l05 = .refno
                    l06 = .tp
                Case 19
                    d01 = .X12
                    d02 = .Y12
                    d03 = .X22
                    d04 = .Y22
                    d05 = .z1
                    d06 = .z2
                Case 22
                    l01 = .nHole
                Case 23
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .atrlayer
                    l04 = .refno
                    d01 = .X12
                    d02 = .Y12
                    d03 = .z1
                    d04 = .xscale
                    d05 = .yscale
                    d06 = .zscale
                    d07 = .xrotate
                    d08 = .yrotate
                    d09 = .zrotate
                    ' layerbit indices 0 through 11 go in order to l05 through l16, so layerbit(k)
                    ' lands in slot l(k+5). For example, layerbit(3) goes to l08.
                    l05 = .layerbit(0)
                    l06 = .layerbit(1)
                    l07 = .layerbit(2)
                    l08 = .layerbit(3)
                    l09 = .layerbit(4)
                    l10 = .layerbit(5)
                    l11 = .layerbit(6)
                    l12 = .layerbit(7)
                    l13 = .layerbit(8)
                    l14 = .layerbit(9)
                    l15 = .layerbit(10)
                    l16 = .layerbit(11)
                    s01 = .text
                ' Id 24 fills exactly the same slots from the same fields as id 23.
                Case 24
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .atrlayer
                    l04 = .refno
                    d01 = .X12
                    d02 = .Y12
                    d03 = .z1
                    d04 = .xscale
                    d05 = .yscale
                    d06 = .zscale
                    d07 = .xrotate
                    d08 = .yrotate
                    d09 = .zrotate
                    l05 = .layerbit(0)
                    l06 = .layerbit(1)
                    l07 = .layerbit(2)
                    l08 = .layerbit(3)
                    l09 = .layerbit(4)
                    l10 = .layerbit(5)
                    l11 = .layerbit(6)
                    l12 = .layerbit(7)
                    l13 = .layerbit(8)
                    l14 = .layerbit(9)
                    l15 = .layerbit(10)
                    l16 = .layerbit(11)
                    s01 = .text
                ' Unlike ids 23 and 24, d07 and d08 carry xsize and ysize here, and zrotate sits
                ' alone in d09 with no x or y rotation.
                Case 25
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .refno
                    l04 = .tp
                    l05 = .maskrgb
                    d01 = .X12
                    d02 = .Y12
                    d03 = .z1
                    d04 = .xscale
                    d05 = .yscale
                    d06 = .zscale
                    d07 = .xsize
                    d08 = .ysize
                    d09 = .zrotate
                    s01 = .text
                ' This layout fills only rotation, oblique and offset in d01..d03 and carries no
                ' coordinates at all. The arrow settings occupy l04..l07, which makes l08..l10
                ' differ from case 27.
                Case 26
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .atrflag2
                    l04 = .arrowstyle1
                    l05 = .arrowdir1
                    l06 = .arrowstyle2
                    l07 = .arrowdir2
                    l08 = .textpos
                    l09 = .refno
                    l10 = .style
                    d01 = .zrotate
                    d02 = .oblique
                    d03 = .offset
                Case 27
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .atrflag2
                    l04 = .arrowstyle1
                    l05 = .nline
                    l06 = .textpos
                    l07 = .refno
                    l08 = .style
                    d01 = .X12
                    d02 = .Y12
                Case 32
                    d01 = .X12
                    d02 = .Y12
                    d03 = .X22
                    d04 = .Y22
                    l01 = .atrid
                Case 48
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .refno
                    l04 = .pid1
                    l05 = .pid2
                    s01 = .text
                Case 49
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .atrtype
                    l04 = .refno
                    s01 = .text
                    d01 = .X12
                    d02 = .Y12
                    d03 = .z1
                    d04 = .X22
                    d05 = .Y22
                    d06 = .z2
                    ' After the two points in d01..d06, the four camera values follow in d07..d10.
                    d07 = .cameraFocus
                    d08 = .cameraHead
                    d09 = .cameraPitch
                    d10 = .cameraBank
                Case 50
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .atrtype
                    l04 = .refno
                    l05 = .lightcolor
                    l06 = .lightcolord
                    l07 = .lightcolore
                    l08 = .lightcolors
                    s01 = .text
                    d01 = .X12
                    d02 = .Y12
                    d03 = .z1
                    d04 = .X22
                    d05 = .Y22
                    d06 = .z2
                    d07 = .lighta
                    d08 = .lightb
                    d09 = .lightkc
                    d10 = .lightkd
                    d11 = .lightkq
                ' Here two string slots are used: s01 holds owner and s02 holds text, while l04
                ' carries nbytes.
                Case 51
                    l01 = .atrid
                    l02 = .atrflag
                    l03 = .refno
                    l04 = .nbytes
                    s01 = .owner
                    s02 = .text
                Case 65
                    d01 = .X12
                    d02 = .Y12
                    d03 = .X22
                    d04 = .Y22
                    d05 = .ext1
                    d06 = .ext2
                Case 66
                    d01 = .X12
                    d02 = .Y12
                    d03 = .Radius
                    d04 = .sdeg
                    d05 = .edeg
                Case 67
                    d01 = .X12
                    d02 = .Y12
                    d03 = .offset
                    d04 = .ext1
                Case 68
                    d01 = .s1arr1
                    d02 = .s2arr1
                    d03 = .s1arr2
                    d04 = .s2arr2
                Case 70
                    d01 = .X12
                    d02 = .Y12
                    d03 = .X22
                    d04 = .Y22
                Case 71
                    d01 = .X12
                    d02 = .Y12
                    d03 = .X22
                    d04 = .Y22
                    d05 = .zrotate
                Case 72
                    d01 = .X12
                    d02 = .Y12
                    d03 = .xr
                    d04 = .yr
                    d05 = .zrotate
                Case 80
                    d01 = .s1arr1d
                    d02 = .s2arr1d
                    d03 = .s1arr2d
                    d04 = .s2arr2d
                Case 254
                Case 255
            End Select
        End With
    End Sub

    ''' <summary>
    ''' getset 0 is passed to GetSetData5 together with the caller's record number. Because n is
    ''' ByRef, GetSetData5 may change the caller's variable.
    ''' </summary>
    Friend Function VBGetData(ByRef n As Integer) As Object
        Dim getset As Integer = 0
        GetSetData5(getset, n)
    End Function

    ''' <summary>
    ''' Passes getset 1 with an index of 0 to GetSetData5 and takes its result as the new record
    ''' number. A negative result is returned without raising DraSetCreateDate. Unlike the VBSet*
    ''' methods, this method raises no DraDrawObject.
    ''' </summary>
    Friend Function VBAddData() As Integer
        Dim getset, no As Integer
        Dim createFlag As Integer = 1
        getset = 1
        Dim index As Integer = 0
        no = GetSetData5(getset, index)
        ' Zero counts as a valid number here; only values below 0 skip the create-date event.
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
        End If
        Return no
    End Function

    Friend Function VBGetPolyLineData(ByRef n As Integer) As Integer
        Return DraOptModule.VVBGetPolyLineData(n)
    End Function

    ''' <summary>
    ''' The number comes from DraOptModule rather than from an event. On a non-negative result the
    ''' method raises the create-date event and then the draw event, in that order, with draw flag
    ''' 1.
    ''' </summary>
    Friend Function VBAddPolyLineData() As Integer
        Dim no As Integer
        Dim createFlag As Integer = 1
        no = DraOptModule.VVBAddPolyLineData()
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    ''' <summary>
    ''' The handler reports through result: 0 maps to False and any other value, for example -1 or
    ''' 2, maps to True. Since result starts at 0, the method returns False if no handler assigns
    ''' it.
    ''' </summary>
    Friend Function VBDeleteData(ByRef n As Integer) As Boolean
        Dim result As Short
        RaiseEvent DraDeleteData(n, result)
        If result = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' The host fills the seven locals through the event, and they are then written into the shared
    ''' MpzCurrent. A later GetSetChangeData or VBSetActiveAtr therefore sees these values.
    ''' </summary>
    Friend Function VBGetActiveAtr() As Object
        Dim layer, segment, color, ltype, width, page, group As Integer
        RaiseEvent DraGetActiveAtr(layer, segment, color, ltype, width, page, group)
        With DraOptModule.MpzCurrent
            .layer = layer
            .segment = segment
            .color = color
            .ltype = ltype
            .width = width
            .page = page
            .Group = group
        End With
    End Function

    ''' <summary>
    ''' This is the reverse of VBGetActiveAtr. It reads the seven attributes from MpzCurrent first
    ''' and passes them to the host, so whatever was last stored in MpzCurrent becomes the host's
    ''' active attributes.
    ''' </summary>
    Friend Function VBSetActiveAtr() As Object
        Dim layer, segment, color, ltype, width, page, group As Integer
        With DraOptModule.MpzCurrent
            layer = .layer
            segment = .segment
            color = .color
            ltype = .ltype
            width = .width
            page = .page
            group = .Group
        End With
        RaiseEvent DraSetActiveAtr(layer, segment, color, ltype, width, page, group)
    End Function

    ''' <summary>
    ''' Both Booleans become Short codes, 1 for True and 0 for False, because the event takes
    ''' numeric flags.
    ''' </summary>
    Friend Function VBAllSelect(ByRef bOnOff As Boolean, ByRef bDraw As Boolean) As Object
        Dim onOff As Short
        If bOnOff Then
            onOff = 1
        Else
            onOff = 0
        End If
        Dim draw As Short
        If bDraw Then
            draw = 1
        Else
            draw = 0
        End If
        RaiseEvent DraAllSelect(onOff, draw)
    End Function

    ''' <summary>
    ''' IIf returns Object, and Option Strict Off lets those results convert implicitly to Integer.
    ''' All three flags are sent through the generic DraSimpleCommand event under command code 2069,
    ''' not through DraAllSelect. bLock defaults to True, so callers that omit it send lockFlag 1.
    ''' </summary>
    Friend Function VBAllSelect2(ByRef bOnOff As Boolean, ByRef bDraw As Boolean, Optional ByRef bLock As Boolean = True) As Object
        Dim onOff As Integer = IIf(bOnOff, 1, 0)
        Dim draw As Integer = IIf(bDraw, 1, 0)
        Dim lockFlag As Integer = IIf(bLock, 1, 0)
        RaiseEvent DraSimpleCommand(2069, onOff, draw, lockFlag)
    End Function

    ''' <summary>
    ''' The draw flag is always sent as 0 here; only the on/off choice comes from the caller.
    ''' </summary>
    Friend Function VBAllSelectWBZ(ByRef bOnOff As Boolean) As Object
        Dim onOff As Short
        If bOnOff Then
            onOff = 1
        Else
            onOff = 0
        End If
        Dim draw As Short = 0
        RaiseEvent DraAllSelectWBZ(onOff, draw)
    End Function

    ''' <summary>
    ''' z is fixed at 0 for every point created this way. The handler returns the new record number
    ''' through no; when it is 0 or more, the create-date event is raised first and then the object
    ''' is drawn with flag 1.
    ''' </summary>
    Friend Function VBSetPoint(ByRef x As Double, ByRef y As Double) As Integer
        Dim no As Integer
        Dim z As Double = 0
        Dim createFlag As Integer = 1
        RaiseEvent DraSetPoint(x, y, z, no)
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    ''' <summary>
    ''' Both z values are fixed at 0, so lines made here always lie in the z = 0 plane. Changes the
    ''' handler makes to z1 or z2 are lost, because they are locals.
    ''' </summary>
    Friend Function VBSetLine(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Integer
        Dim no As Integer
        Dim z1 As Double = 0
        Dim z2 As Double = 0
        Dim createFlag As Integer = 1
        RaiseEvent DraSetLine(X1, Y1, X2, Y2, z1, z2, no)
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    ''' <summary>
    ''' Both z values passed to the handler are locals set to 0; the circle's centre and radius come
    ''' only from the caller.
    ''' </summary>
    Friend Function VBSetCircle(ByRef x As Double, ByRef y As Double, ByRef r As Double) As Integer
        Dim no As Integer
        Dim z As Double = 0
        Dim z2 As Double = 0
        Dim createFlag As Integer = 1
        RaiseEvent DraSetCircle(x, y, r, z, z2, no)
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    ''' <summary>
    ''' s and e go to the handler unchanged, so their meaning is whatever DraSetArc assigns to them.
    ''' z and z2 are fixed at 0, as in the other creation methods.
    ''' </summary>
    Friend Function VBSetArc(ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double) As Integer
        Dim no As Integer
        Dim z As Double = 0
        Dim z2 As Double = 0
        Dim createFlag As Integer = 1
        RaiseEvent DraSetArc(x, y, r, s, e, z, z2, no)
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    ''' <summary>
    ''' genten is copied into the Integer local origin, so the event receives an Integer variable.
    ''' Any change the handler makes to origin does not flow back to the caller's genten. h and
    ''' kaiten default to 0 when omitted.
    ''' </summary>
    Friend Function VBSetText(ByRef Text As String, ByRef x0 As Double, ByRef y0 As Double, Optional ByRef h As Double = 0, Optional ByRef kaiten As Double = 0, Optional ByRef genten As Short = 0) As Integer
        Dim no, origin As Integer
        Dim createFlag As Integer = 1
        origin = genten
        RaiseEvent DraSetText(Text, x0, y0, h, kaiten, origin, no)
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    ''' <summary>
    ''' This follows the same sequence as VBSetText but passes a Double value instead of a string,
    ''' leaving any formatting to the DraSetNumText handler.
    ''' </summary>
    Friend Function VBSetNumText(ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, Optional ByRef h As Double = 0, Optional ByRef kaiten As Double = 0, Optional ByRef genten As Short = 0) As Integer
        Dim no, origin As Integer
        Dim createFlag As Integer = 1
        origin = genten
        RaiseEvent DraSetNumText(value, x0, y0, h, kaiten, origin, no)
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    ''' <summary>
    ''' The dimension code is passed through unchanged ahead of the coordinates. z is fixed at 0,
    ''' and the create-date and draw follow-ups run only for a non-negative number.
    ''' </summary>
    Friend Function VBSetDimPoint(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double) As Integer
        Dim no As Integer
        Dim z As Double = 0
        Dim createFlag As Integer = 1
        RaiseEvent DraSetDimPoint(dimension, x, y, z, no)
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    Friend Function VBSetDimLine(ByRef dimension As Integer, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Integer
        Dim no As Integer
        Dim z1 As Double = 0
        Dim z2 As Double = 0
        Dim createFlag As Integer = 1
        RaiseEvent DraSetDimLine(dimension, X1, Y1, X2, Y2, z1, z2, no)
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    Friend Function VBSetDimCircle(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double) As Integer
        Dim no As Integer
        Dim z As Double = 0
        Dim z2 As Double = 0
        Dim createFlag As Integer = 1
        RaiseEvent DraSetDimCircle(dimension, x, y, r, z, z2, no)
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    Friend Function VBSetDimArc(ByRef dimension As Integer, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double) As Integer
        Dim no As Integer
        Dim z As Double = 0
        Dim z2 As Double = 0
        Dim createFlag As Integer = 1
        RaiseEvent DraSetDimArc(dimension, x, y, r, s, e, z, z2, no)
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    ''' <summary>
    ''' ts_item defaults to 1 and, like genten, is widened into an Integer local before the event.
    ''' Edits the handler makes to item or origin therefore do not reach the caller.
    ''' </summary>
    Friend Function VBSetDimText(ByRef dimension As Integer, ByRef value As Double, ByRef x0 As Double, ByRef y0 As Double, Optional ByRef h As Double = 0, Optional ByRef kaiten As Double = 0, Optional ByRef genten As Short = 0, Optional ByRef ts_item As Short = 1) As Integer
        Dim no, origin, createFlag As Integer
        Dim item As Integer = ts_item
        createFlag = 1
        origin = genten
        RaiseEvent DraSetDimText(dimension, value, x0, y0, h, kaiten, origin, item, no)
        If Not (no < 0) Then
            RaiseEvent DraSetCreateDate(no, createFlag)
            RaiseEvent DraDrawObject(no, 1)
        End If
        Return no
    End Function

    ''' <summary>
    ''' z defaults to 0 when omitted. All four arguments go to the handler by reference.
    ''' </summary>
    Friend Function VBMovePrimitive(ByRef n As Integer, ByRef x As Double, ByRef y As Double, Optional ByRef z As Double = 0) As Object
        RaiseEvent DraMovePrimitive(n, x, y, z)
    End Function

    ''' <summary>
    ''' The event argument order differs from this method's parameter order: it sends xo, yo, zo and
    ''' then xs, ys, zs. Callers that omit zs send a z scale of 0, not 1.
    ''' </summary>
    Friend Function VBScalePrimitive(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef xs As Double, ByRef ys As Double, Optional ByRef zo As Double = 0, Optional ByRef zs As Double = 0) As Object
        RaiseEvent DraScalePrimitive(n, xo, yo, zo, xs, ys, zs)
    End Function

    ''' <summary>
    ''' zo is fixed at 0, so every rotation centre handed to the host lies in the z = 0 plane.
    ''' angle, cs and ss are passed exactly as given, with no check that they agree with each other.
    ''' </summary>
    Friend Function VBRotatePrimitive(ByRef n As Integer, ByRef xo As Double, ByRef yo As Double, ByRef angle As Double, ByRef cs As Double, ByRef ss As Double) As Object
        Dim zo As Double = 0
        RaiseEvent DraRotatePrimitive(n, xo, yo, zo, angle, cs, ss)
    End Function

    Friend Function VBSetFlag(ByRef n As Integer, ByRef FlagBit As Integer, ByRef bSwitch As Boolean) As Object
        Dim onOff As Short
        If bSwitch Then
            onOff = 1
        Else
            onOff = 0
        End If
        RaiseEvent DraSetFlag(n, FlagBit, onOff)
    End Function

    ''' <summary>
    ''' The handler returns a record number through nNext, which becomes the result. If no handler
    ''' assigns it, the result stays at the initial 0.
    ''' </summary>
    Friend Function VBSetFlagAfter(ByRef nAfter As Integer, ByRef flag As Integer, ByRef bSwitch As Boolean) As Integer
        Dim nNext As Integer
        Dim onOff As Short
        If bSwitch Then
            onOff = 1
        Else
            onOff = 0
        End If
        RaiseEvent DraSetFlagAfter(nAfter, flag, onOff, nNext)
        Return nNext
    End Function

    ''' <summary>
    ''' Only a reported value of exactly 1 gives True. Any other value, including 2 or -1, or 0 when
    ''' no handler sets it, gives False.
    ''' </summary>
    Friend Function VBCheckFlag(ByRef n As Integer, ByRef FlagBit As Integer) As Boolean
        Dim onOff As Short
        RaiseEvent DraCheckFlag(n, FlagBit, onOff)
        If onOff = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' bDraw defaults to True, so a call with only n sends draw flag 1, the same value the creation
    ''' methods use after adding an object.
    ''' </summary>
    Friend Function VBDrawObject(ByRef n As Integer, Optional ByRef bDraw As Boolean = True) As Object
        Dim draw As Short
        If bDraw Then
            draw = 1
        Else
            draw = 0
        End If
        RaiseEvent DraDrawObject(n, draw)
    End Function

End Class
