Imports ai.Conv3D
Imports Newtonsoft.Json.Linq

''' <summary>The dialog's prompt to Claude Code (its stand-in) and the guide file viewer.</summary>
Public Class ClaudeAndGuideTests

    Private Shared ReadOnly Repo As String = FindRepo()
    Private Shared ReadOnly ClaudePath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".local", "bin", "claude.exe")

    Private Shared Function FindRepo() As String
        Dim d = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Each step moves to the parent folder until one holds src\aiConv3D.vbproj, which marks
        ' the repository root.
        While Not File.Exists(Path.Combine(d.FullName, "src", "aiConv3D.vbproj"))
            d = d.Parent
        End While
        Return d.FullName
    End Function

    ''' <summary>A folder in which c:\DRAOPT.ai\… resolves, as the start prepares it; it becomes the current one.</summary>
    Private Shared Sub UseRunFolder(withWorkFolder As Boolean)
        ' The flag is part of the folder name, so the run folders with and without the guide files
        ' stay apart and the False one is never given the files.
        Dim run = Path.Combine(Path.GetTempPath(), "aiConv3D-tests-" & withWorkFolder.ToString())
        If withWorkFolder Then
            Directory.CreateDirectory(Path.Combine(run, "C:", "DRAOPT.ai"))
            Directory.CreateDirectory(Path.Combine(run, "C:\DRAOPT.ai"))
            For Each f In {"CLAUDE.md", "DRACAD_SKILL.md"}
                File.Copy(Path.Combine(Repo, "src", "DRAOPT.ai", f), Path.Combine(run, "c:\DRAOPT.ai\" & f), True)
            Next
        Else
            Directory.CreateDirectory(run)
        End If
        ' This changes the current directory for the whole test process, so each test calls it
        ' first rather than relying on what an earlier test left.
        Environment.CurrentDirectory = run
    End Sub

    ''' <summary>Runs body with the stand-in at %USERPROFILE%\.local\bin\claude.exe, or with none there.</summary>
    Private Shared Sub WithClaude(present As Boolean, body As Action)
        Dim aside = ClaudePath & ".testaside"
        ' Any claude.exe already installed is moved aside so the test alone decides whether one
        ' exists; the Finally block deletes the test copy and puts the original back even if body
        ' throws.
        If File.Exists(ClaudePath) Then File.Move(ClaudePath, aside)
        Try
            If present Then
                Directory.CreateDirectory(Path.GetDirectoryName(ClaudePath))
                File.Copy(Path.Combine(Repo, "stubs", "claude", "bin", "Debug", "net48", "claude.exe"), ClaudePath)
            End If
            body()
        Finally
            If File.Exists(ClaudePath) Then File.Delete(ClaudePath)
            If File.Exists(aside) Then File.Move(aside, ClaudePath)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the prompt on the dialog's UI thread, clicks Send, then polls every 100 ms for up to 30
    ''' seconds until the answer box is non-empty. On timeout it returns the empty text.
    ''' </summary>
    Private Shared Function Ask(s As CommandSession, prompt As String) As String
        s.Ui(Sub() s.Find(Of TextBox)("txtPrompt").Text = prompt)
        s.Click("btnSend")
        Dim limit = DateTime.Now.AddSeconds(30)
        While s.Text("txtAnswer") = "" AndAlso DateTime.Now < limit
            Thread.Sleep(100)
        End While
        Return s.Text("txtAnswer")
    End Function

    <Fact>
    Public Sub SendShowsClaudeCodesJsonAnswer()
        UseRunFolder(True)
        WithClaude(True, Sub()
                             Using s As New CommandSession()
                                 Dim answer = JObject.Parse(Ask(s, "立方体を描いて"))
                                 Assert.Equal("result", answer("type").ToString())
                                 Assert.False(CBool(answer("is_error")))
                                 Assert.Contains("立方体を描いて", answer("result").ToString())
                                 ' Send must be enabled again once the answer is in.
                                 Assert.True(s.Ui(Function() s.Find(Of Button)("btnSend").Enabled))
                             End Using
                         End Sub)
    End Sub

    <Fact>
    Public Sub SendShowsWhyClaudeCodeCouldNotRun()
        UseRunFolder(True)
        WithClaude(False, Sub()
                              Using s As New CommandSession()
                                  ' an empty prompt is not sent: nothing shows, not even the missing exe
                                  s.Ui(Sub() s.Find(Of TextBox)("txtPrompt").Text = "   ")
                                  s.Click("btnSend")
                                  Assert.Equal("", s.Text("txtAnswer"))
                                  Assert.Contains("claude.exe が見つかりません", Ask(s, "hello"))
                              End Using
                          End Sub)
        ' With the exe present but no work folder, the folder message must be the one shown.
        UseRunFolder(False)
        WithClaude(True, Sub()
                             Using s As New CommandSession()
                                 Assert.Contains("作業フォルダが見つかりません", Ask(s, "hello"))
                             End Using
                         End Sub)
    End Sub

    ''' <summary>
    ''' Opens the guide viewer from the dialog, with or without the guide files, and returns what it
    ''' shows first, the first button's caption, and what it shows once the second button is chosen.
    ''' </summary>
    Private Shared Function ShowGuides(withFiles As Boolean) As String()
        UseRunFolder(withFiles)
        Using s As New CommandSession()
            ' Queued with BeginInvoke so the test thread does not wait for the click to finish and
            ' can go on to look for the viewer form.
            s.Dialog.BeginInvoke(New Action(Sub() s.Find(Of Button)("btnShowMD").PerformClick()))
            Dim viewer = CommandSession.WaitForForm(Of frmShowMD)()
            Assert.NotNull(viewer)
            Dim find = Function(name As String) viewer.Controls.Find(name, True)(0)
            ' The viewer's controls are read through Invoke on its own thread, never directly from
            ' the test thread.
            Dim shown = Function() CStr(viewer.Invoke(New Func(Of String)(Function() find("RichTextBox1").Text)))
            Dim first = shown()
            Dim caption = CStr(viewer.Invoke(New Func(Of String)(Function() find("rdoShowClaude").Text)))
            ' Choosing the second button switches the text, which is read again once the switch is
            ' done.
            viewer.Invoke(New Action(Sub() CType(find("RadioButton1"), RadioButton).Checked = True))
            Dim second = shown()
            viewer.Invoke(New Action(Sub() CType(find("btnClose"), Button).PerformClick()))
            Return {first, caption, second}
        End Using
    End Function

    <Fact>
    Public Sub GuideFilesShowInTheViewer()
        Dim shown = ShowGuides(True)
        Assert.Contains("mcp__dracad__", shown(0))
        Assert.Equal("CLAUDE.md", shown(1))
        Assert.Contains("/draw/3dobject", shown(2))
    End Sub

    <Fact>
    Public Sub MissingGuideFilesShowWhyInTheViewer()
        Dim shown = ShowGuides(False)
        ' Without the files, each view names the file it could not find instead of showing
        ' contents.
        Assert.Contains("CLAUDE.md", shown(0))
        Assert.Contains("DRACAD_SKILL.md", shown(2))
    End Sub
End Class
