Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports cw5IDFUDT
Imports cw5UDTDEF

''' <summary>
''' Each test builds or loads a board model, then checks the counts, lookups, edits, saving and
''' checks made on it.
''' </summary>
Public Class ModelTests

    ' A type from outside the board model, which notes when a file builds it.
    <Serializable>
    Public Class Foreign
        ''' <summary>
        ''' Built is shared, so it holds across instances and tests; it starts False, and only the
        ''' deserialization callback sets it.
        ''' </summary>
        Public Shared Built As Boolean

        <OnDeserialized>
        Private Sub Deserialized(ByVal Context As StreamingContext)
            ' This runs once a BinaryFormatter has finished building a Foreign from a stream, so
            ' Built being True means one was built.
            Built = True
        End Sub
    End Class

    ''' <summary>
    ''' Each of the Loops loops gets the same height, 1.6 unless given, and the outline is returned
    ''' so callers can set loop fields.
    ''' </summary>
    Private Shared Function AddOutline(ByVal Model As clsUDTDEF, ByVal Type As clsIDFOutline.OutlineType, ByVal Loops As Integer, Optional ByVal Height As Double = 1.6) As clsIDFOutline
        Dim Outline = Model.AddOutline()
        Outline.SetCurrentOutlineType(Type)
        For I = 1 To Loops
            Outline.AddOutlineLoop().zHeight = Height
        Next
        Return Outline
    End Function

    ''' <summary>
    ''' The CAD feature name, "feature-" plus the designator such as "feature-C1", is what the
    ''' lookups by CAD ID match.
    ''' </summary>
    Private Shared Function AddInstance(ByVal Model As clsUDTDEF, ByVal PackageName As String, ByVal RefDes As String, Optional ByVal FilterStatus As Byte = 0) As clsIDFComponentInstance
        Dim Instance = Model.AddComponentInstance()
        Instance.PackageName = PackageName
        Instance.RefDes = RefDes
        Instance.FilterStatus = FilterStatus
        Instance.AssociatedCADFeature = "feature-" & RefDes
        Return Instance
    End Function

    ' Two footprints, three placements and three outlines.
    Private Shared Function NewModel() As clsUDTFunc
        ' Only QFP44 is marked as built from the library, with a loop 2 high and two properties;
        ' C0603's one loop keeps its default height. U2 is the only placement with filter status
        ' 1. The outlines are a board with two loops, an other outline whose single loop is
        ' filtered, and an other outline with two loops.
        Dim Func As New clsUDTFunc
        Dim Model = Func.cIDFObject
        Dim Footprint = Model.AddComponent()
        Footprint.PackageName = "QFP44"
        Footprint.Buildstatus = clsUDTDEF.Buildstatus.bsFROMLIBRARY
        Footprint.AddComponentLoop().zHeight = 2
        Footprint.AddProperty().Name = "VOLTAGE"
        Footprint.AddProperty().Name = "POWER"
        Footprint = Model.AddComponent()
        Footprint.PackageName = "C0603"
        Footprint.AddComponentLoop()
        AddInstance(Model, "QFP44", "U1")
        AddInstance(Model, "QFP44", "U2", 1)
        AddInstance(Model, "C0603", "C1")
        AddOutline(Model, clsIDFOutline.OutlineType.otBOARD, 2)
        AddOutline(Model, clsIDFOutline.OutlineType.otOTHER_OUTLINE, 1).OutlineLoops(0).FilterStatus = 1
        AddOutline(Model, clsIDFOutline.OutlineType.otOTHER_OUTLINE, 2)
        Return Func
    End Function

    <Fact>
    Public Sub BuildsAndQueriesModel()
        Dim Func = NewModel()
        Dim Found As Boolean

        ' The lookup ignores case and returns the stored footprint itself.
        Assert.Same(Func.cIDFObject.Components(0), Func.cIDFObject.GetComponentByName("qfp44", Found))
        Assert.True(Found)
        Func.cIDFObject.GetComponentByName("SOT23", Found)
        Assert.False(Found)

        Assert.Equal(2, Func.GetNoComponents)
        Assert.Equal(2, Func.GetNoComponentProperties(0))
        Assert.Equal(0, Func.GetNoComponentProperties(1))
        Assert.Equal(3, Func.GetNoCptInstances)
        Assert.Equal(3, Func.GetNoOutlines)
        ' Outlines are indexed from 0, so 2 is the third outline, which has two loops.
        Assert.Equal(2, Func.GetNoLoops(2))
        Assert.Equal(2, Func.GetNoOutlinesOfType(clsIDFOutline.OutlineType.otOTHER_OUTLINE))
        ' Of the two other outlines, only the middle one has a loop with filter status 1.
        Assert.Equal(1, Func.GetNoOutlinesOfType2(clsIDFOutline.OutlineType.otOTHER_OUTLINE, 1))

        Dim ZeroHeight As Integer
        ' QFP44 is the only footprint with this status. ZeroHeight is an output that the call
        ' fills, and the empty-model test shows it is reset rather than added to.
        Assert.Equal(1, Func.GetNoComponentsOfStatus2(clsUDTDEF.Buildstatus.bsFROMLIBRARY, ZeroHeight))
        Assert.Equal(1, ZeroHeight)
        Assert.Equal(1, Func.GetNoCompInstByStatus(1))
        ' This returns a Boolean that is true when a placement of the package has that filter
        ' status: U2 for QFP44, none for C0603.
        Assert.True(Func.GetNoCompInstFiltered("QFP44", 1))
        Assert.False(Func.GetNoCompInstFiltered("C0603", 1))

        Assert.True(Func.IsComponentInUDT("C0603"))
        Assert.False(Func.IsComponentInUDT("SOT23"))
        ' The result is the zero-based index of the footprint, so C0603 gives 1.
        Assert.Equal(1, Func.GetComponentIDfromUDT("C0603", Found))
        Assert.True(Found)
        Func.GetComponentIDfromUDT("SOT23", Found)
        Assert.False(Found)
    End Sub

    <Fact>
    Public Sub CountsOfEmptyModelAreZero()
        Dim Func As New clsUDTFunc
        Dim ZeroHeight As Integer = 5

        ' An empty model gives zero for every count, including those asked for index 0.
        Assert.Equal({0, 0, 0, 0, 0}, {Func.GetNoComponents, Func.GetNoCptInstances, Func.GetNoOutlines, Func.GetNoLoops(0), Func.GetNoComponentProperties(0)})
        Assert.Equal(0, Func.GetNoComponentsOfStatus2(0, ZeroHeight))
        Assert.Equal(0, ZeroHeight)
        Dim Found As Boolean = True
        ' A failed lookup returns Nothing and sets Found to False even when it came in True.
        Assert.Null(Func.cIDFObject.GetComponentByName("QFP44", Found))
        Assert.False(Found)
    End Sub

    <Fact>
    Public Sub SavesModelToDiskAndLoadsItBack()
        Dim Saved As New clsUDTFunc
        Dim Reader As New clsIDFUDT
        Dim ErrorCode, ErrorLine As Long
        Saved.cIDFObject = Reader.IDFFiletoUDT(DataFile("board.emn"), DataFile("board.emp"), 0, ErrorCode, ErrorLine, "")
        Dim FileName = Path.Combine(NewFolder(), "board.udt")

        Assert.True(Saved.UDTtoDisk(FileName))
        Dim Loaded As New clsUDTFunc
        Dim Success As Boolean
        ' Success comes back through the second argument.
        Loaded.UDTFromDisk(FileName, Success)

        Assert.True(Success)
        ' The loaded model is a separate object graph, so its values come from the file alone.
        Assert.NotSame(Saved.cIDFObject, Loaded.cIDFObject)
        Assert.Equal("TESTBOARD", Loaded.cIDFObject.BoardName)
        Assert.Equal("CUTOUT 1", Loaded.cIDFObject.Outlines(0).OutlineLoops(1).Name)
        Assert.Equal(2, Loaded.cIDFObject.nHoles)
        Assert.Equal("REV A", Loaded.cIDFObject.Notes(0).Text)
        Assert.Equal("U1", Loaded.cIDFObject.ComponentInstances(0).RefDes)
        Assert.Equal("3.3", Loaded.cIDFObject.Components(0).Properties(0).Value)

        ' A folder beneath a file cannot exist, so the save returns False.
        Assert.False(Saved.UDTtoDisk(Path.Combine(FileName, "missing", "board.udt")))

        ' A missing file, or one that holds anything but the board model, loads nothing.
        Loaded.UDTFromDisk(Path.Combine(FileName, "missing.udt"), Success)
        Assert.False(Success)
        Dim ForeignFile = Path.Combine(Path.GetDirectoryName(FileName), "foreign.udt")
        Using Stream As New FileStream(ForeignFile, FileMode.Create)
            ' This writes a serialized stream whose root is a Foreign rather than a board model.
            Call New BinaryFormatter().Serialize(Stream, New Foreign)
        End Using
        Loaded.UDTFromDisk(ForeignFile, Success)
        Assert.False(Success)
        ' Built still being False shows that the load completed no Foreign object.
        Assert.False(Foreign.Built)
        ' A failed load keeps the model that was loaded before it.
        Assert.Equal("TESTBOARD", Loaded.cIDFObject.BoardName)
    End Sub

    <Fact>
    Public Sub EditsModel()
        Dim Func = NewModel()

        ' Removing shifts later placements down by one, so U2 becomes index 0; once only two
        ' remain, index 2 is past the end and is refused.
        Assert.True(Func.RemoveComponentInstance(0))
        Assert.Equal({"U2", "C1"}, Func.cIDFObject.ComponentInstances.Select(Function(i) i.RefDes))
        Assert.False(Func.RemoveComponentInstance(2))
        Func.RemoveComponentInstance(0)
        Assert.True(Func.RemoveComponentInstance(0))
        ' Removing the last placement leaves the array as Nothing, not empty, and adding
        ' afterwards starts the count again at one.
        Assert.Null(Func.cIDFObject.ComponentInstances)
        Func.cIDFObject.AddComponentInstance()
        Assert.Equal({1, 1}, {Func.cIDFObject.nComponentInstances, Func.GetNoCptInstances})

        ' Components work the same way: once QFP44 goes, index 1 is past the end, and a new
        ' footprint is appended after C0603.
        Assert.True(Func.RemoveComponent(0))
        Assert.Equal("C0603", Func.cIDFObject.Components.Single.PackageName)
        Assert.False(Func.RemoveComponent(1))
        Func.cIDFObject.AddComponent().PackageName = "SOT23"
        Assert.Equal({"C0603", "SOT23"}, Func.cIDFObject.Components.Select(Function(c) c.PackageName))

        Func = NewModel()
        ' C1 is found by its CAD feature name; it is the third placement, at index 2.
        Assert.True(Func.UpdateComponentInstanceStatusByID("feature-C1", 1))
        Assert.Equal(1, Func.cIDFObject.ComponentInstances(2).FilterStatus)
        Assert.False(Func.UpdateComponentInstanceStatusByID("feature-R9", 1))

        ' A board outline keeps its first loop in unless OverrideBoard.
        Dim Board = Func.cIDFObject.Outlines(0)
        Assert.True(Func.FilterOutlinesOfType(clsIDFOutline.OutlineType.otBOARD, 1))
        Assert.Equal({0, 1}, Board.OutlineLoops.Select(Function(l) CInt(l.FilterStatus)))
        Func.FilterOutlinesOfType(clsIDFOutline.OutlineType.otBOARD, 1, True)
        Assert.Equal({1, 1}, Board.OutlineLoops.Select(Function(l) CInt(l.FilterStatus)))
        ' Every outline of the type is changed, so both loops of the last one are set.
        Func.FilterOutlinesOfType(clsIDFOutline.OutlineType.otOTHER_OUTLINE, 1)
        Assert.Equal({1, 1}, Func.cIDFObject.Outlines(2).OutlineLoops.Select(Function(l) CInt(l.FilterStatus)))
    End Sub

    <Fact>
    Public Sub NamesFeaturesAndNextReferenceDesignator()
        ' The placements are R1, R12, C2, one with an empty designator, and RN4. Each listed type
        ' then gets one outline, and its loop is named "outline-" plus its position in the list.
        Dim Func As New clsUDTFunc
        Dim Model = Func.cIDFObject
        AddInstance(Model, "R0805", "R1")
        AddInstance(Model, "R0805", "R12")
        AddInstance(Model, "C0603", "C2")
        AddInstance(Model, "C0603", "")
        AddInstance(Model, "SIP8", "RN4")
        Dim Types = {clsIDFOutline.OutlineType.otBOARD, clsIDFOutline.OutlineType.otPANEL, clsIDFOutline.OutlineType.otROUTE_OUTLINE,
                     clsIDFOutline.OutlineType.otROUTE_KEEPOUT, clsIDFOutline.OutlineType.otVIA_KEEPOUT, clsIDFOutline.OutlineType.otPLACE_KEEPOUT,
                     clsIDFOutline.OutlineType.otPLACE_REGION, clsIDFOutline.OutlineType.otOTHER_OUTLINE, clsIDFOutline.OutlineType.otPLACE_OUTLINE,
                     clsIDFOutline.OutlineType.otCUTOUT}
        For I = 0 To Types.Length - 1
            AddOutline(Model, Types(I), 1).OutlineLoops(0).AssociatedCADFeature = "outline-" & I
        Next

        ' R12 is placement index 1, so its feature ID is CI1.
        Assert.Equal("CI1", Func.GetFeatureIDfromCADID("feature-R12"))
        ' An outline's feature ID is a two-letter code for its type followed by its index. Board
        ' and panel share BD, and the cutout, last in the list, gets an empty string.
        Assert.Equal({"BD0", "BD1", "RO2", "RK3", "VK4", "PK5", "PR6", "OO7", "PO8", ""},
                     Enumerable.Range(0, Types.Length).Select(Function(i) Func.GetFeatureIDfromCADID("outline-" & i)))
        Assert.Equal("", Func.GetFeatureIDfromCADID("unknown"))

        ' The next designator uses the argument's first letter in upper case, numbered one past
        ' the highest already used: R12 gives R13, C2 gives C3, and Q, which has no placements,
        ' starts at 1. The digit argument gives R13 as well.
        Assert.Equal("R13", Func.GetNextRefDes("resistor"))
        Assert.Equal("C3", Func.GetNextRefDes("C"))
        Assert.Equal("Q1", Func.GetNextRefDes("Q"))
        Assert.Equal("R13", Func.GetNextRefDes("7"))
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(4)>
    <InlineData(8)>
    <InlineData(16)>
    <InlineData(32)>
    <InlineData(64)>
    Public Sub VerifiesModelBeforeExport(ByVal ExpectedError As Integer)
        ' Each row breaks one part of an otherwise valid model and expects the matching bit in
        ' Errors: 1 version, 2 file type, 4 board name, 8 no outlines, 16 first outline not a
        ' board, 32 zero height on its first loop, 64 a placement with no designator.
        Dim Func = NewModel()
        Dim Model = Func.cIDFObject
        Model.VersionNo = "3.0"
        Model.FileType = "BOARD_FILE"
        Model.BoardName = "B"
        Select Case ExpectedError
            Case 1 : Model.VersionNo = "4.0"
            Case 2 : Model.FileType = "LIBRARY_FILE"
            Case 4 : Model.BoardName = ""
            Case 8 : Model.Outlines = Nothing
            Case 16 : Model.Outlines(0).Type = clsIDFOutline.OutlineType.otOTHER_OUTLINE
            Case 32 : Model.Outlines(0).OutlineLoops(0).zHeight = 0
            Case 64 : Model.ComponentInstances(1).RefDes = ""
        End Select
        Dim Errors As Integer = 0
        Dim NodeID As String = Nothing

        ' VerifyUDT returns True in every row, so problems show only in Errors and NodeID.
        Assert.True(Func.VerifyUDT(Errors, NodeID))

        Assert.Equal(ExpectedError, Errors)
        ' NodeID names the offending placement, the second one, in the same CI form used for
        ' feature IDs.
        If ExpectedError = 64 Then Assert.Equal("CI1", NodeID)
        If ExpectedError = 0 Then
            Assert.Equal("", NodeID)
            ' The clean model also comes out with board file version 1, orientation 1 and
            ' millimetres, none of which NewModel sets.
            Assert.Equal({1, 1}, {CInt(Model.BoardFileVersion), CInt(Model.Orientation)})
            Assert.Equal(clsUDTDEF.IDFUnits.iuMM, Model.Units)
        End If
    End Sub
End Class
