' Builds the program's JSON response strings and wraps Newtonsoft.Json parsing, formatting,
' serialization and file I/O. Each Create*Response method writes a success flag, followed by
' either results/count or error fields. Every one of them except CreateMcpResponse produces
' indented text through a JObject; CreateMcpResponse serializes a Dictionary compactly. Dictionary
' values copied into JObjects go through ToToken. The parse, file, format and serialization
' helpers rethrow failures as InvalidOperationException, with the original exception kept as the
' inner exception.
Imports System.IO
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public NotInheritable Class JsonHelper

    ''' <summary>
    ''' The private constructor blocks instantiation, so callers use only the shared members.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Writes success, data and message in that order. Data must not be Nothing, because it goes
    ''' straight to JToken.FromObject rather than through ToToken. The message key is always
    ''' present, even when it is an empty string.
    ''' </summary>
    Public Shared Function CreateResponse(success As Boolean, data As Object, Optional message As String = "") As String
        Dim response As New JObject()
        response("success") = success
        response("data") = JToken.FromObject(data)
        response("message") = message
        Return response.ToString(Formatting.Indented)
    End Function

    ''' <summary>
    ''' Produces compact single-line JSON, unlike the indented builders. Metadata is copied after
    ''' the fixed keys, so a metadata entry named results, count or success replaces that value.
    ''' </summary>
    Public Shared Function CreateMcpResponse(results As Object, count As Integer, Optional metadata As Dictionary(Of String, Object) = Nothing) As String
        Try
            Dim response As New Dictionary(Of String, Object)
            response("results") = results
            response("count") = count
            response("success") = True

            If metadata IsNot Nothing Then
                For Each kvp In metadata
                    response(kvp.Key) = kvp.Value
                Next
            End If

            Return JsonConvert.SerializeObject(response, Formatting.None)
        Catch ex As Exception
            ' Serialization failures do not propagate. The caller gets an object with success set
            ' to false, the exception type name and its message, and no results or count keys.
            ' Debug.WriteLine only emits in debug builds.
            Diagnostics.Debug.WriteLine($"CreateMcpResponse Error: {ex.GetType().Name} : {ex.Message}")
            Dim errorResponse As New Dictionary(Of String, Object)
            errorResponse("success") = False
            errorResponse("error") = ex.GetType().Name
            errorResponse("message") = ex.Message
            Return JsonConvert.SerializeObject(errorResponse, Formatting.None)
        End Try
    End Function

    Public Shared Function CreateErrorResponse(errorMessage As String, Optional errorCode As String = "") As String
        Dim response As New JObject()
        response("success") = False
        response("error") = errorMessage
        ' When no code is given, error_code is left out entirely rather than written as an empty
        ' string.
        If Not String.IsNullOrEmpty(errorCode) Then
            response("error_code") = errorCode
        End If
        Return response.ToString(Formatting.Indented)
    End Function

    ''' <summary>
    ''' JToken.FromObject throws for Nothing, so a Nothing value is written as a JSON null.
    ''' </summary>
    Private Shared Function ToToken(value As Object) As JToken
        Return If(value Is Nothing, JValue.CreateNull(), JToken.FromObject(value))
    End Function

    Public Shared Function CreateSimpleArray(items As List(Of String)) As String
        ' JArray adds each string in the list as its own element, so a list holding a and b
        ' becomes ["a", "b"].
        Dim array As New JArray(items)
        Return array.ToString(Formatting.Indented)
    End Function

    Public Shared Function CreateObjectArray(items As List(Of Dictionary(Of String, Object))) As String
        Dim array As New JArray()
        For Each item In items
            Dim obj As New JObject()
            For Each kvp In item
                ' Routing through ToToken means a Nothing entry becomes null instead of failing
                ' the whole array.
                obj(kvp.Key) = ToToken(kvp.Value)
            Next
            array.Add(obj)
        Next
        Return array.ToString(Formatting.Indented)
    End Function

    Public Shared Function ParseJson(jsonString As String) As JObject
        Try
            ' JObject.Parse accepts only a JSON object at the root, so an array such as [1,2] also
            ' fails here and is rethrown with the parser's exception kept as the inner exception.
            Return JObject.Parse(jsonString)
        Catch ex As Exception
            Throw New InvalidOperationException($"JSON解析エラー: {ex.Message}", ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the raw text without parsing it; pass the result to ParseJson to get a JObject.
    ''' </summary>
    Public Shared Function ReadJsonFile(filePath As String) As String
        Try
            Return File.ReadAllText(filePath)
        Catch ex As Exception
            Throw New InvalidOperationException($"ファイル読み込みエラー: {ex.Message}", ex)
        End Try
    End Function

    Public Shared Sub SaveJsonFile(filePath As String, jsonString As String)
        Try
            ' WriteAllText overwrites any existing file and does not check that jsonString is
            ' valid JSON.
            File.WriteAllText(filePath, jsonString)
        Catch ex As Exception
            Throw New InvalidOperationException($"ファイル保存エラー: {ex.Message}", ex)
        End Try
    End Sub

    Public Shared Function SerializeObject(obj As Object) As String
        Try
            Return JsonConvert.SerializeObject(obj, Formatting.Indented)
        Catch ex As Exception
            Throw New InvalidOperationException($"シリアライズエラー: {ex.Message}", ex)
        End Try
    End Function

    Public Shared Function DeserializeObject(Of T)(jsonString As String) As T
        Try
            ' A JSON literal null yields Nothing, or the default value when T is a value type,
            ' rather than an exception.
            Return JsonConvert.DeserializeObject(Of T)(jsonString)
        Catch ex As Exception
            Throw New InvalidOperationException($"デシリアライズエラー: {ex.Message}", ex)
        End Try
    End Function

    Public Shared Function ConvertDictionaryToJson(data As Dictionary(Of String, Object)) As String
        Dim jsonObj As New JObject()
        For Each kvp In data
            jsonObj(kvp.Key) = ToToken(kvp.Value)
        Next
        Return jsonObj.ToString(Formatting.Indented)
    End Function

    Public Shared Function ConvertListToJson(dataList As List(Of Dictionary(Of String, Object))) As String
        Dim jsonArray As New JArray()
        For Each dataDict In dataList
            Dim jsonObj As New JObject()
            For Each kvp In dataDict
                jsonObj(kvp.Key) = ToToken(kvp.Value)
            Next
            jsonArray.Add(jsonObj)
        Next
        Return jsonArray.ToString(Formatting.Indented)
    End Function

    Public Shared Function CreateSuccessResponse(results As Object, count As Integer, Optional message As String = "") As String
        Dim response As New JObject()
        ' Results must not be Nothing here, because FromObject is called directly.
        response("results") = JToken.FromObject(results)
        response("count") = count
        response("success") = True

        ' An empty or Nothing message leaves the key out entirely.
        If Not String.IsNullOrEmpty(message) Then
            response("message") = message
        End If

        Return response.ToString(Formatting.Indented)
    End Function

    Public Shared Function CreateFailureResponse(errorMessage As String, Optional errorCode As String = "") As String
        Dim response As New JObject()
        ' Results and count are filled with an empty array and zero, so failure output has the
        ' same keys as CreateSuccessResponse.
        response("results") = New JArray()
        response("count") = 0
        response("success") = False
        response("error") = errorMessage

        If Not String.IsNullOrEmpty(errorCode) Then
            response("error_code") = errorCode
        End If

        Return response.ToString(Formatting.Indented)
    End Function

    Public Shared Function CreatePaginatedResponse(results As Object, page As Integer, pageSize As Integer, totalCount As Integer) As String
        Dim response As New JObject()
        response("results") = JToken.FromObject(results)

        Dim itemCount As Integer = 0
        ' Count reflects only the items on this page, and only when results implements
        ' ICollection. A lazy IEnumerable, for example, reports 0 even though it serializes items.
        If TypeOf results Is System.Collections.ICollection Then
            itemCount = DirectCast(results, System.Collections.ICollection).Count
        End If
        response("count") = itemCount
        response("success") = True

        Dim paginationInfo As New JObject()
        paginationInfo("page") = page
        paginationInfo("page_size") = pageSize
        paginationInfo("total_count") = totalCount
        ' VB's / operator divides as Double, so Math.Ceiling rounds a partial page up: totalCount
        ' 25 with pageSize 10 gives 2.5, which is stored as 3.0. A pageSize of 0 does not throw;
        ' it yields infinity, or NaN when totalCount is also 0.
        paginationInfo("total_pages") = Math.Ceiling(totalCount / pageSize)

        response("pagination") = paginationInfo

        Return response.ToString(Formatting.Indented)
    End Function

    Public Shared Function CreateDetailedResponse(results As Object, count As Integer, metadata As Dictionary(Of String, Object), Optional message As String = "") As String
        Dim response As New JObject()
        response("results") = JToken.FromObject(results)
        response("count") = count
        response("success") = True

        If metadata IsNot Nothing Then
            For Each kvp In metadata
                ' Metadata goes through ToToken and is applied after the fixed keys, so it can
                ' overwrite results, count or success. A non-empty message is applied last and
                ' replaces any metadata message entry.
                response(kvp.Key) = ToToken(kvp.Value)
            Next
        End If

        If Not String.IsNullOrEmpty(message) Then
            response("message") = message
        End If

        Return response.ToString(Formatting.Indented)
    End Function

    Public Shared Function IsValidJson(jsonString As String) As Boolean
        Try
            ' Checks only for a root JSON object. Valid arrays or scalars return False, and so do
            ' Nothing and empty input.
            JObject.Parse(jsonString)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function FormatJson(jsonString As String) As String
        Try
            ' Because the text round-trips through JObject, only object roots are accepted and the
            ' original spacing is discarded.
            Dim obj As JObject = JObject.Parse(jsonString)
            Return obj.ToString(Formatting.Indented)
        Catch ex As Exception
            Throw New InvalidOperationException($"JSON整形エラー: {ex.Message}", ex)
        End Try
    End Function

    Public Shared Function MinifyJson(jsonString As String) As String
        Try
            Dim obj As JObject = JObject.Parse(jsonString)
            ' Formatting.None removes all whitespace between tokens.
            Return obj.ToString(Formatting.None)
        Catch ex As Exception
            Throw New InvalidOperationException($"JSON最小化エラー: {ex.Message}", ex)
        End Try
    End Function

End Class
