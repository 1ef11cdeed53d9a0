Imports ai.Conv3D
Imports Newtonsoft.Json.Linq

Public Class JsonHelperTests

    ''' <summary>
    ''' Its getter throws, so any attempt to serialise an instance fails;
    ''' McpResponseReportsASerialisationFailure relies on this.
    ''' </summary>
    Private Class Throwing
        Public ReadOnly Property Value As Integer
            Get
                Throw New InvalidOperationException("no value")
            End Get
        End Property
    End Class

    <Fact>
    Public Sub ReplyBuildersShapeTheirReplies()
        ' The dictionary comes back under "data", next to "success" and "message".
        Dim ok = JObject.Parse(JsonHelper.CreateResponse(True, New Dictionary(Of String, Object) From {{"a", 1}}, "done"))
        Assert.True(CBool(ok("success")))
        Assert.Equal(1, CInt(ok("data")("a")))
        Assert.Equal("done", ok("message").ToString())

        Dim err = JObject.Parse(JsonHelper.CreateErrorResponse("bad", "E1"))
        Assert.False(CBool(err("success")))
        Assert.Equal("E1", err("error_code").ToString())
        ' Without a code argument the key is left out altogether, so the JObject indexer returns
        ' Nothing.
        Assert.Null(JObject.Parse(JsonHelper.CreateErrorResponse("bad"))("error_code"))

        Dim success = JObject.Parse(JsonHelper.CreateSuccessResponse(New List(Of Integer) From {1, 2}, 2))
        Assert.Equal(2, CInt(success("count")))
        ' A success reply without a message argument has no "message" key.
        Assert.Null(success("message"))

        Dim failure = JObject.Parse(JsonHelper.CreateFailureResponse("bad"))
        ' A failure reply still carries an empty "results" array and a count of 0.
        Assert.Empty(failure("results"))
        Assert.Equal(0, CInt(failure("count")))
        Assert.False(CBool(failure("success")))

        ' Page 1 of size 20 with 45 items in total gives ceiling(45/20) = 3 total pages, and
        ' "count" is the three items given.
        Dim page = JObject.Parse(JsonHelper.CreatePaginatedResponse(New List(Of Integer) From {1, 2, 3}, 1, 20, 45))
        Assert.Equal(3, CInt(page("count")))
        Assert.Equal(3.0, CDbl(page("pagination")("total_pages")))
        Assert.Equal(0, CInt(JObject.Parse(JsonHelper.CreatePaginatedResponse(Enumerable.Range(1, 3), 1, 20, 3))("count")))

        Assert.Equal({"a", "b"}, JArray.Parse(JsonHelper.CreateSimpleArray(New List(Of String) From {"a", "b"})).Select(Function(t) t.ToString()))
        Dim rows As New List(Of Dictionary(Of String, Object)) From {New Dictionary(Of String, Object) From {{"k", "v"}}}
        Assert.Equal("v", JArray.Parse(JsonHelper.CreateObjectArray(rows))(0)("k").ToString())
        Assert.Equal("v", JArray.Parse(JsonHelper.ConvertListToJson(rows))(0)("k").ToString())
        Assert.Equal("v", JObject.Parse(JsonHelper.ConvertDictionaryToJson(rows(0)))("k").ToString())
        Dim withNothing As New Dictionary(Of String, Object) From {{"k", Nothing}}
        ' A Nothing value in the dictionary is written as JSON null.
        Assert.Equal(JTokenType.Null, JObject.Parse(JsonHelper.ConvertDictionaryToJson(withNothing))("k").Type)
    End Sub

    <Fact>
    Public Sub MetadataOverridesTheFixedKeysButNotTheMessage()
        ' The metadata's count and object_type replace the fixed keys. Its message doesn't, as
        ' CreateDetailedResponse keeps "given".
        Dim meta As New Dictionary(Of String, Object) From {{"count", 99}, {"message", "meta"}, {"object_type", "3DObject"}}
        Dim mcp = JObject.Parse(JsonHelper.CreateMcpResponse(New List(Of Integer) From {1}, 1, meta))
        Assert.Equal(99, CInt(mcp("count")))
        Assert.Equal("3DObject", mcp("object_type").ToString())
        Dim detailed = JObject.Parse(JsonHelper.CreateDetailedResponse(New List(Of Integer), 0, meta, "given"))
        Assert.Equal(99, CInt(detailed("count")))
        Assert.Equal("given", detailed("message").ToString())
    End Sub

    <Fact>
    Public Sub McpResponseReportsASerialisationFailure()
        ' A failing serialisation becomes a reply with success false and an "error" key, and
        ' without "results".
        Dim reply = JObject.Parse(JsonHelper.CreateMcpResponse(New Throwing(), 1))
        Assert.False(CBool(reply("success")))
        Assert.NotNull(reply("error"))
        Assert.Null(reply("results"))
    End Sub

    <Fact>
    Public Sub ParseFormatAndMinifyTakeOnlyAnObjectRoot()
        Assert.Equal("{""a"":1}", JsonHelper.MinifyJson("{ ""a"" :  1 }"))
        Assert.Contains(Environment.NewLine, JsonHelper.FormatJson("{""a"":1}"))
        Assert.Equal(1, CInt(JsonHelper.ParseJson("{""a"":1}")("a")))
        Assert.True(JsonHelper.IsValidJson("{}"))
        ' Both an array root and broken text are rejected. ParseJson keeps the cause as
        ' InnerException, and FormatJson and MinifyJson raise InvalidOperationException.
        For Each json In {"[1]", "{broken"}
            Assert.False(JsonHelper.IsValidJson(json))
            Assert.NotNull(Assert.Throws(Of InvalidOperationException)(Function() JsonHelper.ParseJson(json)).InnerException)
            Assert.Throws(Of InvalidOperationException)(Function() JsonHelper.FormatJson(json))
            Assert.Throws(Of InvalidOperationException)(Function() JsonHelper.MinifyJson(json))
        Next
    End Sub

    <Fact>
    Public Sub FilesAndObjectsRoundTripAndFailClearly()
        ' A fixed file name in the temp folder; the round trip works because Vector3D instances
        ' with equal coordinates compare equal.
        Dim file = Path.Combine(Path.GetTempPath(), "aiConv3D-json-test.json")
        JsonHelper.SaveJsonFile(file, JsonHelper.SerializeObject(New Vector3D(1, 2, 3)))
        Dim back = JsonHelper.DeserializeObject(Of Vector3D)(JsonHelper.ReadJsonFile(file))
        Assert.Equal(New Vector3D(1, 2, 3), back)
        Dim missing = Path.Combine(Path.GetTempPath(), "no-such-dir-aiConv3D", "x.json")
        ' The missing directory's DirectoryNotFoundException survives as the inner exception;
        ' saving there fails the same outer way.
        Assert.IsType(Of DirectoryNotFoundException)(Assert.Throws(Of InvalidOperationException)(Function() JsonHelper.ReadJsonFile(missing)).InnerException)
        Assert.Throws(Of InvalidOperationException)(Sub() JsonHelper.SaveJsonFile(missing, "{}"))
        Assert.Throws(Of InvalidOperationException)(Function() JsonHelper.DeserializeObject(Of Vector3D)("{broken"))
    End Sub

    <Fact>
    Public Sub VectorObjectsGoOutAsTheLayerReplySendsThem()
        ' Properties go out in snake_case, such as end_point. A line carries "points" as null,
        ' while the polyline fills its points list.
        Dim line As New VectorObject("3DLINE", New VectorObjectData With {.StartPoint = New Vector3D(1, 2, 3), .EndPoint = New Vector3D(4, 5, 6)})
        Dim poly As New VectorObject() With {.Type = "3DPOLYLINE"}
        poly.Data.Points = New List(Of Vector3D) From {New Vector3D(0, 0, 0), New Vector3D(1, 0, 0)}
        Dim reply = JObject.Parse(JsonHelper.CreateMcpResponse(New List(Of VectorObject) From {line, poly}, 2))
        Dim results = reply("results")
        Assert.Equal("3DLINE", results(0)("type").ToString())
        Assert.Equal(6.0, CDbl(results(0)("data")("end_point")("z")))
        Assert.Equal(JTokenType.Null, results(0)("data")("points").Type)
        Assert.Equal(1.0, CDbl(results(1)("data")("points")(1)("x")))
        Assert.Equal(2, CInt(reply("count")))
    End Sub
End Class
