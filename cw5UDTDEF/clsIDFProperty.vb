''' <summary>
''' A serializable name and value pair, both held as strings.
''' </summary>
<Serializable()> Public Class clsIDFProperty
    Public Name As String
    Public Value As String
End Class
