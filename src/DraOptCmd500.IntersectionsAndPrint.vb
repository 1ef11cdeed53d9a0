' Forwards geometry, drawing-state, document and printing requests from this user control to
' whatever handles its Dra* events, and reads the answers back. Each VB* method packs its
' arguments into ByRef event parameters, turns Booleans into 0/1 flags, raises one event, and then
' reads the results out of those same variables once RaiseEvent returns. If no handler is
' attached, every output local keeps its default, so counts come back 0 and flags come back False.
' VBGetAtribute and VBSetAtribute both use the class field MpzCurrent, so a read, edit, write
' sequence goes through it. VBInitGCIN resets the cursor and rubber-band state fields to a known
' starting point.
Option Strict Off
Option Explicit On

Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl
    Implements DraOptCmd500Method

    ''' <summary>
    ''' Returns the count the handler leaves in nn, and the points come back through rx1, ry1, rx2,
    ''' ry2. With no handler attached, nn stays 0 and the point arguments are left as the caller
    ''' passed them, so callers should read only as many points as the count allows.
    ''' </summary>
    Friend Function VBGetInterCircleSegment(ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Integer
        Dim nn As Integer
        RaiseEvent DraGetInterCircleSegment(x0, y0, r0, X1, Y1, X2, Y2, rx1, ry1, rx2, ry2, nn)
        VBGetInterCircleSegment = nn
    End Function

    ''' <summary>
    ''' Same contract as the circle version, with the start and end values s and e added. The event
    ''' sees only those two values, so any meaning for the direction or units of the arc lies with
    ''' the handler.
    ''' </summary>
    Friend Function VBGetInterArcLine(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Integer
        Dim nn As Integer
        RaiseEvent DraGetInterArcLine(x0, y0, r, s, e, X1, Y1, X2, Y2, rx1, ry1, rx2, ry2, nn)
        VBGetInterArcLine = nn
    End Function

    ''' <summary>
    ''' Same event-driven pattern as VBGetInterArcLine, but raised on DraGetInterArcSegment. The
    ''' separate event lets the handler treat the second shape as bounded rather than as a whole
    ''' line.
    ''' </summary>
    Friend Function VBGetInterArcSegment(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Integer
        Dim nn As Integer
        RaiseEvent DraGetInterArcSegment(x0, y0, r, s, e, X1, Y1, X2, Y2, rx1, ry1, rx2, ry2, nn)
        VBGetInterArcSegment = nn
    End Function

    ''' <summary>
    ''' Both arcs pass through as centre, radius, start and end. The result is the count left in nn,
    ''' and the points come back through rx1..ry2.
    ''' </summary>
    Friend Function VBGetInterArcArc(ByRef X1 As Double, ByRef Y1 As Double, ByRef r1 As Double, ByRef s1 As Double, ByRef e1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef r2 As Double, ByRef s2 As Double, ByRef e2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Integer
        Dim nn As Integer
        RaiseEvent DraGetInterArcArc(X1, Y1, r1, s1, e1, X2, Y2, r2, s2, e2, rx1, ry1, rx2, ry2, nn)
        VBGetInterArcArc = nn
    End Function

    ''' <summary>
    ''' Takes the circle first and the arc second. Keep that order when adding callers, because the
    ''' event signature is positional.
    ''' </summary>
    Friend Function VBGetInterCircleArc(ByRef X1 As Double, ByRef Y1 As Double, ByRef r1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef r2 As Double, ByRef s2 As Double, ByRef e2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Integer
        Dim nn As Integer
        RaiseEvent DraGetInterCircleArc(X1, Y1, r1, X2, Y2, r2, s2, e2, rx1, ry1, rx2, ry2, nn)
        VBGetInterCircleArc = nn
    End Function

    ''' <summary>
    ''' The count comes from nn and is 0 when nothing answers the event.
    ''' </summary>
    Friend Function VBGetInterCircleCircle(ByRef X1 As Double, ByRef Y1 As Double, ByRef r1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef r2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Integer
        Dim nn As Integer
        RaiseEvent DraGetInterCircleCircle(X1, Y1, r1, X2, Y2, r2, rx1, ry1, rx2, ry2, nn)
        VBGetInterCircleCircle = nn
    End Function

    ''' <summary>
    ''' Only an answer of exactly 1 gives True. Any other value, for example 2, gives False, unlike
    ''' VBPtInPolyline, where any nonzero value counts as True.
    ''' </summary>
    Friend Function VBOnArcCheck(ByRef s As Double, ByRef e As Double, ByRef d As Double) As Boolean
        Dim bOn As Short
        RaiseEvent DraOnArcCheck(s, e, d, bOn)
        If bOn = 1 Then VBOnArcCheck = True Else VBOnArcCheck = False
    End Function

    ''' <summary>
    ''' Hands the point and the four rectangle bounds to the handler and returns the integer code it
    ''' leaves in nn. The bounds go in the order X1, X2, Y1, Y2 rather than the corners in pairs.
    ''' </summary>
    Friend Function VBClipCode(ByRef x As Double, ByRef y As Double, ByRef X1 As Double, ByRef X2 As Double, ByRef Y1 As Double, ByRef Y2 As Double) As Integer
        Dim nn As Integer
        RaiseEvent DraClipCode(x, y, X1, X2, Y1, Y2, nn)
        VBClipCode = nn
    End Function

    ''' <summary>
    ''' The arc point is delivered only through the ByRef x and y arguments. The function result
    ''' itself is always Nothing.
    ''' </summary>
    Friend Function VBGetArcPoint(ByRef x0 As Double, ByRef y0 As Double, ByRef r As Double, ByRef d As Double, ByRef x As Double, ByRef y As Double) As Object
        RaiseEvent DraGetArcPoint(x0, y0, r, d, x, y)
        VBGetArcPoint = Nothing
    End Function

    ''' <summary>
    ''' Raises no event and always returns Nothing, whatever n is.
    ''' </summary>
    Friend Function VBGetprimitive(ByRef n As Integer) As Object
        VBGetprimitive = Nothing
    End Function

    ''' <summary>
    ''' The area is whatever the handler writes into d, and it is 0 when no handler runs.
    ''' </summary>
    Friend Function VBGetAreaPrimitive(ByRef n As Integer) As Double
        Dim d As Double
        RaiseEvent DraGetAreaPrimitive(n, d)
        VBGetAreaPrimitive = d
    End Function

    Friend Function VBGetLengthPrimitive(ByRef n As Integer) As Double
        Dim l As Double
        RaiseEvent DraGetLengthPrimitive(n, l)
        VBGetLengthPrimitive = l
    End Function

    ''' <summary>
    ''' Raises the WBZ form of the area event. The call shape and the 0 default are the same as in
    ''' VBGetAreaPrimitive.
    ''' </summary>
    Friend Function VBGetAreaPrimitiveWBZ(ByRef n As Integer) As Double
        Dim d As Double
        RaiseEvent DraGetAreaPrimitiveWBZ(n, d)
        VBGetAreaPrimitiveWBZ = d
    End Function

    Friend Function VBGetLengthPrimitiveWBZ(ByRef n As Integer) As Double
        Dim l As Double
        RaiseEvent DraGetLengthPrimitiveWBZ(n, l)
        VBGetLengthPrimitiveWBZ = l
    End Function

    ''' <summary>
    ''' Any nonzero answer counts as inside, so 1, -1 and 2 all give True, and only 0 gives False.
    ''' </summary>
    Friend Function VBPtInPolyline(ByRef n As Integer, ByRef x0 As Double, ByRef y0 As Double) As Boolean
        Dim nn As Short
        RaiseEvent DraPtInPolyline(n, x0, y0, nn)
        If nn = 0 Then VBPtInPolyline = False Else VBPtInPolyline = True
    End Function

    Friend Function VBPtInPolylineWBZ(ByRef n As Integer, ByRef x0 As Double, ByRef y0 As Double) As Boolean
        Dim nn As Short
        RaiseEvent DraPtInPolylineWBZ(n, x0, y0, nn)
        If nn = 0 Then VBPtInPolylineWBZ = False Else VBPtInPolylineWBZ = True
    End Function

    ''' <summary>
    ''' nStart defaults to 1 and is passed ByRef, so a handler could change the caller's variable.
    ''' The result is the number the handler writes to n, and it is 0 if nothing answers.
    ''' </summary>
    Friend Function VBSearchNewDimNo(Optional ByRef nStart As Integer = 1) As Integer
        Dim n As Integer
        RaiseEvent DraSearchNewDimNo(nStart, n)
        VBSearchNewDimNo = n
    End Function

    ''' <summary>
    ''' Converts the handler's Short flag, where only 1 gives True.
    ''' </summary>
    Friend Function VBGetDimDraft() As Boolean
        Dim Flag As Short
        RaiseEvent DraGetDimDraft(Flag)
        If Flag = 1 Then VBGetDimDraft = True Else VBGetDimDraft = False
    End Function

    ''' <summary>
    ''' Uses the same 1-only rule as VBGetDimDraft.
    ''' </summary>
    Friend Function VBGetEditCheck() As Boolean
        Dim Flg As Short
        RaiseEvent DraGetEditCheck(Flg)
        If Flg = 1 Then VBGetEditCheck = True Else VBGetEditCheck = False
    End Function

    ''' <summary>
    ''' VBInitGCINVal runs first, and only then are the cursor colour and the fields below set.
    ''' Anything that routine assigns to these same fields is overwritten by the values here.
    ''' </summary>
    Friend Function VBInitGCIN() As Object
        VBInitGCINVal()

        Dim nCursorColor As Integer
        ' The colour is fetched once and used for both the cursor and the rubber line. When no
        ' handler answers, nCursorColor stays 0 and both colours become 0.
        RaiseEvent DraGetCursorColor(nCursorColor)
        MouseX = 0 '            'グラフィックスカーソル座標x(クリッピング時計算座標)
        MouseY = 0 '            'グラフィックスカーソル座標y(クリッピング時計算座標)
        MouseXUp = 0 '          '一つ前の座標
        MouseYUp = 0 '
        ViewX = 0 '            'グラフィックスカーソル座標x(クリッピング時計算座標)
        ViewY = 0 '            'グラフィックスカーソル座標y(クリッピング時計算座標)
        ViewXUp = 0 '
        ViewYUp = 0 '
        DocX = 0 '            '表示座標(raster)
        DocY = 0 '
        DocZ = 0 '
        DocXUp = 0 '
        DocYUp = 0 '
        DocZUp = 0
        GridX = 0 '            '現在座標(world) カーソル
        GridY = 0 '
        GridZ = 0 '          '
        GridXUp = 0 ' '          '現在座標(world) カーソル
        GridYUp = 0
        GridZUp = 0
        SnapX = 0 '            '現在座標(world) スナップカーソル
        SnapY = 0 '
        SnapZ = 0
        SnapXUp = 0 '
        SnapYUp = 0
        SnapZUp = 0
        ShiftWord = 0 '             'スイッチ
        nFlags = 0 '         'リターンコード
        nFlagsUp = 0
        Key = 0 '            'キーコード
        ' The text fields are set to a run of spaces rather than an empty string. Code that tests
        ' them with Len or for emptiness will see them as non-empty after this reset.
        str_Renamed = "                           "
        '                           'キーボード入力文字列
        DrawinViewName = "                           "
        '                           '描画中のウィンドウ名
        DrawinDocName = "                           "
        '                           '描画中のドキュメント名
        msg = "                           "
        Snap = False '       'スナップ中フラグ  true:snap,false:nonsnap
        ButtonUp = False '   'trueのときstop
        Cursor_Renamed = 1 '         'カーソルスタイル  1:白矢印 2:+ 3:小円 4:ボックス
        Rubber = 0 '         'ラバータイプ	1:線   2:点
        nDrag = 0 '          'ドラッグシンボル  0:no_draging 1-4:draging
        '計算座標 mm
        CursorColor = nCursorColor '   '-1の時、アプリケーションのデフォルト

        CursorStyle = 0
        '  'カーソルのライン属性
        CursorWidth = 0 '         'カーソルのライン幅
        RubberColor = nCursorColor '   'ラバーラインの色
        RubberStyle = 0
        '  'ラバーラインのスタイル	0 無地
        '  （PS_SOLID)	(PS_DOT)ピリオドは等間隔（１ドット）の線
        '	1 点線     '	(PS_DASH)	2-4	長い破線
        '  (PS_DASH)（６ドット）	(PS_DASHDOT)	(PS_DASH)と(PS_DOT)を交互に
        '	5 一点鎖線	の型で描いた線
        '  (PS_DASHDOTDOT)	(PS_DASH)に(PS_DOT)を２つ続けて，これを	6 二点鎖線
        '  交互に描いた線	(PS_NULL)線は描かれない
        RubberWidth = 0 '         'ラバーの線幅 計算座標 mm
        ' Unlike the cursor and rubber settings, the three drag attributes are reset to -1.
        DragColor = -1 '        'ドラッグラインの色
        DragStyle = -1 '        'ドラッグラインのスタイル
        DragWidth = -1
        '  'ドラッグシンボル（計算座標）

        sizeX = 0 'rad/mm
        sizeY = 0 'rad/mm
        OriginX = 0 '             '画面の座標
        OriginY = 0
        X1 = 0
        Y1 = 0
        X3 = 0 '             'カーソルシンボル用頂点座標
        Y3 = 0
        Z3 = 0 '             'カーソルシンボル用頂点座標
        X4 = 0 '             'カーソルシンボル用頂点座標
        Y4 = 0
        Z4 = 0 '             'カーソルシンボル用頂点座標

        ' Both flags start True here, and the code that sets them to False is outside this file.
        bNoDoc = True '
        bNoView = True '
        bCTRLIgnoreStrictSnap = False
        bStream = False '    'ストリームファイル入力
        bAutoDrag = True '
        bAutoRotate = True

        '-------------------------
        '連続線
        FirstDownMouseX0 = 0 '             '第一点目の座標
        FirstDownMouseY0 = 0 '             '第一点目の座標
        FirstDownMouseX1 = 0 '             '第二点目の座標
        FirstDownMouseY1 = 0 '             '第二点目の座標
        FirstDownMouseX2 = 0 '             '第三点目の座標
        FirstDownMouseY2 = 0 '             '第三点目の座標
        FirstDownGridX0 = 0 '             '第一点目の座標
        FirstDownGridY0 = 0 '             '第一点目の座標
        FirstDownGridX1 = 0 '             '第二点目の座標
        FirstDownGridY1 = 0 '             '第二点目の座標
        FirstDownGridX2 = 0 '             '第三点目の座標
        FirstDownGridY2 = 0 '             '第三点目の座標
        FirstDownViewX0 = 0 '             '第一点目の座標
        FirstDownViewY0 = 0 '             '第一点目の座標
        FirstDownViewX1 = 0 '             '第二点目の座標
        FirstDownViewY1 = 0 '             '第二点目の座標
        FirstDownViewX2 = 0 '             '第三点目の座標
        FirstDownViewY2 = 0 '             '第三点目の座標

        FirstDownGridZ0 = 0 '           '第一点目のz座標
        FirstDownGridZ1 = 0 '           '第二点目のz座標
        FirstDownGridZ2 = 0 '           '第三点目のz座標
    End Function

    ''' <summary>
    ''' VBExitCommand runs before the records are cleared. MpzRecords is then resized to a single
    ''' element at index 0, so later code indexing it finds one default entry rather than Nothing.
    ''' </summary>
    Private Sub UserControl_Terminate()
        VBExitCommand()
        ReDim MpzRecords(0 To 0)
    End Sub

    ''' <summary>
    ''' DoEvents runs the message queue after the refresh event. Any queued input or paint messages,
    ''' and the handlers they trigger, can run before this function returns.
    ''' </summary>
    Friend Function VBRefresh() As Object
        RaiseEvent DraRefresh()
        Call System.Windows.Forms.Application.DoEvents()
        VBRefresh = Nothing
    End Function

    ''' <summary>
    ''' Passes the two corner points through unchanged and returns Nothing. Any result reaches the
    ''' caller only through the ByRef arguments.
    ''' </summary>
    Friend Function VBSetWindow(ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double) As Object
        RaiseEvent DraSetWindow(X1, Y1, X2, Y2)
        VBSetWindow = Nothing
    End Function

    Friend Function VBUpdateOleLink() As Object
        RaiseEvent DraUpdateOleLink()
        VBUpdateOleLink = Nothing
    End Function

    ''' <summary>
    ''' The two optional Booleans are sent as 1/0 Shorts. The event also fills a and b, in the third
    ''' and sixth positions, but those locals are dropped, and only Xmin, Ymin, Xmax and Ymax reach
    ''' the caller.
    ''' </summary>
    Friend Function VBGetMinmaxPrimitive(ByRef n As Integer, ByRef Xmin As Double, ByRef Ymin As Double, ByRef Xmax As Double, ByRef Ymax As Double, Optional ByRef bArcCenter As Boolean = False, Optional ByRef bBlockIns As Boolean = False) As Object
        Dim a, b As Double
        Dim iARc, iIns As Short
        If bArcCenter Then iARc = 1 Else iARc = 0
        If bBlockIns Then iIns = 1 Else iIns = 0
        RaiseEvent DraGetMinmaxPrimitive(n, Xmin, Ymin, a, Xmax, Ymax, b, iARc, iIns)
        VBGetMinmaxPrimitive = Nothing
    End Function

    Friend Function VBDeleteDataWBZ(ByRef n As Integer) As Boolean
        ' This local nFlags hides the class field of the same name that VBInitGCIN resets, so a
        ' delete never changes that field.
        Dim nFlags As Short
        RaiseEvent DraDeleteDataWBZ(n, nFlags)
        ' Any nonzero answer counts as success. With no handler, nFlags stays 0 and the result is
        ' False.
        If nFlags = 0 Then
            VBDeleteDataWBZ = False
        Else
            VBDeleteDataWBZ = True
        End If
    End Function

    ''' <summary>
    ''' Raises DraUndo and always returns Nothing, so the caller learns nothing about whether an
    ''' undo took place.
    ''' </summary>
    Friend Function VBUndo() As Object
        RaiseEvent DraUndo()
        VBUndo = Nothing
    End Function

    Friend Function VBRedo() As Object
        RaiseEvent DraRedo()
        VBRedo = Nothing
    End Function

    Friend Function VBGetFillPoly() As Boolean
        Dim nFlags As Short
        RaiseEvent DraGetFillPoly(nFlags)
        If nFlags = 1 Then VBGetFillPoly = True Else VBGetFillPoly = False
    End Function

    ''' <summary>
    ''' The Boolean goes out as 1 or 0. VBGetFillPoly reads it back using the same 1-only rule.
    ''' </summary>
    Friend Function VBSetFillPoly(ByRef m_bFillPoly As Boolean) As Object
        Dim nFlags As Short
        If m_bFillPoly = True Then nFlags = 1 Else nFlags = 0
        RaiseEvent DraSetFillPoly(nFlags)
        VBSetFillPoly = Nothing
    End Function

    Friend Function VBGetDrawOR() As Boolean
        Dim nFlag As Short
        RaiseEvent DraGetDrawOR(nFlag)
        If nFlag = 1 Then VBGetDrawOR = True Else VBGetDrawOR = False
    End Function

    ''' <summary>
    ''' Sends the Boolean to DraSetDrawOR as 1 or 0, mirroring VBGetDrawOR.
    ''' </summary>
    Friend Function VBSetDrawOR(ByRef m_bDrawOR As Boolean) As Object
        Dim nFlags As Short
        If m_bDrawOR = True Then nFlags = 1 Else nFlags = 0
        RaiseEvent DraSetDrawOR(nFlags)
        VBSetDrawOR = Nothing
    End Function

    Friend Function VBGetPaintOR() As Boolean
        Dim nFlags As Short
        RaiseEvent DraGetPaintOR(nFlags)
        If nFlags = 1 Then VBGetPaintOR = True Else VBGetPaintOR = False
    End Function

    ''' <summary>
    ''' Takes a Short rather than a Boolean. Only -1, which is what True converts to, sends 1, and
    ''' any other value, including 1, sends 0.
    ''' </summary>
    Friend Function VBSetPaintOR(ByRef m_bPaintOR As Short) As Object
        Dim nFlags As Short
        If m_bPaintOR = -1 Then nFlags = 1 Else nFlags = 0
        RaiseEvent DraSetPaintOR(nFlags)
        VBSetPaintOR = Nothing
    End Function

    ''' <summary>
    ''' As in VBGetMinmaxPrimitive, the third and sixth event values land in a and b and are
    ''' discarded.
    ''' </summary>
    Friend Function VBGetWindowExtents(ByRef Xmin As Double, ByRef Ymin As Double, ByRef Xmax As Double, ByRef Ymax As Double) As Object
        Dim a As Double = Nothing
        Dim b As Double = Nothing
        RaiseEvent DraGetWindowExtents(Xmin, Ymin, a, Xmax, Ymax, b)
        VBGetWindowExtents = Nothing
    End Function

    ''' <summary>
    ''' Sends the wait-cursor switch to DraWaitCursor as 1 or 0. Nothing comes back.
    ''' </summary>
    Friend Function VBWaitCursor(ByRef bSw As Boolean) As Object
        Dim nSw As Short
        If bSw = True Then nSw = 1 Else nSw = 0
        RaiseEvent DraWaitCursor(nSw)
        VBWaitCursor = Nothing
    End Function

    ''' <summary>
    ''' pathName is passed ByRef, so the handler can replace the caller's string. The result is True
    ''' only when the handler reports 1.
    ''' </summary>
    Friend Function VBGetPathName(ByRef pathName As String) As Boolean
        Dim nFlags As Short
        RaiseEvent DraGetPathName(pathName, nFlags)
        If nFlags = 1 Then VBGetPathName = True Else VBGetPathName = False
    End Function

    ''' <summary>
    ''' Converts the Short reply for nVirtKey, where only 1 gives True. No handler means False.
    ''' </summary>
    Friend Function VBGetAsyncKeyState(ByRef nVirtKey As Short) As Boolean
        Dim nFlags As Short
        RaiseEvent DraGetAsyncKeyState(nVirtKey, nFlags)
        If nFlags = 1 Then VBGetAsyncKeyState = True Else VBGetAsyncKeyState = False
    End Function

    ''' <summary>
    ''' Returns whatever integer the handler writes, and 0 when there is none. VBSetSelectKakunin
    ''' sends a value back through the matching set event.
    ''' </summary>
    Friend Function VBGetSelectKakunin() As Integer
        Dim m_SelectKakunin As Integer
        RaiseEvent DraGetSelectKakunin(m_SelectKakunin)
        VBGetSelectKakunin = m_SelectKakunin
    End Function

    Friend Function VBSetSelectKakunin(ByRef m_SelectKakunin As Integer) As Object
        RaiseEvent DraSetSelectKakunin(m_SelectKakunin)
        VBSetSelectKakunin = Nothing
    End Function

    ''' <summary>
    ''' Despite the Get in its name, this only sends a 1/0 switch to the handler and reads nothing
    ''' back.
    ''' </summary>
    Friend Function VBGetMouseEvent(ByRef bGetMouseEvent As Boolean) As Object
        Dim bVal As Short
        If bGetMouseEvent = True Then bVal = 1 Else bVal = 0
        RaiseEvent DraGetMouseEvent(bVal)
        VBGetMouseEvent = Nothing
    End Function

    ''' <summary>
    ''' Same pattern as VBGetMouseEvent, sent through DraGetKeyEvent.
    ''' </summary>
    Friend Function VBGetKeyEvent(ByRef bGetKeyEvent As Boolean) As Object
        Dim bVal As Short
        If bGetKeyEvent = True Then bVal = 1 Else bVal = 0
        RaiseEvent DraGetKeyEvent(bVal)
        VBGetKeyEvent = Nothing
    End Function

    ''' <summary>
    ''' bExit defaults to False and goes out as 0 or 1. Mode defaults to 0 and is forwarded as it
    ''' is.
    ''' </summary>
    Friend Function VBInterruptExec(ByRef CommandName As String, Optional ByRef bExit As Boolean = False, Optional ByRef Mode As Integer = 0) As Object
        Dim nn As Short
        If bExit = True Then nn = 1 Else nn = 0
        RaiseEvent DraInterruptExec(CommandName, nn, Mode)
        VBInterruptExec = Nothing
    End Function

    Friend Function VBClearKeyBuf() As Object
        RaiseEvent DraClearKeyBuf()
        VBClearKeyBuf = Nothing
    End Function

    ''' <summary>
    ''' The event fills twelve locals, which are then copied field by field into MpzCurrent. After
    ''' this call, MpzCurrent holds the attributes for record n, or zeros if no handler answered.
    ''' </summary>
    Friend Function VBGetAtribute(ByRef n As Integer) As Object
        Dim id As Integer
        Dim flag As Integer
        Dim Layer As Integer
        Dim Segment As Integer
        Dim Color As Integer
        Dim Ltype As Integer
        Dim Width As Integer
        Dim Page As Integer
        Dim nData As Integer
        Dim Group As Integer
        Dim Undo As Integer
        Dim Dimension As Integer
        RaiseEvent DraGetAtribute(n, id, flag, Layer, Segment, Color, Ltype, Width, Page, nData, Group, Undo, Dimension)
        VBGetAtribute = Nothing
        MpzCurrent.id = id
        MpzCurrent.flag = flag
        MpzCurrent.Layer = Layer
        MpzCurrent.Segment = Segment
        MpzCurrent.color = Color
        MpzCurrent.Ltype = Ltype
        MpzCurrent.Width = Width
        MpzCurrent.Page = Page
        MpzCurrent.ndata = nData
        MpzCurrent.Group = Group
        MpzCurrent.Undo = Undo
        MpzCurrent.Dimension = Dimension
    End Function

    ''' <summary>
    ''' Does the reverse of VBGetAtribute: it reads all twelve fields from MpzCurrent and sends them
    ''' for record n. To change one attribute, call VBGetAtribute first, or every other field goes
    ''' out with whatever MpzCurrent last held.
    ''' </summary>
    Friend Function VBSetAtribute(ByRef n As Integer) As Object
        Dim id, flag, Layer, Segment, color, Ltype, Width, Page, nData, Group, Undo, Dimension As Integer
        With MpzCurrent
            id = .id
            flag = .flag
            Layer = .Layer
            Segment = .Segment
            color = .color
            Ltype = .Ltype
            Width = .Width
            Page = .Page
            nData = .ndata
            Group = .Group
            Undo = .Undo
            Dimension = .Dimension
        End With
        RaiseEvent DraSetAtribute(n, id, flag, Layer, Segment, color, Ltype, Width, Page, nData, Group, Undo, Dimension)
        VBSetAtribute = Nothing
    End Function

    Friend Function VBOpenedFile(ByRef filename As String, ByRef bOpen As Boolean, ByRef bVisible As Boolean) As Object
        ' Both outputs are cleared before anything else, so the early return below still leaves
        ' them False.
        bOpen = False
        bVisible = False
        Dim nOpen, nVisible As Short
        ' Len returns 0 for Nothing as well as for an empty string. In both cases the function
        ' returns at once, without raising the event.
        If Len(filename) = 0 Then '取得出来ない場合があり。
            VBOpenedFile = Nothing
            Exit Function
        End If
        RaiseEvent DraOpenedFile(filename, nOpen, nVisible)
        ' Any nonzero reply counts as open or visible.
        If nOpen = 0 Then bOpen = False Else bOpen = True
        If nVisible = 0 Then bVisible = False Else bVisible = True
        VBOpenedFile = Nothing
    End Function

    Friend Function VBGetOrg(ByRef m_xOrg As Double, ByRef m_yOrg As Double) As Object
        RaiseEvent DraGetOrg(m_xOrg, m_yOrg)
        VBGetOrg = Nothing
    End Function

    Friend Function VBSetOrg(ByRef m_xOrg As Double, ByRef m_yOrg As Double) As Object
        RaiseEvent DraSetOrg(m_xOrg, m_yOrg)
        VBSetOrg = Nothing
    End Function

    ''' <summary>
    ''' Always returns True, whatever the handler does. The get event runs first so that the set
    ''' event can resend the layer's current id, flags, page, redraw, printable and scale values
    ''' with only the name replaced; pNameOld is read but never used.
    ''' </summary>
    Friend Function VBSetLayerName(ByRef no As Integer, ByRef Name_Renamed As String) As Boolean
        VBSetLayerName = True
        Dim ppage, id, Flag As Integer
        Dim redraw, printable As Integer
        Dim scaledef, scalePrint As Double
        Dim pNameOld As String = ""
        RaiseEvent DraGetLayerStr(no, id, Flag, ppage, redraw, printable, scaledef, scalePrint, pNameOld)
        ' If no handler filled the get event, the values sent here are the zero defaults of the
        ' locals.
        RaiseEvent DraSetLayerStr(no, id, Flag, ppage, redraw, printable, scaledef, scalePrint, Name_Renamed)
    End Function

    ''' <summary>
    ''' Like VBSetLayerName, this is a read-then-write that replaces one field and always returns
    ''' True.
    ''' </summary>
    Friend Function VBSetColorRGB(ByRef no As Integer, ByRef rgb_Renamed As Integer) As Boolean
        VBSetColorRGB = True
        Dim id, Flag, Color, state, rgbOld As Integer
        Dim pNameOld As String = ""
        RaiseEvent DraGetColorStr(no, id, Flag, Color, rgbOld, state, pNameOld)
        ' Keeps only the low 24 bits. For example, &H12345678 becomes &H345678 and -1 becomes
        ' &HFFFFFF. Because rgb_Renamed is ByRef, the caller's variable is changed too.
        rgb_Renamed = rgb_Renamed And &HFFFFFF
        RaiseEvent DraSetColorStr(no, id, Flag, Color, rgb_Renamed, state, pNameOld)
    End Function

    ''' <summary>
    ''' Raises the same DraSetLtypeStr event as VBSetLtypeStr, with every field supplied by the
    ''' caller and no prior read, and returns True.
    ''' </summary>
    Friend Function VBSetLtypeStyle(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenStyle As Integer, ByRef Pen00 As Integer, ByRef Pen01 As Integer, ByRef Pen02 As Integer, ByRef Pen03 As Integer, ByRef Pen04 As Integer, ByRef Pen05 As Integer, ByRef Pen06 As Integer, ByRef Pen07 As Integer, ByRef Pen08 As Integer, ByRef Pen09 As Integer, ByRef Pen10 As Integer, ByRef Pen11 As Integer, ByRef Pen12 As Integer, ByRef Pen13 As Integer, ByRef Name_Renamed As String) As Boolean
        VBSetLtypeStyle = True
        RaiseEvent DraSetLtypeStr(no, id, flag, PenStyle, Pen00, Pen01, Pen02, Pen03, Pen04, Pen05, Pen06, Pen07, Pen08, Pen09, Pen10 _
         , Pen11, Pen12, Pen13, Name_Renamed)
    End Function

    Friend Function VBSetLtypeStr(ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef PenStyle As Integer, ByRef Pen00 As Integer, ByRef Pen01 As Integer, ByRef Pen02 As Integer, ByRef Pen03 As Integer, ByRef Pen04 As Integer, ByRef Pen05 As Integer, ByRef Pen06 As Integer, ByRef Pen07 As Integer, ByRef Pen08 As Integer, ByRef Pen09 As Integer, ByRef Pen10 As Integer, ByRef Pen11 As Integer, ByRef Pen12 As Integer, ByRef Pen13 As Integer, ByRef strName As String) As Boolean
        RaiseEvent DraSetLtypeStr(no, id, flag, PenStyle, Pen00, Pen01, Pen02, Pen03, Pen04, Pen05, Pen06, Pen07, Pen08, Pen09, Pen10 _
         , Pen11, Pen12, Pen13, strName)
        VBSetLtypeStr = True
    End Function

    ''' <summary>
    ''' Reads the width record so that the id, flag, pen width and pen colour can be resent
    ''' unchanged with the new name.
    ''' </summary>
    Friend Function VBSetWidthName(ByRef no As Integer, ByRef Name_Renamed As String) As Boolean
        VBSetWidthName = True
        Dim id, flag, PenWidth, PenColor As Integer
        Dim pNameOld As String = ""
        RaiseEvent DraGetWidthStr(no, id, flag, PenWidth, PenColor, pNameOld)
        RaiseEvent DraSetWidthStr(no, id, flag, PenWidth, PenColor, Name_Renamed)
    End Function

    ''' <summary>
    ''' The current pen width is read into PenWidthOld and discarded. The existing name goes back
    ''' together with the caller's new width.
    ''' </summary>
    Friend Function VBSetWidthPenWidth(ByRef no As Integer, ByRef PenWidth As Integer) As Boolean
        VBSetWidthPenWidth = True
        Dim id, flag, PenWidthOld, PenColor As Integer
        Dim pNameOld As String = ""
        RaiseEvent DraGetWidthStr(no, id, flag, PenWidthOld, PenColor, pNameOld)
        RaiseEvent DraSetWidthStr(no, id, flag, PenWidth, PenColor, pNameOld)
    End Function

    ''' <summary>
    ''' The optional flags go to the event as iSelect and then iCut, the reverse of the parameter
    ''' order. The result is the count left in n, and it is 0 with no handler.
    ''' </summary>
    Friend Function VBClipByRecttoWBZ(ByRef x0 As Double, ByRef y0 As Double, ByRef X1 As Double, ByRef Y1 As Double, Optional ByRef bCut As Boolean = False, Optional ByRef bSelect As Boolean = False) As Integer
        Dim n As Integer
        Dim iCut, iSelect As Short
        If bCut Then iCut = 1 Else iCut = 0
        If bSelect Then iSelect = 1 Else iSelect = 0
        RaiseEvent DraClipByRecttoWBZ(n, x0, y0, X1, Y1, iSelect, iCut)
        VBClipByRecttoWBZ = n
    End Function

    ''' <summary>
    ''' hDC is the only parameter passed ByVal, so the handler cannot change the caller's value.
    ''' </summary>
    Friend Function VBMPZDisplay(ByVal hDC As Integer) As Object
        RaiseEvent DraMPZDisplay(hDC)
        VBMPZDisplay = Nothing
    End Function

    Friend Function VBSetViewPort(ByRef X1 As Integer, ByRef Y1 As Integer, ByRef X2 As Integer, ByRef Y2 As Integer) As Object
        RaiseEvent DraSetViewPort(X1, Y1, X2, Y2)
        VBSetViewPort = Nothing
    End Function

    Friend Function VBGetDocument() As Integer
        Dim nDev As Integer
        RaiseEvent DraGetDocument(nDev)
        VBGetDocument = nDev
    End Function

    Friend Function VBGetView() As Integer
        Dim nDev As Integer
        RaiseEvent DraGetView(nDev)
        VBGetView = nDev
    End Function

    ''' <summary>
    ''' Any nonzero reply counts as success, and no handler means False.
    ''' </summary>
    Friend Function VBSetActiveDocument(ByRef pDoc As Integer) As Boolean
        Dim nFlag As Short
        RaiseEvent DraSetActiveDocument(pDoc, nFlag)
        If nFlag = 0 Then VBSetActiveDocument = False Else VBSetActiveDocument = True
    End Function

    ''' <summary>
    ''' bShow defaults to True, so the view is sent with show=1 unless the caller passes False.
    ''' </summary>
    Friend Function VBSetActiveView(ByRef pView As Integer, Optional ByRef bShow As Boolean = True) As Boolean
        Dim bshow2, nFlag As Short
        If bShow = True Then bshow2 = 1 Else bshow2 = 0
        RaiseEvent DraSetActiveView(pView, bshow2, nFlag)
        If nFlag = 0 Then VBSetActiveView = False Else VBSetActiveView = True
    End Function
#Region " 印刷 "
    Friend Function VBFilePrintSetup() As Object
        ' Each of the three print commands sends a different fixed number through DraSendMessage
        ' and carries no other data.
        RaiseEvent DraSendMessage(57606)
        VBFilePrintSetup = Nothing
    End Function

    Friend Function VBFilePrint() As Object
        RaiseEvent DraSendMessage(57608)
        VBFilePrint = Nothing
    End Function

    Friend Function VBFilePrintPreview() As Object
        RaiseEvent DraSendMessage(57609)
        VBFilePrintPreview = Nothing
    End Function

    ''' <summary>
    ''' The first argument of DraPrintColor picks the direction: 0 here reads, and 1 in
    ''' VBSetPrintColor writes. ColorMode is ByRef, so the read fills it directly, while the
    ''' width-colour flag is converted from the Short.
    ''' </summary>
    Friend Function VBGetPrintColor(ByRef ColorMode As Integer, ByRef bWidthColor As Boolean) As Object
        Dim nWidthColor As Short
        RaiseEvent DraPrintColor(0, ColorMode, nWidthColor)
        If nWidthColor = 0 Then bWidthColor = False Else bWidthColor = True
        VBGetPrintColor = Nothing
    End Function

    ''' <summary>
    ''' Writes ColorMode and the width-colour flag as 0 or 1, using mode 1 of the same event.
    ''' </summary>
    Friend Function VBSetPrintColor(ByRef ColorMode As Integer, ByRef bWidthColor As Boolean) As Object
        Dim nWidthColor As Short
        If bWidthColor = False Then nWidthColor = 0 Else nWidthColor = 1
        RaiseEvent DraPrintColor(1, ColorMode, nWidthColor)
        VBSetPrintColor = Nothing
    End Function

    ''' <summary>
    ''' Mode 0 reads the margins into the caller's four Doubles. The Integer marker becomes bRoom,
    ''' where any nonzero value means True.
    ''' </summary>
    Friend Function VBGetPrintMargin(ByRef bRoom As Boolean, ByRef dBottom As Double, ByRef dLeft As Double, ByRef dRight As Double, ByRef dTop As Double) As Object
        Dim Marker As Integer
        RaiseEvent DraPrintMargin(0, Marker, dBottom, dLeft, dRight, dTop)
        If Marker = 0 Then bRoom = False Else bRoom = True
        VBGetPrintMargin = Nothing
    End Function

    ''' <summary>
    ''' Mode 1 sends the four margins together with bRoom as 1 or 0.
    ''' </summary>
    Friend Function VBSetPrintMargin(ByRef bRoom As Boolean, ByRef dBottom As Double, ByRef dLeft As Double, ByRef dRight As Double, ByRef dTop As Double) As Object
        Dim Marker As Integer
        If bRoom = True Then Marker = 1 Else Marker = 0
        RaiseEvent DraPrintMargin(1, Marker, dBottom, dLeft, dRight, dTop)
        VBSetPrintMargin = Nothing
    End Function

    ''' <summary>
    ''' Mode 0 reads the scale mode, print scale and overlap directly into the caller's variables.
    ''' The marker becomes bPrintDivide.
    ''' </summary>
    Friend Function VBGetPrintScale(ByRef ScaleMode As Integer, ByRef PlotScalePrint As Double, ByRef bPrintDivide As Boolean, ByRef OverWrapPrint As Double) As Object
        Dim Marker As Short
        RaiseEvent DraPrintScale(0, ScaleMode, PlotScalePrint, Marker, OverWrapPrint)
        If Marker = 0 Then bPrintDivide = False Else bPrintDivide = True
        VBGetPrintScale = Nothing
    End Function

    ''' <summary>
    ''' Mode 1 writes the same four values, with bPrintDivide sent as 1 or 0.
    ''' </summary>
    Friend Function VBSetPrintScale(ByRef ScaleMode As Integer, ByRef PlotScalePrint As Double, ByRef bPrintDivide As Boolean, ByRef OverWrapPrint As Double) As Object
        Dim Marker As Short
        If bPrintDivide = True Then Marker = 1 Else Marker = 0
        RaiseEvent DraPrintScale(1, ScaleMode, PlotScalePrint, Marker, OverWrapPrint)
        VBSetPrintScale = Nothing
    End Function
#End Region
End Class
