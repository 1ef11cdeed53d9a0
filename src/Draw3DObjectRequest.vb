''' <summary>
''' POST /draw/3dobject のボディ（JavaScriptSerializer で読む）
''' </summary>
Public Class Draw3DObjectRequest
    Public Property package_name As String
    Public Property objects As List(Of Draw3DObjectRequest)
    Public Property type As String
    Public Property command As String
    ' [[x, y, z], ...]
    Public Property points As List(Of Double())
    ' CUBE: [x, y, z]
    Public Property size As Double()
    Public Property height As Double
    Public Property radius As Double
    Public Property edges As Integer
    ' SPHERE: 0 = 全球、それ以外 = 上半球
    Public Property mode As Integer
    Public Property width As Double
    Public Property closed As Boolean
End Class
