''' <summary>
''' Serializable root of one board model: file header fields, units and orientation, plus arrays of
''' outlines, holes, notes, component instances and component definitions. Each Add method grows its
''' array by one with ReDim Preserve, stores a new empty object at index n, increments the matching
''' counter and returns the object for the caller to fill. GetComponentByName finds a definition by
''' package name, ignoring case. clsUDTFunc saves the whole graph with BinaryFormatter, so every
''' type reachable from here must stay serializable.
''' </summary>
<Serializable()> Public Class clsUDTDEF
    Enum IDFUnits
        iuMM = 1
        iuTHOU = 2
    End Enum
    Enum ComponentErrorStatus
        csOK = 0
        csFOOTPRINTMISSING = 1
        csOPENCONTOUR = 2
    End Enum

    Public Schema As Byte
    Public BoardFileName As String
    Public LibraryFileName As String
    Public FileType As String
    Public VersionNo As String
    Public SourceSystem As String
    Public CreationDate As String
    Public BoardFileVersion As Short
    Public BoardName As String

    ' DEF() - header from BDF and BLF files
    Public Units As IDFUnits
    ' all coordinates expressed in DEF().Units
    Public Outlines() As clsIDFOutline
    Public Holes() As clsIDFHole
    Public Notes() As clsIDFNote
    Public ComponentInstances() As clsIDFComponentInstance  'UDT94
    Public Components() As clsIDFComponent      'UDT95

    Public Orientation As Byte

    ''' <summary>
    ''' Counts kept beside the arrays by the Add methods; clsUDTFunc's removals decrement
    ''' nComponentInstances and nComponents, while its own count queries read the array bounds
    ''' instead.
    ''' </summary>
    Public nOutlines As Integer = 0
    Public nHoles As Integer = 0
    Public nNonPlatedHoles As Integer = 0
    Public nPlatedHoles As Integer = 0
    Public nNotes As Integer = 0
    Public nComponentInstances As Integer = 0
    Public nComponents As Integer = 0

    Enum ComponentType
        ctELECTRICAL = 1
        ctMECHANICAL = 2
    End Enum
    Enum Buildstatus
        bsCREATENEW = 0
        bsFROMLIBRARY = 1
        bsUPDATED = 2
        bsADDEDNEW = 3
    End Enum

    Public Function AddOutline() As clsIDFOutline

        Dim IDFOutline As New clsIDFOutline

        ReDim Preserve Outlines(nOutlines)
        Outlines(nOutlines) = IDFOutline

        nOutlines += 1

        AddOutline = IDFOutline

        IDFOutline = Nothing

    End Function
    ''' <summary>
    ''' Plated only chooses which sub-counter to bump, so nPlatedHoles plus nNonPlatedHoles equals
    ''' nHoles; it does not set PlatingStyle on the new hole.
    ''' </summary>
    Public Function AddHole(Plated As Boolean) As clsIDFHole

        Dim IDFHole As New clsIDFHole

        ReDim Preserve Holes(nHoles)
        Holes(nHoles) = IDFHole

        nHoles += 1

        If Plated Then
            nPlatedHoles += 1
        Else
            nNonPlatedHoles += 1
        End If

        AddHole = IDFHole

        IDFHole = Nothing

    End Function
    Public Function AddNote() As clsIDFNote

        Dim IDFNote As New clsIDFNote

        ReDim Preserve Notes(nNotes)
        Notes(nNotes) = IDFNote

        nNotes += 1

        AddNote = IDFNote

        IDFNote = Nothing

    End Function
    Public Function AddComponentInstance() As clsIDFComponentInstance

        Dim IDFComponentInstance As New clsIDFComponentInstance

        ReDim Preserve ComponentInstances(nComponentInstances)
        ComponentInstances(nComponentInstances) = IDFComponentInstance

        nComponentInstances += 1

        AddComponentInstance = IDFComponentInstance

        IDFComponentInstance = Nothing

    End Function
    Public Function AddComponent() As clsIDFComponent

        Dim IDFComponent As New clsIDFComponent

        ReDim Preserve Components(nComponents)
        Components(nComponents) = IDFComponent

        nComponents += 1

        AddComponent = IDFComponent

        IDFComponent = Nothing

    End Function
    ''' <summary>
    ''' Returns Nothing with Found False when nothing matches. Entries whose PackageName is Nothing
    ''' are skipped, and PackageNameIn must not be Nothing because ToUpper is called on it. Every
    ''' slot up to UBound must hold an object.
    ''' </summary>
    Public Function GetComponentByName(PackageNameIn As String, ByRef Found As Boolean) As clsIDFComponent

        Found = False
        If Components Is Nothing Then Exit Function

        For I = 0 To UBound(Me.Components)
            If Components(I).PackageName IsNot Nothing Then
                If Components(I).PackageName.ToUpper = PackageNameIn.ToUpper Then
                    GetComponentByName = Components(I)
                    Found = True
                    Exit Function
                End If
            End If
        Next

        Found = False
        Exit Function

    End Function
End Class
