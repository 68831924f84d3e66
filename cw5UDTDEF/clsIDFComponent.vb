''' <summary>
''' Groups a package's name, part number and build status with its loops and its name-value
''' properties. AddComponentLoop and AddProperty each ReDim Preserve their array to one more slot
''' and store a new object at the old count. They then increment the matching counter and return the
''' object for the caller to fill in. Each array stays Nothing until its first add.
''' </summary>
<Serializable()> Public Class clsIDFComponent
    Public PackageName As String
    Public PartNumber As String
    Public Buildstatus As clsUDTDEF.Buildstatus
    Public ComponentLoops() As clsCADLoop
    Public Properties() As clsIDFProperty

    Public nComponentLoops As Integer = 0
    Public nProperties As Integer = 0

    Public Function AddComponentLoop() As clsCADLoop

        Dim cComponentLoop As New clsCADLoop

        ReDim Preserve ComponentLoops(nComponentLoops)
        ComponentLoops(nComponentLoops) = cComponentLoop

        nComponentLoops += 1

        AddComponentLoop = cComponentLoop

        cComponentLoop = Nothing

    End Function
    Public Function AddProperty() As clsIDFProperty

        Dim cProperty As New clsIDFProperty

        ReDim Preserve Properties(nProperties)
        Properties(nProperties) = cProperty

        nProperties += 1

        AddProperty = cProperty

        cProperty = Nothing

    End Function
End Class
