' Stand-in for the VB6 compatibility library: only the member that frmPrompt calls.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Module Support
        ' Sets the item at Index, or adds it when Index is the next free one.
        Public Sub SetItemString(ByVal List As System.Windows.Forms.ComboBox, ByVal Index As Integer, ByVal Item As String)
            If Index = List.Items.Count Then
                List.Items.Add(Item)
            Else
                List.Items(Index) = Item
            End If
        End Sub
    End Module
End Namespace
