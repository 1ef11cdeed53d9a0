' Data types for vector geometry exchanged as JSON. A VectorObject pairs a type string with
' VectorObjectData, which holds start and end points and a point list; each point is a Vector3D
' that serializes as lowercase x, y and z.
Imports Newtonsoft.Json

Public Structure Vector3D

    <JsonProperty("x")>
    Public X As Double

    <JsonProperty("y")>
    Public Y As Double

    <JsonProperty("z")>
    Public Z As Double

    Public Sub New(x As Double, y As Double, z As Double)
        Me.X = x
        Me.Y = y
        Me.Z = z
    End Sub

    Public Overrides Function ToString() As String
        ' Shows each coordinate with two decimals, for example (1.50, 0.00, -2.00).
        Return $"({X:F2}, {Y:F2}, {Z:F2})"
    End Function

End Structure

Public Class VectorObject

    <JsonProperty("type")>
    Public Property Type As String

    <JsonProperty("data")>
    Public Property Data As VectorObjectData

    Public Sub New()
        ' Data starts non-null, but its Points list stays Nothing until it is assigned.
        Data = New VectorObjectData()
    End Sub

    Public Sub New(type As String, data As VectorObjectData)
        Me.Type = type
        Me.Data = data

    End Sub

End Class

Public Class VectorObjectData

    <JsonProperty("start_point")>
    Public Property StartPoint As Vector3D

    <JsonProperty("end_point")>
    Public Property EndPoint As Vector3D

    <JsonProperty("points")>
    Public Property Points As List(Of Vector3D)

End Class
