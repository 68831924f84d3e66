Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.IO
''' <summary>
''' Changing these GUIDs changes the COM identity that registered clients use.
''' </summary>
<ComClass(CWLite.ClassId, CWLite.InterfaceId, CWLite.EventsId)> _
Public Class CWLite
    ' The GUIDs for this class's COM identities, as one constant
    ' per type of identity.
    Public Const ProgId As String = "CWLite.CWLite"
    Public Const VersionSpecificProgId As String = ProgId + ".33"
    Public Const ClassId As String = "1edcf032-048f-4052-804e-30ad0cba6b15"
    Public Const InterfaceId As String = "08eebb0c-cb7e-4a3d-ae16-e8fd5d0c80ab"
    Public Const EventsId As String = "34411694-3142-49ef-8107-9756741dff73"

    Dim AppName As String
    Dim LangObj As New clsLanguage

    ' Boards with more component placements than this are warned about.
    Private Const MaxComponentInstances As Integer = 200

    ''' <summary>
    ''' The call that the CAD host makes: reads the board file and its library, and builds the
    ''' part. Returns True when the part is built.
    ''' </summary>
    Public Function ImportBoard(ByVal swAppIn As Object, ByVal BoardFileNameIn As String) As Boolean

        Dim SWFunc As New cw5SWFunc.clsSWFunc
        Dim Progress As New frmProgress
        Dim Prompt As frmPrompt
        Dim Warning As frmWarning
        Dim HoleWarning As frmHoleWarning
        Dim Language As String = ""
        Dim WindowHandle As Long
        Dim LibraryFile As String = ""
        Dim Board As cw5UDTDEF.clsUDTDEF
        Dim BoardOutline As cw5UDTDEF.clsIDFOutline
        Dim Footprint As cw5UDTDEF.clsIDFComponent = Nothing
        Dim Thickness As Double = 0
        Dim DrawPlated As Boolean = False
        Dim Found As Boolean = False
        Dim I As Integer

        On Error GoTo ImportError

        If Not SWFunc.AttachtoSW(swAppIn) Then GoTo ImportEnd
        SWFunc.GetSWLang(Language)
        LangObj.CurrentLanguage = Language
        AppName = LangObj.RetLangStr(1)

        Progress.SetLanguage(Language)
        Progress.Show()
        If SWFunc.GetSwHWND(WindowHandle) Then Progress.FormChildofSW(WindowHandle)

        Progress.FeedbackText(LangObj.RetLangStr(5))
        If Not GetLibraryFile(BoardFileNameIn, LibraryFile) Then LibraryFile = Progress.PromptLibraryFile(BoardFileNameIn)

        Board = ReadBoard(BoardFileNameIn, LibraryFile, 0)
        If Board Is Nothing Then GoTo ImportEnd
        BoardOutline = GetBoardOutline(Board)

        ' With no thickness in the file, the person gives it and the board is read again.
        If BoardOutline IsNot Nothing AndAlso BoardOutline.OutlineLoops(0).zHeight = 0 Then
            Prompt = New frmPrompt
            Prompt.SetLanguage(Language)
            Prompt.SetDefaultUnits(Board.Units)
            Prompt.ShowDialog()
            If Prompt.GetBoardThickness < 0 Then GoTo ImportEnd
            Board = ReadBoard(BoardFileNameIn, LibraryFile, Prompt.GetBoardThickness)
            If Board Is Nothing Then GoTo ImportEnd
            BoardOutline = GetBoardOutline(Board)
        End If
        If BoardOutline IsNot Nothing Then Thickness = BoardOutline.OutlineLoops(0).zHeight

        If Board.nComponentInstances > MaxComponentInstances Then
            Warning = New frmWarning
            Warning.nItems = Board.nComponentInstances
            Warning.SetUpForm(Language)
            Warning.ShowDialog()
            If Warning.UserCancelled Then GoTo ImportEnd
        End If
        If Board.nPlatedHoles > 0 Then
            HoleWarning = New frmHoleWarning
            HoleWarning.nItems = Board.nPlatedHoles
            HoleWarning.SetUpForm(Language, 1)
            HoleWarning.ShowDialog()
            If HoleWarning.ButtonStatus = 2 Then GoTo ImportEnd
            DrawPlated = (HoleWarning.ButtonStatus = 1)
        End If

        Progress.FeedbackText(LangObj.RetLangStr(6))
        If Not SWFunc.CreateSWPart(RemoveSuffix(Path.GetFileName(BoardFileNameIn)), False, 1) Then GoTo ImportEnd
        SWFunc.CreateBottomPlane(Thickness)

        If BoardOutline IsNot Nothing Then
            Progress.FeedbackText(LangObj.RetLangStr(7))
            SWFunc.DrawLoop(BoardOutline.OutlineLoops, 0, 0, True, 0, Board.BoardName, False, False, True)
        End If
        If Board.nHoles > 0 Then
            Progress.FeedbackText(LangObj.RetLangStr(9))
            SWFunc.DrawHoles(Board.Holes, "NPTH", cw5UDTDEF.clsIDFHole.HoleCategory.hcBOARDNONPLATED)
            If DrawPlated Then SWFunc.DrawHoles(Board.Holes, "PTH", cw5UDTDEF.clsIDFHole.HoleCategory.hcBOARDPLATED)
        End If

        Progress.FeedbackText(LangObj.RetLangStr(10))
        For I = 0 To Board.nComponentInstances - 1
            Progress.ShowProgress(I + 1, Board.nComponentInstances)
            With Board.ComponentInstances(I)
                If Board.nComponents > 0 Then Footprint = Board.GetComponentByName(.PackageName, Found)
                If Found Then SWFunc.DrawLoop(Footprint.ComponentLoops, .Xpos, .Ypos, .OnTop, .Rotation, .RefDes, False, True, False)
            End With
            ' Lets the progress window answer, so that a confirmed stop ends the import.
            Application.DoEvents()
            If Progress.StopState Then GoTo ImportEnd
        Next

        SWFunc.ShowPart()
        ImportBoard = True

ImportEnd:
        On Error Resume Next
        SWFunc.CleanUp()
        Progress.StopState = True
        Progress.Close()
        Exit Function

ImportError:
        Resume ImportEnd

    End Function

    ''' <summary>
    ''' Reads the board through the shared reader. A fatal code is shown to the person and gives
    ''' Nothing; warnings pass.
    ''' </summary>
    Private Function ReadBoard(ByVal BoardFileNameIn As String, ByVal LibraryFileIn As String, ByVal HeightIn As Double) As cw5UDTDEF.clsUDTDEF

        Dim ErrorCode As Long
        Dim ErrorLine As Long
        Dim ErrorStr As String = ""
        Dim Tokens(1) As String

        ReadBoard = IDFReader.IDFFiletoUDT(BoardFileNameIn, LibraryFileIn, HeightIn, ErrorCode, ErrorLine, ErrorStr)

        Select Case ErrorCode
            Case cw5IDFUDT.clsIDFUDT.ErrorReturnCodes.ercNOBOARDFILE, cw5IDFUDT.clsIDFUDT.ErrorReturnCodes.ercBADBOARDFORMAT, cw5IDFUDT.clsIDFUDT.ErrorReturnCodes.ercBADBOARDLINE, cw5IDFUDT.clsIDFUDT.ErrorReturnCodes.ercBADLIBRARYLINE
                ReadBoard = Nothing
        End Select

        If ReadBoard Is Nothing Then
            Tokens(0) = CStr(ErrorCode)
            Tokens(1) = CStr(ErrorLine)
            MsgBox(LangObj.RetLangTokenStr(2, Tokens), MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, AppName)
        End If

    End Function

    ' The first board or panel outline, or Nothing.
    Private Function GetBoardOutline(ByVal BoardIn As cw5UDTDEF.clsUDTDEF) As cw5UDTDEF.clsIDFOutline

        Dim I As Integer

        For I = 0 To BoardIn.nOutlines - 1
            If BoardIn.Outlines(I).Type = cw5UDTDEF.clsIDFOutline.OutlineType.otBOARD Or BoardIn.Outlines(I).Type = cw5UDTDEF.clsIDFOutline.OutlineType.otPANEL Then Return BoardIn.Outlines(I)
        Next

        Return Nothing

    End Function

    Private Function GetLibraryFile(ByVal BoardFileNameIn As String, ByRef LibraryFileOut As String) As Boolean

        Dim iIndex As Short
        Dim FilePath As String
        Dim ArrayExtension(0 To 4) As String

        ' This function returns TRUE if the Library file exists

        On Error GoTo GetLibraryError

        ' First, set up the 'Extension Array':
        ArrayExtension(0) = "emp"
        ArrayExtension(1) = "lib"
        ArrayExtension(2) = "pro"
        ArrayExtension(3) = "ldf"
        ArrayExtension(4) = "idl"

        ' Next strip the extension off the board file:
        iIndex = InStrRev(BoardFileNameIn, ".")

        ' Create the filepath (from the boardfile):
        FilePath = Left(BoardFileNameIn, iIndex)

        ' Initialize the return value:
        GetLibraryFile = False

        ' Now loop through all possible extensions:
        For iIndex = 0 To 4

            ' FilePath keeps the period, so "board.emn" is tried as "board.emp", "board.lib" and
            ' so on, and the first that exists wins. A name with no period tries the bare
            ' extensions.
            If Dir(FilePath & ArrayExtension(iIndex)) <> "" Then
                GetLibraryFile = True
                LibraryFileOut = FilePath & ArrayExtension(iIndex)
                Exit Function
            End If

        Next

        ' When nothing matches, LibraryFileOut is left as it was. Only an error clears it.
        Exit Function

GetLibraryError:
        LibraryFileOut = ""
        Return False

    End Function

    Private Function RemoveSuffix(ByVal StringIn As String) As String
        ' This function removes the .idf or .emn suffix from the file string.
        Dim LocPeriod As Short
        On Error GoTo RemoveSuffixError

        LocPeriod = InStrRev(StringIn, ".")
        If LocPeriod > 0 Then
            ' Cuts at the last period, so "a.b.idf" gives "a.b".
            RemoveSuffix = Left(StringIn, LocPeriod - 1)
        Else
            RemoveSuffix = StringIn
        End If

        Exit Function

RemoveSuffixError:

        RemoveSuffix = StringIn

    End Function

End Class
