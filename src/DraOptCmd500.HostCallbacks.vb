' Connects a host drawing application to a command built on this user control, in both directions.
' Interface methods called by the host copy their coordinate, flag and key arguments into class
' fields. Some of them also pull more values from the host through events, and only then call
' command routines such as GCINEnd, TransDrag or FromDrawingEnd, which read those fields. Calls
' from the command to the host are Friend VB* methods that raise events with ByRef arguments; the
' handler fills those arguments, and the method returns or stores what was written. Every
' interface method returns Nothing, so results reach the host only through fields and ByRef
' arguments.
Option Strict Off
Option Explicit On
Partial Public Class DraOptCmd500
	Inherits System.Windows.Forms.UserControl
	Implements DraOptCmd500Method

    ''' <summary>
    ''' Checks the host version first. When the check fails, it raises DraExitCommand and returns
    ''' before InitCommand, so the command is never set up.
    ''' </summary>
    Public Function DraInitCommand() As Object Implements DraOptCmd500Method.DraInitCommand
        Dim VersionStr As String

        ' The DraGetDraVersion handler writes the host version into m_DraVersion through the ByRef
        ' argument, and VersionCheck uses that value on the next step.
        VBGetDraVersion(m_DraVersion)

        VersionStr = "10,0,8,0"

        If VersionCheck(VersionStr) = False Then
            RaiseEvent DraExitCommand()  'fail to version check
            DraInitCommand = (Nothing)
            Return DraInitCommand
        End If

        InitCommand(Me)
        DraInitCommand = (Nothing)
    End Function

    ''' <summary>
    ''' Passes the selection result straight to SelectEnd; the ByRef arguments let SelectEnd's
    ''' changes reach the caller.
    ''' </summary>
    Public Function DraSelectEnd(ByRef sw As Short, ByRef nSelect As Integer) As Object Implements DraOptCmd500Method.DraSelectEnd
        SelectEnd(sw, nSelect)
        DraSelectEnd = (Nothing)
    End Function

    ''' <summary>
    ''' Called by the host when point input finishes. The fields must be filled before GCINEnd runs,
    ''' because GCINEnd reads them rather than taking arguments.
    ''' </summary>
    Public Function DraGCINEnd(ByRef pmcx As Integer, ByRef pmcy As Integer, ByRef pmcxUp As Integer, ByRef pmcyUp As Integer, ByRef pgcx As Double, ByRef pgcy As Double, ByRef pgcxUp As Double, ByRef pgcyUp As Double, ByRef pdcx As Double, ByRef pdcy As Double, ByRef pdcxUp As Double, ByRef pdcyUp As Double, ByRef psw As Integer, ByRef pnFlags As Integer, ByRef pnFlagsUp As Integer, ByRef pkey As Integer, ByRef pstr As String) As Object Implements DraOptCmd500Method.DraGCINEnd
        MouseX = pmcx
        MouseY = pmcy
        MouseXUp = pmcxUp
        MouseYUp = pmcyUp
        GridX = pgcx
        GridY = pgcy
        GridXUp = pgcxUp
        GridYUp = pgcyUp
        DocX = pdcx
        DocY = pdcy
        DocXUp = pdcxUp
        DocYUp = pdcyUp
        ShiftWord = psw
        nFlags = pnFlags
        nFlagsUp = pnFlagsUp
        Key = pkey
        str_Renamed = pstr
        Dim n As Short
        ' The local n only takes the handler's third ByRef output, which is then dropped.
        RaiseEvent DraGetActiveDrawinTitle(DrawinDocName, DrawinViewName, n)
        ' The host does not pass view coordinates, Z values or snap points to this method, so they
        ' are fetched here before GCINEnd reads them.
        RaiseEvent DraGetRestGCIN(ViewX, ViewY, ViewXUp, ViewYUp, DocZ, DocZUp, GridZ, GridZUp, SnapX, SnapY, SnapZ, SnapXUp, SnapYUp, SnapZUp)
        GCINEnd()
        DraGCINEnd = (Nothing)
    End Function

    ''' <summary>
    ''' Fills the same 2D fields as DraGCINEnd but raises no events. View, Z and snap fields
    ''' therefore keep whatever values they already held when TransDrag runs.
    ''' </summary>
    Public Function DraTransDrag(ByRef pmcx As Integer, ByRef pmcy As Integer, ByRef pmcxUp As Integer, ByRef pmcyUp As Integer, ByRef pgcx As Double, ByRef pgcy As Double, ByRef pgcxUp As Double, ByRef pgcyUp As Double, ByRef pdcx As Double, ByRef pdcy As Double, ByRef pdcxUp As Double, ByRef pdcyUp As Double, ByRef psw As Integer, ByRef pnFlags As Integer, ByRef pnFlagsUp As Integer, ByRef pkey As Integer, ByRef pstr As String) As Object Implements DraOptCmd500Method.DraTransDrag
        MouseX = pmcx
        MouseY = pmcy
        MouseXUp = pmcxUp
        MouseYUp = pmcyUp
        GridX = pgcx
        GridY = pgcy
        GridXUp = pgcxUp
        GridYUp = pgcyUp
        DocX = pdcx
        DocY = pdcy
        DocXUp = pdcxUp
        DocYUp = pdcyUp
        ShiftWord = psw
        nFlags = pnFlags
        nFlagsUp = pnFlagsUp
        Key = pkey
        str_Renamed = pstr
        TransDrag()
        DraTransDrag = (Nothing)
    End Function

    ''' <summary>
    ''' Takes no action on escape; no field or command state changes.
    ''' </summary>
    Public Function DraEscape() As Object Implements DraOptCmd500Method.DraEscape

        DraEscape = (Nothing)
    End Function

    ''' <summary>
    ''' Stores the three first-down points (index 0 to 2) in screen and grid form. Their view and Z
    ''' values are then requested from the host before FromDrawingEnd runs.
    ''' </summary>
    Public Function DraFromDrawingEnd(ByRef psw As Integer, ByRef pFDmcx0 As Integer, ByRef pFDmcy0 As Integer, ByRef pFDmcx1 As Integer, ByRef pFDmcy1 As Integer, ByRef pFDmcx2 As Integer, ByRef pFDmcy2 As Integer, ByRef pFDgcx0 As Double, ByRef pFDgcy0 As Double, ByRef pFDgcx1 As Double, ByRef pFDgcy1 As Double, ByRef pFDgcx2 As Double, ByRef pFDgcy2 As Double) As Object Implements DraOptCmd500Method.DraFromDrawingEnd
        FirstDownMouseX0 = pFDmcx0
        FirstDownMouseY0 = pFDmcy0
        FirstDownMouseX1 = pFDmcx1
        FirstDownMouseY1 = pFDmcy1
        FirstDownMouseX2 = pFDmcx2
        FirstDownMouseY2 = pFDmcy2
        FirstDownGridX0 = pFDgcx0
        FirstDownGridY0 = pFDgcy0
        FirstDownGridX1 = pFDgcx1
        FirstDownGridY1 = pFDgcy1
        FirstDownGridX2 = pFDgcx2
        FirstDownGridY2 = pFDgcy2
        Dim n As Short
        ' CShort raises an OverflowException when psw is outside -32768 to 32767. For example,
        ' 40000 throws here, before FromDrawingEnd is reached.
        n = CShort(psw)
        RaiseEvent DraGetRestFromDrawingEnd(FirstDownViewX0, FirstDownViewY0, FirstDownViewX1, FirstDownViewY1, FirstDownViewX2, FirstDownViewY2, FirstDownGridZ0, FirstDownGridZ1, FirstDownGridZ2)
        FromDrawingEnd(n)
        DraFromDrawingEnd = (Nothing)
    End Function

    ''' <summary>
    ''' Ends the command through ExitCommand without any checks.
    ''' </summary>
    Public Function DraUrgentExit() As Object Implements DraOptCmd500Method.DraUrgentExit
        ExitCommand()
        DraUrgentExit = (Nothing)
    End Function

    ''' <summary>
    ''' The mouse message codes follow button times 3 plus the action, where down is 0, up is 1 and
    ''' double-click is 2. Left down gives 0, and right up gives 6 + 1 = 7. Mouse move takes 9,
    ''' after all nine button codes.
    ''' </summary>
    Public Function DraOnLButtonDown(ByRef nFlags As Integer, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnLButtonDown

        Dim nMsg As Integer
        nMsg = 0
        ' cont is passed ByRef, so OnMouseButtonEvent can report back to the host through it.
        OnMouseButtonEvent(nMsg, nFlags, pointX, pointY, cont)
        DraOnLButtonDown = (Nothing)
    End Function

    ''' <summary>
    ''' Left button double-click, code 0 + 2 = 2.
    ''' </summary>
    Public Function DraOnLButtonDblClk(ByRef nFlags As Integer, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnLButtonDblClk
        Dim nMsg As Integer
        nMsg = 2
        OnMouseButtonEvent(nMsg, nFlags, pointX, pointY, cont)
        DraOnLButtonDblClk = (Nothing)
    End Function

    ''' <summary>
    ''' Left button up, code 0 + 1 = 1.
    ''' </summary>
    Public Function DraOnLButtonUp(ByRef nFlags As Integer, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnLButtonUp
        Dim nMsg As Integer
        nMsg = 1
        OnMouseButtonEvent(nMsg, nFlags, pointX, pointY, cont)
        DraOnLButtonUp = (Nothing)
    End Function

    ''' <summary>
    ''' Middle button down, code 3 + 0 = 3.
    ''' </summary>
    Public Function DraOnMButtonDown(ByRef nFlags As Integer, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnMButtonDown
        Dim nMsg As Integer
        nMsg = 3
        OnMouseButtonEvent(nMsg, nFlags, pointX, pointY, cont)
        DraOnMButtonDown = (Nothing)
    End Function

    ''' <summary>
    ''' Middle button double-click, code 3 + 2 = 5.
    ''' </summary>
    Public Function DraOnMButtonDblClk(ByRef nFlags As Integer, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnMButtonDblClk
        Dim nMsg As Integer
        nMsg = 5
        OnMouseButtonEvent(nMsg, nFlags, pointX, pointY, cont)
        DraOnMButtonDblClk = (Nothing)
    End Function

    ''' <summary>
    ''' Middle button up, code 3 + 1 = 4.
    ''' </summary>
    Public Function DraOnMButtonUp(ByRef nFlags As Integer, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnMButtonUp
        Dim nMsg As Integer
        nMsg = 4
        OnMouseButtonEvent(nMsg, nFlags, pointX, pointY, cont)
        DraOnMButtonUp = (Nothing)
    End Function

    ''' <summary>
    ''' Right button down, code 6 + 0 = 6.
    ''' </summary>
    Public Function DraOnRButtonDown(ByRef nFlags As Integer, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnRButtonDown
        Dim nMsg As Integer
        nMsg = 6
        OnMouseButtonEvent(nMsg, nFlags, pointX, pointY, cont)
        DraOnRButtonDown = (Nothing)
    End Function

    ''' <summary>
    ''' Right button double-click, code 6 + 2 = 8.
    ''' </summary>
    Public Function DraOnRButtonDblClk(ByRef nFlags As Integer, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnRButtonDblClk
        Dim nMsg As Integer
        nMsg = 8
        OnMouseButtonEvent(nMsg, nFlags, pointX, pointY, cont)
        DraOnRButtonDblClk = (Nothing)
    End Function

    ''' <summary>
    ''' Right button up, code 6 + 1 = 7.
    ''' </summary>
    Public Function DraOnRButtonUp(ByRef nFlags As Integer, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnRButtonUp
        Dim nMsg As Integer
        nMsg = 7
        OnMouseButtonEvent(nMsg, nFlags, pointX, pointY, cont)
        DraOnRButtonUp = (Nothing)
    End Function

    ''' <summary>
    ''' Mouse move uses code 9, one past the last button code (8), so it cannot collide with a
    ''' button event.
    ''' </summary>
    Public Function DraOnMouseMove(ByRef nFlags As Integer, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnMouseMove
        Dim nMsg As Integer
        nMsg = 9
        OnMouseButtonEvent(nMsg, nFlags, pointX, pointY, cont)

        DraOnMouseMove = (Nothing)
    End Function

    ''' <summary>
    ''' The wheel does not go through OnMouseButtonEvent and has no message code. It goes straight
    ''' to UserCommand.OnMouseWheel, which also receives the wheel delta.
    ''' </summary>
    Public Function DraOnMouseWheel(ByRef nFlags As Integer, ByRef zDelta As Short, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnMouseWheel
        UserCommand.OnMouseWheel(nFlags, zDelta, pointX, pointY, cont)
        ' cont is forced to 0 after the call, so whatever OnMouseWheel wrote into cont never
        ' reaches the host.
        cont = 0
        DraOnMouseWheel = (Nothing)
    End Function

    ''' <summary>
    ''' The key event codes are: character 0, key down 1, key up 2, system key down 3, system key up
    ''' 4. OnKeyEvent tells them apart by nKey.
    ''' </summary>
    Public Function DraOnChar(ByRef nChar As Integer, ByRef nRepCnt As Integer, ByRef nFlags As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnChar
        Dim nKey As Integer
        nKey = 0
        OnKeyEvent(nKey, nChar, nRepCnt, nFlags, cont)
        DraOnChar = (Nothing)

    End Function

    ''' <summary>
    ''' Key down, code 1.
    ''' </summary>
    Public Function DraOnKeyDown(ByRef nChar As Integer, ByRef nRepCnt As Integer, ByRef nFlags As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnKeyDown
        Dim nKey As Integer
        nKey = 1
        OnKeyEvent(nKey, nChar, nRepCnt, nFlags, cont)

        DraOnKeyDown = (Nothing)
    End Function

    ''' <summary>
    ''' Key up, code 2.
    ''' </summary>
    Public Function DraOnKeyUp(ByRef nChar As Integer, ByRef nRepCnt As Integer, ByRef nFlags As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnKeyUp
        Dim nKey As Integer
        nKey = 2
        OnKeyEvent(nKey, nChar, nRepCnt, nFlags, cont)

        DraOnKeyUp = (Nothing)
    End Function

    ''' <summary>
    ''' System key down, code 3.
    ''' </summary>
    Public Function DraOnSysKeyDown(ByRef nChar As Integer, ByRef nRepCnt As Integer, ByRef nFlags As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnSysKeyDown
        Dim nKey As Integer
        nKey = 3
        OnKeyEvent(nKey, nChar, nRepCnt, nFlags, cont)

        DraOnSysKeyDown = (Nothing)
    End Function

    ''' <summary>
    ''' System key up, code 4.
    ''' </summary>
    Public Function DraOnSysKeyUp(ByRef nChar As Integer, ByRef nRepCnt As Integer, ByRef nFlags As Integer, ByRef cont As Integer) As Object Implements DraOptCmd500Method.DraOnSysKeyUp
        Dim nKey As Integer
        nKey = 4
        OnKeyEvent(nKey, nChar, nRepCnt, nFlags, cont)

        DraOnSysKeyUp = (Nothing)
    End Function

    ''' <summary>
    ''' Passes the restart mode on to RestartCommand.
    ''' </summary>
    Public Function DraRestartCommand(ByRef mode As Integer) As Object Implements DraOptCmd500Method.DraRestartCommand
        RestartCommand(mode)
        DraRestartCommand = (Nothing)
    End Function

    ''' <summary>
    ''' In 3D the host supplies view, document Z, grid Z and snap values directly. So unlike the 2D
    ''' path, no event is raised before TransDrag; every coordinate field is overwritten first.
    ''' </summary>
    Public Function DraTransDrag3D(ByRef pmcx As Integer, ByRef pmcy As Integer, ByRef pmcxUp As Integer, ByRef pmcyUp As Integer, ByRef pvcx As Double, ByRef pvcy As Double, ByRef pvcxUp As Double, ByRef pvcyUp As Double, ByRef pdcx As Double, ByRef pdcy As Double, ByRef pdcz As Double, ByRef pdcxUp As Double, ByRef pdcyUp As Double, ByRef pdczUp As Double, ByRef pgcx As Double, ByRef pgcy As Double, ByRef pgcz As Double, ByRef pgcxUp As Double, ByRef pgcyUp As Double, ByRef pgczUp As Double, ByRef pscx As Double, ByRef pscy As Double, ByRef pscz As Double, ByRef pscxUp As Double, ByRef pscyUp As Double, ByRef psczUp As Double, ByRef psw As Integer, ByRef pnFlags As Integer, ByRef pnFlagsUp As Integer, ByRef pkey As Integer, ByRef pstr As String) As Object Implements DraOptCmd500Method.DraTransDrag3D
        MouseX = pmcx
        MouseY = pmcy
        MouseXUp = pmcxUp
        MouseYUp = pmcyUp
        ViewX = pvcx
        ViewY = pvcy
        ViewXUp = pvcxUp
        ViewYUp = pvcyUp
        DocX = pdcx
        DocY = pdcy
        DocZ = pdcz
        DocXUp = pdcxUp
        DocYUp = pdcyUp
        DocZUp = pdczUp
        GridX = pgcx
        GridY = pgcy
        GridZ = pgcz
        GridXUp = pgcxUp
        GridYUp = pgcyUp
        GridZUp = pgczUp
        SnapX = pscx
        SnapY = pscy
        SnapZ = pscz
        SnapXUp = pscxUp
        SnapYUp = pscyUp
        SnapZUp = psczUp
        ShiftWord = psw
        nFlags = pnFlags
        nFlagsUp = pnFlagsUp
        Key = pkey
        str_Renamed = pstr
        TransDrag()
        DraTransDrag3D = (Nothing)
    End Function

    ''' <summary>
    ''' Takes no action when the dialog ends; psw is not read.
    ''' </summary>
    Public Function DraEndDialog(ByRef psw As Integer) As Object Implements DraOptCmd500Method.DraEndDialog

        DraEndDialog = (Nothing)
    End Function

    ''' <summary>
    ''' Unless the host reports that the selection should be kept (VBGetKeepSel not 0), it clears
    ''' every selection first, using the host's highlight setting. It then tells the host the
    ''' command has ended.
    ''' </summary>
    Friend Function VBExitCommand() As Object
        If VBGetKeepSel() = 0 Then
            VBAllSelect((False), VBGetHighLight())
        End If
        ' ReDim without Preserve leaves MpzRecords with a single element at index 0 and drops any
        ' records held earlier.
        ReDim MpzRecords(0)
        RaiseEvent DraExitCommand()
        VBExitCommand = (Nothing)
    End Function

    ''' <summary>
    ''' Starts point input. The Boolean settings are turned into 0/1 Short flags before being raised
    ''' to the host.
    ''' </summary>
    Friend Sub VBGCINStart()
        Dim snapF, ButtonUpF, CtrlIgnoreF, bStreamF As Short
        Dim bSameKeyF As Integer
        Dim bNoDocF, bNoViewF, bAutoRotateF As Short
        If Snap = True Then
            snapF = 1
        Else
            snapF = 0
        End If
        If ButtonUp = True Then
            ButtonUpF = 1
        Else
            ButtonUpF = 0
        End If
        If bCTRLIgnoreStrictSnap = True Then
            CtrlIgnoreF = 1
        Else
            CtrlIgnoreF = 0
        End If
        If bStream = True Then
            bStreamF = 1
        Else
            bStreamF = 0
        End If
        ' A ShiftWord of -1 sets bSameKeyF to 1; any other value sets it to 0.
        If ShiftWord = -1 Then
            bSameKeyF = 1
        Else
            bSameKeyF = 0
        End If
        Dim bAutoDragF As Short
        If bAutoDrag Then
            bAutoDragF = 1
        Else
            bAutoDragF = 0
        End If
        If bNoDoc Then
            bNoDocF = 1
        Else
            bNoDocF = 0
        End If
        If bNoView Then
            bNoViewF = 1
        Else
            bNoViewF = 0
        End If
        If bAutoRotate Then
            bAutoRotateF = 1
        Else
            bAutoRotateF = 0
        End If
        ' Sends the 3D points and the no-document, no-view and auto-rotate flags to the host. This
        ' is raised before DraGCINStart, which carries the cursor, rubber-band and drag settings.
        RaiseEvent DraPreGCINStart(X3, Y3, Z3, X4, Y4, Z4, bNoDocF, bNoViewF, bAutoRotateF)

        RaiseEvent DraGCINStart(msg, snapF, ButtonUpF, Cursor_Renamed, Rubber, nDrag, CursorColor, CursorStyle, CursorWidth, RubberColor, RubberStyle, RubberWidth, DragColor, DragStyle, DragWidth, sizeX, sizeY, OriginX, OriginY, X1, Y1, CtrlIgnoreF, bStreamF, bAutoDragF)

    End Sub

    ''' <summary>
    ''' Clears the selection every time, with no keep-selection check, then raises DraSelectStart.
    ''' </summary>
    Friend Sub VBSelectStart()
        Call mObj.VBAllSelect((False), VBGetHighLight())
        RaiseEvent DraSelectStart()
    End Sub

    Friend Sub VBInitGCINVal()
        RaiseEvent DraInitGCINVal()
    End Sub

    ''' <summary>
    ''' Runs point input in one pass. DraGCIN2 starts it, and DraGetGCIN2Value at once fills the
    ''' same fields that DraGCINEnd would receive from the host. This path has no pre-start event,
    ''' and the no-document, no-view and auto-rotate flags are never sent.
    ''' </summary>
    Friend Function RunGcin2() As Object
        Dim snapF, ButtonUpF, CtrlIgnoreF, bStreamF As Short

        If Snap = True Then
            snapF = 1
        Else
            snapF = 0
        End If
        If ButtonUp = True Then
            ButtonUpF = 1
        Else
            ButtonUpF = 0
        End If
        If bCTRLIgnoreStrictSnap = True Then
            CtrlIgnoreF = 1
        Else
            CtrlIgnoreF = 0
        End If
        If bStream = True Then
            bStreamF = 1
        Else
            bStreamF = 0
        End If
        Dim bSameKeyF As Integer
        If ShiftWord = -1 Then
            bSameKeyF = 1
        Else
            bSameKeyF = 0
        End If
        Dim bAutoDragF As Short
        If bAutoDrag Then
            bAutoDragF = 1
        Else
            bAutoDragF = 0
        End If

        RaiseEvent DraGCIN2(msg, snapF, ButtonUpF, Cursor_Renamed, Rubber, nDrag, CursorColor, CursorStyle, CursorWidth, RubberColor, RubberStyle, RubberWidth, DragColor, DragStyle, DragWidth, sizeX, sizeY, OriginX, OriginY, X1, Y1, CtrlIgnoreF, bStreamF, bAutoDragF)
        ' The order matters: the handler of this event writes the mouse, grid, document, shift,
        ' flag, key and string fields that later command code reads.
        RaiseEvent DraGetGCIN2Value(MouseX, MouseY, MouseXUp, MouseYUp, GridX, GridY, GridXUp, GridYUp, DocX, DocY, DocXUp, DocYUp, ShiftWord, nFlags, nFlagsUp, Key, str_Renamed)

        ' The literal 0 in the third argument is passed to a ByRef parameter, so any value the
        ' handler writes there is lost.
        RaiseEvent DraGetActiveDrawinTitle(DrawinDocName, DrawinViewName, 0)
        RaiseEvent DraGetRestGCIN(ViewX, ViewY, ViewXUp, ViewYUp, DocZ, DocZUp, GridZ, GridZUp, SnapX, SnapY, SnapZ, SnapXUp, SnapYUp, SnapZUp)
        RunGcin2 = Nothing
    End Function

    ''' <summary>
    ''' ret starts at 0, the default for Short. If no handler assigns it, 0 is returned.
    ''' </summary>
    Friend Function VBSelect2(ByRef nPack As Integer, ByRef nSelect As Integer) As Short
        Dim ret As Short

        RaiseEvent DraSelect2(nPack, nSelect, ret)
        Return ret

    End Function

    ''' <summary>
    ''' Sends debug text to the host to display.
    ''' </summary>
    Friend Function VBDebugPrint(ByRef Text As String) As Object

        RaiseEvent DraDebugPrint(Text)
        VBDebugPrint = (Nothing)
    End Function

    Friend Sub VBGetDraVersion(ByRef ver As String)

        RaiseEvent DraGetDraVersion(ver)

    End Sub

    ''' <summary>
    ''' The host writes its serial string into Serial through the ByRef argument.
    ''' </summary>
    Friend Function VBGetDraSerial(ByRef Serial As String) As Object
        RaiseEvent DraGetDraSerial(Serial)
        VBGetDraSerial = Nothing
    End Function

    ''' <summary>
    ''' Only the layer name is returned. The id, flags, colour, line type, scale and angle the
    ''' handler writes are dropped.
    ''' </summary>
    Friend Function VBGetLayerName(ByRef no As Integer) As String
        Dim id, Flag, Color, LtypeId, LtypeFlag As Integer
        Dim Scale, Angle As Double
        Dim Name As String = ""

        RaiseEvent DraGetLayerStr(no, id, Flag, Color, LtypeId, LtypeFlag, Scale, Angle, Name)

        Return Name
    End Function

    ''' <summary>
    ''' Returns what the handler wrote into g, with the top byte cleared. For example,
    ''' &amp;H12345678 becomes &amp;H345678. The values written to r, b, id, Flag and Name are
    ''' dropped.
    ''' </summary>
    Friend Function VBGetColorRGB(ByRef no As Integer) As Integer
        Dim id, Flag, r, g, b As Integer
        Dim Name As String = ""

        RaiseEvent DraGetColorStr(no, id, Flag, r, g, b, Name)
        g = (g And &HFFFFFF)
        Return g
    End Function

    ''' <summary>
    ''' No is taken ByVal, so the handler cannot change the caller's value. Only PenStyle is
    ''' returned, and the other pen and name outputs are dropped.
    ''' </summary>
    Friend Function VBGetLtypeStyle(ByVal No As Long) As Long
        Dim id, flag, PenStyle As Long
        Dim Pen00, Pen01, Pen02, Pen03, Pen04, Pen05 As Long
        Dim Pen06, Pen07, Pen08, Pen09, Pen10, Pen11 As Long
        Dim Pen12, Pen13 As Long
        Dim Name As String = ""

        RaiseEvent DraGetLtypeStr(No, id, flag, PenStyle, Pen00, Pen01, Pen02, Pen03, Pen04, Pen05, Pen06, Pen07, Pen08, Pen09, Pen10, Pen11, Pen12, Pen13, Name)

        Return PenStyle
    End Function

    ''' <summary>
    ''' Passes every argument through ByRef, so the caller receives all the line type fields. The
    ''' result is always True, whatever the handler does.
    ''' </summary>
    Friend Function VBGetLtypeStr(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenStyle As Integer, ByRef Pen00 As Integer, ByRef Pen01 As Integer, ByRef Pen02 As Integer,
                                  ByRef Pen03 As Integer, ByRef Pen04 As Integer, ByRef Pen05 As Integer, ByRef Pen06 As Integer, ByRef Pen07 As Integer, ByRef Pen08 As Integer, ByRef Pen09 As Integer,
                                  ByRef Pen10 As Integer, ByRef Pen11 As Integer, ByRef Pen12 As Integer, ByRef Pen13 As Integer, ByRef strName As String) As Boolean
        RaiseEvent DraGetLtypeStr(no, id, flag, PenStyle, Pen00, Pen01, Pen02, Pen03, Pen04, Pen05, Pen06, Pen07, Pen08, Pen09, Pen10, Pen11, Pen12, Pen13, strName)
        Return True
    End Function

    ''' <summary>
    ''' Only the width name is returned. The handler's id, flag, width and bitmap values are
    ''' dropped.
    ''' </summary>
    Friend Function VBGetWidthName(ByRef no As Integer) As String
        Dim id, Flag As Integer
        Dim Width As Integer
        Dim Bitmap As Integer

        Dim Name As String = ""

        RaiseEvent DraGetWidthStr(no, id, Flag, Width, Bitmap, Name)

        Return Name
    End Function
End Class
