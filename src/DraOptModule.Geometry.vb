' Every public member here forwards its arguments to one of two same-named variants ending in 32
' or 64, chosen by IntPtr.Size, which is 4 in a 32-bit process and 8 in a 64-bit one. No wrapper
' computes anything itself. It tests the size, passes its parameters on in the same order, and
' each Function returns whatever the chosen variant returns. The pointer size cannot change while
' a process runs, so one process always takes the same branch on every call, and no state is kept
' between calls. The only managed work beyond forwarding is in the three members that hand a
' String back through a ByRef parameter: they fill StringBuilder buffers before the call and copy
' text out afterward.
Imports System.Runtime.InteropServices

Partial Module DraOptModule

    ''' <summary>
    ''' src and the ByRef value are handed on as they stand. The wrapper never reads or assigns
    ''' value itself, so any number left in it and the Integer result both come from the variant
    ''' picked below.
    ''' </summary>
    Public Function ParseString(ByVal src As String, ByRef value As Double) As Integer
        ' This test, repeated in every member of the module, is true only for 4-byte pointers. Any
        ' other size, 8 on a 64-bit process, falls to the Else branch. Adding a member means
        ' adding both a 32 and a 64 variant and keeping the two calls' argument lists identical.
        If IntPtr.Size = 4 Then
            ParseString = ParseString32(src, value)
        Else
            ParseString = ParseString64(src, value)
        End If
    End Function

    ''' <summary>
    ''' The public name differs from the variants it calls (SubKakudo32 and SubKakudo64), so a
    ''' rename on either side must keep this mapping by hand. dx and dy go ByVal, so the caller's
    ''' variables cannot be altered.
    ''' </summary>
    Public Function SubAngle(ByVal dx As Double, ByVal dy As Double) As Double
        If IntPtr.Size = 4 Then
            SubAngle = SubKakudo32(dx, dy)
        Else
            SubAngle = SubKakudo64(dx, dy)
        End If
    End Function

    ''' <summary>
    ''' This takes the same dx, dy pair as SubAngle but is routed to its own pair of variants with a
    ''' D suffix. The two wrappers are not interchangeable, because each calls a different target.
    ''' </summary>
    Public Function SubKakudoD(ByVal dx As Double, ByVal dy As Double) As Double
        If IntPtr.Size = 4 Then
            SubKakudoD = SubKakudoD32(dx, dy)
        Else
            SubKakudoD = SubKakudoD64(dx, dy)
        End If
    End Function

    ''' <summary>
    ''' a is ByRef and the function also returns a Double, so the caller may get a result in two
    ''' places, depending on what the variant does with a. The wrapper only passes a through and
    ''' never assigns it.
    ''' </summary>
    Public Function NormalizeDegree(ByRef a As Double) As Double
        If IntPtr.Size = 4 Then
            NormalizeDegree = NormalizeDegree32(a)
        Else
            NormalizeDegree = NormalizeDegree64(a)
        End If
    End Function

    ''' <summary>
    ''' As a Sub with x, y and z all ByRef, it can deliver an outcome to the caller only through
    ''' those three variables. None of them is touched here.
    ''' </summary>
    Public Sub NormalizeVector(ByRef x As Double, ByRef y As Double, ByRef z As Double)
        If IntPtr.Size = 4 Then
            NormalizeVector32(x, y, z)
        Else
            NormalizeVector64(x, y, z)
        End If
    End Sub

    ''' <summary>
    ''' di is an array passed ByVal, which copies only the reference, so the variant receives the
    ''' caller's own array object. The wrapper neither allocates nor resizes it, and nothing here
    ''' checks n_val against di.Length; matching them is the caller's job.
    ''' </summary>
    Public Sub GetVal(ByVal str_Renamed As String,
                                        <[In](), Out()> ByVal di() As Double, ByVal n_val As Integer)
        If IntPtr.Size = 4 Then
            GetVal32(str_Renamed, di, n_val)
        Else
            GetVal64(str_Renamed, di, n_val)
        End If
    End Sub

    ''' <summary>
    ''' The inputs are two pairs of x, y values: (x1,y1)-(x2,y2) and then (x3,y3)-(x4,y4), all
    ''' positional Doubles. A swapped pair compiles without complaint. The result is Integer,
    ''' whereas GetIntersection and the other 2D intersection members return Short.
    ''' </summary>
    Public Function Parallel(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                           ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double) As Integer

        If IntPtr.Size = 4 Then
            Parallel = Parallel32(x1, y1, x2, y2, x3, y3, x4, y4)
        Else
            Parallel = Parallel64(x1, y1, x2, y2, x3, y3, x4, y4)
        End If
    End Function

    ''' <summary>
    ''' There are three ByVal x, y pairs, x0 through y2, followed by the ByRef x and y slots. The
    ''' wrapper leaves x and y as they come in and returns the variant's Integer.
    ''' </summary>
    Public Function GetPerpend(ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double,
                             ByVal x2 As Double, ByVal y2 As Double, ByRef x As Double, ByRef y As Double) As Integer
        If IntPtr.Size = 4 Then
            GetPerpend = GetPerpend32(x0, y0, x1, y1, x2, y2, x, y)
        Else
            GetPerpend = GetPerpend64(x0, y0, x1, y1, x2, y2, x, y)
        End If
    End Function

    ''' <summary>
    ''' The inputs are laid out as in Parallel, plus ByRef x and y. The result is Short, while
    ''' GetIntersection3 returns Integer, so code that handles both must allow for the two widths.
    ''' </summary>
    Public Function GetIntersection(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                                  ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double,
                                  ByRef x As Double, ByRef y As Double) As Short
        If IntPtr.Size = 4 Then
            GetIntersection = GetIntersection32(x1, y1, x2, y2, x3, y3, x4, y4, x, y)
        Else
            GetIntersection = GetIntersection64(x1, y1, x2, y2, x3, y3, x4, y4, x, y)
        End If
    End Function


    ''' <summary>
    ''' The inputs are x0, y0, r0, then a pair (x1,y1)-(x2,y2), then two ByRef output pairs rx1, ry1
    ''' and rx2, ry2. The signature is identical to GetInterCircleSegment's, so swapping the two
    ''' names at a call site compiles silently yet reaches a different variant.
    ''' </summary>
    Public Function GetInterCircleLine(ByVal x0 As Double, ByVal y0 As Double, ByVal r0 As Double,
                                     ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                                     ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short
        If IntPtr.Size = 4 Then
            GetInterCircleLine = GetInterCircleLine32(x0, y0, r0, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
        Else
            GetInterCircleLine = GetInterCircleLine64(x0, y0, r0, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
        End If
    End Function

    ''' <summary>
    ''' The parameter list matches GetInterCircleLine's exactly; only the target variant pair
    ''' differs. The four ByRef outputs are passed through unassigned and the Short result comes
    ''' straight from the variant.
    ''' </summary>
    Public Function GetInterCircleSegment(ByVal x0 As Double, ByVal y0 As Double, ByVal r0 As Double,
                                     ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                                     ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short
        If IntPtr.Size = 4 Then
            GetInterCircleSegment = GetInterCircleSegment32(x0, y0, r0, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
        Else
            GetInterCircleSegment = GetInterCircleSegment64(x0, y0, r0, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
        End If
    End Function

    ''' <summary>
    ''' This takes five leading values, x0, y0, r, s and e, then a pair of x, y points, then four
    ''' ByRef outputs. GetInterArcSegment has exactly this list, so only the member name chooses
    ''' between the two targets.
    ''' </summary>
    Public Function GetInterArcLine(ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal s As Double, ByVal e As Double,
                                ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                                ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short
        If IntPtr.Size = 4 Then
            GetInterArcLine = GetInterArcLine32(x0, y0, r, s, e, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
        Else
            GetInterArcLine = GetInterArcLine64(x0, y0, r, s, e, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
        End If
    End Function

    ''' <summary>
    ''' The signature is the same as GetInterArcLine's, routed to its own 32/64 pair. The outputs
    ''' rx1 through ry2 are left to the variant.
    ''' </summary>
    Public Function GetInterArcSegment(ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal s As Double, ByVal e As Double,
                                 ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                                 ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short
        If IntPtr.Size = 4 Then
            GetInterArcSegment = GetInterArcSegment32(x0, y0, r, s, e, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
        Else
            GetInterArcSegment = GetInterArcSegment64(x0, y0, r, s, e, x1, y1, x2, y2, rx1, ry1, rx2, ry2)
        End If
    End Function

    ''' <summary>
    ''' Two groups of five values arrive in a fixed order, x1, y1, r1, s1, e1 and then x2, y2, r2,
    ''' s2, e2. The variants receive them positionally, so swapping the groups means swapping every
    ''' one of the ten arguments at the call site.
    ''' </summary>
    Public Function GetInterArcArc(ByVal x1 As Double, ByVal y1 As Double, ByVal r1 As Double, ByVal s1 As Double, ByVal e1 As Double,
                                 ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double,
                                 ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

        If IntPtr.Size = 4 Then
            GetInterArcArc = GetInterArcArc32(x1, y1, r1, s1, e1, x2, y2, r2, s2, e2, rx1, ry1, rx2, ry2)
        Else
            GetInterArcArc = GetInterArcArc64(x1, y1, r1, s1, e1, x2, y2, r2, s2, e2, rx1, ry1, rx2, ry2)
        End If
    End Function

    ''' <summary>
    ''' The three-value group (x1, y1, r1) must come before the five-value group (x2, y2, r2, s2,
    ''' e2). No overload here accepts them in the other order, so a caller holding them the other
    ''' way round must reorder them itself.
    ''' </summary>
    Public Function GetInterCircleArc(ByVal x1 As Double, ByVal y1 As Double, ByVal r1 As Double,
                                     ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double,
                                     ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short
        If IntPtr.Size = 4 Then
            GetInterCircleArc = GetInterCircleArc32(x1, y1, r1, x2, y2, r2, s2, e2, rx1, ry1, rx2, ry2)
        Else
            GetInterCircleArc = GetInterCircleArc64(x1, y1, r1, x2, y2, r2, s2, e2, rx1, ry1, rx2, ry2)
        End If
    End Function

    ''' <summary>
    ''' This takes two groups of three values, then the same four ByRef outputs used by the other
    ''' GetInter members. The blank line before End Function changes nothing; the Short result is
    ''' the variant's.
    ''' </summary>
    Public Function GetInterCircleCircle(ByVal x1 As Double, ByVal y1 As Double, ByVal r1 As Double,
                                        ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double,
                                        ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short
        If IntPtr.Size = 4 Then
            GetInterCircleCircle = GetInterCircleCircle32(x1, y1, r1, x2, y2, r2, rx1, ry1, rx2, ry2)
        Else
            GetInterCircleCircle = GetInterCircleCircle64(x1, y1, r1, x2, y2, r2, rx1, ry1, rx2, ry2)
        End If

    End Function

    ''' <summary>
    ''' The 3D form of Parallel's layout: four groups of x, y, z, twelve Doubles in all, forwarded
    ''' in order. The result is Integer.
    ''' </summary>
    Public Function Parallel3(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double,
                                  ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double,
                                  ByVal x3 As Double, ByVal y3 As Double, ByVal z3 As Double,
                                  ByVal x4 As Double, ByVal y4 As Double, ByVal z4 As Double) As Integer

        If IntPtr.Size = 4 Then
            Parallel3 = Parallel332(x1, y1, z1, x2, y2, z2, x3, y3, z3, x4, y4, z4)
        Else
            Parallel3 = Parallel364(x1, y1, z1, x2, y2, z2, x3, y3, z3, x4, y4, z4)
        End If
    End Function

    ''' <summary>
    ''' Three ByVal x, y, z groups are followed by the ByRef x, y, z outputs. The wrapper does not
    ''' set any of the outputs.
    ''' </summary>
    Public Function GetPerpend3(ByVal x0 As Double, ByVal y0 As Double, ByVal z0 As Double,
                             ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double,
                             ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double,
                             ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer

        If IntPtr.Size = 4 Then
            GetPerpend3 = GetPerpend332(x0, y0, z0, x1, y1, z1, x2, y2, z2, x, y, z)
        Else
            GetPerpend3 = GetPerpend364(x0, y0, z0, x1, y1, z1, x2, y2, z2, x, y, z)
        End If
    End Function

    ''' <summary>
    ''' There are four x, y, z input groups, then three ByRef outputs. Unlike the 2D
    ''' GetIntersection, this returns Integer rather than Short.
    ''' </summary>
    Public Function GetIntersection3(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double,
                                    ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double,
                                    ByVal x3 As Double, ByVal y3 As Double, ByVal z3 As Double,
                                    ByVal x4 As Double, ByVal y4 As Double, ByVal z4 As Double,
                                    ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer

        If IntPtr.Size = 4 Then
            GetIntersection3 = GetIntersection332(x1, y1, z1, x2, y2, z2, x3, y3, z3, x4, y4, z4, x, y, z)
        Else
            GetIntersection3 = GetIntersection364(x1, y1, z1, x2, y2, z2, x3, y3, z3, x4, y4, z4, x, y, z)
        End If
    End Function

    ''' <summary>
    ''' s, e and d are all ByVal Doubles, forwarded as given, and the result is an Integer from the
    ''' variant.
    ''' </summary>
    Public Function OnArcCheck(ByVal s As Double, ByVal e As Double, ByVal d As Double) As Integer
        If IntPtr.Size = 4 Then
            OnArcCheck = OnArcCheck32(s, e, d)
        Else
            OnArcCheck = OnArcCheck64(s, e, d)
        End If
    End Function

    ''' <summary>
    ''' The bounds come as X1, X2, Y1, Y2: both X limits first, then both Y limits, not one corner
    ''' after the other. For corners (0,0) and (10,5) the call is ClipCode(X, Y, 0, 10, 0, 5).
    ''' Passing x1, y1, x2, y2 instead would feed 0 and 5 in as the X limits with no compile error.
    ''' </summary>
    Public Function ClipCode(ByVal X As Double, ByVal Y As Double, ByVal X1 As Double,
                            ByVal X2 As Double, ByVal Y1 As Double, ByVal Y2 As Double) As Short
        If IntPtr.Size = 4 Then
            ClipCode = ClipCode32(X, Y, X1, X2, Y1, Y2)
        Else
            ClipCode = ClipCode64(X, Y, X1, X2, Y1, Y2)
        End If
    End Function

    ''' <summary>
    ''' nType is Short, so an Integer argument needs a narrowing conversion where Option Strict is
    ''' on. The sub returns nothing and has no ByRef parameters, so the caller gets no result back.
    ''' </summary>
    Public Sub DraBeep(ByVal nType As Short)
        If IntPtr.Size = 4 Then
            DraBeep32(nType)
        Else
            DraBeep64(nType)
        End If
    End Sub

    ''' <summary>
    ''' This takes one x, y, z group and then the six ByRef bounds Xmin, Ymin, Zmin, Xmax, Ymax,
    ''' Zmax. ClearMinmax and every GetMinmax member end with these same six in this order, so one
    ''' set of six variables can be passed to each of them in turn.
    ''' </summary>
    Public Sub SetMinmaxXYZ(ByVal x As Double, ByVal y As Double, ByVal z As Double,
                             ByRef Xmin As Double, ByRef Ymin As Double, ByRef Zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef Zmax As Double)
        If IntPtr.Size = 4 Then
            SetMinmaxXYZ32(x, y, z, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        Else
            SetMinmaxXYZ64(x, y, z, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        End If
    End Sub

    ''' <summary>
    ''' The parameter list is identical to SetMinmaxXYZ's but reaches a different variant pair, so
    ''' mixing up the two names would not be caught by the compiler.
    ''' </summary>
    Public Sub GetMinmaxPoint(ByVal x As Double, ByVal y As Double, ByVal z As Double,
                      ByRef Xmin As Double, ByRef Ymin As Double, ByRef Zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef Zmax As Double)

        If IntPtr.Size = 4 Then
            GetMinmaxPoint32(x, y, z, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        Else
            GetMinmaxPoint64(x, y, z, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        End If
    End Sub

    ''' <summary>
    ''' There are two x, y pairs with no z values, then takasa and atumi, then the six shared
    ''' bounds. The wrapper writes none of the bounds.
    ''' </summary>
    Public Sub GetMinmaxLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                      ByVal takasa As Double, ByVal atumi As Double,
                      ByRef Xmin As Double, ByRef Ymin As Double, ByRef Zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef Zmax As Double)

        If IntPtr.Size = 4 Then
            GetMinmaxLine32(x1, y1, x2, y2, takasa, atumi, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        Else
            GetMinmaxLine64(x1, y1, x2, y2, takasa, atumi, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        End If
    End Sub

    ''' <summary>
    ''' The inputs are x0, y0 and r, then takasa and atumi in the same trailing position as in
    ''' GetMinmaxLine, then the six bounds.
    ''' </summary>
    Public Sub GetMinmaxCircle(ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double,
                             ByVal takasa As Double, ByVal atumi As Double,
                             ByRef Xmin As Double, ByRef Ymin As Double, ByRef Zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef Zmax As Double)
        If IntPtr.Size = 4 Then
            GetMinmaxCircle32(x0, y0, r, takasa, atumi, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        Else
            GetMinmaxCircle64(x0, y0, r, takasa, atumi, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        End If

    End Sub

    ''' <summary>
    ''' The values after r are named q1 and q2 here, where the intersection members use s and e for
    ''' the values in that position. takasa and atumi follow, then the six bounds.
    ''' </summary>
    Public Sub GetMinmaxArc(ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal q1 As Double, ByVal q2 As Double,
                                        ByVal takasa As Double, ByVal atumi As Double,
                                       ByRef Xmin As Double, ByRef Ymin As Double, ByRef Zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef Zmax As Double)
        If IntPtr.Size = 4 Then
            GetMinmaxArc32(x0, y0, r, q1, q2, takasa, atumi, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        Else
            GetMinmaxArc64(x0, y0, r, q1, q2, takasa, atumi, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        End If
    End Sub

    ''' <summary>
    ''' The ten leading arguments, text through genten, match GetTextCorner's in type and order, so
    ''' both members can be fed from the same set of variables. genten is Short, unlike the Double
    ''' layout values before it.
    ''' </summary>
    Public Sub GetMinmaxText(ByVal text As String, ByVal xo As Double, ByVal yo As Double,
                            ByVal h As Double, ByVal takasa As Double, ByVal haba As Double, ByVal kankaku As Double,
                           ByVal pitch As Double, ByVal kaiten As Double, ByVal genten As Short,
                          ByRef Xmin As Double, ByRef Ymin As Double, ByRef Zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef Zmax As Double)
        If IntPtr.Size = 4 Then
            GetMinmaxText32(text, xo, yo, h, takasa, haba, kankaku, pitch, kaiten, genten, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        Else
            GetMinmaxText64(text, xo, yo, h, takasa, haba, kankaku, pitch, kaiten, genten, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        End If
    End Sub

    ''' <summary>
    ''' Two x, y pairs and the six bounds, with no takasa or atumi values; the bounds pass through
    ''' untouched.
    ''' </summary>
    Public Sub GetMinmaxRectItem(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                          ByRef Xmin As Double, ByRef Ymin As Double, ByRef Zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef Zmax As Double)
        If IntPtr.Size = 4 Then
            GetMinmaxRectItem32(x1, y1, x2, y2, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        Else
            GetMinmaxRectItem64(x1, y1, x2, y2, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        End If
    End Sub

    ''' <summary>
    ''' This is the only minmax member whose two endpoints carry their own z values; the six bounds
    ''' follow as usual.
    ''' </summary>
    Public Sub GetMinmax3DLine(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double,
                          ByRef Xmin As Double, ByRef Ymin As Double, ByRef Zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef Zmax As Double)
        If IntPtr.Size = 4 Then
            GetMinmax3DLine32(x1, y1, z1, x2, y2, z2, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        Else
            GetMinmax3DLine64(x1, y1, z1, x2, y2, z2, Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        End If
    End Sub


    ''' <summary>
    ''' It takes only the six bounds, all ByRef. The wrapper assigns none of them, so any reset
    ''' value comes from the variant.
    ''' </summary>
    Public Sub ClearMinmax(ByRef Xmin As Double, ByRef Ymin As Double, ByRef Zmin As Double, ByRef Xmax As Double, ByRef Ymax As Double, ByRef Zmax As Double)
        If IntPtr.Size = 4 Then
            ClearMinmax32(Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        Else
            ClearMinmax64(Xmin, Ymin, Zmin, Xmax, Ymax, Zmax)
        End If
    End Sub

    ''' <summary>
    ''' The leading arguments mirror GetMinmaxText's. x and y are arrays whose references are passed
    ''' on; the wrapper does not create or size them, so the caller must supply arrays the variant
    ''' can fill.
    ''' </summary>
    Public Sub GetTextCorner(ByVal text As String, ByVal xo As Double, ByVal yo As Double, ByVal h As Double,
                          ByVal takasa As Double, ByVal haba As Double, ByVal kankaku As Double, ByVal pitch As Double,
                         ByVal kaiten As Double, ByVal genten As Short,
                         <[In](), Out()> ByVal x() As Double,
                         <[In](), Out()> ByVal y() As Double)
        If IntPtr.Size = 4 Then
            GetTextCorner32(text, xo, yo, h, takasa, haba, kankaku, pitch, kaiten, genten, x, y)
        Else
            GetTextCorner64(text, xo, yo, h, takasa, haba, kankaku, pitch, kaiten, genten, x, y)
        End If
    End Sub

    ''' <summary>
    ''' s is used only as an output: its incoming value is never read or passed on. The variant gets
    ''' a builder instead, and s is overwritten from that builder after the call.
    ''' </summary>
    Public Sub DoubleToString(ByVal a As Double, ByRef s As String, ByVal nPoint As Integer)
        ' A new builder with default capacity is made on every call, so no text carries over from
        ' one call to the next.
        Dim sb As New System.Text.StringBuilder
        If IntPtr.Size = 4 Then
            DoubleToString32(a, sb, nPoint)
        Else
            DoubleToString64(a, sb, nPoint)
        End If
        ' This runs after either branch, so s always ends up holding the builder's text as the
        ' variant left it.
        s = sb.ToString
    End Sub

    ''' <summary>
    ''' msbin carries no In/Out attributes, while ieee has both. Each array is passed as a reference
    ''' and neither is allocated or length-checked here, so the two arrays' sizes are the caller's
    ''' to match.
    ''' </summary>
    Public Sub MSBinToIEEE(ByVal msbin() As Single,
        <[In](), Out()> ByVal ieee() As Single)
        If IntPtr.Size = 4 Then
            MSBinToIEEE32(msbin, ieee)
        Else
            MSBinToIEEE64(msbin, ieee)
        End If

    End Sub

    ''' <summary>
    ''' This mirrors MSBinToIEEE with the roles swapped: ieee is the plain parameter and msbin
    ''' carries the In/Out attributes.
    ''' </summary>
    Public Sub IEEEToMSBin(ByVal ieee() As Single,
        <[In](), Out()> ByVal msbin() As Single)
        If IntPtr.Size = 4 Then
            IEEEToMSBin32(ieee, msbin)
        Else
            IEEEToMSBin64(ieee, msbin)
        End If
    End Sub


    ''' <summary>
    ''' pDef is a Short array passed without any count, so whatever length the variant relies on
    ''' must be carried by the array or its contents. The Double result is returned as is.
    ''' </summary>
    Public Function GetLTypeDefLength(ByVal pDef() As Short) As Double

        If IntPtr.Size = 4 Then
            GetLTypeDefLength = GetLTypeDefLength32(pDef)
        Else
            GetLTypeDefLength = GetLTypeDefLength64(pDef)
        End If

    End Function

    ''' <summary>
    ''' The inputs are x0, y0, r and d by value, then ByRef x and y. GetAnglePosition has the same
    ''' shape of four ByVal and two ByRef Doubles but goes to different variants.
    ''' </summary>
    Public Sub GetArcPoint(ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal d As Double,
                      ByRef x As Double, ByRef y As Double)
        If IntPtr.Size = 4 Then
            GetArcPoint32(x0, y0, r, d, x, y)
        Else
            GetArcPoint64(x0, y0, r, d, x, y)
        End If
    End Sub

    ''' <summary>
    ''' It takes two Integers and returns an Integer, with no conversion in the wrapper; a and b
    ''' reach the variant unchanged.
    ''' </summary>
    Public Function XorPALETTERGB(ByVal a As Integer, ByVal b As Integer) As Integer
        If IntPtr.Size = 4 Then
            XorPALETTERGB = XorPALETTERGB32(a, b)
        Else
            XorPALETTERGB = XorPALETTERGB64(a, b)
        End If
    End Function

    ''' <summary>
    ''' One Integer goes in and the variant's Integer comes back unchanged.
    ''' </summary>
    Public Function MakePALETTERGB(ByVal a As Integer) As Integer
        If IntPtr.Size = 4 Then
            MakePALETTERGB = MakePALETTERGB32(a)
        Else
            MakePALETTERGB = MakePALETTERGB64(a)
        End If
    End Function


    ''' <summary>
    ''' Three x, y pairs and T are passed by value, and x, y are ByRef outputs. Nothing here bounds
    ''' T; any range rule for it lies with the variant.
    ''' </summary>
    Public Sub GetSpline2Point(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                            ByVal x3 As Double, ByVal y3 As Double, ByVal T As Double, ByRef x As Double, ByRef y As Double)
        If IntPtr.Size = 4 Then
            GetSpline2Point32(x1, y1, x2, y2, x3, y3, T, x, y)
        Else
            GetSpline2Point64(x1, y1, x2, y2, x3, y3, T, x, y)
        End If
    End Sub

    ''' <summary>
    ''' It takes four x, y pairs, then T and the ByRef x, y. GetBezierPoint has exactly this
    ''' signature, so only the name decides which variant pair runs.
    ''' </summary>
    Public Sub GetSpline3Point(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                                              ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double,
                                              ByVal T As Double, ByRef x As Double, ByRef y As Double)
        If IntPtr.Size = 4 Then
            GetSpline3Point32(x1, y1, x2, y2, x3, y3, x4, y4, T, x, y)
        Else
            GetSpline3Point64(x1, y1, x2, y2, x3, y3, x4, y4, T, x, y)
        End If
    End Sub

    ''' <summary>
    ''' The signature is identical to GetSpline3Point's, routed to its own 32/64 pair. The outputs
    ''' are left as they come in.
    ''' </summary>
    Public Sub GetBezierPoint(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
                                 ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double,
                                 ByVal T As Double, ByRef x As Double, ByRef y As Double)
        If IntPtr.Size = 4 Then
            GetBezierPoint32(x1, y1, x2, y2, x3, y3, x4, y4, T, x, y)
        Else
            GetBezierPoint64(x1, y1, x2, y2, x3, y3, x4, y4, T, x, y)
        End If
    End Sub

    ''' <summary>
    ''' Three input x, y pairs are followed by six ByRef outputs. swap here is Boolean, whereas the
    ''' similar GetArcVal2 returns bSwap as Integer, so the two flags cannot be assigned to each
    ''' other as they stand.
    ''' </summary>
    Public Function CalcCenterArc(ByVal x0 As Double, ByVal y0 As Double, ByVal xd As Double, ByVal yd As Double, ByVal x1 As Double, ByVal y1 As Double,
                                           ByRef x As Double, ByRef y As Double,
                                           ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef swap As Boolean) As Integer

        If IntPtr.Size = 4 Then
            CalcCenterArc = CalcCenterArc32(x0, y0, xd, yd, x1, y1, x, y, r, s, e, swap)
        Else
            CalcCenterArc = CalcCenterArc64(x0, y0, xd, yd, x1, y1, x, y, r, s, e, swap)
        End If
    End Function

    ''' <summary>
    ''' Three x, y pairs come in, and five ByRef Doubles go out in the order x0, y0, r0, s0, e0.
    ''' GetArcVal2 adds one more ByRef after these.
    ''' </summary>
    Public Function GetArcVal(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double,
                                   ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef s0 As Double, ByRef e0 As Double) As Integer
        If IntPtr.Size = 4 Then
            GetArcVal = GetArcVal32(x1, y1, x2, y2, x3, y3, x0, y0, r0, s0, e0)
        Else
            GetArcVal = GetArcVal64(x1, y1, x2, y2, x3, y3, x0, y0, r0, s0, e0)
        End If
    End Function

    ''' <summary>
    ''' The parameter shapes match GetArcPoint's, four ByVal Doubles then two ByRef, though the
    ''' names differ (rr and angle, then x1 and y1).
    ''' </summary>
    Public Sub GetAnglePosition(ByVal x0 As Double, ByVal y0 As Double, ByVal rr As Double, ByVal angle As Double, ByRef x1 As Double, ByRef y1 As Double)
        If IntPtr.Size = 4 Then
            GetAnglePosition32(x0, y0, rr, angle, x1, y1)
        Else
            GetAnglePosition64(x0, y0, rr, angle, x1, y1)
        End If
    End Sub

    ''' <summary>
    ''' strlwr is copied into sb1 rather than passed directly, and the converted text is read back
    ''' from sb2 into strupr. The Integer result comes from the variant, and strupr is assigned
    ''' whatever it returns.
    ''' </summary>
    Public Function HanToZen(ByVal strlwr As String, ByRef strupr As String) As Integer
        Dim sb1 As New Text.StringBuilder
        sb1.Append(strlwr)
        ' This sets capacity only: sb2 starts empty with room for one more character than the
        ' input. For "abc", sb1.Length is 3 and sb2 gets capacity 4. A Nothing input makes Append
        ' add nothing, giving capacity 1.
        Dim sb2 As New Text.StringBuilder(sb1.Length + 1)
        If IntPtr.Size = 4 Then
            HanToZen = HanToZen32(sb1, sb2)
        Else
            HanToZen = HanToZen64(sb1, sb2)
        End If
        ' This always runs after the call, so strupr gets sb2's final text even when the variant
        ' reports failure through its return value.
        strupr = sb2.ToString
    End Function


    Public Function GetProductVersion(ByVal Path As String, ByRef Version As String) As Integer
        ' With As New on a comma-separated Dim, each name gets its own instance, so sbpath and
        ' sbversion are two separate builders with default capacity.
        Dim sbpath, sbversion As New Text.StringBuilder
        sbpath.Append(Path)
        If IntPtr.Size = 4 Then
            GetProductVersion = GetProductVersion32(sbpath, sbversion)
        Else
            GetProductVersion = GetProductVersion64(sbpath, sbversion)
        End If
        ' Version is overwritten from sbversion after either branch. Its incoming value is never
        ' read.
        Version = sbversion.ToString

    End Function

    ''' <summary>
    ''' The ByRef x, y and z come first, before the ByVal xo to zo, nx to nz and angle. The wrapper
    ''' itself leaves x, y and z unchanged.
    ''' </summary>
    Public Sub RotateXYZ(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal xo As Double, ByVal yo As Double, ByVal zo As Double,
                                    ByVal nx As Double, ByVal ny As Double, ByVal nz As Double, ByVal angle As Double)
        If IntPtr.Size = 4 Then
            RotateXYZ32(x, y, z, xo, yo, zo, nx, ny, nz, angle)
        Else
            RotateXYZ64(x, y, z, xo, yo, zo, nx, ny, nz, angle)
        End If
    End Sub

    ''' <summary>
    ''' nvtx1 travels with the x1 and y1 arrays, and nothing here checks it against their lengths.
    ''' nvtx2 is ByRef, and x2 and y2 are caller-supplied arrays marked In/Out. bClose is an Integer
    ''' rather than a Boolean.
    ''' </summary>
    Public Function CalcSpline3Frame(ByVal nvtx1 As Integer, ByVal x1() As Double, ByVal y1() As Double, ByVal bClose As Integer,
                        ByRef nvtx2 As Integer, <[In](), Out()> ByVal x2() As Double,
                        <[In](), Out()> ByVal y2() As Double, ByVal roff As Double) As Integer
        If IntPtr.Size = 4 Then
            CalcSpline3Frame = CalcSpline3Frame32(nvtx1, x1, y1, bClose, nvtx2, x2, y2, roff)
        Else
            CalcSpline3Frame = CalcSpline3Frame64(nvtx1, x1, y1, bClose, nvtx2, x2, y2, roff)
        End If
    End Function

    ''' <summary>
    ''' The parameters are the same as GetArcVal's plus a trailing ByRef bSwap of type Integer,
    ''' forwarded along with the rest.
    ''' </summary>
    Public Function GetArcVal2(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double,
                                   ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef s0 As Double, ByRef e0 As Double, ByRef bSwap As Integer) As Integer
        If IntPtr.Size = 4 Then
            GetArcVal2 = GetArcVal232(x1, y1, x2, y2, x3, y3, x0, y0, r0, s0, e0, bSwap)
        Else
            GetArcVal2 = GetArcVal264(x1, y1, x2, y2, x3, y3, x0, y0, r0, s0, e0, bSwap)
        End If
    End Function

    ''' <summary>
    ''' nvtx1 is passed alongside the three coordinate arrays, with no check here that it fits their
    ''' lengths. nx, ny and nz are ByRef and not assigned by the wrapper.
    ''' </summary>
    Public Function GetNormalVector(ByVal nvtx1 As Integer, ByVal x() As Double, ByVal y() As Double, ByVal z() As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double) As Integer
        If IntPtr.Size = 4 Then
            GetNormalVector = GetNormalVector32(nvtx1, x, y, z, nx, ny, nz)
        Else
            GetNormalVector = GetNormalVector64(nvtx1, x, y, z, nx, ny, nz)
        End If
    End Function

    ''' <summary>
    ''' This takes three x, y, z groups by value, then the ByRef nx, ny, nz. It is the fixed-size
    ''' form of GetNormalVector's argument list, with no arrays or count.
    ''' </summary>
    Public Function GetNormalVector3(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal z3 As Double,
                                     ByRef nx As Double, ByRef ny As Double, ByRef nz As Double) As Integer
        If IntPtr.Size = 4 Then
            GetNormalVector3 = GetNormalVector332(x1, y1, z1, x2, y2, z2, x3, y3, z3, nx, ny, nz)
        Else
            GetNormalVector3 = GetNormalVector364(x1, y1, z1, x2, y2, z2, x3, y3, z3, nx, ny, nz)
        End If
    End Function

    ''' <summary>
    ''' All three arrays carry In/Out and are passed as references with nvtx, so any reordering the
    ''' variant does lands in the caller's own arrays.
    ''' </summary>
    Public Function ReversePolyline(ByVal nvtx As Integer, <[In](), Out()> ByVal x() As Double,
                  <[In](), Out()> ByVal y() As Double,
                  <[In](), Out()> ByVal z() As Double) As Integer
        If IntPtr.Size = 4 Then
            ReversePolyline = ReversePolyline32(nvtx, x, y, z)
        Else
            ReversePolyline = ReversePolyline64(nvtx, x, y, z)
        End If
    End Function

    ''' <summary>
    ''' A px, py, pz group is followed by nvtx and three arrays. Unlike in ReversePolyline, the
    ''' arrays carry no In/Out attributes here.
    ''' </summary>
    Public Function Inside(ByVal px As Double, ByVal py As Double, ByVal pz As Double,
                        ByVal nvtx As Integer, ByVal x() As Double, ByVal y() As Double, ByVal z() As Double) As Integer
        If IntPtr.Size = 4 Then
            Inside = Inside32(px, py, pz, nvtx, x, y, z)
        Else
            Inside = Inside64(px, py, pz, nvtx, x, y, z)
        End If
    End Function

    ''' <summary>
    ''' x, y and z are ByRef and come first, followed by the px..pz and nx..nz groups by value.
    ''' RotateXYZtoPlane and RevRotateXYZtoPlane share this exact list, so only the name selects the
    ''' variant.
    ''' </summary>
    Public Function ProjectXYZtoPlane(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nx As Double, ByVal ny As Double, ByVal nz As Double) As Integer
        If IntPtr.Size = 4 Then
            ProjectXYZtoPlane = ProjectXYZtoPlane32(x, y, z, px, py, pz, nx, ny, nz)
        Else
            ProjectXYZtoPlane = ProjectXYZtoPlane64(x, y, z, px, py, pz, nx, ny, nz)
        End If
    End Function

    ''' <summary>
    ''' The signature is identical to ProjectXYZtoPlane's, routed to its own pair; the ByRef x, y, z
    ''' are passed through untouched.
    ''' </summary>
    Public Function RotateXYZtoPlane(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nx As Double, ByVal ny As Double, ByVal nz As Double) As Integer
        If IntPtr.Size = 4 Then
            RotateXYZtoPlane = RotateXYZtoPlane32(x, y, z, px, py, pz, nx, ny, nz)
        Else
            RotateXYZtoPlane = RotateXYZtoPlane64(x, y, z, px, py, pz, nx, ny, nz)
        End If
    End Function

    ''' <summary>
    ''' The list matches RotateXYZtoPlane's, but this member calls the Rev variants. Mixing up the
    ''' two names compiles without error.
    ''' </summary>
    Public Function RevRotateXYZtoPlane(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nx As Double, ByVal ny As Double, ByVal nz As Double) As Integer
        If IntPtr.Size = 4 Then
            RevRotateXYZtoPlane = RevRotateXYZtoPlane32(x, y, z, px, py, pz, nx, ny, nz)
        Else
            RevRotateXYZtoPlane = RevRotateXYZtoPlane64(x, y, z, px, py, pz, nx, ny, nz)
        End If
    End Function

    ''' <summary>
    ''' An x, y, z group comes first, then a p group and a v group, nine Doubles in all, by value.
    ''' The Double result comes back unchanged.
    ''' </summary>
    Public Function GetDistancePointToLine(ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal px1 As Double, ByVal py1 As Double,
                             ByVal pz1 As Double, ByVal vx1 As Double, ByVal vy1 As Double,
                             ByVal vz1 As Double) As Double
        If IntPtr.Size = 4 Then
            GetDistancePointToLine = GetDistancePointToLine32(x, y, z, px1, py1, pz1, vx1, vy1, vz1)
        Else
            GetDistancePointToLine = GetDistancePointToLine64(x, y, z, px1, py1, pz1, vx1, vy1, vz1)
        End If
    End Function

    ''' <summary>
    ''' This takes two p-and-v groups back to back, twelve Doubles, forwarded in order.
    ''' </summary>
    Public Function GetDistance2Lines(ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double,
                            ByVal vx1 As Double, ByVal vy1 As Double, ByVal vz1 As Double,
                            ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double,
                            ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double) As Double
        If IntPtr.Size = 4 Then
            GetDistance2Lines = GetDistance2Lines32(px1, py1, pz1, vx1, vy1, vz1, px2, py2, pz2, vx2, vy2, vz2)
        Else
            GetDistance2Lines = GetDistance2Lines64(px1, py1, pz1, vx1, vy1, vz1, px2, py2, pz2, vx2, vy2, vz2)
        End If
    End Function

    ''' <summary>
    ''' Two v groups of three values each are passed by value, and the variant's Double is returned.
    ''' </summary>
    Public Function GetAngle2Vectors(ByVal vx1 As Double, ByVal vy1 As Double, ByVal vz1 As Double,
                                        ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double) As Double
        If IntPtr.Size = 4 Then
            GetAngle2Vectors = GetAngle2Vectors32(vx1, vy1, vz1, vx2, vy2, vz2)
        Else
            GetAngle2Vectors = GetAngle2Vectors64(vx1, vy1, vz1, vx2, vy2, vz2)
        End If
    End Function

    ''' <summary>
    ''' The layout is the same as GetDistancePointToLine's, except that the third group is named n
    ''' rather than v.
    ''' </summary>
    Public Function GetDistancePointToPlane(ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double,
                             ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double) As Double
        If IntPtr.Size = 4 Then
            GetDistancePointToPlane = GetDistancePointToPlane32(x, y, z, px1, py1, pz1, nx1, ny1, nz1)
        Else
            GetDistancePointToPlane = GetDistancePointToPlane64(x, y, z, px1, py1, pz1, nx1, ny1, nz1)
        End If
    End Function

    ''' <summary>
    ''' The n-named group (px1..nz1) comes first and the v-named group (px2..vz2) second. This order
    ''' is reversed from what the name suggests, so callers must follow the parameters, not the
    ''' name.
    ''' </summary>
    Public Function GetAngleLineToPlane(ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double,
                            ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double,
                            ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double,
                            ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double) As Double
        If IntPtr.Size = 4 Then
            GetAngleLineToPlane = GetAngleLineToPlane32(px1, py1, pz1, nx1, ny1, nz1, px2, py2, pz2, vx2, vy2, vz2)
        Else
            GetAngleLineToPlane = GetAngleLineToPlane64(px1, py1, pz1, nx1, ny1, nz1, px2, py2, pz2, vx2, vy2, vz2)
        End If
    End Function

    ''' <summary>
    ''' This takes two p-and-n groups, twelve Doubles, and returns the variant's Double.
    ''' </summary>
    Public Function GetAngle2Planes(ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double,
                            ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double,
                            ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double,
                            ByVal nx2 As Double, ByVal ny2 As Double, ByVal nz2 As Double) As Double
        If IntPtr.Size = 4 Then
            GetAngle2Planes = GetAngle2Planes32(px1, py1, pz1, nx1, ny1, nz1, px2, py2, pz2, nx2, ny2, nz2)
        Else
            GetAngle2Planes = GetAngle2Planes64(px1, py1, pz1, nx1, ny1, nz1, px2, py2, pz2, nx2, ny2, nz2)
        End If
    End Function

    ''' <summary>
    ''' As in GetAngleLineToPlane, the p/n group comes before the p/v group. The ByRef x, y, z
    ''' follow and are left unset by the wrapper.
    ''' </summary>
    Public Function GetIntersectionPointLineToPlane(ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double,
                            ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double,
                            ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer
        If IntPtr.Size = 4 Then
            GetIntersectionPointLineToPlane = GetIntersectionPointLineToPlane32(px1, py1, pz1, nx1, ny1, nz1, px2, py2, pz2, vx2, vy2, vz2, x, y, z)
        Else
            GetIntersectionPointLineToPlane = GetIntersectionPointLineToPlane64(px1, py1, pz1, nx1, ny1, nz1, px2, py2, pz2, vx2, vy2, vz2, x, y, z)
        End If
    End Function

    ''' <summary>
    ''' Three p-and-n groups, eighteen ByVal Doubles, are followed by the ByRef x, y, z. All
    ''' twenty-one are forwarded positionally.
    ''' </summary>
    Public Function GetIntersectionPoint3Planes(ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double,
                           ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal nx2 As Double, ByVal ny2 As Double, ByVal nz2 As Double,
                           ByVal px3 As Double, ByVal py3 As Double, ByVal pz3 As Double, ByVal nx3 As Double, ByVal ny3 As Double, ByVal nz3 As Double,
                           ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer

        If IntPtr.Size = 4 Then
            GetIntersectionPoint3Planes = GetIntersectionPoint3Planes32(px1, py1, pz1, nx1, ny1, nz1, px2, py2, pz2, nx2, ny2, nz2, px3, py3, pz3, nx3, ny3, nz3, x, y, z)
        Else
            GetIntersectionPoint3Planes = GetIntersectionPoint3Planes64(px1, py1, pz1, nx1, ny1, nz1, px2, py2, pz2, nx2, ny2, nz2, px3, py3, pz3, nx3, ny3, nz3, x, y, z)
        End If
    End Function

    ''' <summary>
    ''' Two p-and-n groups go in, and six ByRef values come out in the order px, py, pz, then vx,
    ''' vy, vz.
    ''' </summary>
    Public Function GetIntersectionLine2Planes(ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double,
                        ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal nx2 As Double, ByVal ny2 As Double, ByVal nz2 As Double,
                        ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef vx As Double, ByRef vy As Double, ByRef vz As Double) As Integer

        If IntPtr.Size = 4 Then
            GetIntersectionLine2Planes = GetIntersectionLine2Planes32(px1, py1, pz1, nx1, ny1, nz1, px2, py2, pz2, nx2, ny2, nz2, px, py, pz, vx, vy, vz)
        Else
            GetIntersectionLine2Planes = GetIntersectionLine2Planes64(px1, py1, pz1, nx1, ny1, nz1, px2, py2, pz2, nx2, ny2, nz2, px, py, pz, vx, vy, vz)
        End If
    End Function

    ''' <summary>
    ''' Four Doubles go in and a Double comes out. OuterProduct2 has the identical signature, so the
    ''' two can be swapped by mistake without a compile error.
    ''' </summary>
    Public Function InnerProduct2(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Double
        If IntPtr.Size = 4 Then
            InnerProduct2 = InnerProduct232(x1, y1, x2, y2)
        Else
            InnerProduct2 = InnerProduct264(x1, y1, x2, y2)
        End If
    End Function

    ''' <summary>
    ''' The signature is the same as InnerProduct2's, but the call reaches the Outer variants; the
    ''' Double is returned as is.
    ''' </summary>
    Public Function OuterProduct2(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Double
        If IntPtr.Size = 4 Then
            OuterProduct2 = OuterProduct232(x1, y1, x2, y2)
        Else
            OuterProduct2 = OuterProduct264(x1, y1, x2, y2)
        End If
    End Function

    ''' <summary>
    ''' Two x, y, z groups go in by value, and the variant's Double comes back.
    ''' </summary>
    Public Function InnerProduct3(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double) As Double
        If IntPtr.Size = 4 Then
            InnerProduct3 = InnerProduct332(x1, y1, z1, x2, y2, z2)
        Else
            InnerProduct3 = InnerProduct364(x1, y1, z1, x2, y2, z2)
        End If
    End Function

    ''' <summary>
    ''' Unlike OuterProduct2, which returns a value, this is a Sub whose ByRef x, y, z come before
    ''' the two input groups. Passing an input variable in an output slot would hand the same
    ''' variable to both.
    ''' </summary>
    Public Sub OuterProduct3(ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double)
        If IntPtr.Size = 4 Then
            OuterProduct332(x, y, z, x1, y1, z1, x2, y2, z2)
        Else
            OuterProduct364(x, y, z, x1, y1, z1, x2, y2, z2)
        End If
    End Sub

    ''' <summary>
    ''' Two Doubles go in and the variant's Double is returned with no change.
    ''' </summary>
    Public Function GetVectorLength2(ByVal x As Double, ByVal y As Double) As Double
        If IntPtr.Size = 4 Then
            GetVectorLength2 = GetVectorLength232(x, y)
        Else
            GetVectorLength2 = GetVectorLength264(x, y)
        End If
    End Function

    ''' <summary>
    ''' This is the three-value form of GetVectorLength2; the Double result comes straight from the
    ''' variant.
    ''' </summary>
    Public Function GetVectorLength3(ByVal x As Double, ByVal y As Double, ByVal z As Double) As Double
        If IntPtr.Size = 4 Then
            GetVectorLength3 = GetVectorLength332(x, y, z)
        Else
            GetVectorLength3 = GetVectorLength364(x, y, z)
        End If

    End Function

    ''' <summary>
    ''' One Integer goes in and an Integer comes out. The parameter name rgb_Renamed is used as it
    ''' stands, and the value reaches the variant unchanged.
    ''' </summary>
    Public Function GrayScaleRGB(ByVal rgb_Renamed As Integer) As Integer

        If IntPtr.Size = 4 Then
            GrayScaleRGB = GrayScaleRGB32(rgb_Renamed)
        Else
            GrayScaleRGB = GrayScaleRGB64(rgb_Renamed)
        End If
    End Function

End Module
