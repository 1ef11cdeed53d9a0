' Stand-in for the CAD host program (not the real CAD): it creates the real DraOptCmd500 control,
' answers the events that the command raises from an in-memory drawing, calls DraInitCommand once
' as the CAD does when the user starts the command, and writes one line for each change it makes.
Imports System.Windows.Forms
Imports ai.Conv3D

''' <summary>One record of the drawing: header fields plus the slots of DraGetSetData5.</summary>
Public Class HostRecord
    Public Id, Flag, Layer, Color, Ltype, Width, Page, NData, Group, Undo, Dimension, Segment As Integer
    Public Selected, Deleted As Boolean
    Public L(23) As Integer
    Public D(17) As Double
    Public S() As String = {"", "", "", ""}
End Class

Public Class CadHost
    Public ReadOnly Records As New List(Of HostRecord)
    Public Version As String
    Public KeepSel As Short
    Public CLayer, CColor, CGroup As Integer
    Public UndoSteps As Integer
    Public Exited As Boolean
    Public DialogShown As Boolean
    Public Out As IO.TextWriter = Console.Out
    Private ReadOnly _buffer As New List(Of Double())
    Private ReadOnly _atrStack As New Stack(Of Integer())
    Private _lastGroup As Integer

    Public Sub New(ctl As DraOptCmd500, Optional version As String = "10,0,8,0")
        Me.Version = version
        AddHandler ctl.DraGetDraVersion, Sub(ByRef ver As String) ver = Me.Version
        AddHandler ctl.DraSetCommandDimension, Sub(ByRef dimension As Integer, ByRef result As Integer) result = 1
        AddHandler ctl.DraSetLong, Sub(ByRef id As Integer, ByRef n As Integer)
                                       If id = 4101 Then DialogShown = (n = 1)
                                   End Sub
        AddHandler ctl.DraGetKeepSel, Sub(ByRef k As Short) k = KeepSel
        AddHandler ctl.DraGetHighLight, Sub(ByRef h As Short) h = 0
        AddHandler ctl.DraAllSelect, AddressOf AllSelect
        AddHandler ctl.DraExitCommand, Sub()
                                           Exited = True
                                           Log("DraExitCommand")
                                       End Sub
        AddHandler ctl.DraGetiendp, Sub(ByRef n As Integer) n = Records.Count
        AddHandler ctl.DraGetSetData5, AddressOf GetSetData5
        AddHandler ctl.DraGetAttribute, AddressOf GetAttribute
        AddHandler ctl.DraSetAttribute, AddressOf SetAttribute
        AddHandler ctl.DraGetSelectedData, AddressOf GetSelectedData
        AddHandler ctl.DraSetSelectFlagByAttrib, AddressOf SetSelectFlagByAttrib
        AddHandler ctl.DraDeleteSelectedData, AddressOf DeleteSelectedData
        AddHandler ctl.DraSetCLayer, Sub(ByRef layer As Integer)
                                         CLayer = layer
                                         Log($"current layer {layer}")
                                     End Sub
        AddHandler ctl.DraSetCColor, Sub(ByRef color As Integer)
                                         CColor = color
                                         Log($"current color {color}")
                                     End Sub
        AddHandler ctl.DraSetCGroup, Sub(ByRef group As Integer) CGroup = group
        AddHandler ctl.DraNewLayer, Sub(ByRef no As Integer, ByRef newLayer As Integer)
                                        newLayer = Math.Max(CLayer, Records.Select(Function(r) r.Layer).DefaultIfEmpty(0).Max()) + 1
                                    End Sub
        AddHandler ctl.DraNewGroup, Sub(ByRef no As Integer, ByRef n As Integer)
                                        _lastGroup += 1
                                        n = _lastGroup
                                    End Sub
        AddHandler ctl.DraSet3DLine, Sub(ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef x2 As Double, ByRef y2 As Double, ByRef z2 As Double, ByRef position As Integer)
                                         position = AddSegment(x1, y1, z1, x2, y2, z2, 1)
                                     End Sub
        AddHandler ctl.DraInitADouble, Sub() _buffer.Clear()
        AddHandler ctl.DraAddADouble, Sub(ByRef d1 As Double, ByRef d2 As Double, ByRef d3 As Double, ByRef d4 As Double, ByRef d5 As Double, ByRef d6 As Double, ByRef position As Integer)
                                          _buffer.Add({d1, d2, d3})
                                          position = _buffer.Count - 1
                                      End Sub
        AddHandler ctl.DraGetADouble, Sub(ByRef n As Integer, ByRef d1 As Double, ByRef d2 As Double, ByRef d3 As Double, ByRef d4 As Double, ByRef d5 As Double, ByRef d6 As Double)
                                          d1 = _buffer(n)(0) : d2 = _buffer(n)(1) : d3 = _buffer(n)(2)
                                      End Sub
        AddHandler ctl.DraSet3DPoly, AddressOf Set3DPoly
        AddHandler ctl.DraGetNormalVector, AddressOf GetNormalVector
        AddHandler ctl.DraSimpleCommand, Sub(ByRef nID As Integer, ByRef para1 As Integer, ByRef para2 As Integer, ByRef result As Integer)
                                             ' 2052: reverse the first para1 points of the buffer
                                             If nID = 2052 Then
                                                 _buffer.Reverse(0, para1)
                                                 result = 1
                                             End If
                                         End Sub
        AddHandler ctl.DraPushActiveAtr, Sub(ByRef result As Short)
                                             _atrStack.Push({CLayer, CColor, CGroup})
                                             result = 1
                                         End Sub
        AddHandler ctl.DraPopActiveAtr, Sub(ByRef result As Short)
                                            If _atrStack.Count = 0 Then Return
                                            Dim a = _atrStack.Pop()
                                            CLayer = a(0) : CColor = a(1) : CGroup = a(2)
                                            result = 1
                                        End Sub
        AddHandler ctl.DraGetActiveAtr, Sub(ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width As Integer, ByRef page As Integer, ByRef group As Integer)
                                            layer = CLayer : color = CColor : group = CGroup
                                        End Sub
        AddHandler ctl.DraPackData, Sub() Log("undo data saved")
        AddHandler ctl.DraIncNumberUndo, Sub() UndoSteps += 1
        AddHandler ctl.DraGetPlotFactor, Sub(ByRef f As Double) f = 1
        ' The work plane is the world: both conversions copy the point.
        AddHandler ctl.Drawp2abs, Sub(ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef n As Integer)
                                      x1 = x0 : y1 = y0 : z1 = z0
                                  End Sub
        AddHandler ctl.Draabs2wp, Sub(ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef x1 As Double, ByRef y1 As Double, ByRef z1 As Double, ByRef n As Integer)
                                      x1 = x0 : y1 = y0 : z1 = z0
                                  End Sub
        AddHandler ctl.DraCoordinates2, Sub(ByRef id As Integer, ByRef getset As Integer, ByRef px As Double, ByRef py As Double, ByRef pz As Double)
                                            ' grid origin and grid read as 0
                                            If getset = 0 Then px = 0 : py = 0 : pz = 0
                                        End Sub
    End Sub

    Private Sub Log(line As String)
        Out.WriteLine(line)
        Out.Flush()
    End Sub

    Private Function Store(r As HostRecord) As Integer
        Records.Add(r)
        Dim n As Integer = Records.Count - 1
        Log($"store #{n} id={r.Id} layer={r.Layer} color={r.Color} ndata={r.NData} " &
            String.Join(" ", r.D.Take(6).Select(Function(v) v.ToString("0.###"))))
        Return n
    End Function

    Private Function AddSegment(x1 As Double, y1 As Double, z1 As Double, x2 As Double, y2 As Double, z2 As Double, ndata As Integer) As Integer
        Dim r As New HostRecord With {.Id = 19, .Layer = CLayer, .Color = CColor, .Group = CGroup, .NData = ndata}
        r.D(0) = x1 : r.D(1) = y1 : r.D(2) = x2 : r.D(3) = y2 : r.D(4) = z1 : r.D(5) = z2
        Return Store(r)
    End Function

    ''' <summary>A 3D polyline of n points: a header (id 18, ndata n), then n - 1 segments (id 19).</summary>
    Private Sub Set3DPoly(ByRef target As Integer, ByRef ndata As Integer, ByRef flag As Integer, ByRef result As Integer)
        result = Store(New HostRecord With {.Id = 18, .Flag = flag, .Layer = CLayer, .Color = CColor, .Group = CGroup, .NData = ndata})
        For i As Integer = 0 To ndata - 2
            Dim p = _buffer(i), q = _buffer(i + 1)
            AddSegment(p(0), p(1), p(2), q(0), q(1), q(2), 0)
        Next
    End Sub

    ''' <summary>Newell's normal of the first ndata buffered points, of length 1.</summary>
    Private Sub GetNormalVector(ByRef ndata As Integer, ByRef rx As Double, ByRef ry As Double, ByRef rz As Double)
        rx = 0 : ry = 0 : rz = 0
        For i As Integer = 0 To ndata - 1
            Dim p = _buffer(i), q = _buffer((i + 1) Mod ndata)
            rx += (p(1) - q(1)) * (p(2) + q(2))
            ry += (p(2) - q(2)) * (p(0) + q(0))
            rz += (p(0) - q(0)) * (p(1) + q(1))
        Next
        Dim l As Double = Math.Sqrt(rx * rx + ry * ry + rz * rz)
        If l > 0 Then rx /= l : ry /= l : rz /= l
    End Sub

    ''' <summary>getset 0 and 2 read record no into the slots; 1 adds the slots as a new record.</summary>
    Private Sub GetSetData5(ByRef getset As Integer, ByRef no As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef group As Integer, ByRef undo As Integer, ByRef dimension As Integer,
                            ByRef l01 As Integer, ByRef l02 As Integer, ByRef l03 As Integer, ByRef l04 As Integer, ByRef l05 As Integer, ByRef l06 As Integer, ByRef l07 As Integer, ByRef l08 As Integer, ByRef l09 As Integer, ByRef l10 As Integer, ByRef l11 As Integer, ByRef l12 As Integer,
                            ByRef l13 As Integer, ByRef l14 As Integer, ByRef l15 As Integer, ByRef l16 As Integer, ByRef l17 As Integer, ByRef l18 As Integer, ByRef l19 As Integer, ByRef l20 As Integer, ByRef l21 As Integer, ByRef l22 As Integer, ByRef l23 As Integer, ByRef l24 As Integer,
                            ByRef d01 As Double, ByRef d02 As Double, ByRef d03 As Double, ByRef d04 As Double, ByRef d05 As Double, ByRef d06 As Double, ByRef d07 As Double, ByRef d08 As Double, ByRef d09 As Double,
                            ByRef d10 As Double, ByRef d11 As Double, ByRef d12 As Double, ByRef d13 As Double, ByRef d14 As Double, ByRef d15 As Double, ByRef d16 As Double, ByRef d17 As Double, ByRef d18 As Double,
                            ByRef s01 As String, ByRef s02 As String, ByRef s03 As String, ByRef s04 As String)
        If getset = 0 Or getset = 2 Then
            Dim r As HostRecord = Records(no)
            ' a deleted record reads as the empty data set
            id = If(r.Deleted, 255, r.Id) : flag = r.Flag : layer = r.Layer : color = r.Color : ltype = r.Ltype : width = r.Width
            page = r.Page : ndata = r.NData : group = r.Group : undo = r.Undo : dimension = r.Dimension
            l01 = r.L(0) : l02 = r.L(1) : l03 = r.L(2) : l04 = r.L(3) : l05 = r.L(4) : l06 = r.L(5) : l07 = r.L(6) : l08 = r.L(7)
            l09 = r.L(8) : l10 = r.L(9) : l11 = r.L(10) : l12 = r.L(11) : l13 = r.L(12) : l14 = r.L(13) : l15 = r.L(14) : l16 = r.L(15)
            l17 = r.L(16) : l18 = r.L(17) : l19 = r.L(18) : l20 = r.L(19) : l21 = r.L(20) : l22 = r.L(21) : l23 = r.L(22) : l24 = r.L(23)
            d01 = r.D(0) : d02 = r.D(1) : d03 = r.D(2) : d04 = r.D(3) : d05 = r.D(4) : d06 = r.D(5) : d07 = r.D(6) : d08 = r.D(7) : d09 = r.D(8)
            d10 = r.D(9) : d11 = r.D(10) : d12 = r.D(11) : d13 = r.D(12) : d14 = r.D(13) : d15 = r.D(14) : d16 = r.D(15) : d17 = r.D(16) : d18 = r.D(17)
            s01 = r.S(0) : s02 = r.S(1) : s03 = r.S(2) : s04 = r.S(3)
        ElseIf getset = 1 Then
            Dim r As New HostRecord With {.Id = id, .Flag = flag, .Layer = layer, .Color = color, .Ltype = ltype, .Width = width, .Page = page, .NData = ndata, .Group = group, .Undo = undo, .Dimension = dimension}
            r.L = {l01, l02, l03, l04, l05, l06, l07, l08, l09, l10, l11, l12, l13, l14, l15, l16, l17, l18, l19, l20, l21, l22, l23, l24}
            r.D = {d01, d02, d03, d04, d05, d06, d07, d08, d09, d10, d11, d12, d13, d14, d15, d16, d17, d18}
            r.S = {s01, s02, s03, s04}
            no = Store(r)
        End If
    End Sub

    Private Sub GetAttribute(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
        Dim r As HostRecord = Records(n)
        id = r.Id : flag = r.Flag : layer = r.Layer : segment = r.Segment : color = r.Color : ltype = r.Ltype
        width = r.Width : page = r.Page : ndata = r.NData : group = r.Group : undo = r.Undo : dimension = r.Dimension
    End Sub

    Private Sub SetAttribute(ByRef n As Integer, ByRef id As Integer, ByRef flag As Integer, ByRef layer As Integer, ByRef segment As Integer, ByRef color As Integer, ByRef ltype As Integer, ByRef width As Integer, ByRef page As Integer, ByRef ndata As Integer, ByRef group As Integer, ByRef undo As Integer, ByRef dimension As Integer)
        Dim r As HostRecord = Records(n)
        r.Id = id : r.Flag = flag : r.Layer = layer : r.Segment = segment : r.Color = color : r.Ltype = ltype
        r.Width = width : r.Page = page : r.NData = ndata : r.Group = group : r.Undo = undo : r.Dimension = dimension
        Log($"record #{n} id={id} ndata={ndata}")
    End Sub

    Private Sub AllSelect(ByRef onOff As Short, ByRef draw As Short)
        For Each r In Records
            r.Selected = (onOff = 1) AndAlso Not r.Deleted
        Next
        Log(If(onOff = 1, "select all", "select none"))
    End Sub

    ''' <summary>AtrMode 3 is the layer; mode 0 selects the records of that value.</summary>
    Private Sub SetSelectFlagByAttrib(ByRef atrMode As Integer, ByRef atrValue As Integer, ByRef mode As Integer, ByRef draw As Integer)
        If atrMode <> 3 Then Return
        For i As Integer = 0 To Records.Count - 1
            If Records(i).Layer = atrValue AndAlso Not Records(i).Deleted Then
                Records(i).Selected = (mode = 0)
                Log($"{If(mode = 0, "select", "unselect")} #{i} (layer {atrValue})")
            End If
        Next
    End Sub

    Private Sub GetSelectedData(ByRef target As Integer, ByRef nStart As Integer, ByRef nEnd As Integer, ByRef result As Integer)
        Dim last As Integer = If(nEnd < 0, Records.Count - 1, Math.Min(nEnd, Records.Count - 1))
        result = -1
        For i As Integer = Math.Max(nStart, 0) To last
            If Records(i).Selected AndAlso Not Records(i).Deleted Then
                result = i
                Return
            End If
        Next
    End Sub

    Private Sub DeleteSelectedData(ByRef nStart As Integer)
        For i As Integer = Math.Max(nStart, 0) To Records.Count - 1
            If Records(i).Selected AndAlso Not Records(i).Deleted Then
                Records(i).Deleted = True
                Records(i).Selected = False
                Log($"delete #{i}")
            End If
        Next
    End Sub
End Class

Module Program
    ''' <summary>Starts the command as the CAD does; an argument gives another host version.</summary>
    <STAThread>
    Sub Main(args As String())
        Dim ctl As New DraOptCmd500()
        Dim host As New CadHost(ctl, If(args.Length > 0, args(0), "10,0,8,0"))
        ctl.DraInitCommand()
    End Sub
End Module
