' Stand-in for Microsoft.Office.Interop.Excel (Excel automation), which is not served for net48 here:
' only the members CodeFunctions.Export2Excel calls. SaveAs writes a real .xlsx workbook through
' DocumentFormat.OpenXml, one worksheet with the cells that were set (text as inline strings).
Imports System.Collections.Generic
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports X = DocumentFormat.OpenXml.Spreadsheet

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
            ' Only forgets the workbooks in this stub; Excel's Quit ends the Excel application
            ' itself.
            Workbooks.List.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly List As New List(Of Workbook)

        ' A new workbook with one worksheet, "Sheet1"; the template argument is not used.
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim book As New Workbook
            book.Sheets.List.Add(New Worksheet With {.Name = "Sheet1"})
            List.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Sheets As New Sheets

        ''' <summary>
        ''' Empty in this stub, so the workbook stays in Workbooks.List; in Excel, Close closes the
        ''' workbook.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly List As New List(Of Worksheet)

        ' By 1-based position or by name; names compare without regard to case, as in Excel.
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                If TypeOf Index Is String Then
                    Dim found = List.Find(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New ArgumentException("Invalid index: " & CStr(Index))
                    Return found
                End If
                Return List(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public Property Name As String
        Public ReadOnly Property Cells As New Range

        ' Writes the worksheet as a one-sheet .xlsx workbook.
        Public Sub SaveAs(Filename As String)
            Using doc = SpreadsheetDocument.Create(Filename, SpreadsheetDocumentType.Workbook)
                Dim wbPart = doc.AddWorkbookPart()
                Dim wsPart = wbPart.AddNewPart(Of WorksheetPart)()
                Dim data As New X.SheetData
                For Each r In Cells.RowIndexes()
                    Dim row As New X.Row With {.RowIndex = CUInt(r)}
                    For Each c In Cells.ColumnIndexes(r)
                        row.Append(MakeCell(CellName(r, c), Cells(r, c)))
                    Next
                    data.Append(row)
                Next
                wsPart.Worksheet = New X.Worksheet(data)
                wbPart.Workbook = New X.Workbook(New X.Sheets(New X.Sheet With {
                    .Name = Name, .SheetId = 1UI, .Id = wbPart.GetIdOfPart(wsPart)}))
            End Using
        End Sub

        Private Shared Function MakeCell(ref As String, value As Object) As X.Cell
            If value IsNot Nothing AndAlso Not TypeOf value Is String AndAlso IsNumeric(value) Then
                Return New X.Cell(New X.CellValue(Convert.ToDouble(value).ToString(Globalization.CultureInfo.InvariantCulture))) With {
                    .CellReference = ref, .DataType = X.CellValues.Number}
            End If
            Return New X.Cell(New X.InlineString(New X.Text(If(value Is Nothing, "", value.ToString())))) With {
                .CellReference = ref, .DataType = X.CellValues.InlineString}
        End Function

        ' (1, 1) -> "A1", (2, 28) -> "AB2".
        Private Shared Function CellName(row As Integer, col As Integer) As String
            Dim letters = ""
            Do While col > 0
                letters = ChrW(AscW("A"c) + (col - 1) Mod 26) & letters
                col = (col - 1) \ 26
            Loop
            Return letters & row
        End Function
    End Class

    ' The cells of a worksheet; Cells(row, column) = value sets one cell (1-based).
    Public Class Range
        Private ReadOnly values As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, Object))

        Default Public Property Item(RowIndex As Integer, ColumnIndex As Integer) As Object
            Get
                Dim row As SortedDictionary(Of Integer, Object) = Nothing
                Dim value As Object = Nothing
                If values.TryGetValue(RowIndex, row) Then row.TryGetValue(ColumnIndex, value)
                Return value
            End Get
            Set(value As Object)
                If Not values.ContainsKey(RowIndex) Then values(RowIndex) = New SortedDictionary(Of Integer, Object)
                values(RowIndex)(ColumnIndex) = value
            End Set
        End Property

        Friend Function RowIndexes() As IEnumerable(Of Integer)
            Return values.Keys
        End Function

        Friend Function ColumnIndexes(row As Integer) As IEnumerable(Of Integer)
            Return values(row).Keys
        End Function
    End Class

End Namespace
