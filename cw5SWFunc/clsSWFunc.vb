' Builds a SolidWorks part from board outline data: it sketches outline loops and extrudes them,
' cuts plated or unplated holes, and uses a reference plane at board thickness so geometry can be
' sketched on the opposite face. An application session comes from AttachtoSW, ConnecttoSW or
' CreateSWPart, and CreateSWPart also creates the part document and caches the base sketch plane
' name. DrawLoop and DrawHoles draw into that part document, and DrawLoop needs CreateBottomPlane
' to have run first whenever it selects the bottom plane. The session, part document, bottom plane
' and sketch plane name are fields that all these calls share. Input coordinates are divided by
' 1000 before they reach the API, which works in metres, and every Boolean-returning public method
' traps errors and reports them as False.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Math
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.swpublished

Public Class clsSWFunc
    ''' <summary>
    ''' Values compared with the active document's GetType result in ConnecttoSW, where only swPart
    ''' is accepted.
    ''' </summary>
    Enum swModelType
        swNothing = 0
        swPart = 1
        swAssy = 2
        swDwg = 3
    End Enum

    ''' <summary>
    ''' Set by AttachtoSW, ConnecttoSW or CreateSWPart; the other calls dereference it or the part
    ''' document without checking.
    ''' </summary>
    Private swApp As SldWorks
    Private swPartDoc As SolidWorks.Interop.sldworks.PartDoc
    ''' <summary>
    ''' Plane at board thickness made by CreateBottomPlane; DrawLoop selects it for one side, so it
    ''' must exist before that side is drawn.
    ''' </summary>
    Private BottomPlane As SolidWorks.Interop.sldworks.RefPlane
    Private objUDTDEF As New cw5UDTDEF.clsUDTDEF
    Private ActiveModelType As Long
    ''' <summary>
    ''' Default part template cached when attaching; an empty value makes CreateSWPart use NewPart
    ''' instead.
    ''' </summary>
    Private sPartTemplateName As String
    ''' <summary>
    ''' Resolved from the feature tree only while empty, so the first part's choice is kept for
    ''' later parts whatever Alignment they pass.
    ''' </summary>
    Private SketchPlaneName As String

    ''' <summary>
    ''' Indexed by GetComponentColour: 0 to 25 for a leading letter A to Z, and 26 to 35 for a
    ''' leading digit 0 to 9, all of which hold the same value.
    ''' </summary>
    Private ComponentColours(35) As Long

    Private IsLicensed As Boolean
    Private Const API_LICREQUEST_CHECKOUT = 2560
    Private Const API_LICREQUEST_CHECKIN = 2565
    Private Const SWSEC_PRODID_CircuitWorks = 42

    Public Sub New()
        ComponentColours(0) = 8421631
        ComponentColours(1) = 32768
        ComponentColours(2) = 12615935
        ComponentColours(3) = 7787832
        ComponentColours(4) = 52223
        ComponentColours(5) = 45342
        ComponentColours(6) = 4653
        ComponentColours(7) = 49536
        ComponentColours(8) = 16711808
        ComponentColours(9) = 12615808
        ComponentColours(10) = 37120
        ComponentColours(11) = 842163
        ComponentColours(12) = 421631
        ComponentColours(13) = 8441631
        ComponentColours(14) = 56456
        ComponentColours(15) = 889353
        ComponentColours(16) = 1142335
        ComponentColours(17) = 567443
        ComponentColours(18) = 2435
        ComponentColours(19) = 23657
        ComponentColours(20) = 675922
        ComponentColours(21) = 25634
        ComponentColours(22) = 88945
        ComponentColours(23) = 114789
        ComponentColours(24) = 7765
        ComponentColours(25) = 468643
        ComponentColours(26) = 332
        ComponentColours(27) = 332
        ComponentColours(28) = 332
        ComponentColours(29) = 332
        ComponentColours(30) = 332
        ComponentColours(31) = 332
        ComponentColours(32) = 332
        ComponentColours(33) = 332
        ComponentColours(34) = 332
        ComponentColours(35) = 332
    End Sub

    ''' <summary>
    ''' Stores the caller's session, makes it visible, hides its status bar until CleanUp restores
    ''' it, and caches the default part template path.
    ''' </summary>
    Public Function AttachtoSW(ByRef swAppIn As SldWorks) As Boolean
        On Error GoTo L0

        swApp = swAppIn
        swApp.Visible = True
        swApp.DisplayStatusBar(False)
        sPartTemplateName = swApp.GetUserPreferenceStringValue(swUserPreferenceStringValue_e.swDefaultTemplatePart)

        AttachtoSW = True
        Exit Function
L0:
        AttachtoSW = False
    End Function
    ''' <summary>
    ''' Substitutes "english" when the application reports an empty language; with no session
    ''' attached the call fails and the method returns False.
    ''' </summary>
    Public Function GetSWLang(ByRef Language As String) As Boolean
        On Error GoTo L0

        Language = swApp.GetCurrentLanguage()
        If Language = "" Then Language = "english"

        GetSWLang = True
        Exit Function
L0:
        GetSWLang = False
    End Function
    Public Function GetSwHWND(ByRef WindowHandle As Long) As Boolean
        On Error GoTo L0

        WindowHandle = swApp.Frame.GetHWnd()

        GetSwHWND = True
        Exit Function
L0:
        GetSwHWND = False
    End Function
    ''' <summary>
    ''' Template priority is the TemplateName argument, then the cached default template, then a
    ''' plain NewPart; if NewDocument returns Nothing it also falls back to NewPart.
    ''' </summary>
    Public Function CreateSWPart(ByVal PartNameIn As String, ByVal ShowPart As Boolean, ByRef Alignment As Byte, Optional ByVal TemplateName As String = "") As Boolean
        On Error GoTo L0

        swPartDoc = Nothing

        ' Lets parts be created without a prior AttachtoSW, but then no default template is
        ' cached.
        If swApp Is Nothing Then
            swApp = CreateObject("SldWorks.Application")
        End If

        If TemplateName = "" Then
            If sPartTemplateName = "" Then
                swPartDoc = swApp.NewPart()
            Else
                swPartDoc = swApp.NewDocument(sPartTemplateName, 0, 0, 0)
            End If
        Else
            swPartDoc = swApp.NewDocument(TemplateName, 0, 0, 0)
        End If

        If swPartDoc Is Nothing Then swPartDoc = swApp.NewPart
        swPartDoc.SetTitle2(PartNameIn)
        ' Makes the sketch entities that follow go straight into the model at the given
        ' coordinates instead of through interactive snapping.
        swPartDoc.SetAddToDB(True)
        swPartDoc.Visible = ShowPart

        ' Alignment is a 1-based index into the part's reference planes, counted in feature tree
        ' order.
        If SketchPlaneName = "" Then SketchPlaneName = GetSketchPlaneName(Alignment)

        CreateSWPart = True
        Exit Function
L0:
        CreateSWPart = False
    End Function
    ''' <summary>
    ''' Draws one sketch from every filtered-in loop, then either closes it as a named sketch (zero
    ''' height) or extrudes it by the first loop's height. OnTop selects the bottom plane and
    ''' mirrors X, while OveridePlane swaps which plane is used without changing the mirroring.
    ''' </summary>
    Public Function DrawLoop(ByRef LoopsIn() As cw5UDTDEF.clsCADLoop, ByVal XOffset As Double, ByVal YOffset As Double, ByVal OnTop As Boolean, ByVal RotateAngle As Double, ByVal FeatureName As String, ByVal ReverseExtrudeDirn As Boolean, ByVal ReverseRotationDirn As Boolean, ByVal OveridePlane As Boolean) As Boolean
        On Error GoTo L0

        Dim i As Integer
        Dim j As Integer

        Dim CurrentLoop As cw5UDTDEF.clsCADLoop

        Dim x1 As Double
        Dim y1 As Double
        Dim x2 As Double
        Dim y2 As Double

        Dim IncludeAngle As Double

        Dim ArcCentreX As Double
        Dim ArcCentreY As Double

        Dim FeatureColour As Long
        Dim PlaneID As Long

        Dim DoneOne As Boolean

        Dim Feature As Object

        Dim props As Object

        DoneOne = False

        If OveridePlane = False Then
            If OnTop = True Then
                BottomPlane.Select2(False, PlaneID)
            Else
                SelectPlaneByName(SketchPlaneName)
            End If
        Else

            If OnTop = False Then
                BottomPlane.Select2(False, PlaneID)
            Else
                SelectPlaneByName(SketchPlaneName)
            End If
        End If

        ' Opens a sketch on the plane just selected; the later InsertSketch2(True) calls close it
        ' again.
        swPartDoc.InsertSketch2(True)

        For i = 0 To UBound(LoopsIn, 1)

            ' Loops that are not filtered in contribute nothing; an empty array skips the loop and
            ' leaves DoneOne False.
            If LoopsIn(i).FilterStatus = cw5UDTDEF.clsCADLoop.LoopStatus.hsFILTEREDIN Then

                ' Rotation is about the loop's own origin and happens before mirroring and
                ' offsetting.
                If RotateAngle <> 0 Then
                    CurrentLoop = RotateLoop(LoopsIn(i), RotateAngle, OnTop, ReverseRotationDirn)
                Else
                    CurrentLoop = LoopsIn(i)
                End If

                For j = 0 To UBound(CurrentLoop.LineSegments, 1)
                    ' Inputs are millimetres turned into metres; for x1 = 10 and XOffset = 5,
                    ' OnTop gives 0.015 and otherwise -0.005, because X is negated before the
                    ' offset is added.
                    If OnTop = True Then
                        x1 = (CurrentLoop.LineSegments(j).x1 + XOffset) / 1000
                        x2 = (CurrentLoop.LineSegments(j).x2 + XOffset) / 1000
                    Else
                        x1 = (-CurrentLoop.LineSegments(j).x1 + XOffset) / 1000
                        x2 = (-CurrentLoop.LineSegments(j).x2 + XOffset) / 1000
                    End If

                    y1 = (CurrentLoop.LineSegments(j).y1 + YOffset) / 1000
                    y2 = (CurrentLoop.LineSegments(j).y2 + YOffset) / 1000
                    IncludeAngle = CurrentLoop.LineSegments(j).IncludeAngle

                    ' IncludeAngle 0 means a straight line, and ±360 means a full circle whose
                    ' centre is (x1, y1) and which passes through (x2, y2). Any other value is an
                    ' arc whose sign gives its direction.
                    If IncludeAngle = 0 Then
                        swPartDoc.CreateLineVB(x1, y1, 0, x2, y2, 0)
                    ElseIf Abs(IncludeAngle) = 360 Then
                        swPartDoc.CreateCircle2(x1, y1, 0.0, x2, y2, 0.0)
                    Else
                        ' Mirroring X reverses the sense of rotation, so the arc direction passed
                        ' to ArcCentre and CreateArc2 is flipped on the non-OnTop side.
                        If OnTop = True Then
                            If IncludeAngle < 0 Then
                                ArcCentre(x1, y1, x2, y2, Abs(IncludeAngle), -1, ArcCentreX, ArcCentreY)
                                swPartDoc.CreateArc2(ArcCentreX, ArcCentreY, 0.0, x1, y1, 0.0, x2, y2, 0.0, -1)
                            Else
                                ArcCentre(x1, y1, x2, y2, Abs(IncludeAngle), 1, ArcCentreX, ArcCentreY)
                                swPartDoc.CreateArc2(ArcCentreX, ArcCentreY, 0.0, x1, y1, 0.0, x2, y2, 0.0, 1)
                            End If
                        Else
                            If IncludeAngle < 0 Then
                                ArcCentre(x1, y1, x2, y2, Abs(IncludeAngle), 1, ArcCentreX, ArcCentreY)
                                swPartDoc.CreateArc2(ArcCentreX, ArcCentreY, 0.0, x1, y1, 0.0, x2, y2, 0.0, 1)
                            Else
                                ArcCentre(x1, y1, x2, y2, Abs(IncludeAngle), -1, ArcCentreX, ArcCentreY)
                                swPartDoc.CreateArc2(ArcCentreX, ArcCentreY, 0.0, x1, y1, 0.0, x2, y2, 0.0, -1)
                            End If
                        End If
                    End If

                    DoneOne = True

                Next j
            End If
        Next i

        If DoneOne = True Then

            ' Only the first loop's zHeight decides between a plain sketch and an extrusion, and
            ' it sets the depth for every loop drawn.
            If LoopsIn(0).zHeight = 0 Then

                swPartDoc.InsertSketch2(True)

                ' The sketch is named FeatureName followed by " [0]", keeping the current material
                ' values and setting colour 0.
                If FeatureName <> "" Then
                    'Set the name and parameters of the default feature first
                    props = swPartDoc.MaterialPropertyValues
                    ' Indexes 3-8 pass the document's current material values back. The colour
                    ' argument is 0 here because FeatureColour is never set on this path.
                    swPartDoc.SelectedFeatureProperties(FeatureColour, props(3), props(4), props(5), props(6), props(7), props(8), 0, 0, FeatureName & " [0]")
                End If

            Else

                ' The direction flag passed to FeatureExtrusion is True when exactly one of OnTop
                ' and ReverseExtrudeDirn is True; the depth is zHeight converted to metres.
                If ReverseExtrudeDirn = False Then
                    If OnTop = True Then
                        Feature = swPartDoc.FeatureManager.FeatureExtrusion(True, False, True, False, False, LoopsIn(0).zHeight / 1000, 0, False, False, False, False, 0, 0, 0, 0, False, False, False, False, False)
                    Else
                        Feature = swPartDoc.FeatureManager.FeatureExtrusion(True, False, False, False, False, LoopsIn(0).zHeight / 1000, 0, False, False, False, False, 0, 0, 0, 0, False, False, False, False, False)
                    End If
                Else
                    If OnTop = True Then
                        Feature = swPartDoc.FeatureManager.FeatureExtrusion(True, False, False, False, False, LoopsIn(0).zHeight / 1000, 0, False, False, False, False, 0, 0, 0, 0, False, False, False, False, False)
                    Else
                        Feature = swPartDoc.FeatureManager.FeatureExtrusion(True, False, True, False, False, LoopsIn(0).zHeight / 1000, 0, False, False, False, False, 0, 0, 0, 0, False, False, False, False, False)
                    End If
                End If

                ' A failed extrusion leaves the sketch open, so it is closed here and the colour
                ' stays 0.
                If Feature Is Nothing Then
                    swPartDoc.InsertSketch2(True)
                Else
                    FeatureColour = GetComponentColour(FeatureName)
                End If

                ' Applies the colour and name to the new feature while keeping the document's
                ' material values.
                If FeatureName <> "" Then
                    props = swPartDoc.MaterialPropertyValues
                    swPartDoc.SelectedFeatureProperties(FeatureColour, props(3), props(4), props(5), props(6), props(7), props(8), 0, 0, FeatureName)
                End If

            End If

            DrawLoop = True

        Else
            ' Nothing was drawn, so the empty sketch is closed and the call still returns True.
            swPartDoc.InsertSketch2(True)
            DrawLoop = True

        End If

        CurrentLoop = Nothing
        Exit Function
L0:
        CurrentLoop = Nothing
        DrawLoop = False
    End Function

    ''' <summary>
    ''' Sketches one circle for each filtered-in hole whose PlatingStyle equals IncludeType, then
    ''' cuts them all in a single feature named FeatureName. The base sketch plane from CreateSWPart
    ''' is always used.
    ''' </summary>
    Public Function DrawHoles(ByRef HolesIn() As cw5UDTDEF.clsIDFHole, ByVal FeatureName As String, ByVal IncludeType As cw5UDTDEF.clsIDFHole.HoleCategory) As Boolean
        On Error GoTo L0

        Dim i As Integer
        Dim XPos As Double
        Dim YPos As Double
        Dim BigR As Double

        Dim DoneOne As Boolean

        DoneOne = False

        SelectPlaneByName(SketchPlaneName)

        swPartDoc.InsertSketch()

        For i = 0 To UBound(HolesIn, 1)

            If HolesIn(i).FilterStatus = cw5UDTDEF.clsIDFHole.HoleStatus.hsFILTEREDIN Then
                If HolesIn(i).PlatingStyle = IncludeType Then

                    XPos = (HolesIn(i).Xpos) / 1000
                    YPos = (HolesIn(i).Ypos) / 1000
                    ' Diameter in millimetres becomes a radius in metres; a diameter of 1.2 gives
                    ' 0.0006, and holes with no positive radius are skipped.
                    BigR = HolesIn(i).Diameter / 2000
                    If BigR > 0 Then
                        swPartDoc.CreateCircleByRadius2(XPos, YPos, 0, BigR)
                        DoneOne = True
                    End If

                End If

            End If

        Next i

        If DoneOne = True Then

            ' End condition 1 cuts through all, so the 0.01 depths are not used for the result.
            swPartDoc.FeatureManager.FeatureCut(True, False, True, 1, 0, 0.01, 0.01, False, False, False, False, 0.01745329251994, 0.01745329251994, False, False, False, False, 0, 1, 1)
            ' Names the cut feature; the zeros leave the colour and material arguments unset.
            swPartDoc.SelectedFeatureProperties(0, 0, 0, 0, 0, 0, 0, 1, 0, FeatureName)
        Else
            swPartDoc.InsertSketch()
        End If

        ' True is returned even when no hole matched and only an empty sketch was opened and
        ' closed.
        DrawHoles = True
        Exit Function
L0:
        DrawHoles = False
    End Function
    ''' <summary>
    ''' Builds a fixed plane through three points that share z = BoardThickness / 1000 and lie 0.1 m
    ''' apart along X and Y, so it is parallel to the base plane. For a thickness of 1.6 the plane
    ''' sits at 0.0016 m.
    ''' </summary>
    Public Function CreateBottomPlane(ByVal BoardThickness As Double) As Boolean
        Dim RefPointArray(2) As Double
        Dim XPointArray(2) As Double
        Dim YPointArray(2) As Double

        On Error GoTo L0

        RefPointArray(0) = 0
        RefPointArray(1) = 0
        RefPointArray(2) = BoardThickness / 1000

        XPointArray(0) = 0.1
        XPointArray(1) = 0
        XPointArray(2) = BoardThickness / 1000

        YPointArray(0) = 0
        YPointArray(1) = 0.1
        YPointArray(2) = BoardThickness / 1000

        BottomPlane = swPartDoc.CreatePlaneFixed2(RefPointArray, XPointArray, YPointArray, True)

        CreateBottomPlane = True

        Exit Function
L0:
        CreateBottomPlane = False

    End Function
    ''' <summary>
    ''' Makes the hidden part visible again and zooms it to fit once drawing is done.
    ''' </summary>
    Public Function ShowPart() As Boolean
        On Error GoTo L0

        swPartDoc.ResetBlockingState()
        swPartDoc.Visible = True
        swPartDoc.ViewZoomtofit2()

        ShowPart = True

        Exit Function
L0:
        ShowPart = False

    End Function
    ''' <summary>
    ''' Reads and writes an application-wide preference, so a session must already be attached and
    ''' the change affects every document.
    ''' </summary>
    Public Property UseFullyDefinedSketches() As Boolean

        Get
            UseFullyDefinedSketches = swApp.GetUserPreferenceToggle(swUserPreferenceToggle_e.swSketchFullyDefined)
        End Get
        Set(ByVal Value As Boolean)
            swApp.SetUserPreferenceToggle(swUserPreferenceToggle_e.swSketchFullyDefined, Value)
        End Set

    End Property

    ''' <summary>
    ''' Restores the status bar hidden by AttachtoSW and releases the part document even if
    ''' restoring fails.
    ''' </summary>
    Public Sub CleanUp()
        Try
            swApp.DisplayStatusBar(True)
        Finally
            swPartDoc = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Starts or binds to the application and adopts the active document only if it is a part. It
    ''' returns True when there is no document and False for any other document type.
    ''' </summary>
    Private Function ConnecttoSW() As Boolean
        Dim swModel As ModelDoc2

        swApp = CreateObject("SldWorks.Application")
        swApp.Visible = True
        sPartTemplateName = swApp.GetUserPreferenceStringValue(swUserPreferenceStringValue_e.swDefaultTemplatePart)

        swModel = swApp.ActiveDoc

        If swModel Is Nothing Then
            ConnecttoSW = True
        Else

            ActiveModelType = swModel.GetType

            Select Case ActiveModelType

                Case swModelType.swPart
                    swPartDoc = swModel
                    ConnecttoSW = True

                Case Else
                    ConnecttoSW = False

            End Select

        End If

        swModel = Nothing

    End Function
    ''' <summary>
    ''' Walks the feature tree from the first feature, counting reference planes, and returns the
    ''' name of the plane whose 1-based position equals Alignment.
    ''' </summary>
    Private Function GetSketchPlaneName(ByVal Alignment As Byte) As String
        On Error GoTo L0

        Dim swFeat As Feature
        Dim strFeatName As String
        Dim i As Byte

        swFeat = swPartDoc.FirstFeature
        i = 1

        Do While Not swFeat Is Nothing
            strFeatName = swFeat.GetTypeName
            ' The type name is searched for inside "RefPlane", ignoring case, so a match counts
            ' the feature as a plane.
            If InStr(1, "RefPlane", strFeatName, CompareMethod.Text) > 0 Then
                If i = Alignment Then
                    GetSketchPlaneName = swFeat.Name
                    swFeat = Nothing

                    Exit Function
                Else
                    i = i + 1
                End If
            End If

            swFeat = swFeat.GetNextFeature
        Loop

' Reached both on errors and when the walk ends without reaching Alignment, so either case returns
' an empty name and shows a message.
L0:
        swFeat = Nothing
        GetSketchPlaneName = ""

        MsgBox("Failed to identifiy SolidWorks plane names", vbCritical Or vbOKOnly, "CircuitWorks Lite")
    End Function

    ''' <summary>
    ''' Clears the selection first so that the next InsertSketch uses only this plane; its result is
    ''' ignored by callers.
    ''' </summary>
    Private Function SelectPlaneByName(ByVal NameIn As String) As Boolean

        ' Select a plane given its name
        swPartDoc.ClearSelection()
        SelectPlaneByName = swPartDoc.SelectByID(NameIn, "PLANE", 0, 0, 0)
    End Function

    ''' <summary>
    ''' Returns a new loop with both endpoints of each segment rotated about the origin.
    ''' IncludeAngle and zHeight are copied unchanged.
    ''' </summary>
    Private Function RotateLoop(ByRef LoopIn As cw5UDTDEF.clsCADLoop, ByVal RotationAngle As Double, ByVal OnTop As Boolean, ByVal ReverseRotation As Boolean) As cw5UDTDEF.clsCADLoop
        Dim ReturnLoop As New cw5UDTDEF.clsCADLoop
        Dim i As Integer
        Dim a1 As Double
        Dim b1 As Double
        Dim a2 As Double
        Dim b2 As Double

        ' On the mirrored side with ReverseRotation the angle becomes 360 minus the angle; for
        ' example 30 becomes 330.
        If OnTop = False Then
            If ReverseRotation = True Then
                RotationAngle = 360 - RotationAngle
            Else
                RotationAngle = RotationAngle
            End If
        End If

        ' Converts degrees to radians for Cos and Sin.
        RotationAngle = (RotationAngle / 180) * PI

        For i = 0 To LoopIn.nLineSegments - 1

            a1 = LoopIn.LineSegments(i).x1
            b1 = LoopIn.LineSegments(i).y1

            ' Standard anticlockwise rotation; at 90 degrees the point (1, 0) becomes (0, 1).
            a2 = (a1 * Cos(RotationAngle) - b1 * Sin(RotationAngle))
            b2 = (b1 * Cos(RotationAngle) + a1 * Sin(RotationAngle))

            Dim NewSeg As cw5UDTDEF.clsLineSegment

            NewSeg = ReturnLoop.AddLineSegment

            NewSeg.x1 = a2
            NewSeg.y1 = b2

            a1 = LoopIn.LineSegments(i).x2
            b1 = LoopIn.LineSegments(i).y2

            a2 = (a1 * Cos(RotationAngle) - b1 * Sin(RotationAngle))
            b2 = (b1 * Cos(RotationAngle) + a1 * Sin(RotationAngle))

            NewSeg.x2 = a2
            NewSeg.y2 = b2

            NewSeg.IncludeAngle = LoopIn.LineSegments(i).IncludeAngle

        Next i

        ReturnLoop.zHeight = LoopIn.zHeight
        RotateLoop = ReturnLoop
    End Function

    ''' <summary>
    ''' Finds the centre of an arc from its end points, included angle in degrees and direction, and
    ''' writes it to CtrX and CtrY. The centre lies on the chord's perpendicular bisector, at cy
    ''' from the chord midpoint.
    ''' </summary>
    Private Function ArcCentre(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal dAngle As Double, ByVal dir As Integer, ByRef CtrX As Double, ByRef CtrY As Double) As Boolean

        Dim phi As Double
        Dim mid_x, mid_y, cy As Double
        Dim vAB As New Vector, vMC As New Vector, vMN As New Vector, vOP As New Vector


        On Error GoTo L0

        ' Half the included angle, in radians.
        phi = (dAngle * PI / 180) / 2

        vAB.dx = (x2 - x1)
        vAB.dy = (y2 - y1)

        mid_x = x1 + vAB.dx / 2
        mid_y = y1 + vAB.dy / 2

        vMC.dx = (x1 - mid_x)
        vMC.dy = (y1 - mid_y)

        ' Half the chord length divided by tan(phi) gives the distance from the midpoint to the
        ' centre; above 180 degrees cos(phi) is negative, so the centre falls on the other side of
        ' the chord.
        cy = (vMC.dx ^ 2 + vMC.dy ^ 2) ^ 0.5 / Sin(phi) * Cos(phi)

        vMN.dx = vMC.dx / (vMC.dx ^ 2 + vMC.dy ^ 2) ^ 0.5
        vMN.dy = vMC.dy / (vMC.dx ^ 2 + vMC.dy ^ 2) ^ 0.5

        ' Swapping the unit vector's components here, with the sign changes below, gives a vector
        ' perpendicular to the chord.
        vOP.dx = vMN.dy
        vOP.dy = vMN.dx


        ' From (1, 0) to (0, 1) at 90 degrees with dir 1: midpoint (0.5, 0.5), cy ≈ 0.7071 and vOP
        ' ≈ (-0.7071, 0.7071), so the centre is (0, 0).
        If dir = 1 Then
            CtrX = cy * vOP.dx + mid_x
            CtrY = cy * -vOP.dy + mid_y
        Else
            CtrX = cy * -vOP.dx + mid_x
            CtrY = cy * vOP.dy + mid_y
        End If

        vOP = Nothing
        vMN = Nothing
        vMC = Nothing
        vAB = Nothing

        ArcCentre = True
        Exit Function

L0:

        ArcCentre = False

    End Function

    ''' <summary>
    ''' Chooses a feature colour from the first character of the name, ignoring case: letters map A
    ''' = 65 to index 0 and Z to 25, and digits map '0' = 48 to 26 and '9' to 35.
    ''' </summary>
    Private Function GetComponentColour(ByVal cName As String) As Long
        On Error GoTo L0

        Dim sFirstChar As String
        Dim iDecodedChar As Integer

        sFirstChar = UCase(Mid(cName, 1, 1))

        If Asc(sFirstChar) > 64 Then
            iDecodedChar = Asc(sFirstChar) - 65
        Else
            iDecodedChar = Asc(sFirstChar) - 22
        End If

        GetComponentColour = ComponentColours(iDecodedChar)

        Exit Function

' An empty name or a character outside the table's range raises an error, which returns the same
' value as entry 0.
L0:
        GetComponentColour = 8421631
    End Function
End Class
