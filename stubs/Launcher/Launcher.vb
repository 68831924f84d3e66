' Launcher that plays the CAD host's part: it starts the host's stand-in, has it create the
' add-in by its ProgId and call the import, then prints what the host holds.
' Usage: Launcher.exe BoardFile [Language]
Imports SolidWorks.Interop.sldworks

Module Launcher
    Function Main(ByVal Args() As String) As Integer
        Dim Host As New SldWorks
        If Args.Length > 1 Then Host.Language = Args(1)

        Dim AddIn As Object = CreateObject("CWLite.CWLite")
        Dim Result As Boolean = AddIn.ImportBoard(Host, Args(0))

        For Each Part As PartDoc In Host.Documents
            Console.WriteLine("Part: " & Part.Title)
            For Each Item As Feature In Part.Features
                If TypeOf Item Is RefPlane Then
                    Console.WriteLine("Plane: " & Item.Name & If(CType(Item, RefPlane).Points Is Nothing, "", " z=" & CType(Item, RefPlane).Points(0)(2)))
                ElseIf TypeOf Item Is Sketch Then
                    Console.WriteLine("Sketch: " & Item.Name & " on " & CType(Item, Sketch).Plane)
                    For Each Entity In CType(Item, Sketch).Entities
                        Console.WriteLine("  " & Entity.Kind & " " & String.Join(" ", Entity.Values))
                    Next
                Else
                    Console.WriteLine("Feature: " & Item.GetTypeName & " " & Item.Name & " depth=" & Item.Depth & " direction=" & Item.Direction & " colour=" & Item.Colour)
                End If
            Next
        Next
        Console.WriteLine("Result: " & Result)
        Return If(Result, 0, 1)
    End Function
End Module
