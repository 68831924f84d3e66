''' <summary>
''' Keeps a serializable list of line segments with a height, a filter status and a feature name.
''' AddLineSegment grows the array by one slot, stores a new segment there, increments nLineSegments
''' and returns the segment for the caller to fill in.
''' </summary>
<Serializable()> Public Class clsCADLoop
    Enum LoopStatus
        hsFILTEREDIN = 0
    End Enum

    Public Name As String
    Public zHeight As Double
    Public FilterStatus As LoopStatus
    Public AssociatedCADFeature As String
    Public LineSegments() As clsLineSegment

    Public nLineSegments As Integer = 0

    Public Function AddLineSegment() As clsLineSegment

        Dim cLineSegment As New clsLineSegment

        ReDim Preserve LineSegments(nLineSegments)
        LineSegments(nLineSegments) = cLineSegment

        nLineSegments += 1

        AddLineSegment = cLineSegment

        cLineSegment = Nothing

    End Function
End Class
