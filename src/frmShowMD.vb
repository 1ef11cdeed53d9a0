Public Class frmShowMD
    Dim strCLAUDE As String = "c:\DRAOPT.ai\CLAUDE.md"
    Dim strDRACAD As String = "c:\DRAOPT.ai\DRACAD_SKILL.md"
    ''' <summary>
    ''' The CLAUDE.md button starts checked, so its file is loaded here. A file that is missing or
    ''' cannot be read shows the reason instead.
    ''' </summary>
    Private Sub frmShowMD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowFile(strCLAUDE)
    End Sub

    Private Sub rdoShowClaude_CheckedChanged(sender As Object, e As EventArgs) Handles rdoShowClaude.CheckedChanged
        ShowFile(strCLAUDE)
    End Sub

    ''' <summary>
    ''' Checked is not tested here, so this also runs when the button is unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ShowFile(strDRACAD)
    End Sub

    Private Sub ShowFile(path As String)
        Try
            RichTextBox1.Text = System.IO.File.ReadAllText(path)
        Catch ex As System.IO.IOException
            RichTextBox1.Text = ex.Message
        Catch ex As UnauthorizedAccessException
            RichTextBox1.Text = ex.Message
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
