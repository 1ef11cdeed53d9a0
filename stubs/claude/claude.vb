' Stand-in for the Claude Code command line (claude.exe), which needs its online service and is not
' to be had here. It takes the arguments that CallClaudeCodeAsync passes, reads the prompt from
' standard input and prints one JSON result object that carries the prompt it got.
Imports System.IO
Imports System.Web.Script.Serialization

Module Program
    Function Main(args As String()) As Integer
        Dim prompt As String = New StreamReader(Console.OpenStandardInput(), New Text.UTF8Encoding(False)).ReadToEnd().Trim()
        If prompt = "" Then
            Console.Error.WriteLine("claude (stand-in): no prompt on standard input")
            Return 1
        End If
        Dim result As New Dictionary(Of String, Object) From {
            {"type", "result"},
            {"is_error", False},
            {"result", "prompt: " & prompt}
        }
        Console.Out.Write(New JavaScriptSerializer().Serialize(result))
        Return 0
    End Function
End Module
