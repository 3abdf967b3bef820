Imports System.Data.SqlClient

Namespace MTMAN
    Partial Module MTFunctions
#Region "Fill Lists"
        ''' <summary>
        ''' Fills a combo or list box with ListItem(NAME, ID) from the SQL given (columns ID and NAME),
        ''' FirstItem first (ID 0) when AddFirst is set.
        ''' </summary>
        Function FillList(ByVal cboList As Object, ByVal StrSQL As String, ByVal AddFirst As Boolean, ByVal FirstItem As String) As Boolean
            Return FillCombo(cboList, StrSQL, False, If(AddFirst, New ListItem(FirstItem, 0), Nothing), Nothing)
        End Function

        Function FillListWithAutoComplete(ByVal cboList As Object, ByVal StrSQL As String, ByVal AddFirst As Boolean, ByVal txtBox As TextBox, ByVal FirstItem As String) As Boolean
            Return FillCombo(cboList, StrSQL, False, If(AddFirst, New ListItem(FirstItem, 0), Nothing), txtBox)
        End Function

        ''' <summary>
        ''' As FillList with ListString(NAME, ID) items; AddEmpty puts an empty item first.
        ''' </summary>
        Function FillListWithAutoCompleteStr(ByVal cboList As Object, ByVal StrSQL As String, ByVal txtBox As TextBox, Optional ByVal AddEmpty As Boolean = False) As Boolean
            Return FillCombo(cboList, StrSQL, True, If(AddEmpty, New ListString("", ""), Nothing), txtBox)
        End Function

        Function FillListWithAutoCompleteInt(ByVal cboList As Object, ByVal StrSQL As String, ByVal txtBox As TextBox, Optional ByVal AddEmpty As Boolean = False) As Boolean
            Return FillCombo(cboList, StrSQL, False, If(AddEmpty, New ListItem("", 0), Nothing), txtBox)
        End Function

        ''' <summary>
        ''' The rows are read by the ID and NAME columns, else by position (ID first).
        ''' The names also become the text box's suggestions when one is given.
        ''' </summary>
        Private Function FillCombo(ByVal cboList As Object, ByVal StrSQL As String, ByVal StrIDs As Boolean, ByVal FirstItem As Object, ByVal txtBox As TextBox) As Boolean
            Dim ds As New DataSet
            If Not CodeFunctions.GetDataSet(ds, StrSQL) Then Return False
            Dim dt As DataTable = ds.Tables(0)
            Dim colID As Integer = If(dt.Columns.Contains("ID"), dt.Columns("ID").Ordinal, 0)
            Dim colName As Integer = If(dt.Columns.Contains("NAME"), dt.Columns("NAME").Ordinal, 1)

            cboList.BeginUpdate()
            cboList.Items.Clear()
            If FirstItem IsNot Nothing Then cboList.Items.Add(FirstItem)
            For Each dr As DataRow In dt.Rows
                If StrIDs Then
                    cboList.Items.Add(New ListString(chkNull(dr(colName)), chkNull(dr(colID))))
                Else
                    cboList.Items.Add(New ListItem(chkNull(dr(colName)), chkNull0(dr(colID))))
                End If
            Next
            cboList.EndUpdate()

            If txtBox IsNot Nothing Then GetTextBoxAutoComplete(txtBox, dt, dt.Columns(colName).ColumnName)
            Return True
        End Function
#End Region

#Region "Port List"
        ''' <summary>
        ''' Ports as TSCODE, TSName, ID: India (IPORTLST) or the world (WPORTLST). Offline the lists
        ''' come from the local XML files, which the program ships in its Data folder.
        ''' </summary>
        Function GetPortList(ByVal SortMode As String) As DataTable
            Dim isIndia As Boolean = (SortMode = emConstants.PortListIndia)
            If My.Settings.OffLinePortList Or pbUseOfflineData Then
                Dim FileName As String = If(isIndia, PbPortListXMLIndia, PbPortListXMLWorld)
                If Not IO.File.Exists(FileName) Then
                    IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(FileName))
                    Dim ProgramFolder As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location)
                    IO.File.Copy(IO.Path.Combine(ProgramFolder, "Data", IO.Path.GetFileName(FileName)), FileName)
                End If
                Dim ds As New DataSet
                ds.ReadXml(FileName)
                Return ds.Tables(0)
            End If

            Dim dsPorts As New DataSet
            CodeFunctions.GetDataSet(dsPorts, "SELECT PortCode as TSCODE, PortName as TSName, ID FROM LstPortCountry WHERE " &
                                     If(isIndia, "CountryCode = 'IN'", "CountryCode <> 'IN'") & " order by PortCode")
            Return dsPorts.Tables(0)
        End Function
#End Region

        ''' <summary>
        ''' The report data of MyPrint for the mode, date and user; named NODOCUMENT when empty and
        ''' UNSPECIFIEDERROR when the server fails.
        ''' </summary>
        Function GetPrintDS(ByVal Mode As String, ByVal SelDate As Date, ByVal UserID As Integer) As DataSet
            Try
                Dim ds As DataSet = GetLineCountDataSet(PbConnectionString, "SP_GetLineCount", UserID, Mode, SelDate)
                If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then ds.DataSetName = "NODOCUMENT"
                Return ds
            Catch
                Return New DataSet("UNSPECIFIEDERROR")
            End Try
        End Function

        ''' <summary>
        ''' Puts an empty document at pbOpenFileName, for a job that came without a template.
        ''' </summary>
        Function CreateEmptyDocument(ByVal OpenDoc As Boolean) As Boolean
            Try
                IO.File.WriteAllText(pbOpenFileName, "")
                If OpenDoc Then Process.Start(pbOpenFileName)
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>
        ''' The user category as its name.
        ''' </summary>
        Function chkChrCat(ByVal Category As UserCategory) As String
            Return Category.ToString
        End Function
    End Module
End Namespace
