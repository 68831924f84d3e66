Imports cw5IDFUDT
Imports cw5UDTDEF

''' <summary>
''' Each test reads board and library files into the board model and checks the values, units and
''' error codes that come back.
''' </summary>
Public Class IDFReadTests
    Private Reader As New clsIDFUDT
    Private ErrorCode As Long
    Private ErrorLine As Long
    Private ErrorStr As String = ""

    ''' <summary>
    ''' Every test reads through this one reader, so each call overwrites ErrorCode, ErrorLine and
    ''' ErrorStr, and the asserts after it check that read only. A HeightIn of 0 keeps the thickness
    ''' from the file, while 2.0 replaces it in the thou test.
    ''' </summary>
    Private Function Read(ByVal BoardFile As String, ByVal LibraryFile As String, Optional ByVal HeightIn As Double = 0) As clsUDTDEF
        Return Reader.IDFFiletoUDT(BoardFile, LibraryFile, HeightIn, ErrorCode, ErrorLine, ErrorStr)
    End Function

    <Fact>
    Public Sub ReadsBoardAndLibraryInMillimetres()
        ' The board and library files under data/ are in millimetres, so values come back
        ' unscaled, except for the one footprint written in thou.
        Dim Board = Read(DataFile("board.emn"), DataFile("board.emp"))

        Assert.Equal(0, ErrorCode)
        Assert.Equal("BOARD_FILE", Board.FileType)
        Assert.Equal("3.0", Board.VersionNo)
        Assert.Equal("Test Exporter", Board.SourceSystem)
        Assert.Equal("2026/12/15.10:00:00", Board.CreationDate)
        Assert.Equal(1, Board.BoardFileVersion)
        Assert.Equal("TESTBOARD", Board.BoardName)
        Assert.Equal(clsUDTDEF.IDFUnits.iuMM, Board.Units)

        Dim Outline = Board.Outlines(0)
        Assert.Equal(1, Board.nOutlines)
        Assert.Equal(clsIDFOutline.OutlineType.otBOARD, Outline.Type)
        Assert.Equal(clsIDFOutline.OutlineOwner.oMCAD, Outline.Owner)
        Assert.Equal(2, Outline.nOutlineLoops)
        Assert.Equal("BOARD", Outline.OutlineLoops(0).Name)
        Assert.Equal(1.6, Outline.OutlineLoops(0).zHeight)
        Assert.Equal(5, Outline.OutlineLoops(0).nLineSegments)
        ' Index 3 is the fourth segment of the outer loop, and its include angle of 90 marks it as
        ' an arc from (10, 30) to (0, 20).
        Dim ArcSegment = Outline.OutlineLoops(0).LineSegments(3)
        Assert.Equal({10.0, 30.0, 0.0, 20.0, 90.0}, {ArcSegment.x1, ArcSegment.y1, ArcSegment.x2, ArcSegment.y2, ArcSegment.IncludeAngle})
        Assert.Equal("CUTOUT 1", Outline.OutlineLoops(1).Name)
        Assert.Equal(3, Outline.OutlineLoops(1).nLineSegments)

        ' The order here is total, non-plated, plated, so both holes are non-plated; the thou test
        ' lists plated before non-plated.
        Assert.Equal({2, 2, 0}, {Board.nHoles, Board.nNonPlatedHoles, Board.nPlatedHoles})
        Assert.Equal(clsIDFHole.HoleCategory.hcBOARDNONPLATED, Board.Holes(0).PlatingStyle)
        Assert.Equal({3.0, 5.0, 5.0}, {Board.Holes(0).Diameter, Board.Holes(0).Xpos, Board.Holes(0).Ypos})
        Assert.Equal("MTG", Board.Holes(0).Type)
        ' A hole line without the optional fields takes the defaults.
        Assert.Equal({"BOARD", "OTHER"}, {Board.Holes(1).AssociatedPart, Board.Holes(1).Type})
        Assert.Equal(clsIDFHole.HoleOwner.oUNOWNED, Board.Holes(1).Owner)

        Assert.Equal(1, Board.nNotes)
        Assert.Equal("REV A", Board.Notes(0).Text)
        Assert.Equal({10.0, 2.0, 1.5, 20.0}, {Board.Notes(0).Xpos, Board.Notes(0).Ypos, Board.Notes(0).Height, Board.Notes(0).Length})

        Assert.Equal(2, Board.nComponentInstances)
        Dim Top = Board.ComponentInstances(0)
        Assert.Equal({"QFP44", "MCU 44", "U1"}, {Top.PackageName, Top.PartNumber, Top.RefDes})
        Assert.Equal({30.0, 20.0, 45.0}, {Top.Xpos, Top.Ypos, Top.Rotation})
        Assert.Equal(2.1, Top.Zpos, 9)
        Assert.True(Top.OnTop)
        Assert.Equal(clsIDFComponentInstance.InstanceOwner.PLACED, Top.Status)
        Dim Bottom = Board.ComponentInstances(1)
        ' Zpos values are compared to nine decimal places because they are computed in floating
        ' point; the bottom placement sits below zero.
        Assert.Equal(-0.2, Bottom.Zpos, 9)
        Assert.False(Bottom.OnTop)
        Assert.Equal(clsIDFComponentInstance.InstanceOwner.ECAD, Bottom.Status)

        ' Both footprints come from board.emp, and GetComponentByName sets Found as well as
        ' returning the match.
        Assert.Equal(2, Board.nComponents)
        Dim Found As Boolean
        Dim Footprint = Board.GetComponentByName("QFP44", Found)
        Assert.True(Found)
        Assert.Equal("MCU 44", Footprint.PartNumber)
        Assert.Equal(2.0, Footprint.ComponentLoops(0).zHeight)
        Assert.Equal({"VOLTAGE", "3.3"}, {Footprint.Properties(0).Name, Footprint.Properties(0).Value})
        ' Each footprint holds its own segments only, not the next section's.
        Assert.Equal(4, Footprint.ComponentLoops(0).nLineSegments)
        Footprint = Board.GetComponentByName("C0603", Found)
        ' This footprint's library entry is in thou, so its height of 35 thou becomes 35 × 0.0254
        ' = 0.889 mm and its first x of -30 thou becomes -0.762 mm.
        Assert.Equal(35 * 0.0254, Footprint.ComponentLoops(0).zHeight, 9)
        Assert.Equal(-30 * 0.0254, Footprint.ComponentLoops(0).LineSegments(0).x1, 9)
        Assert.Equal(4, Footprint.ComponentLoops(0).nLineSegments)
    End Sub

    <Fact>
    Public Sub ReadsThouBoardsAsMillimetres()
        Dim Folder = NewFolder()
        ' A version 2.0 panel file in thou with an empty quoted board name, an outline 62 thou
        ' thick with four points and so three segments, one plated and one non-plated hole, and
        ' two placements, the second without a reference designator.
        Dim BoardFile = WriteFile(Folder, "thou.emn",
            ".HEADER", "PANEL_FILE 2.0 ""Old Exporter"" 1999/01/01.00:00:00 2", """"" THOU", ".END_HEADER",
            ".PANEL_OUTLINE", "62", "0 0 0 0", "0 1000 0 0", "0 1000 500 0", "0 0 0 0", ".END_PANEL_OUTLINE",
            ".DRILLED_HOLES", "40 100 100 PTH J1 PIN ECAD", "125 900 400 NPTH BOARD TOOL MCAD", ".END_DRILLED_HOLES",
            ".PLACEMENT", "SOT23 BC847 Q1", "500 250 90 TOP MCAD", "SOT23 BC847", "600 300 0 BOTTOM UNPLACED", ".END_PLACEMENT")

        Dim Board = Read(BoardFile, "")

        ' An empty library name only sets the warning wrcNOLIBRARYFILE, and the board is still
        ' returned and filled.
        Assert.Equal(clsIDFUDT.ErrorReturnCodes.wrcNOLIBRARYFILE, CType(ErrorCode, clsIDFUDT.ErrorReturnCodes))
        Assert.Equal(clsUDTDEF.IDFUnits.iuTHOU, Board.Units)
        ' An empty board name is replaced by the file name.
        Assert.EndsWith("thou.emn", Board.BoardName)
        Assert.Equal(clsIDFOutline.OutlineType.otPANEL, Board.Outlines(0).Type)
        Assert.Equal(clsIDFOutline.OutlineOwner.oECAD, Board.Outlines(0).Owner)
        Assert.Equal("PANEL", Board.Outlines(0).OutlineLoops(0).Name)
        ' 62 thou × 0.0254 gives 1.5748 mm, and the x of 1000 thou gives 25.4 mm.
        Assert.Equal(1.5748, Board.Outlines(0).OutlineLoops(0).zHeight, 9)
        Assert.Equal(25.4, Board.Outlines(0).OutlineLoops(0).LineSegments(0).x2, 9)

        Assert.Equal({2, 1, 1}, {Board.nHoles, Board.nPlatedHoles, Board.nNonPlatedHoles})
        Assert.Equal(clsIDFHole.HoleCategory.hcBOARDPLATED, Board.Holes(0).PlatingStyle)
        ' 40 thou gives 1.016 mm, and the PTH line keeps its part J1, its type PIN and its ECAD
        ' owner.
        Assert.Equal(1.016, Board.Holes(0).Diameter, 9)
        Assert.Equal({"J1", "PIN"}, {Board.Holes(0).AssociatedPart, Board.Holes(0).Type})
        Assert.Equal(clsIDFHole.HoleOwner.oECAD, Board.Holes(0).Owner)
        Assert.Equal(clsIDFHole.HoleOwner.oMCAD, Board.Holes(1).Owner)

        ' Version 2.0 placements have no height offset: top sits on the board, bottom at zero.
        Dim Top = Board.ComponentInstances(0)
        ' 500 thou × 0.0254 = 12.7 mm, while the rotation of 90 degrees is not scaled.
        Assert.Equal(12.7, Top.Xpos, 9)
        Assert.Equal(90.0, Top.Rotation)
        Assert.Equal(1.5748, Top.Zpos, 9)
        Assert.Equal(clsIDFComponentInstance.InstanceOwner.MCAD, Top.Status)
        Dim Bottom = Board.ComponentInstances(1)
        ' The second placement names no reference designator, so it gets "??", and UNPLACED maps
        ' to the Unknown status.
        Assert.Equal("??", Bottom.RefDes)
        Assert.Equal(0.0, Bottom.Zpos)
        Assert.False(Bottom.OnTop)
        Assert.Equal(clsIDFComponentInstance.InstanceOwner.Unknown, Bottom.Status)

        ' A thickness given by the caller replaces the file's.
        Board = Read(BoardFile, "", 2.0)
        ' The outline height and the top placement's Zpos both follow the caller's 2.0 instead of
        ' the file's 62 thou.
        Assert.Equal(2.0, Board.Outlines(0).OutlineLoops(0).zHeight)
        Assert.Equal(2.0, Board.ComponentInstances(0).Zpos)

        ' Later versions give each placement a height offset, in thou too.
        Board = Read(WriteFile(Folder, "thou3.emn", ".HEADER", "BOARD_FILE 3.0 E 2026/01/01 1", "B THOU", ".END_HEADER",
            ".PLACEMENT", "SOT23 BC847 Q1", "500 250 100 90 BOTTOM MCAD", ".END_PLACEMENT"), "")
        ' The 100 thou offset on a bottom placement becomes 100 × 0.0254 = 2.54 mm below zero.
        Assert.Equal(-2.54, Board.ComponentInstances(0).Zpos, 9)
    End Sub

    <Theory>
    <InlineData("BOARD_FILE 3.0 Exporter 2026/01/01 7", "Exporter", 7)>
    <InlineData("BOARD_FILE 3.0 Exporter 2026/01/01 extra 8", "Exporter", 8)>
    <InlineData("BOARD_FILE 3.0 Exporter 2026/01/01", "Exporter", 1)>
    <InlineData("BOARD_FILE 3.0 2026/01/01 9 a b c", "Unknown", 9)>
    Public Sub ReadsEachHeaderLayout(ByVal HeaderLine As String, ByVal Source As String, ByVal Version As Short)
        ' Only the second header line varies; the third gives a board name and millimetres. The
        ' rows cover a plain line, an extra token before the version, a missing version that reads
        ' as 1, and a missing source system that reads as Unknown while the version 9 is still
        ' found.
        Dim Board = Read(WriteFile(NewFolder(), "h.emn", ".HEADER", HeaderLine, "B MM", ".END_HEADER"), "")

        Assert.Equal(Source, Board.SourceSystem)
        Assert.Equal(Version, Board.BoardFileVersion)
    End Sub

    <Fact>
    Public Sub ReportsEachReadError()
        Dim Folder = NewFolder()
        Dim Header = {".HEADER", "BOARD_FILE 3.0 T 2026/01/01 1", "B MM", ".END_HEADER"}

        ' A board file that does not exist gives ercNOBOARDFILE.
        Dim Board = Read(Path.Combine(Folder, "missing.emn"), "")
        Assert.Equal(clsIDFUDT.ErrorReturnCodes.ercNOBOARDFILE, CType(ErrorCode, clsIDFUDT.ErrorReturnCodes))

        ' A placement takes two lines and this one stops after its first, so the read returns no
        ' board. ErrorLine counts from 1: four header lines, .PLACEMENT on 5, LONELY on 6.
        Board = Read(WriteFile(Folder, "line.emn", Header.Concat({".PLACEMENT", "LONELY", ".END_PLACEMENT"}).ToArray), "")
        Assert.Null(Board)
        Assert.Equal(clsIDFUDT.ErrorReturnCodes.ercBADBOARDLINE, CType(ErrorCode, clsIDFUDT.ErrorReturnCodes))
        Assert.Equal(6, ErrorLine)
        Assert.Equal("LONELY", ErrorStr)

        ' A loop of one point makes no segments, so only the warning wrcNOBOARDOUTLINE is set and
        ' the board still comes back with its outline.
        Board = Read(WriteFile(Folder, "empty.emn", Header.Concat({".BOARD_OUTLINE", "1.6", "0 0 0 0", ".END_BOARD_OUTLINE"}).ToArray), "")
        Assert.Equal(clsIDFUDT.ErrorReturnCodes.wrcNOBOARDOUTLINE, CType(ErrorCode, clsIDFUDT.ErrorReturnCodes))
        Assert.Equal(1, Board.nOutlines)

        Board = Read(WriteFile(Folder, "format.emn", Header.Concat({".BOARD_OUTLINE", "1.6", "0 0 0 0", "X 1 1 0", ".END_BOARD_OUTLINE"}).ToArray), "")
        Assert.Null(Board)
        Assert.Equal(clsIDFUDT.ErrorReturnCodes.ercBADBOARDFORMAT, CType(ErrorCode, clsIDFUDT.ErrorReturnCodes))
        Assert.Equal(8, ErrorLine)
    End Sub

    <Fact>
    Public Sub ReadsUnquotedPartNumberWithSpace()
        Dim Folder = NewFolder()
        ' The library line gives a package, then a part number written as two unquoted words, then
        ' THOU and a height of 200.
        Dim LibraryFile = WriteFile(Folder, "lib.emp", ".ELECTRICAL", "DIP8 NE 555 THOU 200", "0 0 0 0", "0 300 0 0", ".END_ELECTRICAL")

        Dim Board = Read(DataFile("board.emn"), LibraryFile)

        ' The two words between the package and the unit are joined into one part number.
        Assert.Equal({"DIP8", "NE 555"}, {Board.Components(0).PackageName, Board.Components(0).PartNumber})
        ' 200 thou is 5.08 mm, and the second point's x of 300 thou is 7.62 mm.
        Assert.Equal(5.08, Board.Components(0).ComponentLoops(0).zHeight, 9)
        Assert.Equal(7.62, Board.Components(0).ComponentLoops(0).LineSegments(0).x2, 9)
    End Sub

    <Fact>
    Public Sub ReadsLibraryCutOffBeforeItsEndMarker()
        ' The file stops after its two points, with no .END_ELECTRICAL line.
        Dim LibraryFile = WriteFile(NewFolder(), "cut.emp", ".ELECTRICAL", "DIP8 NE555 MM 5", "0 0 0 0", "0 7 0 0")

        ' The read runs on its own task, so a read that never returns fails the test after ten
        ' seconds instead of hanging it.
        Dim Reading = Task.Run(Function() Read(DataFile("board.emn"), LibraryFile))

        Assert.True(Reading.Wait(10000))
        ' The two points that are present make one segment.
        Assert.Equal(1, Reading.Result.Components(0).ComponentLoops(0).nLineSegments)
    End Sub

    <Theory>
    <InlineData("emn", "emp")>
    <InlineData("emn", "pro")>
    <InlineData("brd", "lib")>
    <InlineData("bdf", "ldf")>
    <InlineData("idb", "idl")>
    <InlineData("emn", "")>
    <InlineData("EMN", "emp")>
    Public Sub FindsLibraryBesideBoard(ByVal BoardSuffix As String, ByVal LibrarySuffix As String)
        ' Each row writes a library with the given suffix beside a board named b, or writes
        ' nothing when the suffix is empty; the board file itself is never created.
        Dim Folder = NewFolder()
        Dim Expected As String = ""
        If LibrarySuffix <> "" Then Expected = WriteFile(Folder, "b." & LibrarySuffix, "")

        ' FindLibraryFile must return the library's full path, or an empty string when there is
        ' none; the EMN row shows that an upper-case board suffix still finds a lower-case
        ' library.
        Assert.Equal(Expected, Reader.FindLibraryFile(Path.Combine(Folder, "b." & BoardSuffix)))
    End Sub
End Class
