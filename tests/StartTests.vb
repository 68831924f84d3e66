Imports SolidWorks.Interop.sldworks

Public Class StartTests
    <Fact>
    Public Sub ImportBuildsBoardWithHolesAndComponents()
        Dim Host As New SldWorks
        ' The add-in is created late-bound from its COM ProgID, so its methods are resolved at run
        ' time.
        Dim AddIn As Object = CreateObject("CWLite.CWLite")

        Assert.True(AddIn.ImportBoard(Host, DataFile("board.emn")))

        Dim Doc As PartDoc = Host.Documents.Single
        Assert.Equal("board", Doc.Title)
        Assert.True(Doc.Visible)
        Assert.True(Host.StatusBarShown)
        ' The last reference plane lies 0.0016 m up in z, the board thickness of 1.6 mm in metres.
        Assert.Equal(0.0016, CType(Doc.Features.OfType(Of RefPlane).Last.Points(0), Double())(2), 9)
        Dim Made = Doc.Features.Where(Function(f) f.Sketch IsNot Nothing).ToList
        Assert.Equal({"TESTBOARD", "NPTH", "U1", "C1"}, Made.Select(Function(f) f.Name))

        ' The board with its cutout, extruded up by its thickness from the sketch plane.
        Assert.Equal({"Extrusion", "Front Plane"}, {Made(0).GetTypeName, Made(0).Sketch.Plane})
        ' The board loop's five segments plus the cutout's three make eight entities.
        Assert.Equal(8, Made(0).Sketch.Entities.Count)
        Assert.Equal(0.0016, Made(0).Depth, 9)
        Assert.True(Made(0).Direction)
        Assert.Equal("Cut", Made(1).GetTypeName)
        ' For each hole, the first value is the centre x and the fourth is the radius: 5 mm and
        ' 1.5 mm for the 3 mm hole.
        Assert.Equal({0.005, 0.0015, 0.045, 0.001}, Made(1).Sketch.Entities.SelectMany(Function(e) {e.Values(0), e.Values(3)}))

        ' U1 on top at (30, 20) turned 45 degrees: its corner (-5, -5) lands below its centre.
        Assert.Equal("Plane1", Made(2).Sketch.Plane)
        Assert.Equal(0.03, Made(2).Sketch.Entities(0).Values(0), 9)
        ' Rotating (-5, -5) by 45 degrees gives (0, -5√2), so the corner lands at x 30 mm and y 20
        ' − 7.07 mm.
        Assert.Equal(0.02 - 0.005 * Math.Sqrt(2), Made(2).Sketch.Entities(0).Values(1), 9)
        Assert.Equal(0.002, Made(2).Depth, 9)
        Assert.True(Made(2).Direction)

        ' C1 on the bottom at (12, 8), mirrored and extruded down.
        Assert.Equal("Front Plane", Made(3).Sketch.Plane)
        ' The footprint is in thou: mirroring turns its x of -30 thou into +0.762 mm, and its
        ' height of 35 thou gives the 0.889 mm depth.
        Assert.Equal(0.012 + 0.000762, Made(3).Sketch.Entities(0).Values(0), 9)
        Assert.Equal(0.008 - 0.000381, Made(3).Sketch.Entities(0).Values(1), 9)
        Assert.Equal(0.000889, Made(3).Depth, 9)
        Assert.False(Made(3).Direction)
    End Sub
End Class
