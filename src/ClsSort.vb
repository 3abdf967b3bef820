''' <summary>
''' Provides three IComparer implementations that order ListView items case-insensitively: the first
''' by the item's own text, the others by the subitems in columns 1 and 2. Each returns -1, 0 or 1,
''' and throws if either argument is not a ListViewItem.
''' </summary>
Public Class ClsSort
    Public Class ListMainItemSorter
        Implements IComparer
        Public Function Compare(o1 As Object, o2 As Object) As Integer Implements IComparer.Compare
            Dim v1 As ListViewItem = o1
            Dim v2 As ListViewItem = o2
            ' ToString gives the item's text after a fixed prefix that is the same for every item,
            ' so this orders by text. Upper-casing makes "abc" and "ABC" compare equal.
            If v1.ToString.ToUpper > v2.ToString.ToUpper Then
                Return 1
            ElseIf v1.ToString.ToUpper < v2.ToString.ToUpper Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

    Public Class ListSecondSorter
        Implements IComparer
        Public Function Compare(o1 As Object, o2 As Object) As Integer Implements IComparer.Compare
            Dim v1 As ListViewItem = o1
            Dim v2 As ListViewItem = o2
            ' An item with fewer than two subitems makes SubItems(1) throw, which stops the sort.
            If v1.SubItems(1).ToString.ToUpper > v2.SubItems(1).ToString.ToUpper Then
                Return 1
            ElseIf v1.SubItems(1).ToString.ToUpper < v2.SubItems(1).ToString.ToUpper Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

    Public Class ListThirdSorter
        Implements IComparer
        Public Function Compare(o1 As Object, o2 As Object) As Integer Implements IComparer.Compare
            Dim v1 As ListViewItem = o1
            Dim v2 As ListViewItem = o2
            ' Works like ListSecondSorter but is keyed on the third column, SubItems(2).
            If v1.SubItems(2).ToString.ToUpper > v2.SubItems(2).ToString.ToUpper Then
                Return 1
            ElseIf v1.SubItems(2).ToString.ToUpper < v2.SubItems(2).ToString.ToUpper Then
                Return -1
            Else
                Return 0
            End If
        End Function
    End Class

End Class
