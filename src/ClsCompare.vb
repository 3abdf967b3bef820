''' <summary>
''' Holds two IComparer implementations. StrCompare orders ListView items by the text in one subitem
''' column, set in the constructor and 0 by default. DateCompare converts both values to dates and
''' orders them chronologically.
''' </summary>
Public Class ClsCompare
	Public Class StrCompare
		Implements IComparer

		Private col As Integer

		Public Sub New()

			col = 0

		End Sub


		Public Sub New(ByVal column As Integer)

			col = column
		End Sub

		Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
			' String.Compare here is case-sensitive and uses the current culture, and column 0 is
			' the item's own text.
			Return String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
		End Function 'Compare
	End Class

	Public Class DateCompare
		Implements IComparer

		Public Function Compare(Date1 As Object, Date2 As Object) As Integer Implements IComparer.Compare
			Try
				' A value that CDate cannot convert raises an exception, which is rethrown to the
				' sorting caller.
				Date1 = CDate(Date1)
				Date2 = CDate(Date2)
			Catch ex As Exception
				Throw ex
			End Try

			If Date1 < Date2 Then
				Return -1
			ElseIf Date1 > Date2 Then
				Return 1
			Else
				Return 0
			End If

		End Function 'Compare

	End Class
End Class
