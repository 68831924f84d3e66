' Reads an IDF board or panel file, plus an optional library file, into a clsUDTDEF object and
' converts every length to millimetres. IDFFiletoUDT drives the work. GetLibraryFootPrints
' flattens the library's .ELECTRICAL and .MECHANICAL sections into a string array with "|" marker
' entries, and GetComponentOutlines builds component shapes from that array. The board file is
' then read one record at a time. GetRecords splits each line into fields, and StrToDbl converts
' numbers using the decimal separator that IDFFiletoUDT stores in DecDel before any parsing
' starts. Section markers set the current section and reset a per-section record counter, and that
' counter decides how each following record is read.
Option Explicit On
Option Strict On
Imports cw5UDTDEF
Public Class clsIDFUDT

#Region "Enums"
    ''' <summary>
    ''' The values are distinct powers of two, where erc names are errors and wrc names are
    ''' warnings. IDFFiletoUDT assigns one code at a time rather than OR-ing them, so a later code
    ''' replaces an earlier one.
    ''' </summary>
    Public Enum ErrorReturnCodes
        ercOK = 0
        ercNOBOARDFILE = 1
        ercBADBOARDFORMAT = 2
        ercBADLIBRARYFORMAT = 4
        ercBADBOARDLINE = 8
        ercBADLIBRARYLINE = 16
        ercBADCOMMENT = 32
        wrcNOLIBRARYFILE = 64
        wrcNOBOARDOUTLINE = 128
        wrcNOCOMPONENTS = 256
    End Enum
#End Region

#Region "'Constants'"
    ''' <summary>
    ''' Millimetres per thou, used to convert thou input into the millimetre values stored
    ''' everywhere. For example, 100 thou times 0.0254 gives 2.54 mm.
    ''' </summary>
    Private Const UnitsThou As Double = 0.0254
#End Region

#Region "Module level Variables"
    '=======================================
    'Module level Variables

    Private DecDel As String
    ''' <summary>
    ''' Counts the library components built by GetComponentOutlines. IDFFiletoUDT resets it to 0 at
    ''' the start of each load.
    ''' </summary>
    Private CompCount As Integer
#End Region

#Region "'Module level Function to find library file'"
    ''' <summary>
    ''' Finds the library file that belongs to a board file, based on the board's four-character
    ''' extension. It tries the matching library extension first, then .pro. It returns the path
    ''' only if Dir finds the file, otherwise an empty string.
    ''' </summary>
    Public Function FindLibraryFile(ByVal FileNameIn As String) As String
        '======================================

        Dim DirSTR As String
        Dim BrdPos As Integer
        Dim BrdSuffix As String

        DirSTR = ""
        BrdPos = Len(FileNameIn)
        ' Takes the last four characters, so "C:\x\board.BRD" gives ".brd". A name shorter than
        ' four characters makes Mid get a start below 1, which raises an ArgumentException.
        BrdSuffix = LCase(Mid(FileNameIn, BrdPos - 3))

        Select Case BrdSuffix
            Case ".emn"
                ' Replace uses a text comparison with a count of -1, so every occurrence of the
                ' extension text in the path is swapped, whatever its case.
                DirSTR = Replace(FileNameIn, ".emn", ".emp", 1, -1, CompareMethod.Text) 'look for project file
                If Dir(DirSTR) = "" Then
                    DirSTR = Replace(FileNameIn, ".emn", ".pro", 1, -1, CompareMethod.Text) 'Otherwise return pro file
                End If
            Case ".brd"
                DirSTR = Replace(FileNameIn, ".brd", ".lib", 1, -1, CompareMethod.Text) 'look for lib file
                If Dir(DirSTR) = "" Then
                    DirSTR = Replace(FileNameIn, ".brd", ".pro", 1, -1, CompareMethod.Text) 'Otherwise return pro file
                End If
            Case ".bdf"
                DirSTR = Replace(FileNameIn, ".bdf", ".ldf", 1, -1, CompareMethod.Text) 'look for lib file
                If Dir(DirSTR) = "" Then
                    DirSTR = Replace(FileNameIn, ".bdf", ".pro", 1, -1, CompareMethod.Text) 'Otherwise return pro file
                End If
            Case ".idb"
                DirSTR = Replace(FileNameIn, ".idb", ".idl", 1, -1, CompareMethod.Text) 'look for lib file
                If Dir(DirSTR) = "" Then
                    DirSTR = Replace(FileNameIn, ".idb", ".pro", 1, -1, CompareMethod.Text) 'Otherwise return pro file
                End If
        End Select
        ' This final existence check also covers the .pro fallback, so a caller only gets back a
        ' path that Dir found.
        If Dir(DirSTR) = "" Then
            DirSTR = ""
        End If

        FindLibraryFile = DirSTR

    End Function
#End Region

#Region "'Load IDF Layout File into UDT'"
    ''' <summary>
    ''' Builds and returns a clsUDTDEF from the board file, with the library parsed first when a
    ''' library name is given. HeightIn overrides the board thickness when it is above zero. On a
    ''' fatal error it returns Nothing with ErrorCode set, and ErrorLine holds the record counter at
    ''' that point.
    ''' </summary>
    Public Function IDFFiletoUDT(ByVal BrdNameIn As String, ByVal LibNameIn As String, ByRef HeightIn As Double, ByRef ErrorCode As Long, ByRef ErrorLine As Long, ByRef ErrorStr As String) As cw5UDTDEF.clsUDTDEF
        '======================================
        'ErrorCode = 0 Operation completed OK
        '          = 1 Board File Name is Blank or file does not exist
        '          = 2 Record format error in Board File
        '          = 8 Bad placement record in Board File
        '          = 16 Bad record in Lib file
        '          = 64 Board File Okay, Library file not given
        '          = 128 No board outline defined in board


        On Error GoTo Err_
        Dim PrevX1 As Double, PrevY1 As Double
        Dim LoopLabel As Long

        Dim tmpIDFObj As New clsUDTDEF

        Dim tmpOutline As clsIDFOutline = Nothing
        Dim tmpLoop As clsCADLoop = Nothing
        Dim tmpLine As clsLineSegment
        Dim tmpComp As clsIDFComponentInstance = Nothing
        Dim tmpHole As clsIDFHole = Nothing
        Dim tmpNote As clsIDFNote

        Dim Section As String = "", Values() As String = Nothing
        Dim Focus As Integer
        Dim Counter As Integer

        Dim Height As Double, CompHgt As Double
        Dim LibArr() As String = Nothing
        Dim LibErrorLine As Long

        Dim LibErrorStr As String = ""

        ' Counter starts at 1 so that ErrorLine reports a 1-based record number. It grows once per
        ' record passed to the section logic, and comment or blank lines skipped by the read loop
        ' are not counted.
        CompCount = 0
        Counter = 1
        LoopLabel = 0

        ErrorCode = 0
        ' DecDel must be set before GetComponentOutlines runs, because its StrToDbl calls depend
        ' on it.
        DecDel = DecimalSymbol


        If Dir(BrdNameIn) <> "" Then 'Check if the file exists
            If LibNameIn = "" Then
                ' Missing library is only a warning. Parsing goes on without component shapes, and
                ' a later warning such as 128 can replace this code.
                ErrorCode = ErrorReturnCodes.wrcNOLIBRARYFILE
            Else
                'Get list of footprints from library file
                GetLibraryFootPrints(LibNameIn, LibArr, LibErrorLine, LibErrorStr)
                ' Stops before anything from the library or board reaches the object, so the
                ' caller gets Nothing rather than a partly filled board.
                If LibErrorLine > 0 Then
                    ErrorLine = LibErrorLine
                    ErrorStr = LibErrorStr
                    ErrorCode = ErrorReturnCodes.ercBADLIBRARYLINE
                    Return Nothing
                End If
                ' Library components are added to the same object before any board records are
                ' read, so placements and footprints end up side by side in tmpIDFObj.
                GetComponentOutlines(tmpIDFObj, LibArr)
            End If

            tmpIDFObj.BoardFileName = NameOnly(BrdNameIn)
            tmpIDFObj.LibraryFileName = NameOnly(LibNameIn)
            ' The orientation is fixed at 1 for every loaded board. No record in the file changes
            ' it.
            tmpIDFObj.Orientation = 1 'Orientation = TRANSITIVE (default). (Default means Bottom view)

            '====================================================================
            'Sub Routine Strategy
            '1. open the file
            '2. Loop through looking for keywords
            '3. Use Case statements on Values() for each key letter group until record set complete
            '4. Collect data every record starting with second record
            '5. Close file
            '====================================================================

            Using freader As New System.IO.StreamReader(BrdNameIn)
                Dim RecString As String = ""
                Dim BreakNumber As Byte

                'Step 1
                Do
                    ' Starting BreakNumber at 1 forces at least one read. GetRecords returns 1 for
                    ' a "#" comment and 2 for a blank or failed line, so the inner loop only stops
                    ' on a normal record (0) or at end of file.
                    BreakNumber = 1
                    Do While BreakNumber <> 0
                        RecString = freader.ReadLine
                        If RecString Is Nothing Then
                            Exit Do
                        End If
                        Values = GetRecords(RecString, BreakNumber)
                    Loop
                    'Step 2
                    Select Case Values(0).ToUpper
                        Case ".HEADER"
                            Section = ".HEADER"
                            Focus = 0
                        Case ".END_HEADER"
                            Section = ""
                            Focus = 0
                        Case ".BOARD_OUTLINE"
                            Section = ".BOARD_OUTLINE"
                            Focus = 0
                        Case ".END_BOARD_OUTLINE"
                            ' The outline end markers keep Section set so that step 3 can check the
                            ' outline. The other end markers clear Section, so records outside any
                            ' section are ignored.
                            Section = ".END_BOARD_OUTLINE"
                            Focus = 0
                        Case ".PANEL_OUTLINE"
                            Section = ".PANEL_OUTLINE"
                            Focus = 0
                        Case ".END_PANEL_OUTLINE"
                            Section = ".END_PANEL_OUTLINE"
                            Focus = 0
                        Case ".DRILLED_HOLES"
                            Section = ".DRILLED_HOLES"
                            Focus = 0
                        Case ".END_DRILLED_HOLES"
                            Section = ""
                            Focus = 0
                        Case ".PLACEMENT"
                            Section = ".PLACEMENT"
                            Focus = 0
                        Case ".END_PLACEMENT"
                            Section = ""
                            Focus = 0
                        Case ".NOTES"
                            Section = ".NOTES"
                            Focus = 0
                        Case ".END_NOTES"
                            Section = ""
                            Focus = 0
                        Case Else
                            Focus = Focus + 1
                    End Select

                    'Step 3
                    Select Case Section
                        Case ".HEADER"
                            If Focus = 1 Then
                                ' The first header record is read by field count. With five fields
                                ' the version is the fifth, with six it is the sixth, and with
                                ' four it is taken as 1.
                                If UBound(Values) = 4 Then 'File format corrected
                                    tmpIDFObj.FileType = UCase(Values(0))
                                    tmpIDFObj.VersionNo = Values(1)
                                    tmpIDFObj.SourceSystem = Values(2)
                                    tmpIDFObj.CreationDate = Values(3)
                                    tmpIDFObj.BoardFileVersion = CShort(Values(4))
                                ElseIf UBound(Values) = 5 Then 'This is normal
                                    tmpIDFObj.FileType = UCase(Values(0))
                                    tmpIDFObj.VersionNo = Values(1)
                                    tmpIDFObj.SourceSystem = Values(2)
                                    tmpIDFObj.CreationDate = Values(3)
                                    tmpIDFObj.BoardFileVersion = CShort(Values(5))
                                ElseIf UBound(Values) = 3 Then 'This is returned by Pads-PowerPCB
                                    tmpIDFObj.FileType = UCase(Values(0))
                                    tmpIDFObj.VersionNo = Values(1)
                                    tmpIDFObj.SourceSystem = Values(2)
                                    tmpIDFObj.CreationDate = Values(3)
                                    tmpIDFObj.BoardFileVersion = 1
                                Else
                                    tmpIDFObj.FileType = UCase(Values(0))
                                    tmpIDFObj.VersionNo = Values(1)
                                    tmpIDFObj.SourceSystem = "Unknown" 'Not available
                                    tmpIDFObj.CreationDate = Values(2)
                                    tmpIDFObj.BoardFileVersion = CShort(Values(3))
                                End If
                            End If
                            ' An empty quoted board name arrives as "" because GetRecords keeps
                            ' empty quoted fields. In that case the board file name stands in.
                            If Focus = 2 Then
                                If Values(0) = "" Then
                                    tmpIDFObj.BoardName = NameOnly(BrdNameIn)
                                Else
                                    tmpIDFObj.BoardName = Values(0)
                                End If

                                ' The comparison is exact and case-sensitive. Anything other than
                                ' "THOU" selects millimetres, and every later length conversion in
                                ' the file reads this Units value.
                                If Values(1) = "THOU" Then
                                    tmpIDFObj.Units = clsUDTDEF.IDFUnits.iuTHOU
                                Else
                                    tmpIDFObj.Units = clsUDTDEF.IDFUnits.iuMM
                                End If
                            End If
                        Case ".BOARD_OUTLINE", ".PANEL_OUTLINE"
                            Select Case Focus
                                ' Focus 0 is the outline marker record itself. It opens a new
                                ' outline whose first loop is the outer BOARD or PANEL loop, and
                                ' LoopLabel goes back to 0 so the first point records join that
                                ' loop.
                                Case 0
                                    tmpOutline = tmpIDFObj.AddOutline()
                                    LoopLabel = 0
                                    If Section = ".BOARD_OUTLINE" Then
                                        tmpOutline.SetCurrentOutlineType(clsIDFOutline.OutlineType.otBOARD)
                                        tmpLoop = tmpOutline.AddOutlineLoop
                                        tmpLoop.Name = "BOARD"
                                    Else
                                        tmpOutline.SetCurrentOutlineType(clsIDFOutline.OutlineType.otPANEL)
                                        tmpLoop = tmpOutline.AddOutlineLoop
                                        tmpLoop.Name = "PANEL"
                                    End If
                                    ' The owner comes from the marker's second field. MCAD and
                                    ' ECAD map directly, any other text is unowned, and a marker
                                    ' with no second field counts as ECAD.
                                    If UBound(Values) > 0 Then
                                        Select Case Values(1)
                                            Case "MCAD"
                                                tmpOutline.SetCurrentOutlineOwner(clsIDFOutline.OutlineOwner.oMCAD) 'Owner
                                            Case "ECAD"
                                                tmpOutline.SetCurrentOutlineOwner(clsIDFOutline.OutlineOwner.oECAD)  'Owner
                                            Case Else 'Not given
                                                tmpOutline.SetCurrentOutlineOwner(clsIDFOutline.OutlineOwner.oUNOWNED)
                                        End Select
                                    Else
                                        tmpOutline.SetCurrentOutlineOwner(clsIDFOutline.OutlineOwner.oECAD)  'Owner
                                    End If
                                Case 1
                                    ' The thickness record is converted to mm. For example, 62
                                    ' thou gives 1.5748 mm. Height keeps the value from the latest
                                    ' outline and is reused in .PLACEMENT for component Z
                                    ' positions.
                                    If HeightIn > 0.0# Then
                                        Height = HeightIn
                                    Else
                                        If tmpIDFObj.Units = clsUDTDEF.IDFUnits.iuMM Then
                                            Height = StrToDbl(Values(0))
                                        Else
                                            Height = StrToDbl(Values(0)) * UnitsThou
                                        End If
                                    End If
                                    tmpLoop.zHeight = Height
                                ' The first point only sets the start position. Segments are made
                                ' from the following points, each running from the previous point.
                                Case 2
                                    If tmpIDFObj.Units = clsUDTDEF.IDFUnits.iuMM Then 'Metric
                                        PrevX1 = StrToDbl(Values(1))
                                        PrevY1 = StrToDbl(Values(2))
                                    Else
                                        PrevX1 = StrToDbl(Values(1)) * UnitsThou
                                        PrevY1 = StrToDbl(Values(2)) * UnitsThou
                                    End If
                                Case Is > 2
                                    ' A change of loop label starts a new loop named "CUTOUT n",
                                    ' and its first point is again only a start point. For
                                    ' example, points "0 0 0 0", "0 100 0 0", "1 20 20 0", "1 30
                                    ' 20 0" in mm give segment (0,0)-(100,0) in BOARD and segment
                                    ' (20,20)-(30,20) in CUTOUT 1.
                                    If LoopLabel <> CDbl(Values(0)) Then
                                        tmpLoop = tmpOutline.AddOutlineLoop()
                                        tmpLoop.Name = "CUTOUT " & Values(0)

                                        If tmpIDFObj.Units = clsUDTDEF.IDFUnits.iuMM Then
                                            PrevX1 = StrToDbl(Values(1))
                                            PrevY1 = StrToDbl(Values(2))
                                        Else
                                            PrevX1 = StrToDbl(Values(1)) * UnitsThou
                                            PrevY1 = StrToDbl(Values(2)) * UnitsThou
                                        End If
                                    Else
                                        ' The fourth field is the included angle and is stored
                                        ' unconverted. The end point becomes the start of the next
                                        ' segment in the same loop.
                                        tmpLine = tmpLoop.AddLineSegment()
                                        tmpLine.x1 = PrevX1
                                        tmpLine.y1 = PrevY1
                                        If tmpIDFObj.Units = clsUDTDEF.IDFUnits.iuMM Then
                                            tmpLine.x2 = StrToDbl(Values(1))
                                            tmpLine.y2 = StrToDbl(Values(2))
                                        Else
                                            tmpLine.x2 = StrToDbl(Values(1)) * UnitsThou
                                            tmpLine.y2 = StrToDbl(Values(2)) * UnitsThou
                                        End If
                                        tmpLine.IncludeAngle = StrToDbl(Values(3))
                                        PrevX1 = tmpLine.x2
                                        PrevY1 = tmpLine.y2
                                    End If
                                    ' A non-numeric label fails in CDbl or CLng and goes to Err_.
                                    LoopLabel = CLng(Values(0))
                            End Select
                        Case ".END_BOARD_OUTLINE", ".END_PANEL_OUTLINE"
                            ' Only the end marker record (Focus 0) runs this check. It looks at
                            ' tmpLoop, the most recently created loop, which is a cutout when the
                            ' outline had any.
                            If Focus = 0 Then
                                If tmpLoop.nLineSegments < 1 Then
                                    'No board or panel outline
                                    ErrorCode = ErrorReturnCodes.wrcNOBOARDOUTLINE
                                End If
                            End If
                        Case ".PLACEMENT"
                            If Focus > 0 Then
                                If Values(0) = "#" Then
                                    Focus = 0
                                Else
                                    ' Placements come in record pairs. The odd Focus record
                                    ' carries package, part number and reference designator, and
                                    ' the even one carries the position of the component created
                                    ' just before it.
                                    If isOdd(Focus) Then
                                        Select Case UBound(Values)
                                            ' A single-field first record is fatal. The reader is
                                            ' closed and Nothing is returned with code 8, and
                                            ' ErrorLine is the current record count.
                                            Case 0
                                                ErrorLine = Counter
                                                ErrorStr = Values(0)
                                                ErrorCode = ErrorReturnCodes.ercBADBOARDLINE
                                                freader.Close()
                                                IDFFiletoUDT = Nothing
                                                Exit Function
                                            ' With only two fields, "??" stands in for the
                                            ' reference designator.
                                            Case 1
                                                tmpComp = tmpIDFObj.AddComponentInstance()
                                                tmpComp.PackageName = Values(0)
                                                tmpComp.PartNumber = Values(1)
                                                tmpComp.RefDes = "??"
                                            Case Else
                                                tmpComp = tmpIDFObj.AddComponentInstance()
                                                tmpComp.PackageName = Values(0)
                                                tmpComp.PartNumber = Values(1)
                                                tmpComp.RefDes = Values(2)
                                        End Select
                                    Else
                                        ' The version text is compared exactly. Only "2.0" uses
                                        ' the layout without a height offset, where fields are x,
                                        ' y, rotation, side and status. Top-side parts sit at the
                                        ' board thickness and bottom-side parts at 0.
                                        If tmpIDFObj.VersionNo = "2.0" Then 'No component height
                                            If tmpIDFObj.Units = clsUDTDEF.IDFUnits.iuMM Then 'Metric
                                                tmpComp.Xpos = StrToDbl(Values(0))
                                                tmpComp.Ypos = StrToDbl(Values(1))
                                            Else
                                                tmpComp.Xpos = StrToDbl(Values(0)) * UnitsThou
                                                tmpComp.Ypos = StrToDbl(Values(1)) * UnitsThou
                                            End If
                                            tmpComp.Rotation = StrToDbl(Values(2))
                                            If Values(3) = "TOP" Then
                                                tmpComp.Zpos = Height
                                                tmpComp.OnTop = True
                                            Else
                                                tmpComp.Zpos = 0.0#
                                                tmpComp.OnTop = False
                                            End If
                                            Select Case Values(4)
                                                Case "PLACED"
                                                    tmpComp.Status = clsIDFComponentInstance.InstanceOwner.PLACED
                                                Case "ECAD"
                                                    tmpComp.Status = clsIDFComponentInstance.InstanceOwner.ECAD
                                                Case "MCAD"
                                                    tmpComp.Status = clsIDFComponentInstance.InstanceOwner.MCAD
                                                Case Else
                                                    tmpComp.Status = clsIDFComponentInstance.InstanceOwner.Unknown
                                            End Select
                                        Else
                                            ' Other versions read x, y, height offset, rotation,
                                            ' side and status. Rotation is never unit-converted.
                                            If tmpIDFObj.Units = clsUDTDEF.IDFUnits.iuMM Then 'Metric
                                                tmpComp.Xpos = StrToDbl(Values(0))
                                                tmpComp.Ypos = StrToDbl(Values(1))
                                                CompHgt = StrToDbl(Values(2))
                                            Else 'Thous
                                                tmpComp.Xpos = StrToDbl(Values(0)) * UnitsThou
                                                tmpComp.Ypos = StrToDbl(Values(1)) * UnitsThou
                                                CompHgt = StrToDbl(Values(2)) * UnitsThou
                                            End If
                                            tmpComp.Rotation = StrToDbl(Values(3))
                                            ' Top-side Z is the board thickness plus the offset.
                                            ' For example, a 62 thou board with a 10 thou offset
                                            ' gives 1.5748 + 0.254 = 1.8288 mm.
                                            If Values(4) = "TOP" Then
                                                tmpComp.Zpos = Height + CompHgt
                                                tmpComp.OnTop = True
                                            Else
                                                ' A bottom-side part gets the offset as a negative
                                                ' Z, so a 0.254 mm offset becomes -0.254.
                                                tmpComp.Zpos = NegNumber(CompHgt)
                                                tmpComp.OnTop = False
                                            End If
                                            Select Case Values(5)
                                                Case "PLACED"
                                                    tmpComp.Status = clsIDFComponentInstance.InstanceOwner.PLACED
                                                Case "ECAD"
                                                    tmpComp.Status = clsIDFComponentInstance.InstanceOwner.ECAD
                                                Case "MCAD"
                                                    tmpComp.Status = clsIDFComponentInstance.InstanceOwner.MCAD
                                                Case Else
                                                    tmpComp.Status = clsIDFComponentInstance.InstanceOwner.Unknown
                                            End Select
                                        End If
                                    End If
                                End If
                            End If
                        Case ".DRILLED_HOLES"
                            If Focus > 0 Then
                                If Values(0) = "#" Then
                                Else
                                    ' Field 3 chooses plated or non-plated, and AddHole gets True
                                    ' for PTH. The diameter and position that follow are written
                                    ' to tmpHole.
                                    Select Case Values(3)
                                        Case "PTH"
                                            tmpHole = tmpIDFObj.AddHole(True)
                                            tmpHole.PlatingStyle = clsIDFHole.HoleCategory.hcBOARDPLATED
                                        Case "NPTH"
                                            tmpHole = tmpIDFObj.AddHole(False)
                                            tmpHole.PlatingStyle = clsIDFHole.HoleCategory.hcBOARDNONPLATED
                                    End Select
                                    If tmpIDFObj.Units = clsUDTDEF.IDFUnits.iuMM Then 'Metric
                                        tmpHole.Diameter = StrToDbl(Values(0))
                                        tmpHole.Xpos = StrToDbl(Values(1))
                                        tmpHole.Ypos = StrToDbl(Values(2))
                                    Else
                                        tmpHole.Diameter = StrToDbl(Values(0)) * UnitsThou
                                        tmpHole.Xpos = StrToDbl(Values(1)) * UnitsThou
                                        tmpHole.Ypos = StrToDbl(Values(2)) * UnitsThou
                                    End If
                                    ' The optional fields default in order. The associated part
                                    ' defaults to BOARD, the type to OTHER, and the owner to
                                    ' unowned. The owner comparison is case-insensitive.
                                    If UBound(Values) > 3 Then
                                        tmpHole.AssociatedPart = Values(4)
                                    Else
                                        tmpHole.AssociatedPart = "BOARD"
                                    End If
                                    If UBound(Values) > 4 Then
                                        tmpHole.Type = UCase(Values(5))
                                    Else
                                        tmpHole.Type = "OTHER"
                                    End If
                                    If UBound(Values) > 5 Then
                                        Select Case UCase(Values(6))
                                            Case "MCAD" 'MCAD
                                                tmpHole.Owner = clsIDFHole.HoleOwner.oMCAD
                                            Case "ECAD" 'ECAD
                                                tmpHole.Owner = clsIDFHole.HoleOwner.oECAD
                                            Case Else 'Other Not provided
                                                tmpHole.Owner = clsIDFHole.HoleOwner.oUNOWNED
                                        End Select
                                    Else
                                        tmpHole.Owner = clsIDFHole.HoleOwner.oUNOWNED
                                    End If
                                End If
                            End If
                        Case ".NOTES"
                            If Focus > 0 Then
                                ' Every record inside .NOTES becomes a note, read as x, y, text
                                ' height, text length and text.
                                tmpNote = tmpIDFObj.AddNote
                                If tmpIDFObj.Units = clsUDTDEF.IDFUnits.iuMM Then 'Metric
                                    tmpNote.Xpos = StrToDbl(Values(0))
                                    tmpNote.Ypos = StrToDbl(Values(1))
                                    tmpNote.Height = StrToDbl(Values(2))
                                    tmpNote.Length = StrToDbl(Values(3))
                                Else
                                    tmpNote.Xpos = StrToDbl(Values(0)) * UnitsThou
                                    tmpNote.Ypos = StrToDbl(Values(1)) * UnitsThou
                                    tmpNote.Height = StrToDbl(Values(2)) * UnitsThou
                                    tmpNote.Length = StrToDbl(Values(3)) * UnitsThou
                                End If
                                ' Quoted text with spaces arrives as one field because GetRecords
                                ' keeps spaces inside quotes and drops the quote marks.
                                tmpNote.Text = Values(4)
                            End If
                    End Select
                    ' Counter is the value reported as ErrorLine, so it has to move once per
                    ' record processed.
                    Counter = Counter + 1
                Loop Until RecString Is Nothing 'Step 4

                freader.Close() 'Step 5
            End Using
        Else
            'Board File Name is Blank or file does not exist
            ErrorCode = ErrorReturnCodes.ercNOBOARDFILE
        End If
        ' The object is returned even when ErrorCode holds a warning such as 64 or 128, or code 1
        ' for a missing board file, in which case it has no board data.
        IDFFiletoUDT = tmpIDFObj

        tmpNote = Nothing
        tmpHole = Nothing
        tmpLine = Nothing
        tmpLoop = Nothing
        tmpComp = Nothing
        tmpOutline = Nothing
        tmpIDFObj = Nothing

        Exit Function

' Any runtime error while parsing lands here with code 2. The function's return value is never
' assigned on this path, so the caller gets Nothing.
Err_:
        'Record format error
        ErrorCode = ErrorReturnCodes.ercBADBOARDFORMAT
        ErrorLine = Counter
        Counter = 1

        tmpNote = Nothing
        tmpHole = Nothing
        tmpLine = Nothing
        tmpLoop = Nothing
        tmpComp = Nothing
        tmpOutline = Nothing
        tmpIDFObj = Nothing


    End Function
#End Region

#Region "'Support Functions'"
#Region "'Is value odd'"
    ''' <summary>
    ''' Compares the halved value with its integer part. For example, 3 gives Int(1.5) = 1, which
    ''' differs from 1.5, so 3 is odd. Int floors negatives, so -3 is odd too.
    ''' </summary>
    Private Function isOdd(ByVal NoIn As Integer) As Boolean
        Dim IntNo As Double
        IntNo = Int(NoIn / 2)
        If IntNo <> NoIn / 2 Then
            isOdd = True
        Else
            isOdd = False
        End If
    End Function
#End Region

#Region "'Get component vertices'"
    ''' <summary>
    ''' Builds one component per "|" marker entry in the flattened library array. The entry after
    ''' the marker is the component's header, and later entries up to the next marker are properties
    ''' or outline points. It returns False if any runtime error occurs.
    ''' </summary>
    Private Function GetComponentOutlines(ByRef tmpIDFObj As cw5UDTDEF.clsUDTDEF, ByVal L_Array() As String) As Boolean
        '======================================

        On Error GoTo Err_
        Dim StartLenX As Double
        Dim StartLenY As Double
        Dim PntCnt As Integer
        Dim LineFoc As Boolean
        Dim NewShape As Boolean
        Dim compHgt As Double
        Dim tmpComp As cw5UDTDEF.clsIDFComponent = Nothing
        Dim tmpShape As cw5UDTDEF.clsCADLoop = Nothing
        Dim tmpLine As cw5UDTDEF.clsLineSegment
        Dim Values() As String = Nothing
        Dim j As Integer
        Dim UnitSTR As String = ""
        Dim ReturnCode As Byte

        GetComponentOutlines = False

        'Enter Details of each component and shape
        For j = 0 To UBound(L_Array)
            If L_Array(j) <> "" Then
                'Get first record of component shape
                Values = GetRecords(L_Array(j), ReturnCode)
                ' Each component gets exactly one loop, and NewShape makes its first point a start
                ' point only.
                If Left(Values(0), 1) = "|" Then
                    PntCnt = 1
                    LineFoc = True
                    NewShape = True
                    GetComponentOutlines = True
                    tmpComp = tmpIDFObj.AddComponent
                    tmpShape = tmpComp.AddComponentLoop
                    ' If the marker is the last entry, reading the next one is out of range and
                    ' ends at Err_.
                    Values = GetRecords(L_Array(j + PntCnt), ReturnCode)
                    If UBound(Values) = 3 Then
                        tmpComp.PackageName = Values(0)
                        tmpComp.PartNumber = Values(1)
                        UnitSTR = Values(2)
                        compHgt = StrToDbl(Values(3))
                        If UnitSTR = "MM" Then
                            tmpShape.zHeight = compHgt
                        Else
                            tmpShape.zHeight = compHgt * UnitsThou
                        End If
                    ElseIf UBound(Values) = 4 Then
                        tmpComp.PackageName = Values(0)
                        tmpComp.PartNumber = Values(1) & " " & Values(2)
                        UnitSTR = Values(3)
                        compHgt = StrToDbl(Values(4))
                    ElseIf UBound(Values) = 1 Then
                        tmpComp.PackageName = Values(0)
                        tmpComp.PartNumber = Values(1)
                        compHgt = 0#
                    End If
                    ' Only an exact "MM" counts as metric. Any other units text, including an
                    ' empty one, is treated as thou.
                    If UnitSTR = "MM" Then
                        tmpShape.zHeight = compHgt
                    Else
                        tmpShape.zHeight = compHgt * UnitsThou
                    End If

                PntCnt = PntCnt + 1
                ' The walk stops at the end of the array or right after it reads the next marker
                ' entry. Blank entries do not update Values, so they never end the walk.
                Do Until j + PntCnt > UBound(L_Array) Or Left(Values(0), 1) = "|"
                    If L_Array(j + PntCnt) <> "" Then
                        Values = GetRecords(L_Array(j + PntCnt), ReturnCode)
                        If UBound(Values) > 1 Then
                            'Parse component details
                            If Values(0) = "PROP" Then
                                Dim tmpProp As cw5UDTDEF.clsIDFProperty
                                tmpProp = tmpComp.AddProperty()
                                tmpProp.Name = Values(1)
                                tmpProp.Value = Values(2)
                            ElseIf UBound(Values) = 3 Then
                                If NewShape Then
                                    If UnitSTR = "MM" Then 'Metric
                                        StartLenX = StrToDbl(Values(1))
                                        StartLenY = StrToDbl(Values(2))
                                    Else
                                        StartLenX = StrToDbl(Values(1)) * UnitsThou
                                        StartLenY = StrToDbl(Values(2)) * UnitsThou
                                    End If
                                    NewShape = False
                                Else
                                    ' Each segment runs from the previous point to this one,
                                    ' chaining the same way as the board outline.
                                    tmpLine = tmpShape.AddLineSegment
                                    With tmpLine
                                        tmpLine.x1 = StartLenX
                                        tmpLine.y1 = StartLenY
                                        If UnitSTR = "MM" Then 'Metric
                                            tmpLine.x2 = StrToDbl(Values(1))
                                            tmpLine.y2 = StrToDbl(Values(2))
                                        Else
                                            tmpLine.x2 = StrToDbl(Values(1)) * UnitsThou
                                            tmpLine.y2 = StrToDbl(Values(2)) * UnitsThou
                                        End If
                                        tmpLine.IncludeAngle = StrToDbl(Values(3))
                                        StartLenX = tmpLine.x2
                                        StartLenY = tmpLine.y2
                                    End With
                                End If
                            End If
                        End If
                    End If
                    PntCnt = PntCnt + 1
                Loop
                ' The count grows once per marker entry processed, including ones whose header had
                ' an unexpected field count.
                CompCount = CompCount + 1
                End If
            End If
        Next

        If Not tmpShape Is Nothing Then tmpShape = Nothing
        If Not tmpLine Is Nothing Then tmpLine = Nothing
        If Not tmpComp Is Nothing Then tmpComp = Nothing

        GetComponentOutlines = True
        Exit Function

Err_:
        If Not tmpShape Is Nothing Then tmpShape = Nothing
        If Not tmpLine Is Nothing Then tmpLine = Nothing
        If Not tmpComp Is Nothing Then tmpComp = Nothing
        GetComponentOutlines = False

    End Function
#End Region

#Region "Negative Number"
    ''' <summary>
    ''' Returns the negated value. For example, 0.254 gives 0.254 - 0.508 = -0.254. For 0, Nothing
    ''' converts to 0.0 for a Double.
    ''' </summary>
    Private Function NegNumber(ByVal ValueIn As Double) As Double
        If ValueIn = 0 Then
            NegNumber = Nothing
        Else
            NegNumber = ValueIn - (ValueIn * 2)
        End If
    End Function
#End Region

#Region "Convert String to Number"
    ''' <summary>
    ''' Converts a field to a Double using the culture captured in DecDel. Any failure, including
    ''' text that CDbl cannot parse, gives 0.0, so a bad number never stops parsing.
    ''' </summary>
    Private Function StrToDbl(ByVal s As String) As Double
        Try
            s = s.ToUpper
            ' Unit suffixes are removed after upper-casing, so "1.5mm" and "1.5MM" both give
            ' "1.5".
            If InStr(s, "MM") > 0 Then
                s = Replace(s, "MM", "")
            End If
            If InStr(s, "THOU") > 0 Then
                s = Replace(s, "THOU", "")
            End If
            ' Only the first "." or "," becomes the culture's separator, which is what CDbl then
            ' expects. For example, with DecDel "," the text "1.5" becomes "1,5" and parses as
            ' 1.5.
            If DecDel = "," Then
                StrToDbl = CDbl(Replace(s, ".", DecDel, 1, 1, vbTextCompare))
            Else
                StrToDbl = CDbl(Replace(s, ",", DecDel, 1, 1, vbTextCompare))
            End If
        Catch
            StrToDbl = 0.0#
        End Try

    End Function
#End Region

    ''' <summary>
    ''' Read once per load into DecDel, so StrToDbl matches the separator CDbl uses under the same
    ''' current culture.
    ''' </summary>
    Private ReadOnly Property DecimalSymbol As String
        Get
            Return System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        End Get
    End Property

    Private ReadOnly Property ThousandSeparator As String
        Get
            Return System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator
        End Get
    End Property

#Region "'Break a record into its components'"
    ''' <summary>
    ''' Splits a line on spaces and tabs. Text inside double quotes stays one field with its spaces
    ''' kept and the quote marks removed. For example, "BOARD A" THOU gives the two fields BOARD A
    ''' and THOU.
    ''' </summary>
    Private Function GetRecords(ByVal StringIn As String, ByRef ReturnCode As Byte) As String()
        '======================================
        '=Loops through StringIn and ReAssembles String to array starting a new element at each space or tab outside quotes

        'ReturnCode = 0 then a Normal record, 1 a comment record, 2 an error

        Dim StrArray() As String = Nothing
        Try
            ReturnCode = 0
            Dim TempStr As String
            Dim NewRet As Boolean = True 'Flag
            Dim ThisArrayCursor As Integer
            Dim inQuots As Boolean = False
            Dim QuotCount As Integer
            Dim i As Integer

            ThisArrayCursor = -1 'Initial Value or the first array variable
            ' Counts the quote characters. An odd count removes them all, so an unmatched quote
            ' cannot merge the rest of the line into one field.
            QuotCount = StringIn.Length - StringIn.Replace("""", "").Length
            If isOdd(QuotCount) Then 'There is an uneven number so get rid of them all
                StringIn = StringIn.Replace("""", "")
            End If
            For i = 1 To Len(StringIn)
                TempStr = Mid(StringIn, i, 1)
                If TempStr = """" Then
                    If inQuots Then
                        inQuots = False
                    Else
                        inQuots = True
                    End If
                End If
                ' A non-blank character after a separator opens a new element. A quote opens one
                ' too, so "" yields an empty field.
                If TempStr <> " " And TempStr <> vbTab Then
                    If NewRet Then
                        'Increase the array size
                        ThisArrayCursor = ThisArrayCursor + 1
                        ReDim Preserve StrArray(ThisArrayCursor)
                        StrArray(ThisArrayCursor) = ""
                        NewRet = False
                    End If
                    If TempStr <> """" Then
                        StrArray(ThisArrayCursor) = StrArray(ThisArrayCursor) & TempStr
                    End If
                Else
                    ' Inside quotes a space or tab is kept in the current field. Outside quotes it
                    ' only marks that the next non-blank character starts a new field.
                    If inQuots Then
                        StrArray(ThisArrayCursor) = StrArray(ThisArrayCursor) & TempStr
                    Else
                        NewRet = True 'Flag for a new element
                    End If
                End If
            Next
            ' A line that is empty or only whitespace leaves StrArray as Nothing. Indexing it
            ' throws, and the Catch returns a single "" field with code 2.
            If StrArray(0).StartsWith("#") Then
                ReturnCode = 1 'Comment line
            End If
        Catch ex As Exception
            ReDim Preserve StrArray(0)
            StrArray(0) = ""
            ReturnCode = 2
        Finally
            GetRecords = StrArray
        End Try
    End Function
#End Region

#Region "'Find name only without path'"
    ''' <summary>
    ''' Returns the text after the last backslash, or the whole string when there is none. For
    ''' example, "C:\a\b.emn" gives "b.emn", and an empty input gives "".
    ''' </summary>
    Private Function NameOnly(ByVal InputString As String) As String
        Dim RetNameOnly As String, lenIn As Integer

        RetNameOnly = ""
        If InputString <> "" Then
            RetNameOnly = InputString
            lenIn = InStrRev(InputString, "\")
            If lenIn <> 0 Then
                RetNameOnly = Microsoft.VisualBasic.Right(InputString, Len(InputString) - lenIn)
            End If
        End If
        NameOnly = RetNameOnly

    End Function
#End Region

#Region "'Get component list and details from library file'"
    ''' <summary>
    ''' Flattens the library for GetComponentOutlines. Each .ELECTRICAL or .MECHANICAL section
    ''' becomes a marker entry "|E&lt;n&gt;" or "|M&lt;n&gt;", followed by that section's header,
    ''' PROP and point lines. It returns -1 when the file does not exist.
    ''' </summary>
    Private Function GetLibraryFootPrints(ByVal strFilename As String, ByRef strArray() As String, ByVal ErrorLine As Long, ByVal ErrorStr As String) As Integer
        '======================================
        'Collects the records of each .ELECTRICAL and .MECHANICAL section.
        'Returns the number of sections found.
        Dim strELEC As String, strENDELEC As String, strMECH As String, strENDMECH As String
        Dim SectionFound As Boolean
        Dim ArrayCount As Integer
        Dim SectionNo As Integer
        Dim ELMech As String
        Dim LineCount As Long

        ArrayCount = 0
        SectionNo = 1
        SectionFound = False
        Dim Values() As String, NewRecord As Boolean
        ErrorLine = 0
        ErrorStr = ""
        strELEC = ".ELECTRICAL"
        strENDELEC = ".END_ELECTRICAL"
        strMECH = ".MECHANICAL"
        strENDMECH = ".END_MECHANICAL"
        Dim BreakNumber As Byte

        If Dir(strFilename) <> "" Then 'Check if the file exists
            Using freader As New System.IO.StreamReader(strFilename)
                Dim RecString As String

                LineCount = 1

                'Step 1
                Do
                    RecString = freader.ReadLine
                    ' Both section names are matched case-insensitively anywhere in the line.
                    ' ".END_ELECTRICAL" does not contain ".ELECTRICAL", so end markers never open
                    ' a section.
                    If InStr(1, RecString, strELEC, CompareMethod.Text) <> 0 Or InStr(1, RecString, strMECH, CompareMethod.Text) <> 0 Then
                        If InStr(1, RecString, strELEC, CompareMethod.Text) <> 0 Then
                            ELMech = "E"
                        Else
                            ELMech = "M"
                        End If
                        SectionFound = True
                        Values = GetRecords(RecString, BreakNumber)
                        ReDim Preserve strArray(ArrayCount)
                        If UBound(Values) > 0 Then
                            ' The section number runs across both kinds. For example, an
                            ' electrical section followed by a mechanical one gives "|E1" and then
                            ' "|M2".
                            strArray(ArrayCount) = "|" & ELMech & SectionNo & " " & Values(1)
                        Else
                            strArray(ArrayCount) = "|" & ELMech & SectionNo
                        End If
                        ArrayCount = ArrayCount + 1
                        SectionNo = SectionNo + 1
                        RecString = freader.ReadLine
                        LineCount = LineCount + 1
                        ' Copies lines until an end marker or the end of the file. The end marker
                        ' line itself is never stored.
                        Do
                            If RecString <> "" Then
                                Values = GetRecords(RecString, BreakNumber)
                                ' Four- and five-field lines, which are headers and points, are
                                ' kept. A three-field line is kept only for PROP. Other counts
                                ' leave NewRecord as it was from the previous line.
                                Select Case UBound(Values)
                                    Case 3, 4
                                        NewRecord = True
                                    Case 2
                                        If Values(0) = "PROP" Then
                                            NewRecord = True
                                        End If
                                    ' Stepping the index back means a single-field line takes no
                                    ' slot. The increment below then returns the index to where it
                                    ' was.
                                    Case 0
                                        NewRecord = False
                                        ArrayCount = ArrayCount - 1
                                End Select
                                ' Slots that are grown but never assigned, including the one left
                                ' after a blank line, stay Nothing. GetComponentOutlines treats
                                ' them as blank.
                                ReDim Preserve strArray(ArrayCount)
                                If NewRecord Then
                                    strArray(ArrayCount) = RecString
                                End If
                            End If
                            ArrayCount = ArrayCount + 1
                            RecString = freader.ReadLine
                            LineCount = LineCount + 1
                        Loop Until RecString Is Nothing Or InStr(1, RecString, strENDELEC, CompareMethod.Text) <> 0 Or InStr(1, RecString, strENDMECH, CompareMethod.Text) <> 0
                    End If
                    LineCount = LineCount + 1
                Loop Until RecString Is Nothing
                freader.Close()
            End Using
        Else
            'Return -1 if the file does not exists
            GetLibraryFootPrints = -1
            ' The ByRef array is not touched on this path, so it stays as the caller passed it.
            Exit Function
        End If

        'Return the number of Components
        If SectionFound Then
            ' SectionNo starts at 1, so this is the number of sections found.
            GetLibraryFootPrints = SectionNo - 1
        Else
            ' No sections found gives 0, and strArray is left as the caller passed it.
            GetLibraryFootPrints = 0
        End If

    End Function
#End Region
#End Region

End Class
