''' <summary>
''' Holds a pair of Double values, dx and dy, with no behaviour.
''' </summary>
Public Class Vector
    Public dx As Double
    Public dy As Double
End Class
