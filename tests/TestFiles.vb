' Board and library files for the tests: the ones kept under data/, and small ones written by a test.
Module TestFiles
    Function DataFile(ByVal Name As String) As String
        Return Path.Combine(Path.GetDirectoryName(GetType(TestFiles).Assembly.Location), "data", Name)
    End Function

    ' A fresh folder for one test's files.
    Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "cwlite-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    Function WriteFile(ByVal Folder As String, ByVal Name As String, ByVal ParamArray Lines() As String) As String
        Dim FileName As String = Path.Combine(Folder, Name)
        File.WriteAllLines(FileName, Lines)
        Return FileName
    End Function
End Module
