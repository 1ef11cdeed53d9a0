Imports Newtonsoft.Json
Imports Microsoft.CSharp
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms
Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl


End Class
