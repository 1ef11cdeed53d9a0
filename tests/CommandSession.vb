Imports ai.Conv3D
Imports CadHost

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the command as the CAD does (DraInitCommand over the stand-in host) on a UI thread of its
''' own, waits for the dialog and drives it through its controls.
''' </summary>
Public NotInheritable Class CommandSession
    Implements IDisposable

    Public Host As CadHost.CadHost
    Public Ctl As DraOptCmd500
    Public Dialog As BComDlg
    Public ReadOnly Output As New StringWriter()
    ''' <summary>What DraInitCommand threw back to the host, if anything.</summary>
    Public Failure As Exception
    Private ReadOnly _ended As New ManualResetEventSlim()

    ' Every session runs on this one UI thread: WinForms under Mono posts await continuations to
    ' the thread that created the first control.
    Private Shared ReadOnly Work As New Concurrent.BlockingCollection(Of Action)()
    Private Shared ReadOnly UiThread As Thread = StartUiThread()

    Private Shared Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each job In Work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Public Sub New(Optional version As String = "10,0,8,0", Optional waitForDialog As Boolean = True)
        Dim ready As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         Ctl = New DraOptCmd500()
                         Host = New CadHost.CadHost(Ctl, version) With {.Out = TextWriter.Synchronized(Output)}
                         ready.Set()
                         Ctl.DraInitCommand()
                     Catch ex As Exception
                         Failure = ex
                     Finally
                         _ended.Set()
                     End Try
                 End Sub)
        ready.Wait()
        If waitForDialog Then
            Dialog = WaitForForm(Of BComDlg)()
            Assert.NotNull(Dialog)
        End If
    End Sub

    Public Shared Function WaitForForm(Of T As Form)(Optional seconds As Integer = 20) As T
        Dim limit = DateTime.Now.AddSeconds(seconds)
        While DateTime.Now < limit
            Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
            ' Shown twice in a row: under Mono a form may still recreate its handle while it opens.
            If f IsNot Nothing AndAlso f.IsHandleCreated AndAlso f.Visible Then
                Thread.Sleep(200)
                If f.IsHandleCreated AndAlso f.Visible Then Return f
            End If
            Thread.Sleep(50)
        End While
        Return Nothing
    End Function

    Public Function WaitEnded(Optional seconds As Integer = 20) As Boolean
        Return _ended.Wait(seconds * 1000)
    End Function

    Public Function Ui(Of TResult)(f As Func(Of TResult)) As TResult
        Return CType(Dialog.Invoke(f), TResult)
    End Function

    Public Sub Ui(a As Action)
        Dialog.Invoke(a)
    End Sub

    Public Function Find(Of TControl As Control)(name As String) As TControl
        Return CType(Dialog.Controls.Find(name, True)(0), TControl)
    End Function

    Public Sub Click(name As String)
        Ui(Sub() Find(Of Button)(name).PerformClick())
    End Sub

    Public Function Text(name As String) As String
        Return Ui(Function() Find(Of Control)(name).Text)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _ended.IsSet AndAlso Dialog IsNot Nothing AndAlso Not Dialog.IsDisposed Then
            Try
                Dialog.BeginInvoke(New Action(Sub() Find(Of Button)("btnCancel").PerformClick()))
            Catch ex As InvalidOperationException
            End Try
        End If
        WaitEnded()
    End Sub
End Class
