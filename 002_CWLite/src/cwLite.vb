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
