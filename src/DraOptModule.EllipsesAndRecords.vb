' The module holds two groups of helpers. The geometry wrappers test IntPtr.Size and pass their
' arguments unchanged to a 32-bit or 64-bit entry point, then return that entry point's return
' code and ByRef outputs, so callers never choose the build themselves. The record helpers work on
' the shared MpzCurrent record and the MpzRecords array. After each UserCommand.mObj.VBGetData
' call, the code reads MpzCurrent. Before each VBAddData call, gMpz_Copy puts the record to be
' added into MpzCurrent. VVBGetPolyLineData fills MpzRecords, VVBAddPolyLineData writes it back as
' a head record followed by its members, and InitializeMPZ and CopyMPZ reset and copy MPZ_tag
' values field by field.
Option Strict Off
Option Explicit On
Imports System.Text

Partial Friend Module DraOptModule
	
       ' 楕円と線の交点を求める
       ' return -1:エラー,0:交点なし,1:交点あり(1つ),2:交点あり(2つ)
       Public Function GetInterEllipseLine(ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short
           ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one, so this test picks the
           ' entry point that matches the running build. The return code and the two output points
           ' rx1,ry1 and rx2,ry2 come straight from the callee, and nothing is checked or changed
           ' here.
           If (IntPtr.Size = 4) Then
               GetInterEllipseLine = GetInterEllipseLine32(x0, y0, rx, ry, angle, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
           Else
               GetInterEllipseLine = GetInterEllipseLine64(x0, y0, rx, ry, angle, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
           End If
       End Function

       ' 楕円線分と線分の交点を求める
       ' return -1:エラー,0:交点なし,1:交点あり(1つ),2:交点あり(2つ)
       ' 接点の場合は 0:交点なし を返す
       Public Function GetInterEllipseSegment(ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short
           ' The size test is the same as in GetInterEllipseLine. This wrapper does nothing with
           ' the segment ends x1,y1 and x2,y2 itself, so any limiting to the segment, and the
           ' tangent rule, happen in the callee.
           If (IntPtr.Size = 4) Then
               GetInterEllipseSegment = GetInterEllipseSegment32(x0, y0, rx, ry, angle, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
           Else
               GetInterEllipseSegment = GetInterEllipseSegment64(x0, y0, rx, ry, angle, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
           End If
       End Function

       ' 楕円弧と線の交点を求める
       ' return -1:エラー,0:交点なし,1:交点あり(1つ),2:交点あり(2つ)
       Public Function GetInterEArcLine(ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal s As Double, ByVal e As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short
           ' The arc bounds s and e sit between the rotation angle and the line points. No
           ' conversion happens here, so their units and direction are whatever the callee
           ' expects.
           If (IntPtr.Size = 4) Then
               GetInterEArcLine = GetInterEArcLine32(x0, y0, rx, ry, angle, s, e, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
           Else
               GetInterEArcLine = GetInterEArcLine64(x0, y0, rx, ry, angle, s, e, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
           End If
       End Function

       ' 楕円弧と線分の交点を求める
       ' return -1:エラー,0:交点なし,1:交点あり(1つ),2:交点あり(2つ)
       Public Function GetInterEArcSegment(ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal s As Double, ByVal e As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short
           ' The parameter order matches GetInterEArcLine exactly. A caller can switch between the
           ' infinite line and the segment form by changing only the function name.
           If (IntPtr.Size = 4) Then
               GetInterEArcSegment = GetInterEArcSegment32(x0, y0, rx, ry, angle, s, e, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
           Else
               GetInterEArcSegment = GetInterEArcSegment64(x0, y0, rx, ry, angle, s, e, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
           End If
       End Function

       ' 楕円と円の交点を求める
       ' return -1:エラー,0:交点なし,1:交点あり(1つ),2:交点あり(2つ)...
       Public Function GetInterEllipseCircle(ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short
           ' Four output pairs, ix0 to iy3, are supplied because an ellipse and a circle can cross
           ' in up to four points. The return code tells how many of them hold results.
           If (IntPtr.Size = 4) Then
               GetInterEllipseCircle = GetInterEllipseCircle32(x1, y1, rx1, ry1, angle1, x2, y2, r2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           Else
               GetInterEllipseCircle = GetInterEllipseCircle64(x1, y1, rx1, ry1, angle1, x2, y2, r2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           End If
       End Function

       ' 楕円と円弧の交点を求める
       ' return -1:エラー,0:交点なし,1:交点あり(1つ),2:交点あり(2つ)...
       Public Function GetInterEllipseArc(ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double, ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short

           ' The circular arc adds s2 and e2 after the radius r2. The ellipse keeps the same five
           ' leading parameters as in GetInterEllipseCircle.
           If (IntPtr.Size = 4) Then
               GetInterEllipseArc = GetInterEllipseArc32(x1, y1, rx1, ry1, angle1, x2, y2, r2, s2, e2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           Else
               GetInterEllipseArc = GetInterEllipseArc64(x1, y1, rx1, ry1, angle1, x2, y2, r2, s2, e2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           End If
       End Function

       ' 楕円と楕円の交点を求める
       ' return -1:エラー,0:交点なし,1:交点あり(1つ),2:交点あり(2つ)...
       Public Function GetInterEllipseEllipse(ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal rx2 As Double, ByVal ry2 As Double, ByVal angle2 As Double, ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short
           ' Each ellipse is passed as centre, two radii and rotation, in that order. The first
           ' five values describe the first ellipse and the next five the second, before the four
           ' output pairs.
           If (IntPtr.Size = 4) Then
               GetInterEllipseEllipse = GetInterEllipseEllipse32(x1, y1, rx1, ry1, angle1, x2, y2, rx2, ry2, angle2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           Else
               GetInterEllipseEllipse = GetInterEllipseEllipse64(x1, y1, rx1, ry1, angle1, x2, y2, rx2, ry2, angle2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           End If
       End Function

       ' 楕円と楕円弧の交点を求める
       ' return -1:エラー,0:交点なし,1:交点あり(1つ),2:交点あり(2つ)...
       Public Function GetInterEllipseEArc(ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal rx2 As Double, ByVal ry2 As Double, ByVal angle2 As Double, ByVal s2 As Double, ByVal e2 As Double, ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short
           ' Only the second shape is an arc here, so s2 and e2 follow its rotation angle2. The
           ' first ellipse is taken whole.
           If (IntPtr.Size = 4) Then
               GetInterEllipseEArc = GetInterEllipseEArc32(x1, y1, rx1, ry1, angle1, x2, y2, rx2, ry2, angle2, s2, e2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           Else
               GetInterEllipseEArc = GetInterEllipseEArc64(x1, y1, rx1, ry1, angle1, x2, y2, rx2, ry2, angle2, s2, e2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           End If
       End Function

       ' 楕円弧と円の交点を求める
       ' return -1:エラー,0:交点なし,1:交点あり(1つ),2:交点あり(2つ)
       Public Function GetInterEArcCircle(ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal s1 As Double, ByVal e1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short
           ' Here the first shape carries the arc limits s1 and e1, and the circle follows with
           ' only its centre and r2.
           If (IntPtr.Size = 4) Then
               GetInterEArcCircle = GetInterEArcCircle32(x1, y1, rx1, ry1, angle1, s1, e1, x2, y2, r2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           Else
               GetInterEArcCircle = GetInterEArcCircle64(x1, y1, rx1, ry1, angle1, s1, e1, x2, y2, r2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           End If
       End Function

       ' 楕円弧と円弧の交点を求める
       ' return -1:エラー,0:交点なし,1:交点あり(1つ),2:交点あり(2つ)
       Public Function GetInterEArcArc(ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal s1 As Double, ByVal e1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double, ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short
           ' Both shapes are bounded. s1,e1 belong to the elliptic arc and s2,e2 to the circular
           ' arc, and each pair comes right after its own shape's data.
           If (IntPtr.Size = 4) Then
               GetInterEArcArc = GetInterEArcArc32(x1, y1, rx1, ry1, angle1, s1, e1, x2, y2, r2, s2, e2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           Else
               GetInterEArcArc = GetInterEArcArc64(x1, y1, rx1, ry1, angle1, s1, e1, x2, y2, r2, s2, e2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           End If
       End Function

       ' 楕円弧と楕円弧の交点を求める
       ' return -1:エラー,0:交点なし,1:交点あり(1つ),2:交点あり(2つ)
       Public Function GetInterEArcEArc(ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal s1 As Double, ByVal e1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal rx2 As Double, ByVal ry2 As Double, ByVal angle2 As Double, ByVal s2 As Double, ByVal e2 As Double, ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short
           ' This is the longest parameter list among the intersection wrappers: two full ellipse
           ' descriptions, each followed by its own start and end values, then four output pairs.
           If (IntPtr.Size = 4) Then
               GetInterEArcEArc = GetInterEArcEArc32(x1, y1, rx1, ry1, angle1, s1, e1, x2, y2, rx2, ry2, angle2, s2, e2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           Else
               GetInterEArcEArc = GetInterEArcEArc64(x1, y1, rx1, ry1, angle1, s1, e1, x2, y2, rx2, ry2, angle2, s2, e2, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           End If
       End Function

       ' 楕円上または、楕円と一定の距離にある点と、その点を通る垂線と楕円との交点を求める
       ' return -1:エラー,1:交点あり
       Public Function GetPerpendEllipse(ByVal x As Double, ByVal y As Double, ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short
           ' The query point x,y comes before the ellipse centre x0,y0, which is the reverse of
           ' the intersection wrappers, where the shape comes first. All the inputs are Double, so
           ' mixing up this order still compiles without any warning.
           If (IntPtr.Size = 4) Then
               GetPerpendEllipse = GetPerpendEllipse32(x, y, x0, y0, rx, ry, angle, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           Else
               GetPerpendEllipse = GetPerpendEllipse64(x, y, x0, y0, rx, ry, angle, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           End If
       End Function

       ' 楕円上または、楕円と一定の距離にある点と、その点を通る垂線と楕円との交点を求める
       ' return -1:エラー,1:交点あり
       Public Function GetPerpendEArc(ByVal x As Double, ByVal y As Double, ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal s As Double, ByVal e As Double, ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short
           ' The layout is the same as GetPerpendEllipse, with the arc limits s and e inserted
           ' after the rotation angle.
           If (IntPtr.Size = 4) Then
               GetPerpendEArc = GetPerpendEArc32(x, y, x0, y0, rx, ry, angle, s, e, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           Else
               GetPerpendEArc = GetPerpendEArc64(x, y, x0, y0, rx, ry, angle, s, e, ix0, iy0, ix1, iy1, ix2, iy2, ix3, iy3)
           End If
       End Function

       ' 楕円上の点を通る楕円の接線の交点を求める
       ' return -1:エラー,1:交点あり
       Public Function GetTangentEllipse(ByVal x As Double, ByVal y As Double, ByVal x0 As Double,
               ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double,
               ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short
           ' Only two output pairs are passed here, against four in GetPerpendEllipse. The point
           ' x,y again comes before the ellipse data.
           If (IntPtr.Size = 4) Then
               GetTangentEllipse = GetTangentEllipse32(x, y, x0, y0, rx, ry, angle, rx1, ry1, rx2, ry2)
           Else
               GetTangentEllipse = GetTangentEllipse64(x, y, x0, y0, rx, ry, angle, rx1, ry1, rx2, ry2)
           End If
       End Function

       ' 楕円、楕円弧上の点特定
       ' return -1:エラー,0-1:範囲内(0%点-100%点),2:範囲外
       Public Function OnEllipseCheck(ByVal x0 As Double, ByVal y0 As Double, ByVal xr As Double, ByVal yr As Double, ByVal rotate As Double, ByVal x As Double, ByVal y As Double) As Short
           ' No arc limits are taken; the point is tested against the ellipse given by centre,
           ' radii xr,yr and rotate. The names differ from the other wrappers, but the order of
           ' centre, radii and rotation is the same.
           If (IntPtr.Size = 4) Then
               OnEllipseCheck = OnEllipseCheck32(x0, y0, xr, yr, rotate, x, y)
           Else
               OnEllipseCheck = OnEllipseCheck64(x0, y0, xr, yr, rotate, x, y)
           End If
       End Function

       ' 楕円の外接矩形を求める
       Public Sub GetMinmaxEllipse(ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double,
                                   ByVal angle As Double, ByVal takasa As Double, ByVal atumi As Double,
                                   ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)
           ' takasa and atumi are passed along with the planar ellipse data. All six extents, zmin
           ' and zmax included, are set by the callee through ByRef.
           If (IntPtr.Size = 4) Then
               GetMinmaxEllipse32(x0, y0, rx, ry, angle, takasa, atumi, xmin, ymin, zmin, xmax, ymax, zmax)
           Else
               GetMinmaxEllipse64(x0, y0, rx, ry, angle, takasa, atumi, xmin, ymin, zmin, xmax, ymax, zmax)
           End If
       End Sub

       ' 楕円弧の外接矩形を求める
       Public Sub GetMinmaxEArc(ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double,
                                ByVal angle As Double, ByVal q1 As Double, ByVal q2 As Double, ByVal takasa As Double, ByVal atumi As Double,
                                ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)
           ' q1 and q2 sit between the rotation and takasa and limit the arc. The rest of the call
           ' mirrors GetMinmaxEllipse argument for argument.
           If (IntPtr.Size = 4) Then
               GetMinmaxEArc32(x0, y0, rx, ry, angle, q1, q2, takasa, atumi, xmin, ymin, zmin, xmax, ymax, zmax)
           Else
               GetMinmaxEArc64(x0, y0, rx, ry, angle, q1, q2, takasa, atumi, xmin, ymin, zmin, xmax, ymax, zmax)
           End If
       End Sub

       ' 楕円弧上の点を求める
       Public Sub GetEArcPoint(ByVal x0 As Double, ByVal y0 As Double, ByVal xr As Double, ByVal yr As Double,
                               ByVal rotate As Double, ByVal d As Double, ByRef x As Double, ByRef y As Double)
           ' A single value d picks the point, and the result is written to x and y. No start or
           ' end limits are passed, so d alone fixes the position on the ellipse given by
           ' x0,y0,xr,yr,rotate.
           If (IntPtr.Size = 4) Then
               GetEArcPoint32(x0, y0, xr, yr, rotate, d, x, y)
           Else
               GetEArcPoint64(x0, y0, xr, yr, rotate, d, x, y)
           End If
       End Sub

       ' 楕円上の点の角度を取得
       ' パラメータ: 長径、短径、回転角、楕円の角度
       ' 返り値: 楕円の角度（ラジアン）
       Public Function GetEllipseAngle(ByVal rx As Double, ByVal ry As Double, ByVal degRotate As Double,
                                       ByVal angle As Double, ByVal nE2C As Boolean, ByVal nRadian As Boolean) As Double
           ' The two Boolean switches nE2C and nRadian are passed straight through. Whatever they
           ' select is handled by the callee, and the Double it returns is handed back unchanged.
           If (IntPtr.Size = 4) Then
               GetEllipseAngle = GetEllipseAngle32(rx, ry, degRotate, angle, nE2C, nRadian)
           Else
               GetEllipseAngle = GetEllipseAngle64(rx, ry, degRotate, angle, nE2C, nRadian)
           End If
       End Function

       ' 内外判定2(isu込み)
       ' return -1:エラー,0:外,1:内,2:辺上
       Public Function Inside2(ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nvtx As Integer, ByVal x As Double(), ByVal y As Double(), ByVal z As Double(), ByVal bXY As Boolean) As Short
           ' nvtx is passed alongside x, y and z and is not checked against their lengths here.
           ' The same array objects reach the callee, and bXY is forwarded as is.
           If (IntPtr.Size = 4) Then
               Inside2 = Inside232(px, py, pz, nvtx, x, y, z, bXY)
           Else
               Inside2 = Inside264(px, py, pz, nvtx, x, y, z, bXY)
           End If
       End Function

       ''' <summary>
       ''' Fetches a folder path from the 32-bit or 64-bit entry point through a StringBuilder and
       ''' copies it into strPath. The callee's return value is passed back unchanged.
       ''' </summary>
       Function GetCommonAppDataPath(ByRef strPath As String) As Integer
           ' The capacity of 260 is the room the callee gets to write into. Nothing here enlarges
           ' the buffer if more is needed.
           Dim buf As StringBuilder = New StringBuilder(260)
           If (IntPtr.Size = 4) Then
               GetCommonAppDataPath = GetCommonAppDataPath32(buf)
           Else
               GetCommonAppDataPath = GetCommonAppDataPath64(buf)
           End If
           ' strPath is overwritten from the buffer whatever the return value is, so callers
           ' should test the result before using the path.
           strPath = buf.ToString()
       End Function

       ''' <summary>
       ''' Exchanges the two ByRef Object arguments through a temporary. With Option Strict Off,
       ''' variables of other types can be passed; they are converted to Object on the way in and
       ''' converted back on the way out.
       ''' </summary>
       Function Swap(ByRef x As Object, ByRef y As Object)
           Dim temp As Object
           temp = x
           x = y
           y = temp
           ' The function has no declared type, so it returns Object, and Nothing is set
           ' explicitly as its result.
           Swap = Nothing
       End Function

       ' Undo 情報有効チェック
       ' 戻り値:    TRUE
       '            FALSE
       Function UndoCheckData(ByRef no As Integer) As Boolean
           ' The result starts as False, so a record fails unless both tests below pass.
           UndoCheckData = False
           ' A record counts as valid when its creation part is zero or more and its deletion part
           ' is zero or less. Example: no = 773 gives 773 / 256 = 3.02, so UndoGetCreate returns 3
           ' and the first test passes. And evaluates both calls every time.
           If UndoGetCreate(no) >= 0 And UndoGetDelete(no) <= 0 Then UndoCheckData = True
       End Function

       ' Undo の作成番号を取得
       ' 戻り値:    0 以上:作成番号
       '            0 以下:消去番号(負数値)
       Function UndoGetCreate(ByRef no As Integer) As Integer
           ' Dividing by &H100 (256) gives a Double, and Int rounds it down toward negative
           ' infinity, so the result is the part of no above its low eight bits. Example: 773 /
           ' 256 = 3.02 gives 3, and -1 / 256 = -0.004 gives -1, a negative value as the header
           ' describes.
           UndoGetCreate = Int(no / &H100)
       End Function

       ' Undo の消去番号を取得
       ' 戻り値:    作成番号
       '            消去番号(負数値)
       Function UndoGetDelete(ByRef no As Integer) As Integer
           ' CShort rounds the quotient to the nearest whole number, with ties going to the even
           ' number. So 900 / 256 = 3.52 gives 4 here, while Int in UndoGetCreate gives 3. The
           ' product with SEARCH_POLYLINE is then subtracted from no. A quotient outside the Short
           ' range, which happens when no is beyond about 8.39 million, raises an
           ' OverflowException.
           UndoGetDelete = no - CShort(no / &H100) * SEARCH_POLYLINE
       End Function

       ''' <summary>
       ''' Reads a polyline that starts at record n into MpzRecords, keeps only records whose id is
       ''' neither &amp;HFE nor &amp;HFF, and returns how many it kept. The first VBGetData(n) call
       ''' only learns ndata from MpzCurrent; the loop fetches n again when i = 0.
       ''' </summary>
       Function VVBGetPolyLineData(ByRef n As Integer) As Integer
           Dim i As Integer
           Dim Cnt As Integer
           Dim ndata As Integer
           Cnt = 0

           Call UserCommand.mObj.VBGetData(n)
           ndata = MpzCurrent.ndata

           ' ReDim discards the previous contents and creates indices 0 to ndata, one more slot
           ' than the loop can fill. Slots from Cnt onward stay as ReDim left them. If ndata is 0,
           ' the loop does not run and the function returns 0.
           ReDim MpzRecords(ndata)

           For i = 0 To ndata - 1
               ' MpzCurrent is reset before each fetch, so no field from the previous record
               ' survives if VBGetData leaves that field unset.
               Call gMpz_Initialize()
               Call UserCommand.mObj.VBGetData(n + i)
               ' Example: ndata = 3 with ids 2, &HFF, 2 keeps two records, stored at MpzRecords(0)
               ' and (1) with no gap, and the function returns 2.
               If MpzCurrent.id <> &HFE Then
                   If MpzCurrent.id <> &HFF Then
                       Cnt = Cnt + 1
                       ' Cnt is advanced first, so Cnt - 1 is the next free slot and the kept
                       ' records stay packed from index 0.
                       Call CopyMPZ(MpzRecords(Cnt - 1), MpzCurrent)
                   End If
               End If
           Next i

           VVBGetPolyLineData = Cnt
       End Function

       ''' <summary>
       ''' Writes MpzRecords back as one head record plus its members. The first pass counts how
       ''' many data items each record id covers. The second pass adds the records only if every id
       ''' was recognised. The function returns -1 for an unknown id, and otherwise the result of
       ''' the first VBAddData.
       ''' </summary>
       Function VVBAddPolyLineData() As Integer
           Dim i As Integer, j As Integer
           Dim ndata As Integer, n As Integer
           Dim Cnt As Integer, err As Integer

           ' The item count comes from the first stored record, so MpzRecords must already be
           ' filled, for example by VVBGetPolyLineData.
           ndata = MpzRecords(0).ndata
           Cnt = 0
           err = 0
           j = 0

           ' i counts data items and j counts records; they differ because one record can cover
           ' two items. MpzRecords must hold at least as many records as this loop visits, or
           ' indexing past its end throws.
           For i = 0 To ndata - 1
               Select Case MpzRecords(j).id
                   Case &H2
                       Cnt = Cnt + 1
                   Case &H4
                       Cnt = Cnt + 2
                       ' Advancing i inside the loop makes an &H4 record use up two items, so the
                       ' loop ends sooner and j finishes below ndata. Example: ndata = 4 with ids
                       ' 2, 4, 2 gives Cnt = 1 + 2 + 1 = 4 and j = 3.
                       i = i + 1
                   Case &HA
                       Cnt = Cnt + 1
                   Case Else
                       ' An unknown id marks failure, but the loop keeps running. Nothing is
                       ' written, because the err check below fails.
                       err = -1
               End Select
               j = j + 1
           Next i

           If err >= 0 Then
               ' The head record is put into MpzCurrent, its ndata is replaced by the item count
               ' from the first pass, and it is added on its own.
               Call gMpz_Copy(MpzRecords(0))
               MpzCurrent.ndata = Cnt

               ' err now takes VBAddData's result, which becomes the function's return value. The
               ' member loop below runs whatever that value is.
               err = UserCommand.mObj.VBAddData()

               ' Members run from index 1 to j - 1, so record 0 is never added twice. Each one is
               ' put into MpzCurrent through gMpz_Copy and gets bit &H8 set in its flag, with its
               ' other flag bits kept as stored. The results in n are not checked.
               For i = 1 To j - 1
                   Call gMpz_Copy(MpzRecords(i))
                   MpzCurrent.flag = MpzRecords(i).flag Or &H8
                   n = UserCommand.mObj.VBAddData()
               Next i
           End If

           VVBAddPolyLineData = err
       End Function

       ' 印刷設定のファイル読み込み
       Function ImportPrintSetting(ByRef FileName As String, Optional ByRef bColorWidth As Boolean = True)

           ' Copies print settings from a drawing file into the drawing that was active on entry.
           ' The file is opened and its area, colour, margin, mode, position, scale and per-colour
           ' settings are read into locals. After switching back, those values are written to the
           ' original document and view. If the open fails, nothing is changed, and the result is
           ' always Nothing.
           Dim Document As Integer
           Dim View As Integer

           Dim rc As Boolean
           Dim bWriteProtect As Boolean

           Dim style As Boolean
           Dim left As Double
           Dim top As Double
           Dim right As Double
           Dim bottom As Double

           Dim color As Integer
           Dim bw As Boolean

           Dim ltop As Double
           Dim rtop As Double
           Dim lbottom As Double
           Dim rbottom As Double
           Dim size As Boolean

           Dim image As Boolean
           Dim assign As Boolean
           Dim stretch As Boolean
           Dim trim As Boolean

           Dim posx As Integer
           Dim posy As Integer

           Dim pagescale As Integer
           Dim lgscale As Double
           Dim lgscaleflag As Boolean
           Dim ncolorpagelink As Double

           ' These arrays run from 0 to 257 and are filled from index 1 to SEARCH_POLYLINE, so
           ' that constant must not exceed 257.
           Dim nColorCnt(257) As Integer
           Dim nColorLtype(257) As Integer
           Dim nColorWidth(257) As Double
           Dim nColorHiPen(257) As Integer

           Dim n As Integer

           ' カレントドキュメントと、カレントビュー番号を得る
           Document = UserCommand.mObj.VBGetDocument()
           ' Both numbers are captured before the file is opened, because they are needed later to
           ' return to the document and view that were active on entry.
           View = UserCommand.mObj.VBGetView()

           ' 印刷設定ファイルを読み込む
           rc = UserCommand.mObj.VBOpenDrawinDoc(FileName, False, False, bWriteProtect)
           ' bWriteProtect is set by the open call through ByRef, and it decides below whether the
           ' file is closed.
           If rc = True Then
               ' All reads come before the original document is reactivated and all writes come
               ' after it, so the values flow from the file into the drawing that was active on
               ' entry.
               Call UserCommand.mObj.VBGetPrintArea(style, left, top, right, bottom)
               Call UserCommand.mObj.VBGetPrintColor(color, bw)
               Call UserCommand.mObj.VBGetPrintMargin(image, ltop, rtop, lbottom, rbottom)
               Call UserCommand.mObj.VBGetPrintMode(assign, stretch, trim, size)
               Call UserCommand.mObj.VBGetPrintPosition(posx, posy)
               Call UserCommand.mObj.VBGetPrintScale(pagescale, lgscale, lgscaleflag, ncolorpagelink)

               For n = 1 To SEARCH_POLYLINE
                   ' VBGetColorInfo fills the line type, pen and count for each colour number
                   ' through ByRef, using the same index n in every array.
                   Call UserCommand.mObj.VBGetColorInfo(n, nColorLtype(n), nColorHiPen(n), nColorCnt(n))
               Next n

               ' The file is closed only when the open reported it as not write-protected.
               ' Otherwise it stays open, and the previous document is simply reactivated.
               If bWriteProtect = False Then
                   Call UserCommand.mObj.VBCloseDrawinDoc()
               End If
               Call UserCommand.mObj.VBSetActiveDocument(Document)
               Call UserCommand.mObj.VBSetActiveView(View, True)

               ' Settings are written in the same order they were read, each call taking the local
               ' values captured from the file.
               Call UserCommand.mObj.VBSetPrintArea(style, left, top, right, bottom)
               Call UserCommand.mObj.VBSetPrintColor(color, bw)
               Call UserCommand.mObj.VBSetPrintMargin(image, ltop, rtop, lbottom, rbottom)
               Call UserCommand.mObj.VBSetPrintMode(assign, stretch, trim, size)
               Call UserCommand.mObj.VBSetPrintPosition(posx, posy)
               Call UserCommand.mObj.VBSetPrintScale(pagescale, lgscale, lgscaleflag, ncolorpagelink)

               ' bColorWidth defaults to True, so the colour info is applied unless a caller
               ' passes False. The settings above are applied either way.
               If bColorWidth Then
                   For n = 1 To SEARCH_POLYLINE
                       Call UserCommand.mObj.VBSetColorInfo(n, nColorLtype(n), nColorHiPen(n), nColorCnt(n))
                   Next n
               End If
           End If

           ImportPrintSetting = Nothing

       End Function

       '///////////////////////////////////////////////////////////////////
       ' Prototype:  gMpz_Initialize
       ' Arguments:  None
       ' Returns:    Nothing
       '///////////////////////////////////////////////////////////////////
       Function gMpz_Initialize()
           ' Resets the shared MpzCurrent. VVBGetPolyLineData calls this before each fetch so that
           ' every read starts from a cleared record.
           Call InitializeMPZ(MpzCurrent)

           gMpz_Initialize = Nothing
       End Function

       '///////////////////////////////////////////////////////////////////
       ' Prototype:  InitializeMPZ
       ' Arguments:  pMpz
       ' Returns:    Nothing
       '///////////////////////////////////////////////////////////////////
       Function InitializeMPZ(ByRef pMpz As MPZ_tag)
           ' Calls pMpz.Initialize first, then sets each field listed below to zero, 0.0 or an
           ' empty string. layerbit is cleared over indices 0 to 11, so Initialize must leave it
           ' with at least 12 elements.
           Dim i As Integer
           Call pMpz.Initialize()
           pMpz.id = 0
           pMpz.flag = 0
           pMpz.layer = 0
           pMpz.segment = 0
           pMpz.color = 0
           pMpz.ltype = 0
           pMpz.width = 0
           pMpz.page = 0
           pMpz.ndata = 0
           pMpz.Group = 0
           pMpz.undo = 0
           pMpz.dimension = 0
           pMpz.X12 = 0.0#
           pMpz.Y12 = 0.0#
           pMpz.X22 = 0.0#
           pMpz.Y22 = 0.0#
           pMpz.z1 = 0.0#
           pMpz.z2 = 0.0#
           pMpz.Height2 = 0.0#
           pMpz.Tilt = 0.0#
           pMpz.Radius = 0.0#
           pMpz.sdeg = 0.0#
           pMpz.edeg = 0.0#
           pMpz.fillcolor = 0
           pMpz.fillrgb = 0
           pMpz.maskrgb = 0
           pMpz.paintmarker = 0
           pMpz.tp = 0
           pMpz.atrid = 0
           pMpz.atrflag = 0
           pMpz.atrflag2 = 0
           pMpz.atrtype = 0
           pMpz.atrlayer = 0
           pMpz.arrowstyle1 = 0
           pMpz.arrowdir1 = 0
           pMpz.arrowstyle2 = 0
           pMpz.arrowdir2 = 0
           pMpz.textpos = 0
           pMpz.oblique = 0.0#
           pMpz.nline = 0
           pMpz.ndivide = 0
           pMpz.refno = 0
           pMpz.nHole = 0
           pMpz.atrtype = 0
           pMpz.text = ""
           pMpz.style = 0
           pMpz.genten = 0
           pMpz.Ratio = 0.0#
           pMpz.cx1 = 0.0#
           pMpz.cy1 = 0.0#
           pMpz.cx2 = 0.0#
           pMpz.cy2 = 0.0#
           pMpz.cz1 = 0.0#
           pMpz.cz2 = 0.0#
           pMpz.kaiten = 0.0#
           pMpz.nHole = 0
           ' This is the one non-zero default in this routine, so a freshly initialised record
           ' carries cameraFocus 35 rather than 0.
           pMpz.cameraFocus = 35.0#
           pMpz.cameraHead = 0.0#
           pMpz.cameraPitch = 0.0#
           pMpz.cameraBank = 0.0#
           pMpz.lightcolor = 0
           pMpz.lightcolord = 0
           pMpz.lightcolore = 0
           pMpz.lightcolors = 0
           pMpz.lighta = 0.0#
           pMpz.lightb = 0.0#
           pMpz.lightkc = 0.0#
           pMpz.lightkd = 0.0#
           pMpz.lightkq = 0.0#
           pMpz.pid1 = 0
           pMpz.pid2 = 0
           pMpz.xr = 0.0#
           pMpz.yr = 0.0#
           pMpz.xscale = 0.0#
           pMpz.yscale = 0.0#
           pMpz.zscale = 0.0#
           pMpz.xrotate = 0.0#
           pMpz.yrotate = 0.0#
           pMpz.zrotate = 0.0#
           pMpz.xsize = 0.0#
           pMpz.ysize = 0.0#
           pMpz.zsize = 0.0#
           pMpz.nbytes = 0
           pMpz.owner = 0
           pMpz.ext1 = 0.0#
           pMpz.ext2 = 0.0#
           pMpz.offset = 0.0#
           pMpz.s1arr1 = 0.0#
           pMpz.s2arr1 = 0.0#
           pMpz.s1arr2 = 0.0#
           pMpz.s2arr2 = 0.0#
           pMpz.s1arr1d = 0.0#
           pMpz.s2arr1d = 0.0#
           pMpz.s1arr2d = 0.0#
           pMpz.s2arr2d = 0.0#
           pMpz.xmin = 0.0#
           pMpz.ymin = 0.0#
           pMpz.zmin = 0.0#
           pMpz.xmax = 0.0#
           pMpz.ymax = 0.0#
           pMpz.zmax = 0.0#
           pMpz.hatchno = 0
           pMpz.spacing = 0.0#
           pMpz.angle1 = 0.0#
           pMpz.angle2 = 0.0#
           pMpz.length1 = 0.0#
           pMpz.length2 = 0.0#
           pMpz.rgb1 = 0
           pMpz.rgb2 = 0
           ' The bound here is fixed at 11. If layerbit is longer, elements past 11 keep whatever
           ' value Initialize gave them.
           For i = 0 To 11
               pMpz.layerbit(i) = 0
           Next i
           ' テキストスタイル用拡張データ
           pMpz.ts_takasa = 0.0#
           pMpz.ts_haba = 0.0#
           pMpz.ts_kankaku = 0.0#
           pMpz.ts_katamuki = 0.0#
           pMpz.ts_pitch = 0.0#
           pMpz.ts_fonttype = 0
           pMpz.ts_rectflag = 0
           pMpz.ts_pitchflag = 0
           pMpz.ts_pointflag = 0
           pMpz.ts_scaleflag = 0
           pMpz.ts_tateflag = 0
           pMpz.ts_fitflag = 0
           pMpz.ts_charset = 0
           pMpz.ts_family = 0
           pMpz.ts_italic = 0
           pMpz.ts_bold = 0
           pMpz.ts_underline = 0
           pMpz.ts_strikeout = 0
           pMpz.ts_prepost = 0
           pMpz.ts_unit = 0
           pMpz.ts_unitdisp = 0
           pMpz.ts_item = 0
           pMpz.ts_hi5 = 0
           pMpz.ts_textflag = 0
           pMpz.ts_dgsymbol = 0
           pMpz.ts_decsymbol = 0
           pMpz.ts_nodg = 0
           pMpz.ts_nodec = 0
           pMpz.ts_Fontname = ""

           InitializeMPZ = Nothing
       End Function


       '///////////////////////////////////////////////////////////////////
       ' Prototype:  gMpz_Copy
       ' Arguments:  src
       ' Returns:    Nothing
       '///////////////////////////////////////////////////////////////////
       Function gMpz_Copy(ByRef src As MPZ_tag)

           ' Puts src into the shared MpzCurrent. VVBAddPolyLineData does this before each
           ' VBAddData call.
           Call CopyMPZ(MpzCurrent, src)

           gMpz_Copy = Nothing
       End Function

       '///////////////////////////////////////////////////////////////////
       ' Prototype:  CopyMPZ
       ' Arguments:  dst, src
       ' Returns:    Nothing
       '///////////////////////////////////////////////////////////////////
       Function CopyMPZ(ByRef dst As MPZ_tag, ByRef src As MPZ_tag)
           ' dst.Initialize runs first, then each field of src is assigned to dst in turn, so dst
           ' ends up with src's values in every field listed here.
           Dim i As Integer

           Call dst.Initialize()
           dst.id = src.id
           dst.flag = src.flag
           dst.layer = src.layer
           dst.segment = src.segment
           dst.color = src.color
           dst.ltype = src.ltype
           dst.width = src.width
           dst.page = src.page
           dst.ndata = src.ndata
           dst.Group = src.Group
           dst.undo = src.undo
           dst.dimension = src.dimension
           dst.X12 = src.X12
           dst.Y12 = src.Y12
           dst.z1 = src.z1
           dst.X22 = src.X22
           dst.Y22 = src.Y22
           dst.z2 = src.z2
           dst.Height2 = src.Height2
           dst.Tilt = src.Tilt
           dst.Radius = src.Radius
           dst.sdeg = src.sdeg
           dst.edeg = src.edeg
           dst.fillcolor = src.fillcolor
           dst.fillrgb = src.fillrgb
           dst.maskrgb = src.maskrgb
           dst.paintmarker = src.paintmarker
           dst.tp = src.tp
           dst.atrid = src.atrid
           dst.atrflag = src.atrflag
           dst.atrflag2 = src.atrflag2
           dst.atrtype = src.atrtype
           dst.atrlayer = src.atrlayer
           dst.arrowstyle1 = src.arrowstyle1
           dst.arrowdir1 = src.arrowdir1
           dst.arrowstyle2 = src.arrowstyle2
           dst.arrowdir2 = src.arrowdir2
           dst.textpos = src.textpos
           dst.oblique = src.oblique
           dst.nline = src.nline
           dst.ndivide = src.ndivide
           dst.refno = src.refno
           dst.nHole = src.nHole
           dst.atrtype = src.atrtype
           dst.text = src.text
           dst.style = src.style
           dst.genten = src.genten
           dst.Ratio = src.Ratio
           dst.cx1 = src.cx1
           dst.cy1 = src.cy1
           dst.cx2 = src.cx2
           dst.cy2 = src.cy2
           dst.cz1 = src.cz1
           dst.cz2 = src.cz2
           dst.kaiten = src.kaiten
           dst.cameraFocus = src.cameraFocus
           dst.cameraHead = src.cameraHead
           dst.cameraPitch = src.cameraPitch
           dst.cameraBank = src.cameraBank
           dst.lightcolor = src.lightcolor
           dst.lightcolord = src.lightcolord
           dst.lightcolore = src.lightcolore
           dst.lightcolors = src.lightcolors
           dst.lighta = src.lighta
           dst.lightb = src.lightb
           dst.lightkc = src.lightkc
           dst.lightkd = src.lightkd
           dst.lightkq = src.lightkq
           dst.pid1 = src.pid1
           dst.pid2 = src.pid2
           dst.xr = src.xr
           dst.yr = src.yr
           dst.xscale = src.xscale
           dst.yscale = src.yscale
           dst.zscale = src.zscale
           dst.xrotate = src.xrotate
           dst.yrotate = src.yrotate
           dst.zrotate = src.zrotate
           dst.xsize = src.xsize
           dst.ysize = src.ysize
           dst.zsize = src.zsize
           dst.nbytes = src.nbytes
           dst.owner = src.owner
           dst.ext1 = src.ext1
           dst.ext2 = src.ext2
           dst.offset = src.offset
           dst.s1arr1 = src.s1arr1
           dst.s2arr1 = src.s2arr1
           dst.s1arr2 = src.s1arr2
           dst.s2arr2 = src.s2arr2
           dst.s1arr1d = src.s1arr1d
           dst.s2arr1d = src.s2arr1d
           dst.s1arr2d = src.s1arr2d
           dst.s2arr2d = src.s2arr2d
           dst.xmin = src.xmin
           dst.ymin = src.ymin
           dst.zmin = src.zmin
           dst.xmax = src.xmax
           dst.ymax = src.ymax
           dst.zmax = src.zmax
           dst.hatchno = src.hatchno
           dst.spacing = src.spacing
           dst.angle1 = src.angle1
           dst.angle2 = src.angle2
           dst.length1 = src.length1
           dst.length2 = src.length2
           dst.rgb1 = src.rgb1
           dst.rgb2 = src.rgb2
           ' The loop is bounded by dst's layerbit, so src.layerbit must have at least as many
           ' elements or the read throws; any extra elements in src are ignored. The elements are
           ' copied one by one into the array dst holds after Initialize.
           For i = 0 To UBound(dst.layerbit)
               dst.layerbit(i) = src.layerbit(i)
           Next i
           ' テキストスタイル用拡張データ
           dst.ts_takasa = src.ts_takasa
           dst.ts_haba = src.ts_haba
           dst.ts_kankaku = src.ts_kankaku
           dst.ts_katamuki = src.ts_katamuki
           dst.ts_pitch = src.ts_pitch
           dst.ts_fonttype = src.ts_fonttype
           dst.ts_rectflag = src.ts_rectflag
           dst.ts_pitchflag = src.ts_pitchflag
           dst.ts_pointflag = src.ts_pointflag
           dst.ts_scaleflag = src.ts_scaleflag
           dst.ts_tateflag = src.ts_tateflag
           dst.ts_fitflag = src.ts_fitflag
           dst.ts_charset = src.ts_charset
           dst.ts_family = src.ts_family
           dst.ts_italic = src.ts_italic
           dst.ts_bold = src.ts_bold
           dst.ts_underline = src.ts_underline
           dst.ts_strikeout = src.ts_strikeout
           dst.ts_prepost = src.ts_prepost
           dst.ts_unit = src.ts_unit
           dst.ts_unitdisp = src.ts_unitdisp
           dst.ts_item = src.ts_item
           dst.ts_hi5 = src.ts_hi5
           dst.ts_textflag = src.ts_textflag
           dst.ts_dgsymbol = src.ts_dgsymbol
           dst.ts_decsymbol = src.ts_decsymbol
           dst.ts_nodg = src.ts_nodg
           dst.ts_nodec = src.ts_nodec
           dst.ts_Fontname = src.ts_Fontname

           CopyMPZ = Nothing
       End Function


   End Module
