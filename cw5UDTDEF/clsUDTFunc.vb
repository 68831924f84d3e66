Imports System.Runtime.Serialization.Formatters.Binary
''' <summary>
''' Wraps one clsUDTDEF board model in cIDFObject and provides saving and loading it as a
''' BinaryFormatter file, plus queries and edits over its arrays. Counts come from the arrays'
''' UBound rather than the model's n-counters, so a Nothing array reads as zero and loops over it do
''' not run. Nearly every method traps errors with On Error and returns False, 0 or an empty string
''' instead of raising, so a failure usually looks like an empty result. UDTFromDisk replaces
''' cIDFObject outright, so references held to the old model's parts no longer reflect the loaded
''' one.
''' </summary>
Public Class clsUDTFunc
    Public cIDFObject As New clsUDTDEF

    ''' <summary>
    ''' Deletes any existing file first and then writes the whole model; it returns False on any
    ''' error, including a failed delete or write.
    ''' </summary>
    Public Function UDTtoDisk(FileNameIn As String) As Boolean

        On Error GoTo Err_Exit

        Dim cFormatter As New BinaryFormatter

        If Dir(FileNameIn) <> "" Then
            Kill(FileNameIn)
        End If

        Using cStream As New System.IO.FileStream(FileNameIn, IO.FileMode.Create)

            cFormatter.Serialize(cStream, cIDFObject)

        End Using

        UDTtoDisk = True

        Exit Function

Err_Exit:
        UDTtoDisk = False

    End Function
    ''' <summary>
    ''' Success stays False when the file does not exist. The deserialized object replaces
    ''' cIDFObject only after Deserialize returns, so a failed load keeps the previous model.
    ''' </summary>
    Public Sub UDTFromDisk(FileNameIn As String, ByRef Success As Boolean)

        On Error GoTo Err_Exit

        Success = False

        If Dir(FileNameIn) <> "" Then

            Using cStream = New System.IO.FileStream(FileNameIn, IO.FileMode.Open)
                ' The binder limits which types the stream may name; a rejected type raises
                ' SerializationException, which the handler below turns into Success False.
                Dim cFormatter As New BinaryFormatter With {.Binder = New clsUDTBinder}

                ' Deserialize returns Object, and the implicit conversion to clsUDTDEF fails, and
                ' is trapped, if the file holds a different model type.
                cIDFObject = cFormatter.Deserialize(cStream)

            End Using

            Success = True

        End If

        Exit Sub

Err_Exit:

        Success = False

    End Sub
    ''' <summary>
    ''' Removes by shifting later entries down one slot and then shrinking the array. Example: with
    ''' instances A, B, C and InstanceNo 0, the loop copies B to 0 and C to 1, then ReDim Preserve
    ''' (1) keeps B and C. Indexes handed out earlier, such as the CI numbers from
    ''' GetFeatureIDfromCADID, shift accordingly.
    ''' </summary>
    Public Function RemoveComponentInstance(InstanceNo As Integer) As Boolean

        On Error GoTo Err_Exit

        Dim nNoInstances = GetNoCptInstances()

        If InstanceNo < nNoInstances Then

            For I = InstanceNo To nNoInstances - 2

                cIDFObject.ComponentInstances(I) = cIDFObject.ComponentInstances(I + 1)

            Next

            If nNoInstances > 1 Then
                ReDim Preserve cIDFObject.ComponentInstances(nNoInstances - 2)
            Else
                ' With only one instance the array becomes Nothing, which GetNoCptInstances reads
                ' as zero.
                cIDFObject.ComponentInstances = Nothing
            End If
            cIDFObject.nComponentInstances -= 1

            Return True

        End If

        Return False

Err_Exit:

        Return False

    End Function
    Public Function RemoveComponent(InstanceNo As Integer) As Boolean

        On Error GoTo Err_Exit

        Dim nNoComponents = GetNoComponents()

        If InstanceNo < nNoComponents Then

            For I = InstanceNo To nNoComponents - 2
                cIDFObject.Components(I) = cIDFObject.Components(I + 1)
            Next I

            ' Removing the last component leaves a zero-length array via ReDim Preserve (-1),
            ' which GetNoComponents also reads as zero.
            ReDim Preserve cIDFObject.Components(nNoComponents - 2)
            cIDFObject.nComponents -= 1

            Return True

        End If

        Return False

Err_Exit:

        Return False

    End Function
    ''' <summary>
    ''' Only the first instance whose AssociatedCADFeature matches exactly is updated; it returns
    ''' False when none matches.
    ''' </summary>
    Public Function UpdateComponentInstanceStatusByID(ComponentIDIn As String, NewStatus As Byte) As Boolean

        Dim I As Integer

        On Error GoTo Err_Exit

        For I = 0 To Me.GetNoCptInstances - 1
            If cIDFObject.ComponentInstances(I).AssociatedCADFeature = ComponentIDIn Then
                cIDFObject.ComponentInstances(I).FilterStatus = NewStatus
                Return True
            End If
        Next I

        Return False

Err_Exit:

        Return False


    End Function
    ''' <summary>
    ''' UBound of a Nothing array raises, so an unset array yields 0 through the handler.
    ''' </summary>
    Public Function GetNoComponents() As Integer
        '
        ' return UBound+1 clsIDFComponents
        '
        On Error GoTo Err_Exit

        Return UBound(cIDFObject.Components) + 1

Err_Exit:
        Return 0

    End Function
    ''' <summary>
    ''' Yields 0 both when the component has no Properties array and when ComponentIDIn is out of
    ''' range.
    ''' </summary>
    Public Function GetNoComponentProperties(ComponentIDIn As Integer) As Integer
        '
        ' return UBound+1 component properties
        '
        On Error GoTo Err_Exit

        Return UBound(cIDFObject.Components(ComponentIDIn).Properties) + 1

Err_Exit:
        Return 0

    End Function
    ''' <summary>
    ''' Returns how many components have the given Buildstatus and, through ZeroHeight, how many of
    ''' all components, whatever their status, have a first loop with zHeight 0. Any component
    ''' without a first loop aborts the scan, and both results then become 0.
    ''' </summary>
    Public Function GetNoComponentsOfStatus2(StatusIn As Byte, ByRef ZeroHeight As Integer) As Integer

        Dim NoComps As Integer
        Dim NoCompsOfStatus As Integer = 0
        Dim NoCompsOfZeroHeight As Integer = 0
        Dim I As Integer

        On Error GoTo Err_Exit

        NoComps = Me.GetNoComponents

        For I = 0 To NoComps - 1
            If cIDFObject.Components(I).Buildstatus = StatusIn Then
                NoCompsOfStatus = NoCompsOfStatus + 1
            End If
            If cIDFObject.Components(I).ComponentLoops(0).zHeight = 0 Then
                NoCompsOfZeroHeight += 1
            End If
        Next I

        ZeroHeight = NoCompsOfZeroHeight
        Return NoCompsOfStatus

Err_Exit:

        ZeroHeight = 0
        Return 0

    End Function
    ''' <summary>
    ''' Exact, case-sensitive match, unlike clsUDTDEF.GetComponentByName; leaving the loop without a
    ''' match runs into Err_Exit and returns False.
    ''' </summary>
    Public Function IsComponentInUDT(PackageNameIn As String) As Boolean
        Dim I As Integer

        On Error GoTo Err_Exit

        For I = 0 To Me.GetNoComponents - 1
            If cIDFObject.Components(I).PackageName = PackageNameIn Then Return True
        Next I

Err_Exit:

        Return False

    End Function
    Public Function GetNoCptInstances() As Integer
        '
        ' return UBound+1 clsIDFComponentInstances
        '
        On Error GoTo Err_Exit

        Return UBound(cIDFObject.ComponentInstances) + 1

Err_Exit:
        Return 0

    End Function
    Public Function GetNoOutlines() As Integer
        '
        ' return UBound+1 clsIDFOutlines
        '
        On Error GoTo Err_Exit

        Return UBound(cIDFObject.Outlines) + 1

Err_Exit:
        Return 0

    End Function
    ''' <summary>
    ''' TypeIn is compared by equality with each outline's Type, e.g. 1 counts otBOARD outlines and
    ''' 2 counts otPANEL; a sum such as 3 matches only an outline whose Type holds exactly 3.
    ''' </summary>
    Public Function GetNoOutlinesOfType(TypeIn As Integer) As Integer

        Dim NoOutlines As Integer
        Dim NoOutlinesOfType As Integer
        Dim I As Integer

        On Error GoTo Err_Exit

        NoOutlines = Me.GetNoOutlines

        NoOutlinesOfType = 0
        For I = 0 To NoOutlines - 1
            If cIDFObject.Outlines(I).Type = TypeIn Then
                NoOutlinesOfType = NoOutlinesOfType + 1
            End If
        Next I

        GetNoOutlinesOfType = NoOutlinesOfType
        Exit Function

Err_Exit:

        GetNoOutlinesOfType = 0

    End Function
    Public Function GetNoOutlinesOfType2(TypeIn As Integer, FilterStatusIn As Byte) As Integer

        Dim NoOutlines As Integer
        Dim NoOutlinesOfType As Integer
        Dim I As Integer

        On Error GoTo Err_Exit

        NoOutlines = Me.GetNoOutlines

        NoOutlinesOfType = 0
        For I = 0 To NoOutlines - 1
            ' And evaluates both sides, so every outline, of any type, needs a first loop, or the
            ' call returns 0. Only loop 0's FilterStatus is checked.
            If cIDFObject.Outlines(I).Type = TypeIn And cIDFObject.Outlines(I).OutlineLoops(0).FilterStatus = FilterStatusIn Then
                NoOutlinesOfType = NoOutlinesOfType + 1
            End If
        Next I

        Return NoOutlinesOfType

Err_Exit:

        Return 0

    End Function
    ''' <summary>
    ''' Sets FilterStatus on every loop of each outline of the given type. For board and panel
    ''' outlines, unless OverrideBoard is set, loop 0 is then put back to hsFILTEREDIN, e.g.
    ''' filtering otBOARD out leaves its first loop in and the rest out. An error part way through
    ''' returns False with the earlier outlines already changed.
    ''' </summary>
    Public Function FilterOutlinesOfType(TypeIn As clsIDFOutline.OutlineType, FilterStatus As Byte, Optional OverrideBoard As Boolean = False) As Boolean

        Dim NoOutlines As Integer
        Dim NoLoops As Integer
        Dim I, J As Integer

        On Error GoTo Err_Exit

        NoOutlines = Me.GetNoOutlines

        For I = 0 To NoOutlines - 1
            If cIDFObject.Outlines(I).Type = TypeIn Then
                NoLoops = Me.GetNoLoops(I)
                For J = 0 To NoLoops - 1
                    cIDFObject.Outlines(I).OutlineLoops(J).FilterStatus = FilterStatus
                Next J
                If Not OverrideBoard Then
                    If TypeIn = clsIDFOutline.OutlineType.otBOARD Or TypeIn = clsIDFOutline.OutlineType.otPANEL Then cIDFObject.Outlines(I).OutlineLoops(0).FilterStatus = clsCADLoop.LoopStatus.hsFILTEREDIN
                End If
            End If
        Next I

        Return True

Err_Exit:

        Return False

    End Function
    Public Function GetNoLoops(OutlineNoIn As Integer) As Integer
        '
        ' return UBound+1 clsIDFLoops
        '
        On Error GoTo Err_Exit

        Return UBound(cIDFObject.Outlines(OutlineNoIn).OutlineLoops) + 1

Err_Exit:
        Return 0

    End Function
    ''' <summary>
    ''' A miss returns 0 with Found False, and 0 is also a valid index, so callers must check Found.
    ''' The comparison is exact and case-sensitive.
    ''' </summary>
    Public Function GetComponentIDfromUDT(PackageNameIn As String, ByRef Found As Boolean) As Integer

        Dim NoCpts As Long
        Dim I As Long
        Dim cPackage As clsIDFComponent

        Found = False

        On Error GoTo Err_Exit

        NoCpts = Me.GetNoComponents

        If NoCpts <= 0 Then
            Exit Function
        End If

        For I = 0 To NoCpts - 1
            cPackage = cIDFObject.Components(I)
            If cPackage.PackageName = PackageNameIn Then
                GetComponentIDfromUDT = I
                Found = True
                Exit Function
            End If
        Next I

        Exit Function

Err_Exit:

        Return 0

    End Function
    ''' <summary>
    ''' Searches instances first, then outlines by their first loop's AssociatedCADFeature, and
    ''' builds the ID from a type prefix plus the array index, e.g. a match at Outlines(2) of type
    ''' otROUTE_KEEPOUT gives "RK2". Board and panel share the BD prefix.
    ''' </summary>
    Public Function GetFeatureIDfromCADID(CADIDin As String) As String
        '
        ' return Feature ID - CI0...CInn - BD0...BDnn etc
        '
        Dim NoInstances As Integer
        Dim I As Integer

        On Error GoTo Err_Exit

        NoInstances = Me.GetNoCptInstances - 1

        For I = 0 To NoInstances
            If cIDFObject.ComponentInstances(I).AssociatedCADFeature = CADIDin Then
                Return "CI" & I
            End If
        Next I

        NoInstances = Me.GetNoOutlines - 1

        For I = 0 To NoInstances
            If cIDFObject.Outlines(I).OutlineLoops(0).AssociatedCADFeature = CADIDin Then
                Select Case cIDFObject.Outlines(I).Type
                    Case clsIDFOutline.OutlineType.otBOARD
                        Return "BD" & I
                    Case clsIDFOutline.OutlineType.otPANEL
                        Return "BD" & I
                    Case clsIDFOutline.OutlineType.otROUTE_OUTLINE
                        Return "RO" & I
                    Case clsIDFOutline.OutlineType.otROUTE_KEEPOUT
                        Return "RK" & I
                    Case clsIDFOutline.OutlineType.otVIA_KEEPOUT
                        Return "VK" & I
                    Case clsIDFOutline.OutlineType.otPLACE_KEEPOUT
                        Return "PK" & I
                    Case clsIDFOutline.OutlineType.otPLACE_REGION
                        Return "PR" & I
                    Case clsIDFOutline.OutlineType.otOTHER_OUTLINE
                        Return "OO" & I
                    Case clsIDFOutline.OutlineType.otPLACE_OUTLINE
                        Return "PO" & I
                    ' A matched outline of any other type returns "" at once, which ends the
                    ' search.
                    Case Else
                        Return ""
                End Select
            End If
        Next I


' Also reached when nothing matched, so a miss returns "".
Err_Exit:

        Return ""

    End Function
    ''' <summary>
    ''' Returns the seed letter plus one more than the highest number found after that letter.
    ''' Example: seed "r" with designators R1, R10, RX and C5 gives MaxNo 10 from R10 (RX parses to
    ''' 0) and returns "R11".
    ''' </summary>
    Public Function GetNextRefDes(SeedVal As String) As String

        Dim NoInstances As Integer
        Dim RefDes As String
        Dim AddNo As Integer
        Dim MaxNo As Integer

        Dim I As Integer

        On Error GoTo Err_Exit

        MaxNo = 0

        ' An empty SeedVal makes Asc raise, so the result is ""; any first character outside A to
        ' Z falls back to "R".
        SeedVal = UCase(Left(SeedVal, 1))
        If Asc(SeedVal) < 65 Or Asc(SeedVal) > 90 Then SeedVal = "R"

        NoInstances = Me.GetNoCptInstances - 1
        For I = 0 To NoInstances
            RefDes = UCase(cIDFObject.ComponentInstances(I).RefDes)
            If RefDes = "" Then GoTo NextI
            If Left(RefDes, 1) = SeedVal Then
                ' Val reads leading digits only, so "R12A" counts as 12 and "RN5" as 0.
                AddNo = Val(Mid(RefDes, 2))
                If AddNo > MaxNo Then MaxNo = AddNo
            End If
NextI:
        Next

        Return SeedVal & (MaxNo + 1)

Err_Exit:

        Return ""

    End Function
    ''' <summary>
    ''' Returns True when at least one instance has this exact package name together with this
    ''' filter status.
    ''' </summary>
    Public Function GetNoCompInstFiltered(PackageNameIn As String, StatusIn As Byte) As Boolean

        Dim NoCpts As Long
        Dim I As Long
        Dim Matched As Long = 0

        On Error GoTo Err_Exit

        NoCpts = Me.GetNoCptInstances

        For I = 0 To NoCpts - 1
            If cIDFObject.ComponentInstances(I).PackageName = PackageNameIn And cIDFObject.ComponentInstances(I).FilterStatus = StatusIn Then Matched += 1
        Next I

        If Matched > 0 Then
            Return True
        Else
            Return False
        End If

Err_Exit:

        Return False

    End Function
    Public Function GetNoCompInstByStatus(StatusIn As Byte) As Long

        Dim NoCpts As Long
        Dim I As Long
        Dim Matched As Long = 0

        On Error GoTo Err_Exit

        NoCpts = Me.GetNoCptInstances

        For I = 0 To NoCpts - 1
            If cIDFObject.ComponentInstances(I).FilterStatus = StatusIn Then Matched += 1
        Next I

        Return Matched

Err_Exit:

        ' The -1 lets callers tell a failure apart from zero matches, unlike the other counters
        ' here.
        Return -1

    End Function
    ''' <summary>
    ''' Checks the model before export and reports only the first failure as a code in Errors: 1
    ''' version not 2.0 or 3.0, 2 file type not BOARD_FILE or PANEL_FILE, 4 empty BoardName, 8 no
    ''' outlines, 32 first board or panel outline with zero zHeight on loop 0, 16 no board or panel
    ''' outline, 64 an instance without RefDes. It returns True whenever the checks ran, and returns
    ''' False with Errors 0 only after an exception. Errors is untouched when everything passes, so
    ''' callers should set it beforehand.
    ''' </summary>
    Public Function VerifyUDT(ByRef Errors As Integer, ByRef NodeID As String) As Boolean

        Dim NoOutlines As Integer
        Dim NoBoardOutlines As Integer = 0
        Dim I As Integer

        On Error GoTo Err_Exit

        NodeID = ""

        Select Case cIDFObject.VersionNo

            Case "2.0", "3.0"

            Case Else

                Errors = 1
                Return True

        End Select

        If cIDFObject.FileType <> "BOARD_FILE" And cIDFObject.FileType <> "PANEL_FILE" Then
            Errors = 2
            Return True
        End If

        ' Header stamping and defaults happen only after the version and file-type checks pass, so
        ' a model rejected with code 1 or 2 is left unchanged.
        cIDFObject.SourceSystem = "CircuitWorks 8 Export"
        cIDFObject.CreationDate = Format(Now, "yyyy/MM/dd") & "." & Format(Now, "HH:mm:ss")

        If cIDFObject.BoardFileVersion = 0 Then cIDFObject.BoardFileVersion = 1
        If cIDFObject.BoardName = "" Then
            Errors = 4
            Return True
        End If
        If cIDFObject.Units <> clsUDTDEF.IDFUnits.iuMM And cIDFObject.Units <> clsUDTDEF.IDFUnits.iuTHOU Then cIDFObject.Units = clsUDTDEF.IDFUnits.iuMM
        If cIDFObject.Orientation = 0 Then cIDFObject.Orientation = 1

        NoOutlines = Me.GetNoOutlines
        If NoOutlines = 0 Then
            Errors = 8
            Return True
        End If
        For I = 0 To NoOutlines - 1
            ' Only the first board or panel outline met is checked for a nonzero zHeight; later
            ' ones just add to the count.
            If cIDFObject.Outlines(I).Type = clsIDFOutline.OutlineType.otBOARD Or cIDFObject.Outlines(I).Type = clsIDFOutline.OutlineType.otPANEL Then
                If NoBoardOutlines = 0 Then
                    If cIDFObject.Outlines(I).OutlineLoops(0).zHeight = 0 Then
                        Errors = 32
                        Return True
                    End If
                End If
                NoBoardOutlines += 1
            End If
        Next I
        If NoBoardOutlines = 0 Then
            Errors = 16
            Return True
        End If

        ' NodeID receives the failing instance as CI plus its index, the same form
        ' GetFeatureIDfromCADID returns.
        For I = 0 To Me.GetNoCptInstances - 1
            If cIDFObject.ComponentInstances(I).RefDes = "" Then
                Errors = 64
                NodeID = "CI" & I
                Exit For
            End If
        Next I

        Return True

Err_Exit:

        Errors = 0
        Return False

    End Function
    ''' <summary>
    ''' Lets UDTFromDisk build only the board model's own classes, so a file cannot make it
    ''' construct any other type.
    ''' </summary>
    Private Class clsUDTBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Accepts a type only when the stream's assembly simple name matches the model assembly
        ''' and that assembly defines typeName; anything else throws.
        ''' </summary>
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            Dim ModelAssembly = GetType(clsUDTDEF).Assembly
            If New System.Reflection.AssemblyName(assemblyName).Name = ModelAssembly.GetName.Name Then
                Dim ModelType = ModelAssembly.GetType(typeName)
                If ModelType IsNot Nothing Then Return ModelType
            End If
            Throw New System.Runtime.Serialization.SerializationException("Not a board model type: " & typeName)
        End Function
    End Class
End Class
