Imports ai.Conv3D
Imports CadHost

Public Class CommandTests

    <Theory>
    <InlineData(0, False)>
    <InlineData(1, True)>
    Public Sub CommandStartsWithDialogAndClosingItEndsIt(keepSel As Short, stillSelected As Boolean)
        Using s As New CommandSession()
            Assert.True(s.Host.DialogShown)
            s.Host.KeepSel = keepSel
            ' The record is added through Ui, so the host's record list is changed on the
            ' session's UI thread, the same thread that runs the command.
            s.Ui(Sub() s.Host.Records.Add(New HostRecord With {.Id = 19, .Selected = True}))
            s.Click("btnOK")
            ' WaitEnded waits up to 20 seconds for DraInitCommand to return on the UI thread,
            ' which shows that the OK click let the command finish.
            Assert.True(s.WaitEnded())
            Assert.True(s.Dialog.bret)
            Assert.True(s.Host.Exited)
            Assert.False(s.Host.DialogShown)
            ' With KeepSel 0 the record selected before OK ends up deselected; with KeepSel 1 it
            ' keeps its selection.
            Assert.Equal(stillSelected, s.Host.Records(0).Selected)
            ' The host writes its trace to the session's synchronized Output writer, so the exit
            ' call can be read back from there.
            Assert.Contains("DraExitCommand", s.Output.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub CancelClosesTheDialogWithBretFalse()
        Using s As New CommandSession()
            s.Click("btnCancel")
            Assert.True(s.WaitEnded())
            Assert.False(s.Dialog.bret)
            Assert.True(s.Host.Exited)
        End Using
    End Sub

    <Fact>
    Public Sub OlderHostGetsAMessageAndTheCommandEndsWithoutDialog()
        ' A version below the session default of "10,0,8,0" is given, and waitForDialog is False
        ' because the constructor would otherwise assert that a BComDlg appears.
        Using s As New CommandSession("10,0,7,9", waitForDialog:=False)
            ' The version check shows a message box; the user closes it.
            Dim box = CommandSession.WaitForForm(Of Form)()
            ' WaitForForm(Of Form) returns the first visible form of any kind, so the next line
            ' checks that it is not the command's dialog.
            Assert.NotNull(box)
            Assert.IsNotType(Of BComDlg)(box)
            ' The box is closed on its own thread through Invoke.
            box.Invoke(New Action(AddressOf box.Close))
            Assert.True(s.WaitEnded())
            Assert.True(s.Host.Exited)
            Assert.False(s.Host.DialogShown)
            ' No BComDlg was opened after the box closed.
            Assert.Empty(Application.OpenForms.OfType(Of BComDlg)())
        End Using
    End Sub

    <Fact>
    Public Sub HostCallbacksReachTheCommand()
        Using s As New CommandSession()
            s.Ui(Sub()
                     ' These are passed by reference. cont starts at 7 so the next assert shows
                     ' that the wheel handler wrote 0 into it.
                     Dim cont As Integer = 7, i As Integer, d As Double, sh As Short, str As String = ""
                     s.Ctl.DraOnMouseWheel(i, CShort(120), i, i, cont)
                     Assert.Equal(0, cont)
                     s.Ctl.DraGCINEnd(i, i, i, i, d, d, d, d, d, d, d, d, i, i, i, i, str)
                     s.Ctl.DraSelectEnd(sh, i)
                     s.Ctl.DraTransDrag(i, i, i, i, d, d, d, d, d, d, d, d, i, i, i, i, str)
                     s.Ctl.DraFromDrawingEnd(i, i, i, i, i, i, i, d, d, d, d, d, d)
                     s.Ctl.DraOnLButtonDown(i, i, i, i)
                     s.Ctl.DraOnKeyDown(i, i, i, i)
                     s.Ctl.DraRestartCommand(i)
                     s.Ctl.DraEndDialog(i)
                     s.Ctl.DraEscape()
                 End Sub)
            ' None of these callbacks ends the command, not even DraEndDialog or DraEscape.
            Assert.False(s.Host.Exited)
            ' The host's urgent exit ends the command and closes the dialog.
            s.Ui(Sub() s.Ctl.DraUrgentExit())
            Assert.True(s.Host.Exited)
        End Using
    End Sub

    <Fact>
    Public Sub NewLayerButtonMakesANewLayerCurrent()
        Using s As New CommandSession()
            ' With the current layer at 4, the button makes layer 5 current and reports it in the
            ' output.
            s.Host.CLayer = 4
            s.Click("btnNewLayer")
            Assert.Equal(5, s.Host.CLayer)
            Assert.Contains("current layer 5", s.Output.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub PartRecordReachesTheHostWithItsLayerBits()
        Using s As New CommandSession()
            s.Ui(Sub()
                     ' gMpz_Initialize runs before the fields are set, so VBAddData sends
                     ' MpzCurrent with these values.
                     DraOptModule.gMpz_Initialize()
                     DraOptModule.MpzCurrent.Id = 23
                     DraOptModule.MpzCurrent.layerbit(0) = 7
                     DraOptModule.MpzCurrent.layerbit(11) = 9
                     s.Ctl.VBAddData()
                 End Sub)
            ' VBAddData appends, so the newest host record is the one just sent.
            Dim r = s.Host.Records.Last()
            Assert.Equal(23, r.Id)
            ' layerbit index 0 lands in L(4) and index 11 in L(15), so the host record's layer
            ' slots sit four places after the module's.
            Assert.Equal(7, r.L(4))
            Assert.Equal(9, r.L(15))
        End Using
    End Sub
End Class
