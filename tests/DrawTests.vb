Imports cw5SWFunc
Imports cw5UDTDEF
Imports SolidWorks.Interop.sldworks

''' <summary>
''' xUnit makes a new instance for each test, so every test starts with its own host and its own
''' clsSWFunc.
''' </summary>
Public Class DrawTests
    Private Host As New SldWorks
    Private Func As New clsSWFunc

    ' Attaches to the host and makes a part with its plane at the board's thickness of 1.6 mm.
    Private Function NewPart(Optional ByVal Alignment As Byte = 1) As PartDoc
        ' Alignment 1 puts bottom sketches and holes on Front Plane. CreateBottomPlane adds Plane1
        ' at 1.6 mm, which top-side sketches use.
        Func.AttachtoSW(Host)
        Func.CreateSWPart("Board", False, Alignment)
        Func.CreateBottomPlane(1.6)
        Return Host.ActiveDoc
    End Function

    ''' <summary>
    ''' Each inner array is x1, y1, x2, y2 and IncludeAngle in that order, in millimetres.
    ''' </summary>
    Private Shared Function NewLoop(ByVal Height As Double, ByVal ParamArray Segments()() As Double) As clsCADLoop
        Dim NewCADLoop As New clsCADLoop With {.zHeight = Height}
        For Each Values In Segments
            Dim Segment = NewCADLoop.AddLineSegment()
            Segment.x1 = Values(0) : Segment.y1 = Values(1) : Segment.x2 = Values(2) : Segment.y2 = Values(3) : Segment.IncludeAngle = Values(4)
        Next
        Return NewCADLoop
    End Function

    Private Shared Function LastSketch(ByVal Doc As PartDoc) As Sketch
        Return Doc.Features.OfType(Of Sketch).Last
    End Function

    Private Shared Sub AssertValues(ByVal Expected() As Double, ByVal Entity As SketchEntity)
        Assert.Equal(Expected.Length, Entity.Values.Length)
        For I = 0 To Expected.Length - 1
            Assert.Equal(Expected(I), Entity.Values(I), 9)
        Next
    End Sub

    <Fact>
    Public Sub AttachesToHost()
        Dim Language As String = Nothing
        Dim WindowHandle As Long

        ' Attaching shows the host and hides its status bar; CleanUp brings the bar back, as the
        ' last test checks.
        Assert.True(Func.AttachtoSW(Host))

        Assert.True(Host.Visible)
        Assert.False(Host.StatusBarShown)
        Assert.True(Func.GetSWLang(Language))
        ' The host's language starts as an empty string, which GetSWLang reports as english; after
        ' that it passes on whatever the host names.
        Assert.Equal("english", Language)
        Host.Language = "german"
        Func.GetSWLang(Language)
        Assert.Equal("german", Language)
        Assert.True(Func.GetSwHWND(WindowHandle))
        Assert.Equal(Host.Frame.GetHWnd, WindowHandle)
        ' The handle comes from the host's frame, which creates a hidden native window on first
        ' use, so it is not 0.
        Assert.NotEqual(0, WindowHandle)
    End Sub

    <Fact>
    Public Sub CreatesPartFromTemplates()
        Dim Folder = NewFolder()
        Host.DefaultPartTemplate = WriteFile(Folder, "default.prtdot", "")
        Dim Given = WriteFile(Folder, "given.prtdot", "")
        Func.AttachtoSW(Host)

        ' No template is passed, so the host's default part template is used; True as the second
        ' argument makes the part visible.
        Assert.True(Func.CreateSWPart("Board", True, 2))
        Dim Doc As PartDoc = Host.ActiveDoc
        Assert.Equal({"Board", Host.DefaultPartTemplate}, {Doc.Title, Doc.TemplateName})
        Assert.True(Doc.Visible)
        Assert.True(Doc.AddToDB)

        Func.CreateSWPart("Second", False, 3, Given)
        Doc = Host.ActiveDoc
        Assert.Equal({"Second", Given}, {Doc.Title, Doc.TemplateName})
        Assert.False(Doc.Visible)
        ' The plane found by the first part's Alignment stays for the later parts.
        Func.DrawHoles({New clsIDFHole}, "Holes", clsIDFHole.HoleCategory.hcBOARDPLATED)
        Assert.Equal("Top Plane", LastSketch(Doc).Plane)

        ' A named template that is not on disk gives no document from the host. The part is still
        ' made, with no template, and the count of three shows no extra document was added.
        Func.CreateSWPart("Third", False, 1, Path.Combine(Folder, "missing.prtdot"))
        Doc = Host.ActiveDoc
        Assert.Equal({"Third", ""}, {Doc.Title, Doc.TemplateName})
        Assert.Equal(3, Host.Documents.Count)

        Func.CreateBottomPlane(1.6)
        Dim Plane = Doc.Features.OfType(Of RefPlane).Last
        ' Three planes come with every part, and CreateBottomPlane adds a fourth through three
        ' points 0.1 m apart along X and Y at z = 1.6 mm, or 0.0016 m.
        Assert.Equal(4, Doc.Features.OfType(Of RefPlane).Count)
        Assert.Equal({0, 0, 0.0016, 0.1, 0, 0.0016, 0, 0.1, 0.0016}, Plane.Points.SelectMany(Function(p) CType(p, Double())))
    End Sub

    <Fact>
    Public Sub WarnsWhenNoPlaneFitsAlignment()
        Dim Shown As Integer = 0
        ' This is the Windows Forms timer, which ticks only while a message loop runs, such as the
        ' one of the window NewPart(9) opens. Each tick closes and counts the open forms.
        Dim CloseMessage As New Timer With {.Interval = 200}
        AddHandler CloseMessage.Tick, Sub()
                                          For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList
                                              Shown += 1
                                              Open.Close()
                                          Next
                                      End Sub
        CloseMessage.Start()

        Dim Doc = NewPart(9)
        CloseMessage.Stop()

        Assert.Equal(1, Shown)
        Func.DrawHoles({New clsIDFHole With {.Diameter = 1}}, "Holes", 0)
        ' With no plane found, the hole sketch is opened with no plane selected and so records
        ' none.
        Assert.Null(LastSketch(Doc).Plane)
    End Sub

    <Fact>
    Public Sub DrawsLoopAsExtrudedSketch()
        Dim Doc = NewPart()
        ' The first three segments share the chord (0,0)-(2,0): IncludeAngle 0 gives a line, ±90
        ' gives arcs and ±360 gives full circles.
        Dim Loops = {NewLoop(2.0, {0, 0, 2, 0, 0}, {0, 0, 2, 0, 90}, {0, 0, 2, 0, -90}, {5, 5, 6, 5, 360}, {5, 5, 6, 5, -360})}

        ' The arguments give offsets of 10 and 20 mm, the top side and no rotation, with no
        ' reversal and no plane override.
        Assert.True(Func.DrawLoop(Loops, 10, 20, True, 0, "U1", False, False, False))

        Dim Drawn = LastSketch(Doc)
        Assert.Equal("Plane1", Drawn.Plane)
        Assert.Equal({"Line", "Arc", "Arc", "Circle", "Circle"}, Drawn.Entities.Select(Function(e) e.Kind))
        ' Offsets are added before the millimetre-to-metre step: (0 + 10) / 1000 = 0.01, (0 + 20)
        ' / 1000 = 0.02 and (2 + 10) / 1000 = 0.012.
        AssertValues({0.01, 0.02, 0, 0.012, 0.02, 0}, Drawn.Entities(0))
        ' The centre of a 90 degree arc over the chord (0,0)-(2,0) is (1,1), or (1,-1) the other way.
        AssertValues({0.011, 0.021, 0, 0.01, 0.02, 0, 0.012, 0.02, 0, 1}, Drawn.Entities(1))
        ' The sign of IncludeAngle picks the arc direction: -90 gives -1 about the centre (1,-1),
        ' which lands at (0.011, 0.019).
        AssertValues({0.011, 0.019, 0, 0.01, 0.02, 0, 0.012, 0.02, 0, -1}, Drawn.Entities(2))
        ' A full circle is centred on the segment's start and passes through its end: (5+10, 5+20)
        ' and (6+10, 5+20) mm, radius 1 mm, whatever the sign of 360.
        AssertValues({0.015, 0.025, 0, 0.016, 0.025, 0}, Drawn.Entities(3))
        AssertValues({0.015, 0.025, 0, 0.016, 0.025, 0}, Drawn.Entities(4))
        Dim Extrusion = Doc.Features.Last
        Assert.Same(Drawn, Extrusion.Sketch)
        Assert.Equal({"Extrusion", "U1"}, {Extrusion.GetTypeName, Extrusion.Name})
        Assert.Equal(0.002, Extrusion.Depth, 9)
        Assert.True(Extrusion.Direction)
        ' The colour follows the name's first character; U gives 675922.
        Assert.Equal(675922, Extrusion.Colour)
    End Sub

    <Fact>
    Public Sub DrawsBottomLoopMirroredOnSketchPlane()
        Dim Doc = NewPart()
        Dim Loops = {NewLoop(1.0, {0, 0, 2, 0, 90}, {1, 2, 3, 2, 0})}

        Func.DrawLoop(Loops, 10, 0, False, 0, "5V", False, False, False)

        Dim Drawn = LastSketch(Doc)
        Assert.Equal("Front Plane", Drawn.Plane)
        ' On the bottom x is mirrored about the offset, as 10 − x. The chord then runs from (10,0)
        ' to (8,0) mm with centre (9,1), and the mirror flips the arc direction to -1.
        AssertValues({0.009, 0.001, 0, 0.01, 0, 0, 0.008, 0, 0, -1}, Drawn.Entities(0))
        AssertValues({0.009, 0.002, 0, 0.007, 0.002, 0}, Drawn.Entities(1))
        Assert.False(Doc.Features.Last.Direction)
        ' Bottom loops extrude the other way; the name's first character 5 gives colour 332.
        Assert.Equal(332, Doc.Features.Last.Colour)
    End Sub

    <Theory>
    <InlineData(True, False, False, "Plane1", True)>
    <InlineData(True, True, False, "Plane1", False)>
    <InlineData(False, True, False, "Front Plane", True)>
    <InlineData(True, False, True, "Front Plane", True)>
    <InlineData(False, False, True, "Plane1", False)>
    Public Sub ChoosesPlaneAndDirection(ByVal OnTop As Boolean, ByVal ReverseExtrudeDirn As Boolean, ByVal OveridePlane As Boolean, ByVal Plane As String, ByVal Direction As Boolean)
        Dim Doc = NewPart()

        ' Per the rows, the sketch is on Plane1 when exactly one of OnTop and OveridePlane is
        ' True, else on Front Plane. Direction is True when exactly one of OnTop and
        ' ReverseExtrudeDirn is True.
        Func.DrawLoop({NewLoop(1.0, {0, 0, 1, 0, 0})}, 0, 0, OnTop, 0, "B", ReverseExtrudeDirn, False, OveridePlane)

        Assert.Equal(Plane, LastSketch(Doc).Plane)
        Assert.Equal(Direction, Doc.Features.Last.Direction)
    End Sub

    <Theory>
    <InlineData(True, False, -2, 1)>
    <InlineData(False, False, 2, 1)>
    <InlineData(False, True, -2, -1)>
    Public Sub RotatesLoopAboutItsOrigin(ByVal OnTop As Boolean, ByVal ReverseRotationDirn As Boolean, ByVal X As Double, ByVal Y As Double)
        Dim Doc = NewPart()

        ' The point (1,2) turned 90 degrees counter-clockwise about the loop origin is (-2,1), and
        ' on the bottom the mirror gives (2,1). ReverseRotationDirn turns it clockwise to (2,-1),
        ' which is mirrored to (-2,-1); the end point (0,0) stays put.
        Func.DrawLoop({NewLoop(1.0, {1, 2, 0, 0, 0})}, 0, 0, OnTop, 90, "R1", False, ReverseRotationDirn, False)

        AssertValues({X / 1000, Y / 1000, 0, 0, 0, 0}, LastSketch(Doc).Entities(0))
    End Sub

    <Fact>
    Public Sub SkipsFilteredLoopsAndLeavesZeroHeightSketch()
        Dim Doc = NewPart()
        Dim Filtered = NewLoop(1.0, {0, 0, 5, 5, 0})
        ' Any status other than hsFILTEREDIN, 0, keeps the loop out of the sketch.
        Filtered.FilterStatus = 1

        ' The zero-height loop is still sketched, but no extrusion follows. The closed sketch is
        ' therefore the last feature, named from the given name with " [0]" added.
        Assert.True(Func.DrawLoop({NewLoop(0, {0, 0, 1, 0, 0}), Filtered}, 0, 0, True, 0, "~X", False, False, False))

        Dim Drawn = LastSketch(Doc)
        Assert.Single(Drawn.Entities)
        Assert.Null(Doc.OpenSketch)
        Assert.Same(Drawn, Doc.Features.Last)
        Assert.Equal("~X [0]", Drawn.Name)

        ' With every loop filtered, an empty sketch is still opened and closed, no extrusion is
        ' made, and the call returns True.
        Assert.True(Func.DrawLoop({Filtered}, 0, 0, True, 0, "Empty", False, False, False))
        Assert.Empty(LastSketch(Doc).Entities)
        Assert.Null(Doc.OpenSketch)
        Assert.Empty(Doc.Features.Where(Function(f) f.GetTypeName = "Extrusion"))
    End Sub

    <Fact>
    Public Sub ColoursFeatureByFirstCharacter()
        Dim Doc = NewPart()

        For Each Name In {"A1", "~X"}
            Func.DrawLoop({NewLoop(1.0, {0, 0, 1, 0, 0})}, 0, 0, True, 0, Name, False, False, False)
        Next

        ' A and ~ give the same colour while - gives another, so the colour follows the first
        ' character only.
        Assert.Equal({8421631, 8421631}, Doc.Features.Where(Function(f) f.GetTypeName = "Extrusion").Select(Function(f) f.Colour))
        Func.DrawLoop({NewLoop(1.0, {0, 0, 1, 0, 0})}, 0, 0, True, 0, "-X", False, False, False)
        Assert.Equal(114789, Doc.Features.Last.Colour)
    End Sub

    <Fact>
    Public Sub CutsHolesOfOnePlatingStyle()
        Dim Doc = NewPart()
        Dim Holes = {New clsIDFHole With {.Diameter = 3, .Xpos = 5, .Ypos = 6, .PlatingStyle = clsIDFHole.HoleCategory.hcBOARDNONPLATED},
                     New clsIDFHole With {.Diameter = 0, .PlatingStyle = clsIDFHole.HoleCategory.hcBOARDNONPLATED},
                     New clsIDFHole With {.Diameter = 2, .PlatingStyle = clsIDFHole.HoleCategory.hcBOARDNONPLATED, .FilterStatus = clsIDFHole.HoleStatus.hsFILTEREDOUT},
                     New clsIDFHole With {.Diameter = 1, .PlatingStyle = clsIDFHole.HoleCategory.hcBOARDPLATED, .FilterStatus = clsIDFHole.HoleStatus.hsFILTEREDOUT}}

        ' Only the first hole is cut: the second has diameter 0, the third is filtered out and the
        ' fourth is plated. Its diameter of 3 gives a radius of 1.5 mm, 0.0015 m, at (0.005,
        ' 0.006).
        Assert.True(Func.DrawHoles(Holes, "Mounting", clsIDFHole.HoleCategory.hcBOARDNONPLATED))

        Dim Drawn = LastSketch(Doc)
        Assert.Equal("Front Plane", Drawn.Plane)
        AssertValues({0.005, 0.006, 0, 0.0015}, Drawn.Entities.Single)
        Dim Cut = Doc.Features.Last
        Assert.Equal({"Cut", "Mounting"}, {Cut.GetTypeName, Cut.Name})
        Assert.Equal(1, Cut.EndCondition)

        Dim FeatureCount = Doc.Features.Count
        ' The only plated hole is filtered out, so the sketch is closed with no cut and True is
        ' still returned.
        Assert.True(Func.DrawHoles(Holes, "Plated", clsIDFHole.HoleCategory.hcBOARDPLATED))
        Assert.Null(Doc.OpenSketch)
        Assert.Empty(Doc.Features.Skip(FeatureCount).Where(Function(f) f.GetTypeName = "Cut"))
    End Sub

    <Fact>
    Public Sub ShowsPartKeepsPreferenceAndCleansUp()
        Dim Doc = NewPart()

        Assert.True(Func.ShowPart())
        Assert.True(Doc.Visible)
        Func.UseFullyDefinedSketches = True
        ' UseFullyDefinedSketches writes the host's own toggle and reads it back from there.
        Assert.True(Host.GetUserPreferenceToggle(SolidWorks.Interop.swconst.swUserPreferenceToggle_e.swSketchFullyDefined))
        Assert.True(Func.UseFullyDefinedSketches)
        Func.UseFullyDefinedSketches = False
        Assert.False(Func.UseFullyDefinedSketches)
        Func.CleanUp()
        Assert.True(Host.StatusBarShown)
    End Sub
End Class
