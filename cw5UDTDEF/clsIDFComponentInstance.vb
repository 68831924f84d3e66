''' <summary>
''' Records one placement of a package: reference designator, x, y and z position, rotation, side,
''' owner and filter status. The InstanceOwner values run from 1 to 4.
''' </summary>
<Serializable()> Public Class clsIDFComponentInstance
    Enum InstanceOwner
        MCAD = 1
        ECAD = 2
        Unknown = 3
        PLACED = 4
    End Enum

    Public PackageName As String
    Public PartNumber As String
    Public RefDes As String
    Public Xpos As Double
    Public Ypos As Double
    Public Zpos As Double
    Public Rotation As Double
    Public OnTop As Boolean
    Public Status As InstanceOwner
    Public FilterStatus As Byte
    Public AssociatedCADFeature As String
End Class
