' Helper functions for Windows Forms list, combo and grid controls. They turn the selected or
' checked entries of a control into comma-separated ID text, and read cell or column values from
' grid rows and data rows, falling back to an empty string or zero on failure. They also search
' combo-style controls for an entry by numeric ID, code or display value, optionally selecting it,
' and build a fixed column layout for a DataGrid. The functions share no mutable state and can be
' called in any order, but they expect list entries to be ListItem or ListString objects and fail
' with a cast error on anything else.
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Security.Cryptography
Imports DranoRix.MTMAN
Imports DranoRix.ObrezaMail

Namespace MTMAN
Partial Module MTListFunctions
    Private Const strEmptyValue As String = "-Please Select-"

    ''' <summary>
    ''' Returns the ID of every selected entry, trimmed, inside parentheses, in the shape of a SQL
    ''' IN list. For example, selected IDs 3 and 7 build "3, 7, ", the trailing ", " is cut off, and
    ''' the result is "(3, 7)". With no selection the result is an empty string, not "()".
    ''' </summary>
    Public Function GetSelList(ByVal LSTUSER As ListBox) As String
        Dim strID As String = ""
        Dim rowValue As ListItem = New ListItem
        For i As Integer = 0 To LSTUSER.SelectedItems.Count - 1
            rowValue = CType(LSTUSER.SelectedItems.Item(i), ListItem)
            ' Each ID is followed by ", ", so the last two characters are always that separator.
            ' This is why Left cuts exactly two characters below.
            strID = strID & Trim(rowValue.ID) & ", "
        Next
        If strID <> "" Then
            strID = "(" & Left(strID, Len(strID) - 2) & ")"
        End If
        Return strID
    End Function

    ''' <summary>
    ''' Unlike GetSelList, the result has no parentheses and no spaces, so IDs 3 and 7 give "3,7".
    ''' ItemCount is passed back ByRef with the number of selected rows, even when the loop later
    ''' fails.
    ''' </summary>
    Public Function GetGridViewSelList(ByVal GridUser As System.Windows.Forms.DataGridView, ByRef ItemCount As Integer) As String
        Dim strID As String = ""

        Dim nID As Integer = 0

        Try
            'FetchRowIfSelected
            ItemCount = GridUser.SelectedRows.Count

            ' The IDs come in the enumeration order of the SelectedRows collection, not in row
            ' index order.
            For Each row As DataGridViewRow In GridUser.SelectedRows

                ' The ID is read from the first cell of each row through chkNull0, so the grid's
                ' ID column must be at position 0.
                nID = chkNull0(row.Cells(0).Value)
                ' The first ID is written without a leading comma, and every later one is prefixed
                ' with ",".
                If strID = "" Then
                    strID = strID & nID.ToString
                Else
                    strID = strID & "," & nID.ToString
                End If

            Next
            Return strID

        Catch ex As Exception

            ' Any error is shown to the user in a message box, and the caller gets an empty
            ' string, the same result as having no selection.
            MsgBox(ex.Message)
            Return String.Empty

        End Try

    End Function


    ''' <summary>
    ''' Returns the cell text at a column position. An out-of-range position or a cell whose Value
    ''' is Nothing raises an exception, and that exception turns into an empty string.
    ''' </summary>
    Public Function GetGridViewSelRowItemByPlace(ByVal CurRow As System.Windows.Forms.DataGridViewRow, ByVal ItemPlace As Integer) As String
        Try
            Return CurRow.Cells(ItemPlace).Value.ToString
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Same as GetGridViewSelRowItemByPlace, but the cell is looked up by column name. An unknown
    ''' column name also gives an empty string.
    ''' </summary>
    Public Function GetGridViewSelRowItemByName(ByVal CurRow As System.Windows.Forms.DataGridViewRow, ByVal Itemname As String) As String

        Try
            Return CurRow.Cells(Itemname).Value.ToString
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Converts the named cell to an Integer with CInt. DBNull, Nothing, text that is not numeric,
    ''' or an unknown column all give 0. CInt rounds fractions to the nearest even number, so 2.5
    ''' gives 2 and 3.5 gives 4.
    ''' </summary>
    Public Function GetGridViewSelRowItemByName0(ByVal CurRow As System.Windows.Forms.DataGridViewRow, ByVal Itemname As String) As Integer

        Try
            Return CInt(CurRow.Cells(Itemname).Value)
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' A DBNull field converts through ToString to an empty string without raising an error. An
    ''' unknown column raises an exception, which also gives an empty string.
    ''' </summary>
    Public Function GetDataTableRowItemByName(ByVal CurRow As DataRow, ByVal Itemname As String) As String

        Try
            Return CurRow.Item(Itemname).ToString
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Positional form of GetDataTableRowItemByName. An index outside the table's columns gives an
    ''' empty string.
    ''' </summary>
    Public Function GetDataTableRowItemByPlace(ByVal CurRow As DataRow, ByVal ItemPlace As Integer) As String

        Try
            Return CurRow.Item(ItemPlace).ToString
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' The field is first turned into text, then into an Integer. A DBNull field becomes "", which
    ''' CInt rejects, so a null field and a failed conversion both return 0.
    ''' </summary>
    Public Function GetDataTableRowItemByName0(ByVal CurRow As DataRow, ByVal Itemname As String) As Integer

        Try
            Return CInt(CurRow.Item(Itemname).ToString)
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Positional form of GetDataTableRowItemByName0, with the same fallback to 0.
    ''' </summary>
    Public Function GetDataTableRowItemByPlace0(ByVal CurRow As DataRow, ByVal ItemPlace As Integer) As Integer

        Try
            Return CInt(CurRow.Item(ItemPlace).ToString)
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Works on checked entries (CheckedItems), not on highlighted ones, and builds the same "(3,
    ''' 7)" form as GetSelList.
    ''' </summary>
    Public Function GetSelCheckList(ByVal LSTUSER As CheckedListBox) As String

        '-----------------------------------------------------------------------------------
        'Function: GetSelCheckList()
        '-----------------------------------------------------------------------------------
        'This Method will return a String containing sel values
        '------------------------------------------------------------------------------------
        Dim strID As String = ""
        Dim nID As Integer
        Dim rowValue As ListItem

        'get selected id

        For Each rowValue In LSTUSER.CheckedItems
            ' Each checked entry is cast to ListItem by the For Each variable, so an entry of any
            ' other type stops the loop with a cast error.
            nID = rowValue.ID
            strID = strID & Trim(nID) & ", "
        Next
        If strID <> "" Then
            ' Cuts the trailing ", " and wraps the IDs in parentheses. No checked entries leaves
            ' the result as an empty string.
            strID = "(" & Left(strID, Len(strID) - 2) & ")"
        End If
        Return strID
    End Function

    ''' <summary>
    ''' Both branches return the trimmed text, so whitespace-only input becomes "". A Nothing
    ''' argument raises an exception, because Trim is called on it as an instance method.
    ''' </summary>
    Public Function CheckStr(ByVal strValue As String) As String
        If strValue.Trim = "" Then
            Return ""
        Else
            Return strValue.Trim
        End If
    End Function

    ''' <summary>
    ''' cbCombo is typed As Object, so the SelectedIndex and Items calls are resolved at run time.
    ''' Any control that exposes these members, such as a ComboBox or ListBox, can be passed.
    ''' </summary>
    Public Function FindItemByID(ByVal cbCombo As Object, ByVal strID As String, Optional ByVal MultiSelect As Boolean = False) As Boolean

        '--------------------------------------------------------------------------
        'Function: FindItemByID
        '---------------------------------------------------------------------------
        'This Method will return a boolean value if finds the item index in combobox
        'the result stores in boolean "Found". Based in its result the function
        'will set the searched item index of the combobox to true, otherwise false
        '---------------------------------------------------------------------------

        Dim cbItem As ListItem
        Dim i As Integer

        ' Clearing first means a failed search never leaves the earlier selection in place.
        cbCombo.SelectedIndex = -1
        Dim rowValue As New ListItem
        Dim found As Boolean = False

        ' Used a structured for loop due to dynamic binding
        For i = 0 To cbCombo.items.count - 1
            cbItem = cbCombo.Items(i)
            ' strID is converted to an Integer for every entry. Text that is not numeric raises an
            ' uncaught cast error, and the selection has already been cleared by then. For
            ' example, "12" matches the entry whose ID is 12.
            If cbItem.ID = CType(strID, Integer) Then
                cbCombo.SelectedIndex = i
                found = True
                ' With MultiSelect True the loop goes on and assigns SelectedIndex for each later
                ' match. On a single-selection control, the last match therefore ends up selected.
                If MultiSelect = False Then
                    Exit For
                End If
            End If
        Next
        If found = False Then
            cbCombo.SelectedIndex = -1
        End If
        Return found

    End Function

    ''' <summary>
    ''' Only reports whether an entry with this code exists and leaves the control's selection
    ''' unchanged. The comparison is exact string equality on ListString.ID, with no trimming. An
    ''' empty combo returns False.
    ''' </summary>
    Public Function FindItemByCode(ByRef cbCombo As System.Windows.Forms.ComboBox, ByVal strID As String) As Boolean

        '--------------------------------------------------------------------------
        'Function: FindItemByCode
        '---------------------------------------------------------------------------
        'This Method will return a boolean value if finds the item code in combobox
        'the result stores in boolean "Found"
        '---------------------------------------------------------------------------

        Dim cbItem As Object
        Dim found As Boolean

        ' Used a structured for loop due to dynamic binding
        For i As Integer = 0 To cbCombo.Items.Count - 1
            ' Every entry must be a ListString, otherwise the cast raises an uncaught exception.
            If CType(cbCombo.Items(i), ListString).ID = strID Then
                found = True
                Exit For
            End If
        Next
        If found Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Unlike FindItemByID, the current selection is not cleared before the search, and only the
    ''' first matching ListString is selected.
    ''' </summary>
    Public Function SetFindItemByCode(ByRef cbCombo As System.Windows.Forms.ComboBox, ByVal strID As String) As Boolean

        '--------------------------------------------------------------------------
        'Function: SetFindItemByCode
        '---------------------------------------------------------------------------
        'This Method will return a boolean value if finds the item index in combobox
        'the result stores in boolean "Found". Based in its result the function
        'will set the searched item index of the combobox to true, otherwise false
        '---------------------------------------------------------------------------

        Dim cbItem As Object
        Dim found As Boolean

        ' Used a structured for loop due to dynamic binding
        For i As Integer = 0 To cbCombo.Items.Count - 1
            ' The index is set only on a match. On a miss the selection is cleared.
            If CType(cbCombo.Items(i), ListString).ID = strID Then
                cbCombo.SelectedIndex = i
                found = True
                Exit For
            End If
        Next
        If found Then
            Return True
        Else
            cbCombo.SelectedIndex = -1
            Return False
        End If

    End Function

    ''' <summary>
    ''' Stops at the first entry whose Value matches. Every entry must be a ListItem for the cast to
    ''' succeed.
    ''' </summary>
    Public Function SetFindItemByName(ByRef cbCombo As System.Windows.Forms.ComboBox, ByVal strID As String) As Boolean

        '--------------------------------------------------------------------------
        'Function: SetFindItemByName
        '---------------------------------------------------------------------------
        'This Method will return a boolean value if finds the item index in combobox
        'the result stores in boolean "Found". Based in its result the function
        'will set the searched item index of the combobox to true, otherwise false
        '---------------------------------------------------------------------------

        Dim cbItem As Object
        Dim found As Boolean

        ' Used a structured for loop due to dynamic binding
        For i As Integer = 0 To cbCombo.Items.Count - 1
            ' Same rule as SetFindItemByCode: only a match is selected, and a miss clears the
            ' selection.
            ' The comparison is on ListItem.Value and nothing is trimmed, unlike FindItemByName.
            If CType(cbCombo.Items(i), ListItem).Value = strID Then
                cbCombo.SelectedIndex = i
                found = True
                Exit For
            End If
        Next
        If found Then
            Return True
        Else
            cbCombo.SelectedIndex = -1
            Return False
        End If

    End Function

    ''' <summary>
    ''' Late-bound like FindItemByID, with the same clear-first and MultiSelect behaviour, but it
    ''' matches on ListItem.Value.
    ''' </summary>
    Public Function FindItemByName(ByVal cbCombo As Object, ByVal strValue As String, Optional ByVal MultiSelect As Boolean = False) As Boolean

        '--------------------------------------------------------------------------
        'Function: FindItemByName
        '---------------------------------------------------------------------------
        'This Method will return a boolean value if finds the item index in combobox
        'the result stores in boolean "Found". Based in its result the function
        'will set the searched item index of the combobox to true, otherwise false
        '---------------------------------------------------------------------------

        Dim cbItem As ListItem
        Dim i As Integer

        cbCombo.SelectedIndex = -1
        Dim rowValue As New ListItem
        Dim found As Boolean = False

        ' Used a structured for loop due to dynamic binding
        For i = 0 To cbCombo.items.count - 1
            cbItem = cbCombo.Items(i)
            ' Both sides are trimmed before the comparison, so " Smith" matches "Smith ". Trim
            ' turns Nothing into "", so an entry whose Value is Nothing matches an empty or
            ' whitespace-only search value.
            If Trim(cbItem.Value) = Trim(strValue) Then
                cbCombo.SelectedIndex = i
                found = True
                If MultiSelect = False Then
                    Exit For
                End If
            End If
        Next
        If found = False Then
            cbCombo.SelectedIndex = -1
        End If
        Return found

    End Function
    ''' <summary>
    ''' Styles a legacy DataGrid and replaces all of its table styles with one style mapped to the
    ''' first table of dsproducts. The style is used only while the grid is showing a table with
    ''' that same name.
    ''' </summary>
    Public Function SetGridStyleold(ByVal grdproducts As System.Windows.Forms.DataGrid, ByVal dsproducts As System.Data.DataSet) As Boolean
        'Set Datagrid Style
        grdproducts.AlternatingBackColor = Color.Beige
        grdproducts.BackColor = Color.GhostWhite
        grdproducts.BackgroundColor = Color.White
        grdproducts.BorderStyle = BorderStyle.Fixed3D
        grdproducts.CaptionBackColor = Color.RoyalBlue
        grdproducts.CaptionFont = New Font("Tahoma", 10, FontStyle.Bold)
        grdproducts.CaptionForeColor = Color.Bisque
        grdproducts.CaptionText = "DOCUMENT DETAILS"
        grdproducts.Font = New Font("Tahoma", 8)
        grdproducts.ParentRowsBackColor = Color.Lavender
        grdproducts.ParentRowsForeColor = Color.MidnightBlue
        ' Existing table styles are removed before the new one is added, so calling this again
        ' does not stack styles. CaptionVisible is set False here, so the caption text and colours
        ' set above show only if the caption is turned back on.
        With grdproducts
            .TableStyles.Clear()
            .ColumnHeadersVisible = True
            .CaptionVisible = False
        End With
        Dim blnTableStyle As Boolean
        Dim dgTableStyle As New DataGridTableStyle
        dgTableStyle.AlternatingBackColor = Color.GhostWhite
        dgTableStyle.BackColor = Color.LemonChiffon
        dgTableStyle.ForeColor = Color.Black
        dgTableStyle.GridLineColor = Color.Silver
        dgTableStyle.HeaderBackColor = Color.Teal
        dgTableStyle.HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
        dgTableStyle.HeaderForeColor = Color.Lavender
        dgTableStyle.SelectionBackColor = Color.Teal
        dgTableStyle.SelectionForeColor = Color.PaleGreen
        ' The style is bound to a table by name. A DataSet with no tables raises an error here,
        ' after the grid's colours have been changed and its styles cleared.
        dgTableStyle.MappingName = dsproducts.Tables(0).TableName
        dgTableStyle.PreferredColumnWidth = 125
        dgTableStyle.PreferredRowHeight = 15
        dgTableStyle.RowHeadersVisible = False
        Dim txtColNameFirstName As New DataGridTextBoxColumn
        txtColNameFirstName.HeaderText = "Patient Name"
        ' Each column's MappingName must equal a column name in the bound table for that column to
        ' show data. NullText is the text shown for DBNull values.
        txtColNameFirstName.MappingName = "df_name"
        txtColNameFirstName.Width = 150
        txtColNameFirstName.Alignment = HorizontalAlignment.Left
        txtColNameFirstName.NullText = "-Not Available-"
        Dim txtColNameIDNO As New DataGridTextBoxColumn
        txtColNameIDNO.HeaderText = "Voice File"
        txtColNameIDNO.MappingName = "df_fileno"
        txtColNameIDNO.Width = 100
        txtColNameIDNO.Alignment = HorizontalAlignment.Left
        txtColNameIDNO.NullText = "-Not Available-"
        Dim txtColNameTimeFrom As New DataGridTextBoxColumn
        txtColNameTimeFrom.HeaderText = "Open Time"
        txtColNameTimeFrom.MappingName = "df_OpenT"
        txtColNameTimeFrom.Width = 100
        txtColNameTimeFrom.Alignment = HorizontalAlignment.Center
        ' The time columns use a day/month/year layout with a 12-hour clock and an AM/PM marker.
        txtColNameTimeFrom.Format = "dd/MM/yyyy hh:mm tt"
        txtColNameTimeFrom.NullText = "--"
        Dim txtColNameTimeTo As New DataGridTextBoxColumn
        txtColNameTimeTo.HeaderText = "Close Time"
        txtColNameTimeTo.MappingName = "df_CloseT"
        txtColNameTimeTo.Width = 100
        txtColNameTimeTo.Alignment = HorizontalAlignment.Center
        txtColNameTimeTo.Format = "dd/MM/yyyy hh:mm tt"
        txtColNameTimeTo.NullText = "--"
        Dim txtColNameDLTime As New DataGridTextBoxColumn
        txtColNameDLTime.HeaderText = "Download Time"
        txtColNameDLTime.MappingName = "vf_date"
        txtColNameDLTime.Width = 100
        txtColNameDLTime.Alignment = HorizontalAlignment.Center
        txtColNameDLTime.Format = "dd/MM/yyyy hh:mm tt"
        txtColNameDLTime.NullText = "--"
        Dim txtColNameFileCode As New DataGridTextBoxColumn
        txtColNameFileCode.HeaderText = "Lines"
        txtColNameFileCode.MappingName = "df_Lines"
        txtColNameFileCode.Width = 70
        txtColNameFileCode.Alignment = HorizontalAlignment.Center
        txtColNameFileCode.NullText = "--"
        Dim txtColNameFileCode1 As New DataGridTextBoxColumn
        txtColNameFileCode1.HeaderText = "SDLines"
        txtColNameFileCode1.MappingName = "tmp_stdlines"
        txtColNameFileCode1.Width = 70
        txtColNameFileCode1.Alignment = HorizontalAlignment.Center
        txtColNameFileCode1.NullText = "--"
        Dim txtColNamePage As New DataGridTextBoxColumn
        txtColNamePage.HeaderText = "Pages"
        txtColNamePage.MappingName = "df_Pagecount"
        txtColNamePage.Width = 70
        txtColNamePage.Alignment = HorizontalAlignment.Center
        txtColNamePage.NullText = "--"
        Dim txtColNameWorkTime As New DataGridTextBoxColumn
        txtColNameWorkTime.HeaderText = "Time"
        txtColNameWorkTime.MappingName = "worktime"
        txtColNameWorkTime.Width = 50
        txtColNameWorkTime.Alignment = HorizontalAlignment.Center
        txtColNameWorkTime.NullText = "--"
        Dim txtColNameST1 As New DataGridTextBoxColumn
        txtColNameST1.HeaderText = "Status"
        txtColNameST1.MappingName = "FileStatus"
        txtColNameST1.Width = 100
        txtColNameST1.Alignment = HorizontalAlignment.Center
        txtColNameST1.NullText = "--"
        Dim txtColSDCheck As New DataGridTextBoxColumn
        txtColSDCheck.HeaderText = "NO STD"
        txtColSDCheck.MappingName = "SDSTATUS"
        txtColSDCheck.Width = 50
        txtColSDCheck.Alignment = HorizontalAlignment.Center
        txtColSDCheck.NullText = "--"
        Dim txtColTempType As New DataGridTextBoxColumn
        txtColTempType.HeaderText = "Template"
        txtColTempType.MappingName = "tmp_desc"
        txtColTempType.Width = 100
        txtColTempType.Alignment = HorizontalAlignment.Left
        txtColTempType.NullText = "--"
        Dim txtColNameST2 As New DataGridTextBoxColumn
        txtColNameST2.HeaderText = "Level"
        txtColNameST2.MappingName = "FileStatus2"
        txtColNameST2.Width = 60
        txtColNameST2.Alignment = HorizontalAlignment.Center
        txtColNameST2.NullText = "--"
        Dim txtColNameMT As New DataGridTextBoxColumn
        txtColNameMT.HeaderText = "MT Name"
        txtColNameMT.MappingName = "mtname"
        txtColNameMT.Width = 100
        txtColNameMT.Alignment = HorizontalAlignment.Center
        txtColNameMT.NullText = "--"
        Dim txtColBranch1 As New DataGridTextBoxColumn
        txtColBranch1.HeaderText = "MT Location"
        txtColBranch1.MappingName = "mtBranch"
        txtColBranch1.Width = 100
        txtColBranch1.Alignment = HorizontalAlignment.Center
        txtColBranch1.NullText = "--"
        Dim txtColBranch As New DataGridTextBoxColumn
        txtColBranch.HeaderText = "Location"
        txtColBranch.MappingName = "nBranch"
        txtColBranch.Width = 100
        txtColBranch.Alignment = HorizontalAlignment.Center
        txtColBranch.NullText = "--"
        Dim txtColuser As New DataGridTextBoxColumn
        txtColuser.HeaderText = "Trans By"
        txtColuser.MappingName = "nUsername"
        txtColuser.Width = 100
        txtColuser.Alignment = HorizontalAlignment.Center
        txtColuser.NullText = "--"
        Dim txtColName_Physician As New DataGridTextBoxColumn
        txtColName_Physician.HeaderText = "Physician"
        txtColName_Physician.MappingName = "PhyName"
        txtColName_Physician.Width = 100
        txtColName_Physician.Alignment = HorizontalAlignment.Left
        txtColName_Physician.NullText = "--"
        Dim txtColName_Client As New DataGridTextBoxColumn
        txtColName_Client.HeaderText = "Client"
        txtColName_Client.MappingName = "hs_name"
        txtColName_Client.Width = 200
        txtColName_Client.Alignment = HorizontalAlignment.Left
        txtColName_Client.NullText = "--"
        Dim txtColPhyCode As New DataGridTextBoxColumn
        txtColPhyCode.HeaderText = "PhyCode"
        txtColPhyCode.MappingName = "Phy_Code"
        txtColPhyCode.Width = 50
        txtColPhyCode.Alignment = HorizontalAlignment.Center
        txtColPhyCode.NullText = "--"
        Dim txtColName_Company As New DataGridTextBoxColumn
        txtColName_Company.HeaderText = "Company"
        txtColName_Company.MappingName = "cn_name"
        txtColName_Company.Width = 160
        txtColName_Company.Alignment = HorizontalAlignment.Left
        txtColName_Company.NullText = "--"

        ' The order in this array sets the on-screen column order, which differs from the order
        ' the columns are declared above: file number first, then name, then download time, and so
        ' on.
        dgTableStyle.GridColumnStyles.AddRange(New DataGridColumnStyle() {txtColNameIDNO, txtColNameFirstName, txtColNameDLTime, txtColNameFileCode, txtColNamePage, txtColNameFileCode1, txtColSDCheck, txtColTempType, txtColNameST1, txtColNameST2, txtColNameMT, txtColBranch1, txtColuser, txtColBranch, txtColNameTimeFrom, txtColNameTimeTo, txtColNameWorkTime, txtColPhyCode, txtColName_Physician, txtColName_Client, txtColName_Company})

        ' Apply the table style to the DataGrid
        grdproducts.TableStyles.Add(dgTableStyle)

        ' blnTableStyle is never assigned in this method, so the caller receives its default
        ' value, False.
        Return blnTableStyle

    End Function


End Module
End Namespace
