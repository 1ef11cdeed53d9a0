''' <summary>
''' コマンドのダイアログ。DraCadHttpServer を起動・停止し、受けた要求を UI スレッドで CAD へ渡す。
''' </summary>
Public Class BComDlg
    ''' <summary>
    ''' Set to True only by OK and to False only by Cancel, just before closing, so the caller can
    ''' read it after the dialog returns to learn which button ended it.
    ''' </summary>
    Public bret As Boolean
    ''' <summary>
    ''' Created once in the constructor. Every callback it receives wraps its work in Invoke, so the
    ''' calling thread waits until the UI thread has finished the CAD call.
    ''' </summary>
    Private ReadOnly _server As DraCadHttpServer

    ''' <summary>
    ''' Invoke with a Func(Of String) returns Object, so CStr turns the selected-polygon result back
    ''' into the String the server expects.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' CAD に触れるコールバックは、すべてダイアログの UI スレッドで実行する
        _server = New DraCadHttpServer(
            Sub(req) Invoke(Sub() Draw3DObject(req)),
            Sub(layer) Invoke(Sub() UserCommand.selectLayer(layer)),
            Sub(layer) Invoke(Sub() UserCommand.setLayer(layer)),
            Sub(color) Invoke(Sub() UserCommand.setColor(color)),
            Function() CStr(Invoke(New Func(Of String)(AddressOf UserCommand.ReceiveSelectedPolygon))),
            Sub() Invoke(Sub() UserCommand.deleteSelectedData()),
            Sub(message) Invoke(Sub() txtLog.AppendText(message & vbCrLf)))
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        _server.Start()
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        _server.StopServer()
    End Sub

    Private Sub BComDlg_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stops only a running server, so closing the dialog after Stop does not call StopServer a
        ' second time.
        If _server.IsRunning Then _server.StopServer()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        bret = True
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        bret = False
        Close()
    End Sub

    Private Sub btnNewLayer_Click(sender As Object, e As EventArgs) Handles btnNewLayer.Click
        UserCommand.setNewLayer()
    End Sub

    Private Sub btnShowMD_Click(sender As Object, e As EventArgs) Handles btnShowMD.Click
        Using frm As New frmShowMD()
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' The button stays disabled while the call is awaited, so a second prompt cannot start. Any
    ''' exception's message goes to the answer box, and Finally re-enables the button on both paths.
    ''' </summary>
    Private Async Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Dim prompt As String = txtPrompt.Text
        If String.IsNullOrWhiteSpace(prompt) Then Return
        btnSend.Enabled = False
        Try
            txtAnswer.Text = Await UserCommand.CallClaudeCodeAsync(prompt)
        Catch ex As Exception
            txtAnswer.Text = ex.Message
        Finally
            btnSend.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' 1 要求を 1 アンドゥ単位として描画する
    ''' </summary>
    Private Sub Draw3DObject(req As Draw3DObjectRequest)
        ' Opens one undo unit before drawing, so every object in the request is undone as one
        ' step.
        UserCommand.startServerUNDO()
        ' A non-null objects list is a batch: each entry is drawn and the request's own shape
        ' fields are ignored.
        If req.objects IsNot Nothing Then
            For Each obj In req.objects
                DrawSingle(obj)
            Next
        Else
            DrawSingle(req)
        End If
    End Sub

    Private Sub DrawSingle(obj As Draw3DObjectRequest)
        Dim kind As String = obj.type
        ' A request without a type and without points is skipped. With points, command names the
        ' kind, and it defaults to 3DPOLYGON.
        If String.IsNullOrEmpty(kind) Then
            If obj.points Is Nothing Then Return
            kind = If(String.IsNullOrEmpty(obj.command), "3DPOLYGON", obj.command)
        End If
        ' 点列は 1 つ余分な要素を持つ配列にする（閉じる点を書き込む関数があるため）
        Dim n As Integer = If(obj.points Is Nothing, 0, obj.points.Count)
        ' Dim ax(n) gives n + 1 elements, indexes 0..n. With n = 0, each array still has one
        ' element, holding 0.
        Dim ax(n) As Double, ay(n) As Double, az(n) As Double
        For i As Integer = 0 To n - 1
            ax(i) = obj.points(i)(0)
            ay(i) = obj.points(i)(1)
            az(i) = obj.points(i)(2)
        Next
        If n > 0 Then
            ' For example, 3 points fill indexes 0..2, and index 3 gets a copy of point 0.
            ax(n) = ax(0) : ay(n) = ay(0) : az(n) = az(0)
        End If
        Select Case kind
            Case "LINE"
                ' Joins consecutive points, so 4 points give 3 segments. The closing copy is not
                ' used, and one point draws nothing.
                For i As Integer = 0 To n - 2
                    UserCommand.MakeLine3D(ax(i), ay(i), az(i), ax(i + 1), ay(i + 1), az(i + 1))
                Next
            Case "3DPOLYGON"
                UserCommand.Make3DPolygon(ax, ay, az)
            Case "CUBE"
                ' The solids use only the first point as their base.
                Global.meldemex.Conv3D.Dra3DHelper.AddCube(ax(0), ay(0), az(0), obj.size(0), obj.size(1), obj.size(2), 0, 0, 0)
            Case "CYLINDER"
                Global.meldemex.Conv3D.Dra3DHelper.AddCylinder(ax(0), ay(0), az(0), obj.height, obj.radius, obj.edges, 360 / obj.edges)
            Case "CONE"
                Global.meldemex.Conv3D.Dra3DHelper.AddCone(ax(0), ay(0), az(0), obj.height, obj.radius, obj.edges, 360 / obj.edges)
            Case "SPHERE"
                Global.meldemex.Conv3D.Dra3DHelper.AddSphere(obj.mode, ax(0), ay(0), az(0), obj.radius, obj.edges)
            Case "FLOOR"
                Global.meldemex.Conv3D.Dra3DHelper.AddFloor(n, ax, ay, az, obj.height)
            Case "WALL"
                Global.meldemex.Conv3D.Dra3DHelper.AddWall(n, ax, ay, az, obj.height, obj.width, obj.closed, False)
            Case "COLUMN"
                Global.meldemex.Conv3D.Dra3DHelper.AddColumn3D(ax, ay, az)
            Case Else
                ' In a batch, objects drawn before the unknown kind stay drawn.
                Throw New ArgumentException("未対応の type です: " & kind)
        End Select
    End Sub

End Class
