Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.IO
Imports System.Web.Script.Serialization

''' <summary>
''' HTTPサーバー（HTTP → MainFormのロジックを呼ぶ）
''' </summary>
Public Class DraCadHttpServer

    ''' <summary>
    ''' Created anew by each Start and set back to Nothing by StopServer or by a failed Start, so a
    ''' stopped server holds no listener.
    ''' </summary>
    Private _listener As HttpListener
    Private _listeningThread As Thread
    ''' <summary>
    ''' Set True only after the listener has started; with the listener's own state it forms
    ''' IsRunning, which the listen loop tests before each request.
    ''' </summary>
    Private _isRunning As Boolean = False

    ' --- 参照元（DraCADへのコールバック） ---
    Private ReadOnly _draw3DObject As Action(Of Draw3DObjectRequest)
    Private ReadOnly _selectLayer As Action(Of String)
    Private ReadOnly _setLayer As Action(Of String)
    Private ReadOnly _setColor As Action(Of String)

    ''' <summary>
    ''' Must return the complete JSON reply for /get/layerobject, because its text is sent to the
    ''' client unchanged.
    ''' </summary>
    Private ReadOnly _getSelectedObject As Func(Of String)


    ''' <summary>
    ''' Any of these delegates may be Nothing: a route whose delegate is missing throws and answers
    ''' 500, while a missing _log only silences WriteLog.
    ''' </summary>
    Private ReadOnly _deleteSelectedObject As Action
    Private ReadOnly _log As Action(Of String)

    Public Property Port As Integer = 5000

    ''' <summary>
    ''' 起動中かどうか
    ''' </summary>
    Public ReadOnly Property IsRunning As Boolean
        Get
            ' True only while the flag is set and a listener exists and is listening; StopServer
            ' clears the flag first, so the loop's next test fails even before the listener is
            ' closed.
            Return _isRunning AndAlso _listener IsNot Nothing AndAlso _listener.IsListening
        End Get
    End Property

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New(
        ByVal draw3DObject As Action(Of Draw3DObjectRequest),
        ByVal selectLayer As Action(Of String),
        ByVal setLayer As Action(Of String),
        ByVal setColor As Action(Of String),
        ByVal getSelectedObject As Func(Of String),
        ByVal deleteSelectedObject As Action,
        ByVal log As Action(Of String))

        _draw3DObject = draw3DObject
        _selectLayer = selectLayer
        _setLayer = setLayer
        _setColor = setColor

        _getSelectedObject = getSelectedObject

        _deleteSelectedObject = deleteSelectedObject
        _log = log
    End Sub

    ''' <summary>
    ''' HTTPサーバー起動
    ''' </summary>
    Public Sub Start()

        ' A second Start while listening only logs, so there is still one listener and one thread.
        If IsRunning Then
            WriteLog("HTTPサーバーは既に起動しています")
            Return
        End If

        Try
            _listener = New HttpListener()

            ' 127.0.0.1 だけで待ち受け
            Dim prefix = $"http://127.0.0.1:{Port}/"
            _listener.Prefixes.Clear()
            ' HttpListener requires the prefix to end with a slash; with this prefix every path on
            ' the port reaches HandleRequest.
            _listener.Prefixes.Add(prefix)

            ' If the port cannot be bound this throws, and the Catch below tears the listener
            ' down.
            _listener.Start()
            _isRunning = True

            WriteLog($"[{DateTime.Now:HH:mm:ss}] サーバー起動しました (127.0.0.1:{Port})")

            _listeningThread = New Thread(AddressOf ListenLoop)
            ' A background thread does not keep the process alive if the program exits without
            ' calling StopServer.
            _listeningThread.IsBackground = True
            _listeningThread.Start()

        Catch ex As Exception
            ' Resets both flag and listener so IsRunning stays False and a later Start can try
            ' again from scratch.
            _isRunning = False
            If _listener IsNot Nothing Then
                _listener.Close()
                _listener = Nothing
            End If
            WriteLog($"[{DateTime.Now:HH:mm:ss}] サーバー起動エラー: {ex.ToString()}")
        End Try
    End Sub

    ''' <summary>
    ''' HTTPサーバー停止
    ''' </summary>
    Public Sub StopServer()
        Try
            ' Cleared before the listener stops, so the loop's While test also ends it once
            ' GetContext fails.
            _isRunning = False

            If _listener IsNot Nothing Then
                If _listener.IsListening Then
                    ' Stopping aborts the pending GetContext on the listen thread, which then
                    ' leaves through one of its two silent catches.
                    _listener.Stop()
                End If
                _listener.Close()
                _listener = Nothing
            End If

            WriteLog($"[{DateTime.Now:HH:mm:ss}] HTTPサーバー停止")
        Catch ex As Exception
            WriteLog($"[{DateTime.Now:HH:mm:ss}] HTTPサーバー停止エラー: {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' リクエスト待ち受けループ
    ''' </summary>
    Private Sub ListenLoop()
        ' Requests are served one after another on this single thread, so a slow callback holds
        ' back every later request.
        While IsRunning
            Try
                Dim context As HttpListenerContext = _listener.GetContext()
                ' Handled inline on the listen thread, so every callback runs there and not on the
                ' thread that built the server.
                HandleRequest(context)

            Catch ex As HttpListenerException
                ' GetContext throws this or ObjectDisposedException once the listener is stopped
                ' or closed, so both end the loop without a log line.
                Exit While

            Catch ex As ObjectDisposedException
                Exit While

            Catch ex As Exception
                ' Any other failure is logged and the loop goes on to the next request.
                WriteLog($"[{DateTime.Now:HH:mm:ss}] HTTP内部エラー: {ex.ToString()}")
            End Try
        End While
    End Sub

    ''' <summary>
    ''' リクエスト処理
    ''' </summary>
    Private Sub HandleRequest(context As HttpListenerContext)
        Dim response = context.Response
        ' AbsolutePath drops the query string, so /set/layer?layer=3 routes as /set/layer.
        Dim path = context.Request.Url.AbsolutePath
        Dim responseBody As String = ""
        ' Each route either fills these for the shared send at the end or throws, and any
        ' exception becomes a 500 reply.
        Dim statusCode As Integer = 200

        Dim logMsg As String = $"[{DateTime.Now:HH:mm:ss}] {context.Request.HttpMethod} {path}"

        Try
            ' A browser marks what a web page sends with Origin or Sec-Fetch-Site. This server
            ' serves no page, so such a request comes from another site and may not draw, delete
            ' or set the layer or colour. curl and the MCP tools send neither, and an address the
            ' user types in the browser has Sec-Fetch-Site none.
            Dim site = context.Request.Headers("Sec-Fetch-Site")
            If context.Request.Headers("Origin") IsNot Nothing OrElse (site IsNot Nothing AndAlso site <> "none") Then
                WriteLog(logMsg & " → 403 Forbidden")
                SendResponse(response, 403, "Forbidden")
                Return
            End If

            Select Case path.ToLowerInvariant()

                Case "/health"
                    logMsg &= " → ヘルスチェック"
                    responseBody = "OK"

                Case "/draw/3dobject"
                    logMsg &= " → 3Dオブジェクト描画"
                    ' Drawing accepts POST only; any other method answers 405 before the body is
                    ' read or a callback runs.
                    If Not context.Request.HttpMethod.Equals("POST", StringComparison.OrdinalIgnoreCase) Then
                        statusCode = 405
                        responseBody = "Method Not Allowed"
                        Exit Select
                    End If

                    ' --- JSON ボディ読み込み ---
                    Dim requestBody As String
                    ' The body is decoded with the encoding the request declares.
                    Using reader As New StreamReader(context.Request.InputStream, context.Request.ContentEncoding)
                        requestBody = reader.ReadToEnd()
                    End Using

                    Dim serializer As New JavaScriptSerializer()
                    ' Malformed JSON throws here and a Nothing result is rejected just below; both
                    ' end as a 500 reply.
                    Dim req As Draw3DObjectRequest = serializer.Deserialize(Of Draw3DObjectRequest)(requestBody)
                    If req Is Nothing Then
                        Throw New ArgumentException("3DObjectのデータが指定されていません")
                    End If

                    If _draw3DObject Is Nothing Then
                        Throw New InvalidOperationException("3D描画コールバックが設定されていません")
                    End If

                    ' --- MainForm へ委譲 ---
                    _draw3DObject.Invoke(req)

                    ' --- 応答生成（PACKAGE対応） ---
                    Dim mode As String = Nothing
                    ' package_name is echoed in every mode, so the reply carries null when the
                    ' request had none.
                    Dim objName As String = req.package_name

                    Dim pointsOut As Integer = 0

                    ' The mode is picked in order: objects first, then type, then points; a body
                    ' with three objects and type LINE replies type PACKAGE, count 3, and a body
                    ' with none of the three replies type null, count 0.
                    If req.objects IsNot Nothing Then
                        ' PACKAGE（複数オブジェクト）
                        mode = "PACKAGE"
                        pointsOut = req.objects.Count
                        logMsg &= $" (package_name={req.package_name}, objects={pointsOut})"
                    ElseIf Not String.IsNullOrEmpty(req.type) Then
                        ' JSON単体
                        mode = req.type
                        pointsOut = 1
                        logMsg &= $" (type={req.type})"
                    ElseIf req.points IsNot Nothing Then
                        ' LINE 等の後方互換
                        mode = req.command
                        ' With points but no command the reply type defaults to 3DPOLYGON, and
                        ' count is the number of points.
                        If String.IsNullOrEmpty(mode) Then mode = "3DPOLYGON"
                        pointsOut = req.points.Count
                        logMsg &= $" (type={mode}, points={pointsOut})"
                    End If

                    ' Built after the callback has run, from the request fields alone, so it
                    ' reports what was asked for rather than what the callback produced.
                    responseBody = serializer.Serialize(
                        New With {
                            .status = "ok",
                            .command = "3DObject",
                            .type = mode,
                            .package_name = objName,
                            .count = pointsOut
                        }
                    )

                    ' Set here so SendResponse keeps it instead of applying its text/plain
                    ' default.
                    response.ContentType = "application/json; charset=utf-8"

                Case "/get/layerobject"
                    logMsg &= " → レイヤ選択・図形取得"

                    If Not context.Request.HttpMethod.Equals("GET", StringComparison.OrdinalIgnoreCase) Then
                        statusCode = 405
                        responseBody = "Method Not Allowed"
                        Exit Select
                    End If

                    ' A missing key gives Nothing, which the whitespace test below catches.
                    Dim layerStr = context.Request.QueryString("layer")
                    Dim v As Integer

                    ' Rejects missing, non-integer, overflowing and negative values: layer=-1,
                    ' layer=abc and layer=99999999999 answer 400, while layer=0 passes.
                    If String.IsNullOrWhiteSpace(layerStr) OrElse
                       Not Integer.TryParse(layerStr, v) OrElse
                       v < 0 Then
                        statusCode = 400
                        responseBody = "{""success"":false,""message"":""有効なlayer番号を指定してください""}"
                        Exit Select
                    End If

                    ' Both delegates are checked before either runs, so a missing getter leaves
                    ' the layer selection untouched.
                    If _selectLayer Is Nothing OrElse _getSelectedObject Is Nothing Then
                        Throw New InvalidOperationException("レイヤ選択または図形取得コールバックが設定されていません")
                    End If

                    ' --- MainForm へ委譲 ---
                    _selectLayer.Invoke(v.ToString())

                    ' --- 選択図形とレイヤ情報をJSON文字列で受け取る ---
                    responseBody = _getSelectedObject.Invoke()
                    response.ContentType = "application/json; charset=utf-8"

                Case "/delete/selectedobject"
                    logMsg &= " → 選択図形削除"

                    ' Deleting needs POST; a GET answers 405 and nothing is removed.
                    If Not context.Request.HttpMethod.Equals("POST", StringComparison.OrdinalIgnoreCase) Then
                        statusCode = 405
                        responseBody = "Method Not Allowed"
                        Exit Select
                    End If

                    If _deleteSelectedObject Is Nothing Then
                        Throw New InvalidOperationException("選択図形削除コールバックが設定されていません")
                    End If

                    ' --- MainForm へ委譲 ---
                    _deleteSelectedObject.Invoke()
                    ' The reply does not depend on what the callback removed; any normal return
                    ' answers success.
                    responseBody = "{""success"":true,""message"":""選択図形を削除しました""}"
                    response.ContentType = "application/json; charset=utf-8"

                Case "/set/layer"
                    logMsg &= " → 書き込みレイヤ設定"

                    ' Unlike delete, setting the layer or colour uses GET with a query parameter.
                    If Not context.Request.HttpMethod.Equals("GET", StringComparison.OrdinalIgnoreCase) Then
                        statusCode = 405
                        responseBody = "Method Not Allowed"
                        Exit Select
                    End If

                    Dim layerStr = context.Request.QueryString("layer")
                    Dim v As Integer

                    ' A query of layer=05 parses to 5 and reaches the delegate as the string "5",
                    ' because the parsed number is passed on rather than the raw text.
                    If String.IsNullOrWhiteSpace(layerStr) OrElse
       Not Integer.TryParse(layerStr, v) OrElse
       v < 0 Then
                        statusCode = 400
                        responseBody = "{""success"":false,""message"":""有効なlayer番号を指定してください""}"
                        Exit Select
                    End If

                    If _setLayer Is Nothing Then
                        Throw New InvalidOperationException("書き込みレイヤ設定コールバックが設定されていません")
                    End If

                    ' --- MainForm へ委譲 ---
                    _setLayer.Invoke(v.ToString())

                    ' Doubled braces give literal braces in the interpolated string, so layer=7
                    ' yields {"success":true,"layer":7,...}.
                    responseBody = $"{{""success"":true,""layer"":{v.ToString()},""message"":""書き込みレイヤを設定しました""}}"
                    response.ContentType = "application/json; charset=utf-8"

                Case "/set/color"
                    logMsg &= " → 書き込み色設定"

                    If Not context.Request.HttpMethod.Equals("GET", StringComparison.OrdinalIgnoreCase) Then
                        statusCode = 405
                        responseBody = "Method Not Allowed"
                        Exit Select
                    End If

                    Dim colorStr = context.Request.QueryString("color")
                    Dim v As Integer

                    ' The same checks as the layer routes apply, so color=2 passes and is handed
                    ' on as "2".
                    If String.IsNullOrWhiteSpace(colorStr) OrElse
       Not Integer.TryParse(colorStr, v) OrElse
       v < 0 Then
                        statusCode = 400
                        responseBody = "{""success"":false,""message"":""有効なcolor番号を指定してください""}"
                        Exit Select
                    End If

                    If _setColor Is Nothing Then
                        Throw New InvalidOperationException("書き込み色設定コールバックが設定されていません")
                    End If

                    ' --- MainForm へ委譲 ---
                    _setColor.Invoke(v.ToString())

                    responseBody = $"{{""success"":true,""color"":{v.ToString()},""message"":""書き込み色を設定しました""}}"
                    response.ContentType = "application/json; charset=utf-8"

                Case Else
                    ' Unknown paths answer 404 as plain text.
                    statusCode = 404
                    responseBody = "Not Found"
                    logMsg &= " → 404 Not Found"
            End Select

            ' Logged only on the normal path; the Catch writes its own error line instead.
            WriteLog(logMsg)
            SendResponse(response, statusCode, responseBody)

        Catch ex As Exception
            WriteLog($"[{DateTime.Now:HH:mm:ss}] HTTP処理エラー: {ex.ToString()}")
            Try
                ' Wrapped because the response may already be partly written or closed; a second
                ' failure is dropped.
                SendResponse(response, 500, "Internal Server Error")
            Catch
            End Try
        End Try
    End Sub



    ''' <summary>
    ''' レスポンス送信
    ''' </summary>
    Private Sub SendResponse(response As HttpListenerResponse, statusCode As Integer, body As String)
        response.StatusCode = statusCode

        ' Routes that set a JSON type keep it; 403, 404, 405 and 500 replies go out as UTF-8 plain
        ' text.
        If String.IsNullOrEmpty(response.ContentType) Then
            response.ContentType = "text/plain; charset=utf-8"
        End If

        ' The length is the UTF-8 byte count, not the character count: "OK" is 2 bytes, but each
        ' Japanese character in the JSON messages takes 3.
        Dim buffer = Encoding.UTF8.GetBytes(If(body, ""))
        response.ContentLength64 = buffer.Length
        response.OutputStream.Write(buffer, 0, buffer.Length)
        ' Closing the output stream completes the response, so each context must reach this
        ' exactly once.
        response.OutputStream.Close()
    End Sub

    ''' <summary>
    ''' MainForm に委譲するログ出力
    ''' </summary>
    Private Sub WriteLog(message As String)
        ' WriteLog runs on whichever thread calls it, including the listen thread, and the log
        ' delegate receives the message there.
        If _log IsNot Nothing Then
            _log.Invoke(message)
        End If
    End Sub

End Class
