''' <summary>
''' Serializable text note holding a position, text height and length, the text itself and a byte
''' filter status.
''' </summary>
<Serializable()> Public Class clsIDFNote
    Public Xpos As Double
    Public Ypos As Double
    Public Height As Double
    Public Length As Double
    Public Text As String
    Public FilterStatus As Byte

End Class
