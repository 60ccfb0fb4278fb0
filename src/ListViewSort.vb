''' <summary>
''' Orders ListView rows by the text in one column. Each comparison reads that column's subitem text
''' from both rows, then compares the two as dates if both parse as dates, otherwise as numbers if
''' both are numeric, and otherwise as strings. Descending order swaps the operands instead of
''' negating the result.
''' </summary>
Class ListViewSort
    Implements IComparer
    Private SortOrder As SortOrder
    Private ColumnNumber As Integer

    Protected Friend Sub New(ByVal ColumnNum As Integer, ByVal LstSortOrder As SortOrder)
        ColumnNumber = ColumnNum
        SortOrder = LstSortOrder
    End Sub

    Protected Friend Function Compare(ByVal Obj1 As Object, ByVal Obj2 As Object) As Integer Implements IComparer.Compare
        Dim Item1 As ListViewItem
        Dim Item2 As ListViewItem
        Item1 = CType(Obj1, ListViewItem)
        Item2 = CType(Obj2, ListViewItem)
        Dim Text1 As String, Text2 As String
        ' A row with fewer subitems than the column index is given empty text, so short rows sort
        ' as empty instead of throwing.
        If Item1.SubItems.Count <= ColumnNumber Then
            Text1 = ""
        Else
            Text1 = Item1.SubItems(ColumnNumber).Text
        End If
        If Item2.SubItems.Count <= ColumnNumber Then
            Text2 = ""
        Else
            Text2 = Item2.SubItems(ColumnNumber).Text
        End If
        If SortOrder = Windows.Forms.SortOrder.Ascending Then
            ' A typed comparison needs both sides to parse, otherwise it falls back to string
            ' order. For example, "10" and "9" compare numerically with 9 first, whereas string
            ' order would put "10" first.
            If IsDate(Text1) AndAlso IsDate(Text2) Then
                Return Date.Compare(CDate(Text1), CDate(Text2))
            ElseIf IsNumeric(Text1) AndAlso IsNumeric(Text2) Then
                Return CDbl(Text1).CompareTo(CDbl(Text2))
            Else
                Return String.Compare(Text1, Text2)
            End If
        Else
            If IsDate(Text1) AndAlso IsDate(Text2) Then
                Return Date.Compare(CDate(Text2), CDate(Text1))
            ElseIf IsNumeric(Text1) AndAlso IsNumeric(Text2) Then
                Return CDbl(Text2).CompareTo(CDbl(Text1))
            Else
                Return String.Compare(Text2, Text1)
            End If
        End If
    End Function

End Class
