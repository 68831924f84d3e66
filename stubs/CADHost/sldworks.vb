' Stand-in for the CAD host's API, not the host: it draws nothing. It keeps what a caller makes
' (documents, planes, sketches with their entities, features) so that it can be read back.
Imports System.Collections.Generic
Imports SolidWorks.Interop.swconst

Namespace SolidWorks.Interop.sldworks

    <System.Runtime.InteropServices.ProgId("SldWorks.Application")> Public Class SldWorks
        ' Settings of the host, set by whoever starts it.
        Public Language As String = ""
        Public DefaultPartTemplate As String = ""

        Public Visible As Boolean
        Public StatusBarShown As Boolean = True
        Public Documents As New List(Of PartDoc)
        Private Toggles As New Dictionary(Of swUserPreferenceToggle_e, Boolean)
        Private MainFrame As New Frame

        Public Sub DisplayStatusBar(ByVal Show As Boolean)
            StatusBarShown = Show
        End Sub
        Public Function GetCurrentLanguage() As String
            Return Language
        End Function
        Public Function Frame() As Frame
            Return MainFrame
        End Function
        Public Function GetUserPreferenceStringValue(ByVal Preference As swUserPreferenceStringValue_e) As String
            If Preference = swUserPreferenceStringValue_e.swDefaultTemplatePart Then Return DefaultPartTemplate
            Return ""
        End Function
        Public Function GetUserPreferenceToggle(ByVal Preference As swUserPreferenceToggle_e) As Boolean
            Dim Value As Boolean
            ' A toggle that was never set reads False here, while the host returns its own current
            ' setting.
            Toggles.TryGetValue(Preference, Value)
            Return Value
        End Function
        Public Sub SetUserPreferenceToggle(ByVal Preference As swUserPreferenceToggle_e, ByVal Value As Boolean)
            Toggles(Preference) = Value
        End Sub
        Public Function NewPart() As Object
            ' Here NewPart records an empty template name and never reads DefaultPartTemplate,
            ' while the host makes the new part from its default part template.
            Return NewDocument("", 0, 0, 0)
        End Function
        ' A template that is named but not on disk opens nothing.
        Public Function NewDocument(ByVal TemplateName As String, ByVal PaperSize As Integer, ByVal Width As Double, ByVal Height As Double) As Object
            If TemplateName <> "" AndAlso Not System.IO.File.Exists(TemplateName) Then Return Nothing
            Dim Doc As New PartDoc
            Doc.TemplateName = TemplateName
            Documents.Add(Doc)
            Return Doc
        End Function
        Public ReadOnly Property ActiveDoc() As Object
            Get
                If Documents.Count = 0 Then Return Nothing
                Return Documents(Documents.Count - 1)
            End Get
        End Property
    End Class

    ' The host's main window: a window that is never shown.
    Public Class Frame
        Private Window As System.Windows.Forms.NativeWindow
        Public Function GetHWnd() As Integer
            If Window Is Nothing Then
                Window = New System.Windows.Forms.NativeWindow
                Window.CreateHandle(New System.Windows.Forms.CreateParams With {.Caption = "CAD host"})
            End If
            Return Window.Handle.ToInt32
        End Function
    End Class

    Public Class ModelDoc2
        Protected DocumentType As Integer
        Public Shadows Function [GetType]() As Integer
            Return DocumentType
        End Function
    End Class

    Public Class PartDoc
        Inherits ModelDoc2

        Public TemplateName As String
        Public Title As String = ""
        Public Visible As Boolean
        Public AddToDB As Boolean
        Public Features As New List(Of Feature)
        Public ReadOnly FeatureManager As New FeatureManager(Me)
        ' Colour, ambient, diffuse, specular, shininess, transparency, emission of the part.
        Public MaterialPropertyValues As Object = New Double() {0.8, 0.8, 0.8, 1, 1, 0.5, 0.3, 0, 0}
        Public OpenSketch As Sketch
        Public Selected As Feature

        Public Sub New()
            DocumentType = 1
            For Each PlaneName In New String() {"Front Plane", "Top Plane", "Right Plane"}
                AddFeature(New RefPlane With {.Name = PlaneName})
            Next
        End Sub

        Friend Function AddFeature(ByVal NewFeature As Feature) As Feature
            NewFeature.Owner = Me
            Features.Add(NewFeature)
            Selected = NewFeature
            Return NewFeature
        End Function

        Public Sub SetTitle2(ByVal NewTitle As String)
            Title = NewTitle
        End Sub
        Public Sub SetAddToDB(ByVal Value As Boolean)
            AddToDB = Value
        End Sub
        Public Function FirstFeature() As Feature
            If Features.Count = 0 Then Return Nothing
            Return Features(0)
        End Function
        Public Sub ClearSelection()
            Selected = Nothing
        End Sub
        Public Function SelectByID(ByVal Name As String, ByVal Type As String, ByVal X As Double, ByVal Y As Double, ByVal Z As Double) As Boolean
            ' Only the name is matched here; Type and the coordinates are ignored, while the host
            ' also uses them to decide what to select.
            Selected = Features.Find(Function(f) f.Name = Name)
            Return Selected IsNot Nothing
        End Function

        ' Opens a sketch on the selected plane, or closes the open one.
        Public Sub InsertSketch2(ByVal UpdateEditRebuild As Boolean)
            If OpenSketch Is Nothing Then
                OpenSketch = New Sketch With {.Name = "Sketch" & (Features.FindAll(Function(f) TypeOf f Is Sketch).Count + 1)}
                If TypeOf Selected Is RefPlane Then OpenSketch.Plane = Selected.Name
                AddFeature(OpenSketch)
            Else
                Selected = OpenSketch
                OpenSketch = Nothing
            End If
        End Sub
        Public Sub InsertSketch()
            InsertSketch2(True)
        End Sub

        Private Function AddEntity(ByVal Kind As String, ByVal ParamArray Values() As Double) As SketchEntity
            If OpenSketch Is Nothing Then Return Nothing
            Dim Entity As New SketchEntity With {.Kind = Kind, .Values = Values}
            OpenSketch.Entities.Add(Entity)
            Return Entity
        End Function
        Public Function CreateLineVB(ByVal X1 As Double, ByVal Y1 As Double, ByVal Z1 As Double, ByVal X2 As Double, ByVal Y2 As Double, ByVal Z2 As Double) As Object
            Return AddEntity("Line", X1, Y1, Z1, X2, Y2, Z2)
        End Function
        Public Function CreateCircle2(ByVal XC As Double, ByVal YC As Double, ByVal ZC As Double, ByVal XP As Double, ByVal YP As Double, ByVal ZP As Double) As Object
            Return AddEntity("Circle", XC, YC, ZC, XP, YP, ZP)
        End Function
        Public Function CreateCircleByRadius2(ByVal XC As Double, ByVal YC As Double, ByVal ZC As Double, ByVal Radius As Double) As Object
            Return AddEntity("CircleByRadius", XC, YC, ZC, Radius)
        End Function
        ' Direction 1 runs counter-clockwise from the start point to the end point, -1 clockwise.
        Public Function CreateArc2(ByVal XC As Double, ByVal YC As Double, ByVal ZC As Double, ByVal XP1 As Double, ByVal YP1 As Double, ByVal ZP1 As Double, ByVal XP2 As Double, ByVal YP2 As Double, ByVal ZP2 As Double, ByVal Direction As Integer) As Object
            Return AddEntity("Arc", XC, YC, ZC, XP1, YP1, ZP1, XP2, YP2, ZP2, Direction)
        End Function

        Public Function CreatePlaneFixed2(ByVal Point1 As Object, ByVal Point2 As Object, ByVal Point3 As Object, ByVal UseGlobal As Boolean) As RefPlane
            Return AddFeature(New RefPlane With {.Name = "Plane" & (Features.FindAll(Function(f) TypeOf f Is RefPlane).Count - 2), .Points = {Point1, Point2, Point3}})
        End Function

        ' Renames and colours the selected feature; the other values are not kept.
        Public Function SelectedFeatureProperties(ByVal Colour As Integer, ByVal Ambient As Double, ByVal Diffuse As Double, ByVal Specular As Double, ByVal Shininess As Double, ByVal Transparency As Double, ByVal Emission As Double, ByVal UsePartProps As Boolean, ByVal Suppressed As Boolean, ByVal Name As String) As Boolean
            If Selected Is Nothing Then Return False
            Selected.Colour = Colour
            Selected.Name = Name
            Return True
        End Function

        ' Nothing is drawn, so nothing blocks and there is no view to fit.
        Public Sub ResetBlockingState()
        End Sub
        Public Sub ViewZoomtofit2()
        End Sub
    End Class

    Public Class FeatureManager
        Private Doc As PartDoc
        Public Sub New(ByVal Owner As PartDoc)
            Doc = Owner
        End Sub

        ' Both features take the open sketch and close it; with none open they fail.
        Private Function AddFromSketch(ByVal NewFeature As Feature) As Feature
            If Doc.OpenSketch Is Nothing Then Return Nothing
            NewFeature.Sketch = Doc.OpenSketch
            Doc.OpenSketch = Nothing
            Return Doc.AddFeature(NewFeature)
        End Function
        ''' <summary>
        ''' Only Direction, the first end condition and Depth are kept here. SingleDirection, Flip,
        ''' EndCondition2 and Options are ignored, though they shape the host's extrusion. Every
        ''' extrusion here is named Extrude and every cut Cut, where the host numbers each new
        ''' feature.
        ''' </summary>
        Public Function FeatureExtrusion(ByVal SingleDirection As Boolean, ByVal Flip As Boolean, ByVal Direction As Boolean, ByVal EndCondition1 As Integer, ByVal EndCondition2 As Integer, ByVal Depth As Double, ByVal ParamArray Options() As Object) As Feature
            Return AddFromSketch(New Feature With {.Name = "Extrude", .TypeName = "Extrusion", .Direction = Direction, .EndCondition = EndCondition1, .Depth = Depth})
        End Function
        Public Function FeatureCut(ByVal SingleDirection As Boolean, ByVal Flip As Boolean, ByVal Direction As Boolean, ByVal EndCondition1 As Integer, ByVal EndCondition2 As Integer, ByVal Depth As Double, ByVal ParamArray Options() As Object) As Feature
            Return AddFromSketch(New Feature With {.Name = "Cut", .TypeName = "Cut", .Direction = Direction, .EndCondition = EndCondition1, .Depth = Depth})
        End Function
    End Class

    Public Class Feature
        Public Name As String
        Public TypeName As String
        Public Colour As Integer
        Public Direction As Boolean
        Public EndCondition As Integer
        Public Depth As Double
        Public Sketch As Sketch
        Friend Owner As PartDoc

        Public Function GetTypeName() As String
            Return TypeName
        End Function
        Public Function GetNextFeature() As Feature
            Dim Index As Integer = Owner.Features.IndexOf(Me) + 1
            If Index >= Owner.Features.Count Then Return Nothing
            Return Owner.Features(Index)
        End Function
    End Class

    Public Class RefPlane
        Inherits Feature
        ' The three points of a fixed plane; Nothing for the part's own planes.
        Public Points As Object()

        Public Sub New()
            TypeName = "RefPlane"
        End Sub
        Public Function Select2(ByVal Append As Boolean, ByVal Mark As Integer) As Boolean
            Owner.Selected = Me
            Return True
        End Function
    End Class

    Public Class Sketch
        Inherits Feature
        ' The plane selected when the sketch was opened.
        Public Plane As String
        Public Entities As New List(Of SketchEntity)

        Public Sub New()
            TypeName = "ProfileFeature"
        End Sub
    End Class

    ' Kind is Line, Circle, CircleByRadius or Arc; Values are the coordinates in metres as passed.
    Public Class SketchEntity
        Public Kind As String
        Public Values As Double()
    End Class

End Namespace
