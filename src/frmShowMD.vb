Public Class frmShowMD
    Dim strCLAUDE As String = "c:\DRAOPT.ai\CLAUDE.md"
    Dim strDRACAD As String = "c:\DRAOPT.ai\DRACAD_SKILL.md"
    ''' <summary>
    ''' The CLAUDE.md button starts checked, so its file is loaded here. ReadAllText throws if the
    ''' file is missing.
    ''' </summary>
    Private Sub frmShowMD_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RichTextBox1.Text = System.IO.File.ReadAllText(strCLAUDE)
    End Sub

    Private Sub rdoShowClaude_CheckedChanged(sender As Object, e As EventArgs) Handles rdoShowClaude.CheckedChanged
        RichTextBox1.Text = System.IO.File.ReadAllText(strCLAUDE)
    End Sub

    ''' <summary>
    ''' Checked is not tested here, so this also runs when the button is unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        RichTextBox1.Text = System.IO.File.ReadAllText(strDRACAD)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
