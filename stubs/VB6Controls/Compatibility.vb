' Stand-in for Microsoft's VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6),
' which can't be had here: the item helpers that upgraded forms call on combo boxes.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Module Support
        ' An item that carries its ItemData. It shows its text, and leaves the list with its data.
        Private Class DataItem
            Public Text As String
            Public Data As Integer

            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class

        Public Function GetItemString(ByVal list As ComboBox, ByVal index As Integer) As String
            Return list.GetItemText(list.Items(index))
        End Function

        Public Function GetItemData(ByVal list As ComboBox, ByVal index As Integer) As Integer
            Dim item As DataItem = TryCast(list.Items(index), DataItem)
            Return If(item Is Nothing, 0, item.Data)
        End Function

        Public Sub SetItemData(ByVal list As ComboBox, ByVal index As Integer, ByVal data As Integer)
            list.Items(index) = New DataItem With {.Text = GetItemString(list, index), .Data = data}
        End Sub
    End Module
End Namespace
