' Runs a command inside a CAD host through the mObj object: InitCommand stores the host object,
' shows a modal dialog and ends the command through ExitCommand once the dialog closes. The public
' helpers create 3D lines and closed polygons, change layer, color and selection, and save undo
' data, all acting on the host's current drawing state. GetVectorObjects and
' GetSelectedVectorObjects walk the host's record list, loading each record into MpzCurrent, and
' turn lines and polylines into VectorObject lists; ReceiveSelectedPolygon returns the selected
' ones as JSON. CallClaudeCodeAsync runs an external executable, feeds it a prompt on standard
' input and returns its standard output. Helpers that call mObj need it set by InitCommand and not
' yet cleared by ExitCommand.
Imports System.Diagnostics
Imports System.Diagnostics.Eventing.Reader
Imports System.Text
Imports System.Windows

Module UserCommand
    ''' <summary>
    ''' Set by InitCommand and set to Nothing by ExitCommand, so any helper that uses it fails after
    ''' the command has ended.
    ''' </summary>
    Public mObj As DraOptCmd500
#Region "変数の定義"
    Private m_CurrentStep As Integer

    Private m_x0 As Double
    Private m_y0 As Double
    Private m_z0 As Double

    Private m_x1 As Double
    Private m_y1 As Double
    Private m_z1 As Double

    Private m_xSize As Double
    Private m_ySize As Double
    Private m_zSize As Double

    ' 交差点間隔指定 
    Private m_bInterCheck As Boolean
    Private m_Inter As Double
    'グループ設定、解除
    Private m_bGroupChange As Boolean
    ''' <summary>
    ''' Group number used by Make3DPolygon: it is either passed to VBNewGroup or used directly as
    ''' the current group, depending on m_bGroupCont.
    ''' </summary>
    Private m_Group As Integer
    Private m_bGroupCont As Boolean

    ''' <summary>
    ''' Only read to build the object_id in ReceiveSelectedPolygon; at its default of 0 the id is
    ''' "object-0".
    ''' </summary>
    Private _nBlock As Integer
#End Region

    Public Const BM_CLICK As Integer = 245
    Private m_BComDlg As BComDlg

    Public Declare Ansi Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer

    ''' <summary>
    ''' If VBSetCommandDimension(-1) returns False, or any step raises an error, control reaches
    ''' ErrorExit and the command is ended at once.
    ''' </summary>
    Public Function InitCommand(ByRef NewObj As DraOptCmd500) As Object
        On Error GoTo ErrorExit
        m_BComDlg = New BComDlg()
        mObj = NewObj
        DraOptModule.gMpz_Initialize()
        If mObj.VBSetCommandDimension(-1) Then
            getProfile()
            DialogStart()
            ' Turns the handler off before the normal exit so that a later error is not routed
            ' back to ErrorExit.
            On Error GoTo 0
            Exit Function
        End If
ErrorExit:
        On Error GoTo 0
        ExitCommand()
    End Function

    Private Function getProfile()
    End Function

    Private Function setProfile()
    End Function

    ''' <summary>
    ''' Closes the dialog, then tells the host the command is over, then drops the host reference;
    ''' the dialog has to be closed while mObj is still usable.
    ''' </summary>
    Public Function ExitCommand()
        m_BComDlg.Close()
        mObj.VBExitCommand()
        mObj = Nothing
    End Function

    ''' <summary>
    ''' Switches the host into dialog mode only for the span of the modal ShowDialog, then reports
    ''' the dialog's bret flag.
    ''' </summary>
    Private Function DraDialog() As Boolean
        mObj.VBSetDraDialog(True)
        m_BComDlg.ShowDialog()
        m_BComDlg.Hide()
        mObj.VBSetDraDialog(False)
        Return m_BComDlg.bret
    End Function

    ''' <summary>
    ''' Both branches call ExitCommand, so the command always ends after a single dialog session
    ''' whatever the dialog returns.
    ''' </summary>
    Private Function DialogStart()
        m_CurrentStep = 0
        If DraDialog() Then
            ExitCommand()
        Else
            ExitCommand()
        End If
    End Function

    ''' <summary>
    ''' Event entry points the host can call; they return without doing anything, except that
    ''' OnMouseWheel sets cont to 0.
    ''' </summary>
    Public Function GCINEnd()
    End Function

    Public Function SelectEnd(ByRef sw As Short, ByRef nSelect As Integer)
    End Function

    Public Function TransDrag()
    End Function

    Public Function FromDrawingEnd(ByRef sw As Short)
    End Function

    Public Function OnMouseButtonEvent(ByRef mID_Renamed As Integer, ByRef nFlags As Integer, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer)
    End Function

    Public Function OnMouseWheel(ByRef nFlags As Integer, ByRef zDelta As Short, ByRef pointX As Integer, ByRef pointY As Integer, ByRef cont As Integer)
        cont = 0
    End Function

    Public Function OnKeyEvent(ByRef kID As Integer, ByRef nChar As Integer, ByRef nRepCnt As Integer, ByRef nFlags As Integer, ByRef cont As Integer)
    End Function

    Public Function RestartCommand(ByRef mode As Integer)
    End Function

    '*************************************************************************************************************
    'Pro-Staf2000J  SDK関連ユーザーコマンド
    '*************************************************************************************************************
    Public Sub setNewLayer()

        '新規レイヤの追加 
        Dim nNewLayerD As Integer = mObj.VBNewLayer(1)

        'カレントレイヤの設定 
        mObj.VBSetCLayer(nNewLayerD)

    End Sub
    ''' <summary>
    ''' Saves the current data for undo first and only then advances the undo counter.
    ''' </summary>
    Public Sub startServerUNDO()
        'アンドゥ３Dデーターの退避
        mObj.VBPackData()
        ' アンドゥコマンドカウンタループ
        mObj.VBIncNumberUndo()
    End Sub

    ''' <summary>
    ''' The push and pop pair leaves the active attributes as they were before the call; the
    ''' function returns no value.
    ''' </summary>
    Public Function MakeLine3D(ByVal dx0 As Double, ByVal dy0 As Double, ByVal dz0 As Double, ByVal dx1 As Double, ByVal dy1 As Double, ByVal dz1 As Double)
        ' アクティブ属性を退避する
        mObj.VBPushActiveAtr()

        Dim nID As Integer = mObj.VBSet3DLine(dx0, dy0, dz0, dx1, dy1, dz1)
        ' DataManager の CreateDate を更新 （これを呼ばないと、ObjectList.Update時に、Addされたものを削除してしまう）
        mObj.VBSetCreateDate(nID)

        ' 描画
        mObj.VBDrawObject(nID, True)

        ' アクティブ属性を戻す
        mObj.VBPopActiveAtr()
    End Function

    ''' <summary>
    ''' The arrays are passed ByVal, but arrays are reference types, so the writes below also change
    ''' the caller's arrays.
    ''' </summary>
    Public Function Make3DPolygon(ByVal ax() As Double, ByVal ay() As Double, ByVal az() As Double)
        ' アクティブ属性を退避する
        mObj.VBPushActiveAtr()

        Dim nNewGroupID As Integer
        ' With m_bGroupCont set, a new group is requested from VBNewGroup; otherwise m_Group is
        ' used as is. A negative result leaves the current group unchanged.
        If (m_bGroupChange = True) Then
            ' 新しいグループ番号の取得
            If (m_bGroupCont = True) Then
                nNewGroupID = mObj.VBNewGroup(m_Group)
            Else
                nNewGroupID = m_Group
            End If
            'カレントグループの設定 
            If (0 <= nNewGroupID) Then
                mObj.VBSetCGroup(nNewGroupID)
            End If
        End If

        ' 3Dポリゴン集合を作る
        Dim nPoints As Integer = ax.Count
        ' Closes the polygon by overwriting the last slot with the first point, so callers must
        ' leave a spare final element: for a square, pass 5 points with corners in 0 to 3, and
        ' slot 4 becomes a copy of corner 0. Empty arrays fail here at index -1.
        ax(nPoints - 1) = ax(0)
        ay(nPoints - 1) = ay(0)
        az(nPoints - 1) = az(0)

        Dim nID As Integer = mObj.VBSet3DPoly(nPoints, ax, ay, az, 1)

        ' DataManager の CreateDate を更新 （これを呼ばないと、ObjectList.Update時に、Addされたものを削除してしまう）
        mObj.VBSetCreateDate(nID)

        ' 描画
        mObj.VBDrawObject(nID, True)

        ' Runs after VBSetCGroup, so the current group set above is restored along with the other
        ' attributes.
        mObj.VBPopActiveAtr()

        Return True
    End Function
    Public Sub selectLayer(ByVal strSelNum As String)
        mObj.VBAllSelect(False, False)
        ' Clears every selection first, so only records matching the parsed value stay selected;
        ' Integer.Parse throws on text that is not a whole number, as in setLayer and setColor.
        mObj.VBSetSelectFlagByAttrib(3, Integer.Parse(strSelNum), 0, True)
    End Sub
    Public Sub deleteSelectedData()
        mObj.VBDeleteSelectedData()
    End Sub

    Public Sub setLayer(ByVal strSelNum As String)
        mObj.VBSetCLayer(Integer.Parse(strSelNum))
    End Sub
    Public Sub setColor(ByVal strSelNum As String)
        mObj.VBSetCColor(Integer.Parse(strSelNum))
    End Sub

    ' DRACAD全データをVectorObjectリストに変換して返す
    Private Function GetVectorObjects() As List(Of VectorObject)
        ' Walks every record from 0 up to but not including VBGetiendp; each VBGetData call
        ' overwrites MpzCurrent, so values must be read before the next call.
        Dim objects As New List(Of VectorObject)()
        Dim idx As Integer = 0
        Dim iend As Integer = mObj.VBGetiendp()
        Dim nID As Integer
        Dim nNData As Integer

        While idx < iend
            mObj.VBGetData(idx)
            nID = MpzCurrent.Id

            Select Case nID
                Case OBJ_LINE, OBJ_3DLINE
                    ' 線分（2D=2, 3D=19）
                    Dim obj As New VectorObject()
                    If nID = OBJ_3DLINE Then obj.Type = "3DLINE" Else obj.Type = "LINE"
                    obj.Data.StartPoint = New Vector3D(MpzCurrent.X12, MpzCurrent.Y12, MpzCurrent.Z1)
                    obj.Data.EndPoint = New Vector3D(MpzCurrent.X22, MpzCurrent.Y22, MpzCurrent.Z2)
                    objects.Add(obj)
                    idx += 1

                Case OBJ_POLYLINE, OBJ_3DPOLY
                    ' ポリゴン（2D=10, 3D=18）
                    nNData = MpzCurrent.ndata
                    ' The loop below reloads MpzCurrent, so the header's type is saved here before
                    ' it is overwritten.
                    Dim polyID As Integer = nID
                    Dim pts As New List(Of Vector3D)()
                    ' A polyline header is followed by ndata - 1 segment records; the first
                    ' segment adds its start and end, and each later one adds its end only. With
                    ' ndata 4, records idx+1 to idx+3 give 4 points.
                    For j As Integer = 1 To nNData - 1
                        mObj.VBGetData(idx + j)
                        If j = 1 Then pts.Add(New Vector3D(MpzCurrent.X12, MpzCurrent.Y12, MpzCurrent.Z1))
                        pts.Add(New Vector3D(MpzCurrent.X22, MpzCurrent.Y22, MpzCurrent.Z2))
                    Next
                    Dim obj As New VectorObject()
                    If polyID = OBJ_3DPOLY Then obj.Type = "3DPOLYLINE" Else obj.Type = "POLYLINE"
                    obj.Data.Points = pts
                    objects.Add(obj)
                    ' Skips the header and all its segment records in one step, so segments are
                    ' never read again as lines of their own.
                    idx += nNData

                Case Else
                    ' Record kinds not handled here, such as circles or text, are skipped one
                    ' record at a time.
                    idx += 1
            End Select
        End While

        Return objects
    End Function

    ' DRACAD選択中データをVectorObjectリストに変換して返す（GetVectorObjectsと同じパターン）
    Private Function GetSelectedVectorObjects() As List(Of VectorObject)
        Dim objects As New List(Of VectorObject)()
        Dim iend As Integer = mObj.VBGetiendp()
        Dim idx As Integer = 0

        ' Jumps from one selected record to the next; a negative return from VBGetSelectedData
        ' means no selected record remains.
        Do While idx <= iend
            Dim next_id As Integer = mObj.VBGetSelectedData(idx, iend - 1)
            If next_id < 0 Then Exit Do
            idx = next_id
            mObj.VBGetData(idx)
            Dim nID As Integer = MpzCurrent.Id

            Select Case nID
                Case OBJ_LINE, OBJ_3DLINE
                    ' 線分（2D=2,3D=19）
                    Dim obj As New VectorObject()
                    If nID = OBJ_3DLINE Then obj.Type = "3DLINE" Else obj.Type = "LINE"
                    obj.Data.StartPoint = New Vector3D(MpzCurrent.X12, MpzCurrent.Y12, MpzCurrent.Z1)
                    obj.Data.EndPoint = New Vector3D(MpzCurrent.X22, MpzCurrent.Y22, MpzCurrent.Z2)
                    objects.Add(obj)
                    idx += 1

                Case OBJ_POLYLINE, OBJ_3DPOLY
                    ' ポリライン（2D=10,3D=18）
                    ' LINE/3DLINE（2,19）の集まりとして抽出
                    Dim polyID As Integer = nID
                    Dim nNData As Integer = MpzCurrent.ndata
                    Dim pts As New List(Of Vector3D)()
                    If nNData > 1 Then
                        For j As Integer = 1 To nNData - 1
                            Dim next_idx As Integer = idx + j
                            ' Unlike GetVectorObjects, reading stops at the end of the record list
                            ' even when ndata would reach past it.
                            If next_idx > iend Then Exit For
                            mObj.VBGetData(next_idx)
                            ' Only line records add points, and a polyline with fewer than 2
                            ' points is left out; a header with ndata of 1 or less moves on by one
                            ' record.
                            If MpzCurrent.Id = OBJ_LINE OrElse MpzCurrent.Id = OBJ_3DLINE Then
                                If pts.Count = 0 Then pts.Add(New Vector3D(MpzCurrent.X12, MpzCurrent.Y12, MpzCurrent.Z1))
                                pts.Add(New Vector3D(MpzCurrent.X22, MpzCurrent.Y22, MpzCurrent.Z2))
                            End If
                        Next
                        If pts.Count >= 2 Then
                            Dim obj As New VectorObject()
                            If polyID = OBJ_3DPOLY Then obj.Type = "3DPOLYLINE" Else obj.Type = "POLYLINE"
                            obj.Data.Points = pts
                            objects.Add(obj)
                        End If
                        idx += nNData
                    Else
                        idx += 1
                    End If

                Case Else
                    idx += 1
            End Select
        Loop

        Return objects
    End Function

    ' 選択中のポリゴンをJSONで返す
    Public Function ReceiveSelectedPolygon() As String
        ' レスポンスメタデータ
        Dim responseMeta As New Dictionary(Of String, Object) From {
            {"object_type", "3DObject"},
            {"object_id", "object-" & _nBlock.ToString()}
        }

        ' データ準備
        Dim objects As List(Of VectorObject) = GetSelectedVectorObjects()
        ' The object count is passed alongside the list, so the JSON reports how many lines and
        ' polylines were found.
        Dim jsonResponse As String = JsonHelper.CreateMcpResponse(objects, objects.Count, responseMeta)

        Return jsonResponse
    End Function
    ''' <summary>
    ''' Nothing in this module resets this text, so each run of the dump adds to the output of
    ''' earlier runs.
    ''' </summary>
    Private _strDump As String = ""

    Private Sub addDump(strData)
        _strDump = _strDump + strData + vbCrLf
    End Sub
    ''' <summary>
    ''' Any type not listed, such as OBJ_3DLINE or OBJ_3DPOLY, maps to an empty string.
    ''' </summary>
    Private Function getID(nID As Integer) As String
        Dim strID = ""
        Select Case nID
            Case OBJ_POINT
                strID = "OBJ_POINT"
            Case OBJ_LINE
                strID = "OBJ_LINE"
            Case OBJ_CIRCLE
                strID = "OBJ_CIRCLE"
            Case OBJ_ARC
                strID = "OBJ_ARC"
            Case OBJ_TEXT
                strID = "OBJ_TEXT"
            Case OBJ_BLOCK
                strID = "OBJ_BLOCK"
            Case OBJ_ELLIPSE
                strID = "OBJ_ELLIPSE"
            Case OBJ_EARC
                strID = "OBJ_EARC"
            Case OBJ_POLYGON
                strID = "OBJ_POLYGON"
            Case OBJ_POLYLINE
                strID = "OBJ_POLYLINE"
            Case OBJ_2DHOLE
                strID = "OBJ_2DHOLE"
            Case OBJ_EXTPOLY
                strID = "OBJ_EXTPOLY"
            Case OBJ_HATCH
                strID = "OBJ_HATCH"
        End Select

        getID = strID
    End Function
    ' 全データをテキストとして返す（デバッグ用）
    Public Function ReceiveSelectedPolygon_test() As String
        Dim nNData As Integer

        ' データ数の取得
        Dim nID As Integer
        Dim idx As Integer = 0
        Dim iend As Integer = mObj.VBGetiendp
        ' Moves on one record at a time, so polyline segment records show up as entries of their
        ' own; polyline headers print only the type name and other records print their first
        ' point.
        While idx < iend
            mObj.VBGetData(idx)
            nID = MpzCurrent.Id

            Select Case nID
                Case OBJ_POLYLINE, OBJ_3DPOLY
                    nNData = MpzCurrent.ndata
                    addDump(getID(nID))

                Case Else
                    addDump(getID(nID))
                    addDump("x:" + MpzCurrent.X12.ToString() + ",y:" + MpzCurrent.Y12.ToString + ",z:" + MpzCurrent.Z1.ToString())
            End Select
            idx += 1
        End While

        Return _strDump
    End Function
    ''' <summary>
    ''' Claude Code にプロンプトを渡して実行し、出力を返す
    ''' </summary>
    Public Async Function CallClaudeCodeAsync(prompt As String) As Task(Of String)
        ' The executable is looked for under the user profile, and a missing file raises
        ' FileNotFoundException before any process is started.
        Dim claudePath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".local", "bin", "claude.exe")
        If Not IO.File.Exists(claudePath) Then
            Throw New IO.FileNotFoundException("claude.exe が見つかりません。", claudePath)
        End If
        Dim workingDirectory As String = "C:\DRAOPT.ai"
        If Not IO.Directory.Exists(workingDirectory) Then
            Throw New IO.DirectoryNotFoundException("作業フォルダが見つかりません: " & workingDirectory)
        End If

        Dim processInfo As New ProcessStartInfo()
        processInfo.FileName = claudePath
        ' Asks for JSON output and passes a tool-name pattern to --allowedTools; the prompt itself
        ' goes in through standard input, not the arguments.
        processInfo.Arguments = "-p --output-format json --allowedTools ""mcp__dracad__*"""
        processInfo.WorkingDirectory = workingDirectory
        ' Redirecting the standard streams requires UseShellExecute to be False.
        processInfo.UseShellExecute = False
        processInfo.CreateNoWindow = True
        processInfo.RedirectStandardInput = True
        processInfo.RedirectStandardOutput = True
        processInfo.RedirectStandardError = True
        processInfo.StandardOutputEncoding = Text.Encoding.UTF8
        processInfo.StandardErrorEncoding = Text.Encoding.UTF8
        Dim output As String
        Dim errorOutput As String

        Using process As New Process()
            process.StartInfo = processInfo

            Try
                If Not process.Start() Then
                    Throw New Exception("Claude Codeを起動できませんでした。")
                End If
            Catch ex As Exception
                Throw New Exception("Claude Codeの起動に失敗しました。" & Environment.NewLine &
                                    "実行ファイル: " & claudePath & Environment.NewLine &
                                    ex.Message, ex)
            End Try

            ' Both output streams are read before the prompt is written, so a child that fills a
            ' pipe buffer cannot block the write and deadlock the two processes.
            Dim outputTask As Task(Of String) = process.StandardOutput.ReadToEndAsync()
            Dim errorTask As Task(Of String) = process.StandardError.ReadToEndAsync()

            ' BOM無しのUTF-8エンコーディングを使用
            Dim utf8NoBom As New UTF8Encoding(False)
            ' Bytes go straight to the base stream, bypassing the writer's own encoding, so the
            ' prompt reaches the child as UTF-8 with no byte-order mark in front of it.
            Dim bytes() As Byte = utf8NoBom.GetBytes(prompt & Environment.NewLine)
            Await process.StandardInput.BaseStream.WriteAsync(bytes, 0, bytes.Length)
            Await process.StandardInput.BaseStream.FlushAsync()
            ' Closing standard input marks the end of the prompt; a child that reads until end of
            ' input would otherwise wait forever.
            process.StandardInput.Close()

            Await Task.WhenAll(outputTask, errorTask)

            ' WaitForExit makes sure the process has ended, so ExitCode can be read below.
            process.WaitForExit()

            output = Await outputTask
            errorOutput = Await errorTask

            ' A nonzero exit code raises an exception that carries the error output; on success
            ' the raw standard output text is returned unchanged.
            If process.ExitCode <> 0 Then
                Throw New Exception("Claude Code実行エラー" & Environment.NewLine &
                                    "ExitCode: " & process.ExitCode.ToString() & Environment.NewLine &
                                    errorOutput)
            End If
        End Using

        Return output
    End Function
End Module
