Partial Public Class DraOptCmd500
    Inherits UserControl

    '-------１なし
    '   ‘DRASETLONG 6001 '8/29
    Friend Function VBSet2d3d(ByRef n2d3d As Integer)
        RaiseEvent DraSetLong(6001, n2d3d)
    End Function

    '-------4なし
    '7/3
    '------VBGetGrid
    '   ‘DRACOORDINATES2 5002
    'グリッド取得
    Friend Function VBGetGrid(ByRef m_GridX As Double, ByRef m_GridY As Double, Optional ByRef m_GridZ As Double = 0)
        ' Mode 0 under code 5002 is the read side of VBSetGrid; with no handler attached
        ' RaiseEvent does nothing, so the ByRef arguments keep whatever the caller passed in.
        RaiseEvent DraCoordinates2(5002, 0, m_GridX, m_GridY, m_GridZ)
    End Function

    '------VBSetGrid
    '   ‘DRACOORDINATES2 5002
    'グリッド設定
    Friend Function VBSetGrid(ByRef m_GridX As Double, ByRef m_GridY As Double, Optional ByRef m_GridZ As Double = 0)
        ' Mode 1 sends the caller's values under the same code 5002; when the optional Z is
        ' omitted, a 0 is sent.
        RaiseEvent DraCoordinates2(5002, 1, m_GridX, m_GridY, m_GridZ)

    End Function

    '------VBGetGridOrg
    '   ‘DRACOORDINATES2 5001
    'グリッドアリジン取得
    Friend Function VBGetGridOrg(ByRef m_GridXOrg As Double, ByRef m_GridYOrg As Double, Optional ByRef m_GridZOrg As Double = 0)
        ' Same get/set pattern as the grid spacing, but under code 5001 for the grid origin, with
        ' 0 for read.
        RaiseEvent DraCoordinates2(5001, 0, m_GridXOrg, m_GridYOrg, m_GridZOrg)
    End Function

    '------VBSetGridOrg
    '   ‘DRACOORDINATES2 5001
    'グリッドアリジン設定
    Friend Function VBSetGridOrg(ByRef m_GridXOrg As Double, ByRef m_GridYOrg As Double, Optional ByRef m_GridZOrg As Double = 0)
        RaiseEvent DraCoordinates2(5001, 1, m_GridXOrg, m_GridYOrg, m_GridZOrg)
    End Function

    '------VBIsOpened 
    Friend Function VBIsOpened(ByRef filemname As String) As Boolean
        Dim ret As Integer
        Dim n As Integer

        ' The host receives three events in this order: a 0 under 7001 (n is never assigned), the
        ' file name under 7002, then command 2063, which returns the answer in ret.
        RaiseEvent DraSetLong(7001, n)
        RaiseEvent DraSetString(7002, filemname)
        RaiseEvent DraSimpleCommand(2063, 0, 0, ret)
        ' Only a reply of exactly 1 counts as open; 0, 2 or any other value gives False.
        VBIsOpened = IIf(ret = 1, True, False)
    End Function


    'オプションテスト
    Friend Function SimpleTest(ByRef para1 As Integer, ByRef para2 As Integer) As Integer
        ' The function's own return variable is passed ByRef as the fourth argument, so the result
        ' is whatever a handler writes there, or 0 if none does.
        RaiseEvent DraSimpleCommand(2000, para1, para2, SimpleTest)
    End Function

    '------
    Friend Function VBIsVisiblePopUp() As Boolean
        Dim ret As Integer

        RaiseEvent DraSimpleCommand(2064, 0, 0, ret)
        ' Same rule as VBIsOpened: ret must be exactly 1 to return True.
        VBIsVisiblePopUp = IIf(ret = 1, True, False)
    End Function

    Friend Function VBSetViewSize(ByRef nWidth As Integer, ByRef nHeight As Integer)
        Dim ret As Integer

        ' The reply in ret is discarded, so the caller cannot tell whether the size was applied.
        RaiseEvent DraSimpleCommand(2065, nWidth, nHeight, ret)
    End Function

    Friend Function VBStoreViewPrev()
        Dim ret As Integer

        RaiseEvent DraSimpleCommand(2066, 0, 0, ret)
    End Function

    Friend Function VBViewPrevious()
        Dim ret As Integer

        ' Unlike 2066, which sends 0, this passes 1 as the first parameter; ret is again ignored.
        RaiseEvent DraSimpleCommand(2067, 1, 0, ret)

    End Function

    '
    ' VbGetFontParameter
    '
    '   type 0=float,1=stroke
    Friend Function VBGetFontParameter(ByRef sFontname As String, ByRef fonttype As Integer, _
                                        ByRef charset As Integer, ByRef family As Integer)

        Dim strBuf As String
        strBuf = ""
        ' All four caller parameters are ByRef, so a handler may read or overwrite them; strBuf
        ' starts empty and is dropped after the call.
        RaiseEvent DraSimpleCommandString(2068, charset, family, sFontname, strBuf, fonttype)

    End Function

    ' クリック角度の取得／設定
    Friend Function VBGetCtrlClickRotateAngle() As Double
        Dim dAngle As Double
        ' Reads from code 1023, the same code VBSetCtrlClickRotateAngle writes.
        RaiseEvent DraGetDouble(1023, dAngle)
        VBGetCtrlClickRotateAngle = dAngle
    End Function

    Friend Function VBSetCtrlClickRotateAngle(ByRef dAngle As Double)
        RaiseEvent DraSetDouble(1023, dAngle)
    End Function

    Friend Function VBGetDraWindowHandle(ByRef n As Integer) As IntPtr
        Dim s As String, ht As String
        ' -1 serves as a "no answer" marker: if it survives the event, no handler filled in the
        ' handle.
        Dim hret As IntPtr = CType(-1, IntPtr)
        s = "" : ht = ""
        RaiseEvent DraSimpleCommandString(2071, n, 0, s, ht, hret)
        If hret = CType(-1, IntPtr) Then
            ' In a 32-bit process (IntPtr.Size = 4) it retries through the plain integer command
            ' on the same code 2071; if -1 still remains, it returns IntPtr.Zero.
            If IntPtr.Size = 4 Then RaiseEvent DraSimpleCommand(2071, n, 0, hret)
            If hret = CType(-1, IntPtr) Then hret = IntPtr.Zero
        Else
            ' Here a nonzero hret only signals success; the handle itself is read from the text in
            ' s, and zero, Nothing or empty text all give IntPtr.Zero.
            If hret = IntPtr.Zero Then Return IntPtr.Zero
            If s Is Nothing Then Return IntPtr.Zero
            If s.Length = 0 Then
                hret = IntPtr.Zero
            ElseIf IntPtr.Size = 4 Then
                ' The text is parsed as a decimal integer whose width matches the pointer size;
                ' for example hret = 1 with s = "132456" returns a handle of 132456. Non-numeric
                ' text throws FormatException, and a value too large for the width throws
                ' OverflowException.
                hret = CType(Integer.Parse(s), IntPtr)
            Else
                hret = CType(Long.Parse(s), IntPtr)
            End If
        End If
        Return hret
    End Function

    Function VersionCheck(ByRef DraVersion As String) As Boolean

        Dim vcb As Integer, vm As Integer
        Dim msg As String

        ' Both strings are packed by NumVer; m_DraVersion is the running version, and DraVersion
        ' is the minimum that the command needs.
        vcb = NumVer(DraVersion)
        vm = NumVer(m_DraVersion)

        msg = "製品のアップデートは (http://www.vendor.example)"
        ' Only a required version strictly higher than the running one blocks; equal versions
        ' pass. Example: required "8,1,0,2" gives 8010002 and running "8,2,0,0" gives 8020000, so
        ' the method returns True with no message.
        If vcb > vm Then
            MsgBox("このコマンドはDRA-CAD Ver " + DraVersion + "以上で使用して下さい。" + vbCrLf + msg)
            Return False
        End If
        Return True
    End Function

    Private Function NumVer(ByRef StrVer As String) As Integer

        Dim i1, i2, i3 As Integer
        Dim v1, v2, v3, v4 As String

        ' Strings under four characters give 0. A short required version therefore never blocks,
        ' while a short running version fails against any real requirement.
        If Len(StrVer) < 4 Then Return 0

        ' InStr positions are 1-based. A string with fewer than three commas makes one of the
        ' lengths below negative, and Mid then throws.
        i1 = InStr(1, StrVer, ",", Microsoft.VisualBasic.CompareMethod.Text)
        i2 = InStr(i1 + 1, StrVer, ",", Microsoft.VisualBasic.CompareMethod.Text)
        i3 = InStr(i2 + 1, StrVer, ",", Microsoft.VisualBasic.CompareMethod.Text)

        v1 = Mid(StrVer, 1, i1 - 1)
        v2 = Mid(StrVer, i1 + 1, i2 - i1 - 1)
        v3 = Mid(StrVer, i2 + 1, i3 - i2 - 1)
        v4 = Mid(StrVer, i3 + 1)

        ' The four parts are packed in base 100 below the first part, e.g. "8,1,0,2" gives
        ' 8*1000000 + 1*10000 + 0*100 + 2 = 8010002. Ordering holds only while the second, third
        ' and fourth parts stay below 100, and CInt throws on non-numeric parts.
        NumVer = CInt(v1) * 1000000 + CInt(v2) * 10000 + CInt(v3) * 100 + CInt(v4)
    End Function

    '3Dライン
    Friend Function VBSet3DLine(ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double) As Integer
        Dim createflg As Integer = 1
        Dim n As Integer

        ' A handler returns the new object's number in n. Only n >= 0 gets a creation date
        ' (createflg 1) and a redraw; a negative n is returned unchanged.
        RaiseEvent DraSet3DLine(X1, Y1, z1, X2, Y2, z2, n)
        If n >= 0 Then
            RaiseEvent DraSetCreateDate(n, createflg)   '作成日付
            RaiseEvent DraDrawObject(n, 1)
        End If
        VBSet3DLine = n
    End Function
    Friend Function VBSet3DLineWBZ(ByRef X1 As Double, ByRef Y1 As Double, ByRef z1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef z2 As Double) As Integer
        Dim n As Integer

        ' Unlike VBSet3DLine, this sets no creation date and does no redraw; it returns n as is.
        RaiseEvent DraSet3DLineWBZ(X1, Y1, z1, X2, Y2, z2, n)
        VBSet3DLineWBZ = n

    End Function
    '3Dポリライン
    Friend Function VBSet3DPoly(ByRef ndata As Integer, ByRef ax() As Double, ByRef ay() As Double, ByRef az() As Double, ByRef flag As Integer) As Integer
        Dim st As Integer = 0
        Dim i As Integer, n As Integer, ret As Integer

        ' Each point becomes one row of the staging buffer, with its last three slots set to 0.
        ' ndata must not exceed the array lengths, or indexing throws; ndata 0 leaves the buffer
        ' empty.
        RaiseEvent DraInitADouble()
        For i = 0 To ndata - 1
            RaiseEvent DraAddADouble(ax(i), ay(i), az(i), 0, 0, 0, ret)
        Next
        ' st = 0 is the only difference from VBSet3DPolyWBZ, which sends 1 for the same buffered
        ' points.
        RaiseEvent DraSet3DPoly(st, ndata, flag, n)

        VBSet3DPoly = n
    End Function
    Friend Function VBSet3DPolyWBZ(ByRef ndata As Integer, ByRef ax() As Double, ByRef ay() As Double, ByRef az() As Double, ByRef flag As Integer) As Integer
        Dim st As Integer = 1
        Dim i As Integer, n As Integer, ret As Integer

        RaiseEvent DraInitADouble()
        For i = 0 To ndata - 1
            RaiseEvent DraAddADouble(ax(i), ay(i), az(i), 0, 0, 0, ret)
        Next
        RaiseEvent DraSet3DPoly(st, ndata, flag, n)

        VBSet3DPolyWBZ = n
    End Function

    'ABS座標ー＞WP座標
    Friend Function VBabs2wp(ByRef xabs As Double, ByRef yabs As Double, ByRef zabs As Double, _
                            ByRef xwp As Double, ByRef ywp As Double, ByRef zwp As Double, _
                            Optional ByRef bTrans As Boolean = False)
        Dim n As Long

        ' The Boolean becomes the 0/1 flag the event expects; omitting bTrans sends 0.
        Select Case bTrans
            Case True
                n = 1
            Case False
                n = 0
        End Select
        RaiseEvent Draabs2wp(xabs, yabs, zabs, xwp, ywp, zwp, n)

    End Function


    'WP座標ー＞ABS座標
    Friend Function VBwp2abs(ByRef xwp As Double, ByRef ywp As Double, ByRef zwp As Double, _
                            ByRef xabs As Double, ByRef yabs As Double, ByRef zabs As Double, _
                            Optional ByRef bTrans As Boolean = False)
        Dim n As Integer

        Select Case bTrans
            Case True
                n = 1
            Case False
                n = 0
        End Select

        ' Same 0/1 mapping as VBabs2wp, with the coordinates going the other way.
        RaiseEvent Drawp2abs(xwp, ywp, zwp, xabs, yabs, zabs, n)
    End Function
    '簡易WBZコマンドを作成します 
    'INT4 type=1/4:Start,    2:Append,   0:End
    Friend Function VBMakeSimpleWBZ(Optional ByRef start As Integer = 0)
        ' Omitting the argument sends 0, which the comment above lists as End.
        RaiseEvent DraMakeSimpleWBZ(start)
    End Function

    'レイトレース有効にする
    Friend Function VBRayTraceStart() As Boolean
        Dim Mode As Integer = 0
        ' The six public methods differ only in the mode sent to RayTrace: 0 start, 1 stop, 2
        ' restart, 3 close, 4 exist, 5 active.
        Return RayTrace(Mode)
    End Function
    'レイトレース無効にする
    Friend Function VBRayTraceStop() As Boolean
        Dim Mode As Integer = 1
        Return RayTrace(Mode)
    End Function
    'レイトレースをリスタートする
    Friend Function VBRayTraceRestart() As Boolean
        Dim Mode As Integer = 2
        Return RayTrace(Mode)
    End Function
    'レイトレースを終了する
    Friend Function VBRayTraceClose() As Boolean
        Dim Mode As Integer = 3
        Return RayTrace(Mode)
    End Function
    Friend Function VBRayTraceExist() As Boolean
        Dim Mode As Integer = 4
        Return RayTrace(Mode)
    End Function
    Friend Function VBRayTraceActive() As Boolean
        Dim Mode As Integer = 5
        Return RayTrace(Mode)
    End Function

    Private Function RayTrace(ByRef Mode As Integer) As Boolean
        Dim ret As Integer
        RaiseEvent DraRayTrace(Mode, ret)

        ' Any nonzero reply is True here, unlike the ret = 1 test used by VBIsOpened.
        If ret = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    Friend Function VBSetCamera(ByRef fv_Renamed As Double, ByRef ex As Double, ByRef ey As Double, ByRef ez As Double, ByRef tx As Double, ByRef ty As Double, ByRef tz As Double, Optional ByRef he As Double = 0, Optional ByRef pi As Double = 0, Optional ByRef ba As Double = 0)
        Dim n As Integer
        ' Row 0 holds the eye point then the target point; row 1 holds he, pi, ba padded with
        ' zeros. VBGetCamera reads the rows back by index 0 and 1, so both methods must keep this
        ' layout.
        RaiseEvent DraInitADouble()
        RaiseEvent DraAddADouble(ex, ey, ez, tx, ty, tz, n)
        RaiseEvent DraAddADouble(he, pi, ba, 0, 0, 0, n)
        RaiseEvent DraSetDouble(4001, fv_Renamed)

    End Function

    Friend Function VBGetCamera(ByRef fv_Renamed As Double, ByRef ex As Double, ByRef ey As Double, ByRef ez As Double, ByRef tx As Double, ByRef ty As Double, ByRef tz As Double, Optional ByRef he As Double = 0, Optional ByRef pi As Double = 0, Optional ByRef ba As Double = 0)
        Dim pex, pey, pez, ppx, ppy, ppz, ppi, phe, pba As Double
        Dim pd1, pd2, pd3 As Double
        RaiseEvent DraGetDouble(4001, fv_Renamed)
        ' Row 0 is read into the eye and target locals. In row 1 only the first three values are
        ' used, and pd1 to pd3 are dropped.
        RaiseEvent DraGetADouble(0, pex, pey, pez, ppx, ppy, ppz)
        RaiseEvent DraGetADouble(1, phe, ppi, pba, pd1, pd2, pd3)

        ex = pex
        ey = pey
        ez = pez
        tx = ppx
        ty = ppy
        tz = ppz

        he = phe
        pi = ppi
        ba = pba


    End Function

    Friend Function VBSaveRayTrace(ByRef filename As String) As Boolean
        Dim ret As Integer

        RaiseEvent DraSaveRayTrace(filename, ret)

        ' As in RayTrace, any nonzero ret means success.
        If ret = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    '選択データのドラッグ開始を行います 
    'type  　INT4 1:Start,    2:Append,   0:End
    Friend Function VBMakeSimpleGCINDrag(Optional ByRef start As Integer = 0)
        RaiseEvent DraMakeSimpleGCINDrag(start)
    End Function
    '法線ﾍﾞｸﾄﾙ取得(面データ)
    Friend Function VBGetNormalVectorArray(ByRef ndata As Integer, ByRef ax() As Double, ByRef ay() As Double, ByRef az() As Double, ByRef rx As Double, ByRef ry As Double, ByRef rz As Double) As Integer
        Dim i As Integer, n As Integer

        ' The face points are staged the same way as a polyline, and the normal is returned in rx,
        ' ry and rz. The function result is a fixed 0 regardless of what the handler does.
        RaiseEvent DraInitADouble()
        For i = 0 To ndata - 1
            RaiseEvent DraAddADouble(ax(i), ay(i), az(i), 0, 0, 0, n)
        Next

        RaiseEvent DraGetNormalVector(ndata, rx, ry, rz)
        VBGetNormalVectorArray = 0
    End Function
    '現在の材料を取得します 
    Friend Function VBGetCMaterial() As Integer
        ' The return variable goes ByRef under code 9, the same number VBSetCMaterial sends
        ' through DraSetLong.
        RaiseEvent DraGet4(9, VBGetCMaterial)
    End Function
    '現在の材料を設定します 
    Friend Function VBSetCMaterial(ByRef cMaterial As Integer)
        RaiseEvent DraSetLong(9, cMaterial)
    End Function
    '点数から法線ベクトルを取得します(非選択の面)
    Friend Function VBGetNormalVector(ByRef n As Integer, ByRef rx As Double, ByRef ry As Double, ByRef rz As Double)
        ' First argument 0 selects this variant; VBGetNormalVectorWBZ sends 1 with the same other
        ' arguments.
        RaiseEvent DraGetNormalVector2(0, n, rx, ry, rz)
    End Function
    '点数から法線ベクトルを取得します(WBZに持っている面)
    Friend Function VBGetNormalVectorWBZ(ByRef n As Integer, ByRef rx As Double, ByRef ry As Double, ByRef rz As Double)
        RaiseEvent DraGetNormalVector2(1, n, rx, ry, rz)
    End Function
    'ベクトルを正規化します
    Friend Function VBNormalizeVector(ByRef x As Double, ByRef y As Double, ByRef z As Double)
        RaiseEvent DraNormalizeVector(x, y, z)
    End Function
    ' 矢印方向変更
    Friend Function VBDrawReverseArrow(ByRef n As Integer, ByRef bReverse As Boolean, ByRef bDraw As Boolean) As Boolean
        Dim ret As Integer
        ' Both Booleans are turned into 0/1 integers for the event, and only a reply of exactly 1
        ' returns True.
        Dim b1 As Integer = IIf(bReverse = True, 1, 0)
        Dim b2 As Integer = IIf(bDraw = True, 1, 0)

        RaiseEvent DraDrawReverseArrow(n, b1, b2, ret)
        VBDrawReverseArrow = IIf(ret = 1, True, False)
    End Function

    'ダイレクションアロー
    Friend Function VBDrawDirectionArrow(ByRef nStart As Integer, ByRef nEnd As Integer, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef bReverse As Boolean, ByRef bDraw As Boolean) As Boolean
        Dim ret As Integer
        Dim init As Integer = 0
        Dim b1 As Integer = IIf(bReverse = True, 1, 0)
        Dim b2 As Integer = IIf(bDraw = True, 1, 0)

        ' init is fixed at 0 for every call from this method.
        RaiseEvent DraDrawDirectionArrow(init, nStart, nEnd, nx, ny, nz, b1, b2, ret)
        VBDrawDirectionArrow = IIf(ret = 1, True, False)
    End Function
    Friend Function VBDrawNormalArrow(ByRef cx As Double, ByRef cy As Double, ByRef cz As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double, ByRef bDraw As Boolean) As Boolean
        Dim ret As Integer
        Dim b1 As Integer = IIf(bDraw = True, 1, 0)
        RaiseEvent DraDrawNormalArrow(cx, cy, cz, nx, ny, nz, b1, ret)
        VBDrawNormalArrow = IIf(ret = 1, True, False)
    End Function
    '3Dプリミティブの作成
    Friend Function VBMake3DPrimitive(ByRef n As Integer, Optional ByRef bDup As Boolean = False) As Integer
        Dim ret As Integer
        Dim init As Integer = 0
        Dim b As Integer = IIf(bDup = True, 1, 0)
        ' ret is returned without change, so its meaning depends entirely on the handler.
        RaiseEvent DraMake3DPrimitive(init, n, b, ret)
        VBMake3DPrimitive = ret
    End Function
    '選択されたデータをローカルＸ軸回転します
    Friend Function VBRotateSelectedDataX(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, _
                                        Optional ByRef nStart As Integer = 0)
        Dim c1 As Double
        Dim typekind As Integer = 0
        Dim dir As Integer = 1

        ' Degrees are turned into radians. The event receives the angle in degrees together with
        ' its cosine and sine; for example angle 90 gives c1 ≈ 1.5708, cos ≈ 0 and sin = 1.
        c1 = angle * 3.14159265358979 / 180

        ' dir is 1, 2 or 3 for rotation about X, Y or Z in the three methods; typekind 0 marks
        ' selected data, not WBZ data.
        RaiseEvent DraRotateSelectedDataXYZ(typekind, dir, xo, yo, zo, angle, Math.Cos(c1), Math.Sin(c1), nStart)
    End Function
    Friend Function VBRotateSelectedDataY(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, _
                                        Optional ByRef nStart As Integer = 0)
        Dim c1 As Double
        Dim typekind As Integer = 0
        Dim dir As Integer = 2

        c1 = angle * 3.14159265358979 / 180

        RaiseEvent DraRotateSelectedDataXYZ(typekind, dir, xo, yo, zo, angle, Math.Cos(c1), Math.Sin(c1), nStart)

    End Function
    Friend Function VBRotateSelectedDataZ(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, _
                                        Optional ByRef nStart As Integer = 0)
        Dim c1 As Double
        Dim typekind As Integer = 0
        Dim dir As Integer = 3

        c1 = angle * 3.14159265358979 / 180

        RaiseEvent DraRotateSelectedDataXYZ(typekind, dir, xo, yo, zo, angle, Math.Cos(c1), Math.Sin(c1), nStart)
    End Function
    Friend Function VBWBZRotateSelectedDataX(ByRef xo As Double, ByRef yo As Double, ByRef zo As Double, ByRef angle As Double, _
                                        Optional ByRef nStart As Integer = 0)
        Dim c1 As Double
        Dim typekind As Integer = 1
        Dim dir As Integer = 1

        c1 = angle * 3.14159265358979 / 180

        ' typekind 1 is the only change from VBRotateSelectedDataX; dir 1 still picks the X axis.
        RaiseEvent DraRotateSelectedDataXYZ(typekind, dir, xo, yo, zo, angle, Math.Cos(c1), Math.Sin(c1), nStart)

    End Function
End Class
