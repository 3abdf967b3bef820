' Stand-in for the Report Viewer control (Microsoft.ReportViewer.WinForms, namespace
' Microsoft.Reporting.WinForms), which is not served for net48 here: only the members FrmForm3 and its
' designer use. RefreshReport reads the embedded RDLC layout named by LocalReport.ReportEmbeddedResource
' and shows, for each table (Tablix) in the layout's body, a header label and a read-only DataGridView
' (both named after the table's data set): the table's header texts over its cells' fields, filled from
' the rows of the bound ReportDataSource. A body without tables shows nothing.
' Errors are shown as text in the viewer (a TextBox named "errorText"), as the real control does.
Imports System.Collections
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Enum PageCountMode
        Estimate
        Actual
    End Enum

    Public Enum ZoomMode
        FullPage
        PageWidth
        Percent
    End Enum

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(name As String, dataSourceValue As Object)
            Me.Name = name
            Value = dataSourceValue
        End Sub
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Private resourceName As String
        Friend ResourceAssembly As Assembly

        Public ReadOnly Property DataSources As New ReportDataSourceCollection

        ' Like the real one, the layout is looked up in the assembly that names it.
        Public Property ReportEmbeddedResource As String
            Get
                Return resourceName
            End Get
            <MethodImpl(MethodImplOptions.NoInlining)>
            Set(value As String)
                resourceName = value
                ResourceAssembly = Assembly.GetCallingAssembly()
            End Set
        End Property

        Friend Event Refreshed As EventHandler

        ' Renders again with the current data sources, if the viewer has rendered before.
        Public Sub Refresh()
            RaiseEvent Refreshed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly body As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Private rendered As Boolean

        Public ReadOnly Property LocalReport As New LocalReport
        Public Property PageCountMode As PageCountMode
        Public Property ZoomMode As ZoomMode
        Public ReadOnly Property DisplayMode As DisplayMode

        Public Sub New()
            Controls.Add(body)
            AddHandler LocalReport.Refreshed, Sub() If rendered Then RefreshReport()
        End Sub

        Public Sub SetDisplayMode(mode As DisplayMode)
            _DisplayMode = mode
        End Sub

        Public Sub RefreshReport()
            rendered = True
            body.Controls.Clear()
            Dim top = 0
            Try
                Dim ns As XNamespace = Nothing
                Dim layout = LoadLayout(ns)
                For Each table In layout.Root.Element(ns + "Body").Descendants(ns + "Tablix")
                    Dim name = CStr(table.Element(ns + "DataSetName"))
                    Dim source = FindSource(name)
                    If source Is Nothing Then Throw New InvalidOperationException(
                        "A data source instance has not been supplied for the data source '" & name & "'.")
                    Dim fields = layout.Root.Element(ns + "DataSets").Elements(ns + "DataSet").
                        Single(Function(d) CStr(d.Attribute("Name")) = name).Element(ns + "Fields").Elements(ns + "Field")
                    Dim header As New Label With {.Name = name & "Header", .Text = name, .AutoSize = True,
                        .Font = New Font(Font, FontStyle.Bold), .Location = New Point(4, top + 4)}
                    Dim grid = RenderTable(name, table, fields, ns, source.Value)
                    grid.Location = New Point(4, top + 24)
                    body.Controls.Add(header)
                    body.Controls.Add(grid)
                    top = grid.Bottom + 8
                Next
            Catch ex As Exception
                body.Controls.Clear()
                body.Controls.Add(New TextBox With {.Name = "errorText", .Multiline = True, .ReadOnly = True,
                    .Dock = DockStyle.Fill, .Text = "An error occurred during local report processing." & vbCrLf & ex.Message})
            End Try
        End Sub

        Private Function LoadLayout(ByRef ns As XNamespace) As XDocument
            Dim name = LocalReport.ReportEmbeddedResource
            Dim candidates As New List(Of Assembly) From {LocalReport.ResourceAssembly, FindForm()?.GetType().Assembly, Assembly.GetEntryAssembly()}
            candidates.AddRange(AppDomain.CurrentDomain.GetAssemblies())
            For Each asm In candidates
                If asm Is Nothing OrElse asm.IsDynamic OrElse String.IsNullOrEmpty(name) Then Continue For
                Using stream = asm.GetManifestResourceStream(name)
                    If stream IsNot Nothing Then
                        Dim doc = XDocument.Load(stream)
                        ns = doc.Root.Name.Namespace
                        Return doc
                    End If
                End Using
            Next
            Throw New FileNotFoundException("The report definition for report '" & name & "' has not been specified")
        End Function

        Private Function FindSource(name As String) As ReportDataSource
            For Each source In LocalReport.DataSources
                If String.Equals(source.Name, name, StringComparison.OrdinalIgnoreCase) Then Return source
            Next
            Return Nothing
        End Function

        ' One column per cell of the table's last row, named by the field its =Fields!X.Value shows and
        ' headed by the text of the first row's cell above it; one row per item of the source. A field's
        ' value is the item's column or property named by the field's DataField.
        Private Shared Function RenderTable(name As String, table As XElement, fields As IEnumerable(Of XElement), ns As XNamespace, value As Object) As DataGridView
            Dim grid As New DataGridView With {.Name = name, .ReadOnly = True, .AllowUserToAddRows = False,
                .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .Width = 800}
            Dim rows = table.Element(ns + "TablixBody").Element(ns + "TablixRows").Elements(ns + "TablixRow").
                Select(Function(r) r.Descendants(ns + "Value").Select(Function(v) v.Value).ToList()).ToList()
            Dim dataFields As New List(Of String)
            For i = 0 To rows.Last().Count - 1
                Dim field = Regex.Match(rows.Last()(i), "^=Fields!(\w+)\.Value$").Groups(1).Value
                grid.Columns.Add(field, rows.First()(i))
                dataFields.Add(CStr(fields.FirstOrDefault(Function(f) CStr(f.Attribute("Name")) = field)?.Element(ns + "DataField")))
            Next
            If TypeOf value Is IListSource Then value = DirectCast(value, IListSource).GetList()
            If TypeOf value Is IEnumerable AndAlso grid.Columns.Count > 0 Then
                For Each item In DirectCast(value, IEnumerable)
                    Dim props = TypeDescriptor.GetProperties(item)
                    Dim cells = dataFields.Select(Function(f) props.Find(If(f, ""), True)?.GetValue(item)).ToArray()
                    grid.Rows.Add(cells)
                Next
            End If
            grid.Height = grid.ColumnHeadersHeight + grid.Rows.Count * grid.RowTemplate.Height + SystemInformation.HorizontalScrollBarHeight + 4
            Return grid
        End Function
    End Class

End Namespace
