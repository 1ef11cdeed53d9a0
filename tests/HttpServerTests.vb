Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports CadHost
Imports Newtonsoft.Json.Linq

''' <summary>The dialog's server, started with its button, answering a real HttpClient.</summary>
Public Class HttpServerTests
    ''' <summary>
    ''' One client serves every test, aimed at the loopback server on port 5000. Test
    ''' parallelization is off for the assembly, so only one session's server listens at a time.
    ''' </summary>
    Private Shared ReadOnly Http As New HttpClient() With {.BaseAddress = New Uri("http://127.0.0.1:5000/"), .Timeout = TimeSpan.FromSeconds(30)}

    ''' <summary>
    ''' A fresh session with its server started; the caller's Using block disposes it, which clicks
    ''' Cancel if the command is still running.
    ''' </summary>
    Private Shared Function Started() As CommandSession
        Dim s As New CommandSession()
        s.Click("btnStart")
        Return s
    End Function

    Private Shared Function Post(path As String, body As String) As HttpResponseMessage
        ' .Result blocks the test thread until the reply arrives, while the server side runs on
        ' the session's UI thread.
        Return Http.PostAsync(path, New StringContent(body, Encoding.UTF8, "application/json")).Result
    End Function

    Private Shared Function Draw(body As String) As JObject
        Dim r = Post("draw/3dobject", body)
        ' The status is checked before parsing, so a failed draw shows up as a status mismatch and
        ' not as a JSON parse error.
        Assert.Equal(HttpStatusCode.OK, r.StatusCode)
        Return JObject.Parse(r.Content.ReadAsStringAsync().Result)
    End Function

    Private Shared Function Layer(n As String) As JObject
        ' The layer is passed as text so that tests can also send values that are not numbers.
        Return JObject.Parse(Http.GetStringAsync("get/layerobject?layer=" & n).Result)
    End Function

    ''' <summary>
    ''' Deleted records stay in Records with Deleted set, so only the live ones are counted. The
    ''' list is read through Ui on the session thread.
    ''' </summary>
    Private Shared Function Live(s As CommandSession) As List(Of HostRecord)
        Return s.Ui(Function() s.Host.Records.Where(Function(r) Not r.Deleted).ToList())
    End Function

    <Fact>
    Public Sub HealthIsServedAndLoggedUntilStopped()
        Using s = Started()
            Assert.Equal("OK", Http.GetStringAsync("health").Result)
            Assert.Contains("GET /health", s.Text("txtLog"))
            s.Click("btnStop")
            Assert.Contains("HTTPサーバー停止", s.Text("txtLog"))
            ' After Stop the request fails. .Result wraps the HttpRequestException in an
            ' AggregateException, hence ThrowsAny.
            Assert.ThrowsAny(Of Exception)(Function() Http.GetStringAsync("health").Result)
        End Using
    End Sub

    <Fact>
    Public Sub LineOfThreePointsGivesTwo3DLines()
        Using s = Started()
            ' Three points give two segments, 0→1 and 1→2, each an Id 19 record.
            Dim reply = Draw("{""type"":""LINE"",""points"":[[0,0,0],[1,0,0],[1,1,1]]}")
            Assert.Equal("LINE", reply("type").ToString())
            Dim recs = Live(s)
            Assert.Equal(2, recs.Count)
            Assert.All(recs, Sub(r) Assert.Equal(19, r.Id))
            ' recs(1) is the segment from (1,0,0) to (1,1,1). Its first six values run x1, y1, x2,
            ' y2, z1, z2, so they read 1, 0, 1, 1, 0, 1.
            Assert.Equal({1.0, 0.0, 1.0, 1.0, 0.0, 1.0}, recs(1).D.Take(6).ToArray())
            ' Both segments of one request form a single undo step.
            Assert.Equal(1, s.Host.UndoSteps)
        End Using
    End Sub

    <Theory>
    <InlineData("{""type"":""3DPOLYGON"",""points"":[[0,0,0],[2,0,0],[2,2,0],[0,2,0]]}")>
    <InlineData("{""points"":[[0,0,0],[2,0,0],[2,2,0],[0,2,0]]}")>
    Public Sub PolygonComesBackAsOneClosed3DPolyline(body As String)
        Using s = Started()
            Draw(body)
            Dim got = Layer("0")
            Assert.Equal(1, CInt(got("count")))
            Dim obj = got("results")(0)
            Assert.Equal("3DPOLYLINE", obj("type").ToString())
            Dim pts = obj("data")("points")
            Assert.Equal(5, pts.Count())
            Assert.Equal({2.0, 2.0, 0.0}, {CDbl(pts(2)("x")), CDbl(pts(2)("y")), CDbl(pts(2)("z"))})
            Assert.True(JToken.DeepEquals(pts(0), pts(4)))
        End Using
    End Sub

    <Theory>
    <InlineData("{""type"":""CUBE"",""points"":[[0,0,0]],""size"":[2,4,6]}", 31)>
    <InlineData("{""type"":""CYLINDER"",""points"":[[0,0,0]],""height"":3,""radius"":1,""edges"":6}", 45)>
    <InlineData("{""type"":""CONE"",""points"":[[0,0,0]],""height"":3,""radius"":1,""edges"":6}", 32)>
    <InlineData("{""type"":""SPHERE"",""points"":[[0,0,0]],""radius"":1,""edges"":6,""mode"":0}", 79)>
    <InlineData("{""type"":""SPHERE"",""points"":[[0,0,0]],""radius"":1,""edges"":6,""mode"":1}", 62)>
    <InlineData("{""type"":""FLOOR"",""points"":[[0,0,0],[4,0,0],[4,4,0],[0,4,0]],""height"":1}", 31)>
    <InlineData("{""type"":""WALL"",""points"":[[0,0,0],[4,0,0],[4,4,0]],""height"":2,""width"":0,""closed"":false}", 11)>
    <InlineData("{""type"":""COLUMN"",""points"":[[0,0,0],[1,0,0],[1,1,0],[0,1,0],[0,0,0],[0,0,3],[1,0,3],[1,1,3],[0,1,3],[0,0,3]]}", 31)>
    Public Sub ShapeIsOnePackageCountingAllItsRecords(body As String, records As Integer)
        Using s = Started()
            Draw(body)
            Dim recs = Live(s)
            ' Each shape starts with an Id 48 record whose NData counts every record of the shape,
            ' itself included. A cube, for example, makes 31 records.
            Assert.Equal(48, recs(0).Id)
            Assert.Equal(records, recs(0).NData)
            Assert.Equal(records, recs.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CubeIsCentredOnItsPointWithItsSize()
        Using s = Started()
            Draw("{""type"":""CUBE"",""points"":[[10,20,30]],""size"":[2,4,6]}")
            ' Id 19 leaves out the Id 48 header. For a cube at (10,20,30) of size (2,4,6), x spans
            ' 10±1, so 9 to 11, and z spans 30±3, so 27 to 33.
            Dim xs = Live(s).Where(Function(r) r.Id = 19).SelectMany(Function(r) {r.D(0), r.D(2)}).ToList()
            Dim zs = Live(s).Where(Function(r) r.Id = 19).SelectMany(Function(r) {r.D(4), r.D(5)}).ToList()
            Assert.Equal(9.0, xs.Min())
            Assert.Equal(11.0, xs.Max())
            Assert.Equal(27.0, zs.Min())
            Assert.Equal(33.0, zs.Max())
        End Using
    End Sub

    ''' <summary>True when a face edge runs along the line where D(i) (x for 0, y for 1) is v.</summary>
    Private Shared Function EdgeOn(s As CommandSession, i As Integer, v As Double) As Boolean
        ' Both ends of the edge have D(i) within 1e-9 of v, and the other coordinate changes by
        ' more than 1, so short cross edges of the wall's width don't count.
        Return Live(s).Any(Function(r) r.Id = 19 AndAlso Math.Abs(r.D(i) - v) < 0.000000001 AndAlso
                               Math.Abs(r.D(i + 2) - v) < 0.000000001 AndAlso Math.Abs(r.D(1 - i) - r.D(3 - i)) > 1)
    End Function

    <Fact>
    Public Sub ThickWallsAreMitredAtTheirCornersOpenOrClosed()
        Using s = Started()
            Draw("{""type"":""WALL"",""points"":[[0,0,0],[10,0,0],[10,8,0]],""height"":3,""width"":0.2,""closed"":false}")
            ' Rounding to nine places lets computed offsets match the literal decimals.
            Dim corners = Function() Live(s).Where(Function(r) r.Id = 19).Select(Function(r) (Math.Round(r.D(0), 9), Math.Round(r.D(1), 9))).ToList()
            ' Width 0.2 puts each face 0.1 off the centre line. At the corner (10,0) the mitre
            ' gives the outer point (10.1,-0.1) and the inner point (9.9,0.1).
            Assert.Contains((10.1, -0.1), corners())
            Assert.Contains((9.9, 0.1), corners())
            ' This package of 51 records comes first, so the closed wall's header is live record
            ' 51.
            Assert.Equal(51, Live(s)(0).NData)

            Draw("{""type"":""WALL"",""points"":[[20,0,0],[30,0,0],[30,8,0],[20,8,0]],""height"":3,""width"":0.2,""closed"":true}")
            Assert.Equal(81, Live(s)(51).NData)
            ' a face on each of the four sides, mitred where the ring closes at (20, 0)
            Assert.Contains((19.9, -0.1), corners())
            Assert.Contains((20.1, 0.1), corners())
            ' The closed ring has faces along y=8.1 (outer top), x=30.1 (outer right), and x=19.9
            ' and x=20.1 (outer and inner left).
            Assert.True(EdgeOn(s, 1, 8.1))
            Assert.True(EdgeOn(s, 0, 30.1))
            Assert.True(EdgeOn(s, 0, 19.9))
            Assert.True(EdgeOn(s, 0, 20.1))

            ' the last segment of an open wall ends at its last point's z
            Draw("{""type"":""WALL"",""points"":[[40,0,0],[50,0,0],[50,8,2]],""height"":3,""width"":0.2,""closed"":false}")
            ' The last point's z of 2 plus a height of 3 puts the top of the final segment at 5.
            Assert.Equal(5.0, Live(s).Where(Function(r) r.Id = 19).Max(Function(r) Math.Max(r.D(4), r.D(5))), 9)
        End Using
    End Sub

    <Fact>
    Public Sub SphereModeOtherThanZeroIsTheUpperHalf()
        Using s = Started()
            ' Centre z 5 and radius 2 with mode 1 keep every vertex between z 5 and 7.
            Draw("{""type"":""SPHERE"",""points"":[[0,0,5]],""radius"":2,""edges"":8,""mode"":1}")
            Dim zs = Live(s).Where(Function(r) r.Id = 19).SelectMany(Function(r) {r.D(4), r.D(5)}).ToList()
            Assert.Equal(5.0, zs.Min(), 9)
            Assert.Equal(7.0, zs.Max(), 9)
        End Using
    End Sub

    <Fact>
    Public Sub PackageDrawsEachObjectAsOneUndoStep()
        Using s = Started()
            ' The LINE gives one record and the CUBE gives 31, so 32 records are live. recs(1) is
            ' the cube's Id 48 header, and the whole package is one undo step.
            Dim reply = Draw("{""package_name"":""p1"",""objects"":[{""type"":""LINE"",""points"":[[0,0,0],[1,0,0]]},{""type"":""CUBE"",""points"":[[5,5,5]],""size"":[1,1,1]}]}")
            Assert.Equal("PACKAGE", reply("type").ToString())
            Assert.Equal("p1", reply("package_name").ToString())
            Assert.Equal(2, CInt(reply("count")))
            Dim recs = Live(s)
            Assert.Equal(1 + 31, recs.Count)
            Assert.Equal(48, recs(1).Id)
            Assert.Equal(1, s.Host.UndoSteps)
        End Using
    End Sub

    <Fact>
    Public Sub LayerColourSelectAndDeleteReachTheHost()
        Using s = Started()
            Draw("{""type"":""LINE"",""points"":[[0,0,0],[1,0,0]]}")
            Assert.Contains("""layer"":2", Http.GetStringAsync("set/layer?layer=2").Result)
            Assert.Contains("""color"":5", Http.GetStringAsync("set/color?color=5").Result)
            Assert.Equal(2, s.Host.CLayer)
            Assert.Equal(5, s.Host.CColor)
            Draw("{""type"":""LINE"",""points"":[[7,7,7],[8,8,8]]}")
            Dim last = Live(s).Last()
            ' Objects drawn after set/layer and set/color take the new current layer and colour.
            Assert.Equal(2, last.Layer)
            Assert.Equal(5, last.Color)

            Dim got = Layer("2")
            Assert.Equal(1, CInt(got("count")))
            Assert.Equal("3DLINE", got("results")(0)("type").ToString())
            Assert.Equal(7.0, CDbl(got("results")(0)("data")("start_point")("x")))

            ' What a web page sends (it carries Origin or Sec-Fetch-Site) is refused and changes nothing.
            Dim fromPage As New HttpRequestMessage(HttpMethod.Post, "delete/selectedobject") With {.Content = New StringContent("")}
            ' An Origin header, as a page's fetch would send, gets 403 Forbidden.
            fromPage.Headers.Add("Origin", "http://example.com")
            Assert.Equal(HttpStatusCode.Forbidden, Http.SendAsync(fromPage).Result.StatusCode)
            Dim link As New HttpRequestMessage(HttpMethod.Get, "set/layer?layer=3")
            ' A cross-site Sec-Fetch-Site header on a plain GET is refused too, so a link can't
            ' change the layer.
            link.Headers.Add("Sec-Fetch-Site", "cross-site")
            Assert.Equal(HttpStatusCode.Forbidden, Http.SendAsync(link).Result.StatusCode)
            ' Neither refused request changed the drawing or the current layer.
            Assert.Equal(2, Live(s).Count)
            Assert.Equal(2, s.Host.CLayer)

            ' The later line, on layer 2, is the one removed; the first line stays on layer 0.
            Dim del = Post("delete/selectedobject", "")
            Assert.Equal(HttpStatusCode.OK, del.StatusCode)
            Assert.Equal(1, Live(s).Count)
            Assert.Equal(0, CInt(Layer("2")("count")))
            Assert.Equal(1, CInt(Layer("0")("count")))
        End Using
    End Sub

    <Fact>
    Public Sub BadRequestsGetTheirErrorCodes()
        Using s = Started()
            ' A non-numeric layer, a negative layer and a missing colour each give 400. GET on the
            ' draw route gives 405, broken JSON and an unknown type give 500, an unknown path
            ' gives 404, and nothing gets drawn.
            Assert.Equal(HttpStatusCode.BadRequest, Http.GetAsync("get/layerobject?layer=abc").Result.StatusCode)
            Assert.Equal(HttpStatusCode.BadRequest, Http.GetAsync("set/layer?layer=-1").Result.StatusCode)
            Assert.Equal(HttpStatusCode.BadRequest, Http.GetAsync("set/color").Result.StatusCode)
            Assert.Equal(HttpStatusCode.MethodNotAllowed, Http.GetAsync("draw/3dobject").Result.StatusCode)
            Assert.Equal(HttpStatusCode.InternalServerError, Post("draw/3dobject", "{broken").StatusCode)
            Assert.Equal(HttpStatusCode.InternalServerError, Post("draw/3dobject", "{""type"":""TORUS"",""points"":[[0,0,0]]}").StatusCode)
            Assert.Contains("TORUS", s.Text("txtLog"))
            Assert.Equal(HttpStatusCode.NotFound, Http.GetAsync("nope").Result.StatusCode)
            Assert.Empty(Live(s))
        End Using
    End Sub
End Class
