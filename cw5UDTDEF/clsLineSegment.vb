''' <summary>
''' Serializable segment from (x1, y1) to (x2, y2) with an included angle.
''' </summary>
<Serializable()> Public Class clsLineSegment
    Public x1 As Double
    Public y1 As Double
    Public x2 As Double
    Public y2 As Double
    Public IncludeAngle As Double
End Class
