' Provides a Windows Forms screen for entering and browsing vessel records stored in the SQL
' Server table cm_vsldetails. Loading picks one of two modes from optDOE. One mode is an editable
' grid bound to the table for the chosen mail-date filter; the other is a read-only view built
' from a query that CodeFunctions supplies. Save walks the loaded DataTable's modified and added
' rows and sends each through SP_SaveChartVesselDetails, then reloads. While a cell is being
' edited, distinct earlier values from the database feed autocomplete lists, and cells of unsaved
' rows can be prefilled from the latest matching record. The fields da and ds hold the current
' load, and every reload replaces them, discarding unsaved edits.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DranoRix.MTMAN.MTFunctions
Imports DranoRix.MTMAN.MTListFunctions

''' <summary>
''' The date pickers, the mode combo, the mode option and Save all end in cmdLoad.PerformClick, so
''' cmdLoad_Click is the single place where ds is rebuilt and the grid is rebound.
''' </summary>
Public Class frmctVessel
    ''' <summary>
    ''' Adapter of the latest load, recreated by each cmdLoad_Click; writes do not go through it,
    ''' since saving calls the stored procedure row by row.
    ''' </summary>
    Private da As SqlDataAdapter
    ''' <summary>
    ''' DataSet of the latest load; its one table, cm_vsldetails, is what the grid shows and what
    ''' cmdsave_Click reads changes from.
    ''' </summary>
    Private ds As DataSet
#Region "Constants"
    ''' <summary>
    ''' Status strings compared against the retstatus text returned by SP_SaveChartVesselDetails;
    ''' all members except CUSTMESSAGE are Const, so they are shared and need no instance.
    ''' </summary>
    Public Structure DSReturn
        Public Const LOGPWERR As String = "LOGERRINVALIDPASSWORD"
        Public Const LOGCONFAIL As String = "LOGERRCONNECTIONFAILED"
        Public Const LOGCONPASS As String = "LOGCONNECTIONSUCCESS"
        Public Const ERRORRET As String = "UNSPECIFIEDERROR"
        Public Const ALREADYLOGGED As String = "ALREADYLOGGED"
        Public Const LOGOUTSUCCESS As String = "LOGOUTSUCCESS"
        ''' <summary>
        ''' SaveUpdate treats this value, rather than SETSUCCESS, as the result that means a row was
        ''' saved.
        ''' </summary>
        Public Const LOGINSUCCESS As String = "LOGINSUCCESS"
        Public Const LOGFAIL As String = "LOGINFAILED"
        Public Const NODOCUMENT As String = "NODOCUMENT"
        Public Const ERRMINVERSION As String = "ERRMINVERSION"
        Public Const ERRALREADYEXISTS As String = "ERRALREADYEXISTS"
        Public Const ERRMODNOTALLOWED As String = "ERRMODNOTALLOWED"
        Public Const ERRINPUTPARAMETERS As String = "ERRINPUTPARAMETERS"
        Public Const ERROPERATIONFAILED As String = "ERROPERATIONFAILED"
        Public Const DELETESUCCESS As String = "DELETESUCCESS"
        Public Const DELETEFAILED As String = "DELETEFAILED"
        Public Const SETSUCCESS As String = "SETSUCCESS"
        Public Const SETFAILED As String = "SETFAILED"
        Public Const CARGOEXISTS As String = "CARGOEXISTS"
        ''' <summary>
        ''' Not a constant, so each DSReturn value carries its own copy, which starts as Nothing.
        ''' </summary>
        Public CUSTMESSAGE As String
    End Structure
    ''' <summary>
    ''' Format patterns for Format and ToString; Version is its only instance field, and the rest
    ''' are constants.
    ''' </summary>
    Public Structure FormatStrings
        Public Version As Short
        'Formats
        Public Const CurrencyFormat As String = "##,##,##,##0.00"
        ''' <summary>
        ''' Always shows three decimals, so 1234.5 prints with .500 after the grouped integer part.
        ''' </summary>
        Public Const WeightFormat As String = "##,##,##0.000"
        Public Const NumberFormat As String = "##,##,##,##0"

        ''' <summary>
        ''' Contains no zzz specifier, so the +5:30 text is fixed and is not the value's own offset;
        ''' each colon prints as the culture's time separator.
        ''' </summary>
        Public Const DateUniversal As String = "yyyy-MM-ddTHH:mm:ss+5:30"
        ''' <summary>
        ''' A compact stamp with no separators, from year down to minutes, so the strings sort in
        ''' time order.
        ''' </summary>
        Public Const DateSystem As String = "yyyyMMddHHmm"
        Public Const DateOnly As String = "MM-dd-yyyy"
        Public Const DateTime01 As String = "yyyy-MM-dd HH:mm:ss"
        Public Const DateOnly2 As String = "MMddyyyy"

        ''' <summary>
        ''' Placeholder text shown for missing numbers and dates.
        ''' </summary>
        Public Const NullValue As String = "--"
        Public Const NullDateValue As String = "--"

    End Structure
#End Region

    ''' <summary>
    ''' Every close of this form goes through Logout, which disposes the form and opens frmLogin
    ''' when the server accepts the logout or the user chooses to continue.
    ''' </summary>
    Private Sub frmctVessel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Logout()
    End Sub

    Private Sub frmctVessel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load sets only display text and picker formats; the grid is filled later through
        ' cmdLoad_Click.
        lblhelp.Text = "© 2022 VelmeDex. All rights reserved."
        lblinfo.Text = ""
        Me.Text = "CharterMan 0.1 - " & "2.21.2207.29" + "p"
        ' Both pickers display dd/MMM/yyyy, the same pattern that DefaultValuesNeeded writes into
        ' a new row's mail date.
        dtpDOE.Format = DateTimePickerFormat.Custom
        dtpDOE.CustomFormat = "dd/MMM/yyyy"
        dtpDOE2.Format = DateTimePickerFormat.Custom
        dtpDOE2.CustomFormat = "dd/MMM/yyyy"

        ' Fills the date-mode combo; if this changes its selection,
        ' cboUdDateMode_SelectedIndexChanged runs a load.
        CodeFunctions.UpdateDateCombo(cboUdDateMode)

    End Sub


    ''' <summary>
    ''' An empty or all-blank country returns every distinct port, unordered; any other country
    ''' returns only its ports, sorted descending. A Nothing argument throws at Trim. The alias
    ''' names the column to match the one passed to GetTextBoxAutoComplete.
    ''' </summary>
    Public Function GetPortName(ByVal CountryName As String) As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        If CountryName.Trim = String.Empty Then
            sqlstr = "select distinct PortName as ct_VslOpenPort from LstPortCountry"
            ds = GetDataSet(sqlstr)
        Else
            sqlstr = "select distinct PortName as ct_VslOpenPort from LstPortCountry where countryName = @value order by portname desc"
            ds = GetDataSetByValue(sqlstr, CountryName)
        End If

        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' Returns at most one row, the most recently updated record with exactly that vessel name, so
    ''' CellValidating's Rows.Count = 1 test means a match was found; a failed query yields an empty
    ''' table.
    ''' </summary>
    Public Function GetVesselDetails(ByVal VesselName As String) As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "select top 1 * from cm_vsldetails where ct_VslName = @value order by ct_VslLastUpdate desc"
        ds = GetDataSetByValue(sqlstr, VesselName)

        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Same pattern keyed on the open port; CellValidating reads only region and country from the
    ''' row.
    ''' </summary>
    Public Function GetPortDetails(ByVal PortName As String) As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "select top 1 * from cm_vsldetails where ct_VslOpenPort = @value order by ct_VslLastUpdate desc"
        ds = GetDataSetByValue(sqlstr, PortName)

        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Same pattern keyed on the contact; CellValidating copies company and email from the row.
    ''' </summary>
    Public Function GetContactDetails(ByVal ContactName As String) As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "select top 1 * from cm_vsldetails where ct_VslContact = @value order by ct_VslLastUpdate desc"
        ds = GetDataSetByValue(sqlstr, ContactName)

        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Each distinct-value getter from here on returns one column named like the grid field, so it
    ''' can go straight to GetTextBoxAutoComplete; each runs a fresh query on every edit start.
    ''' </summary>
    Public Function GetVesselName() As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "select distinct ct_VslName from cm_vsldetails"
        ds = GetDataSet(sqlstr)

        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Countries come from the LstPortCountry list, while region, remarks, email, contact and
    ''' company come from saved vessel rows.
    ''' </summary>
    Public Function GetCountries() As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "select distinct CountryName as ct_VslCountry from LstPortCountry"

        ds = GetDataSet(sqlstr)

        Return ds.Tables(0)
    End Function
    Public Function GetRegion() As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "select distinct ct_Vslregion from cm_vsldetails"

        ds = GetDataSet(sqlstr)

        Return ds.Tables(0)
    End Function
    Public Function GetRemarks() As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "select distinct ct_VslRemarks from cm_vsldetails"

        ds = GetDataSet(sqlstr)

        Return ds.Tables(0)
    End Function
    Public Function GeteMail() As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "select distinct ct_VsleMail from cm_vsldetails"

        ds = GetDataSet(sqlstr)

        Return ds.Tables(0)
    End Function
    Public Function GetContact() As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "select distinct ct_VslContact from cm_vsldetails"

        ds = GetDataSet(sqlstr)

        Return ds.Tables(0)
    End Function
    Public Function GetCompany() As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "select distinct ct_VslCompany from cm_vsldetails"

        ds = GetDataSet(sqlstr)

        Return ds.Tables(0)
    End Function
    ''' <summary>
    ''' Offers dates from today to 90 days ahead as suggestions for the Open Date cell; both ends
    ''' follow the server clock through getdate().
    ''' </summary>
    Public Function GetDates() As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "SELECT DateKey as ct_VslOpenDate FROM [dbo].[udf_DateHierarchy] (getdate(),getdate()+90)"
        ds = GetDataSet(sqlstr)

        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' Supplies suggestions for the Date Plus cell from the numeric function, called with the
    ''' bounds 1 and 99.
    ''' </summary>
    Public Function GetDatePlus() As DataTable
        Dim ds As New DataSet
        Dim sqlstr As String

        sqlstr = "SELECT NumKey as ct_VslOpenDatePlus FROM [dbo].[udf_NumberHierarchy] (1,99)"
        ds = GetDataSet(sqlstr)

        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' On any failure the message is shown and a DataSet named EMPTY with one empty table is
    ''' returned, instead of the exception propagating.
    ''' </summary>
    Public Function GetDataSet(ByVal sqlstr As String, Optional ByVal tablename As String = "Table1") As DataSet
        Dim adapter As SqlDataAdapter
        Dim ds As New DataSet

        Try
            ds = New DataSet
            adapter = New SqlDataAdapter(sqlstr, PbConnectionString)
            ' Fill opens and closes the connection itself, so no explicit Open is needed.
            adapter.Fill(ds, tablename)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            ds = New DataSet("EMPTY")
            ds.Tables.Add(tablename)
            Return ds
        End Try
    End Function

    Private Function GetDataSetByValue(ByVal sqlstr As String, ByVal paramValue As String, Optional ByVal tablename As String = "Table1") As DataSet
        Dim adapter As SqlDataAdapter
        Dim ds As New DataSet

        Try
            adapter = New SqlDataAdapter(sqlstr, PbConnectionString)
            adapter.SelectCommand.Parameters.AddWithValue("@value", paramValue)
            adapter.Fill(ds, tablename)
            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            ds = New DataSet("EMPTY")
            ds.Tables.Add(tablename)
            Return ds
        End Try
    End Function


    ''' <summary>
    ''' Runs from the Load button and menu, and also from the date picker, the mode combo, the mode
    ''' option and after Save. Any of these reloads the grid and drops unsaved grid edits.
    ''' </summary>
    Private Sub cmdLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdLoad.Click, LoadToolStripMenuItem.Click
        Try

            Dim sqlstr As String = ""
            ' optDOE mode excludes rows whose deleted flag is set, matches the rest on mail date,
            ' and lets the user type into the grid.
            If optDOE.Checked Then
                sqlstr = "SELECT ct_VslID,ct_DOeMail,ct_VslRegion,ct_VslCountry,ct_VslType,ct_VslName,ct_VslCapacity,ct_VslOpenPort,ct_VslOpenDate, "
                sqlstr = sqlstr & "ct_VslOpenDatePlus, ct_VslRemarks, ct_VsleMail, ct_VslCompany, ct_VslContact, ct_VslDeleted, ct_VslLastUpdate "
                sqlstr = sqlstr & " from cm_vsldetails where ct_VslDeleted = 0 And "

                ' CodeFunctions supplies the date condition that follows the trailing And, built
                ' from the mode combo and both pickers.
                sqlstr = sqlstr & CodeFunctions.getDateFilterStr("ct_DOeMail", cboUdDateMode, dtpDOE.Value, dtpDOE2.Value)
                dgvVesselEntry.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            Else
                ' In the other mode, the whole query comes from CodeFunctions and must return
                ' VesselRange and SearchRange, which setColumns2 binds by name and the first query
                ' does not select.
                sqlstr = CodeFunctions.getDateFilter2Str("ct_VslOpenDate", "ct_VslCloseDate", cboUdDateMode, dtpDOE.Value, dtpDOE2.Value)
                ' EditProgrammatically blocks user edits, which matches the disabled Save button
                ' and the early exit in cmdsave_Click.
                dgvVesselEntry.EditMode = DataGridViewEditMode.EditProgrammatically
            End If
            ' If Fill throws, ds already points to the new empty DataSet while the grid stays
            ' bound to the previous table.
            da = New SqlDataAdapter(sqlstr, PbConnectionString)
            ds = New DataSet()
            da.Fill(ds, "cm_vsldetails")
            ' Marks every loaded row Unchanged, so GetChanges in cmdsave_Click later reports only
            ' what the user edited or added.
            ds.AcceptChanges()

            If optDOE.Checked Then
                ' The columns are rebuilt before binding, so the grid maps them by
                ' DataPropertyName onto the fresh table.
                setColumns()
                ' Binds the grid to the table itself; Find later replaces this binding with a
                ' view.
                dgvVesselEntry.DataSource = ds.Tables(0)
                cmdsave.Enabled = True
            Else
                setColumns2()
                ' Wraps the table in a DataView so the read-only grid is bound to a view from the
                ' start.
                Dim dv As DataView = New DataView(ds.Tables(0))
                dgvVesselEntry.DataSource = dv
                cmdsave.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmdsave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdsave.Click, SaveToolStripMenuItem.Click
        Try

            ' Saving applies only in optDOE mode; in the other mode the handler returns without
            ' touching the data.
            If optDOO.Checked = True Then Exit Sub

            Dim conn As New SqlConnection(PbConnectionString)


            Dim nct_VslID As Integer
            Dim nct_DOeMail As String
            Dim nct_VslType As String
            Dim nct_VslName As String
            Dim nct_VslCountry As String
            Dim nct_VslRegion As String
            Dim nct_VslCapacity As Integer
            Dim nct_VslOpenPort As String
            Dim nct_VslOpenDate As String
            Dim nct_VslOpenDatePlus As Integer
            Dim nct_VslOpenDateMinus As Integer
            Dim nct_VslRemarks As String
            Dim nct_VsleMail As String
            Dim nct_VslContact As String
            Dim nct_VslCompany As String
            Dim nct_VslDeleted As Boolean
            Dim nct_VslLastUpdate As String


            ' Commits the cell under edit into its row before changes are collected.
            dgvVesselEntry.EndEdit()
            ' Ends the edit of the current row too, as Windows' grid does when Save takes the focus
            ' (Mono's grid leaves that row's edit open, and its change would not count).
            BindingContext(dgvVesselEntry.DataSource).EndCurrentEdit()

            ' The changes come from the DataTable loaded in cmdLoad_Click, whether the grid is bound
            ' to it or, after Find or Reset, to a view of it; rows the filter hides are sent too.
            ' Modified rows are sent first, then added rows, one procedure call each. Deleted rows
            ' are not picked up; deletion goes through the ct_VslDeleted flag instead.
            Dim dtUpdate As DataTable = GetDataViewFromDGV(dgvVesselEntry).Table.GetChanges(DataRowState.Modified)
            Dim dtInsert As DataTable = GetDataViewFromDGV(dgvVesselEntry).Table.GetChanges(DataRowState.Added)
            ' Despite its name, sqlstr collects one report line per row, not SQL, and stays empty
            ' when neither change table has rows.
            Dim sqlstr As String = ""
            Dim retstatus As String = ""


            ' GetChanges returns Nothing, not an empty table, when no rows are in that state,
            ' which is why this test is needed.
            If dtUpdate Is Nothing = False Then
                For Each row In dtUpdate.Rows


                    ' Values pass through the chkNull helpers and are then converted implicitly
                    ' into the typed locals; a value that cannot convert throws and ends the whole
                    ' save at the outer Catch, leaving later rows unsent.
                    nct_VslID = chkNull0(row("ct_VslID"))
                    nct_DOeMail = chkNullDate(row("ct_DOeMail"))
                    nct_VslType = chkNull(row("ct_VslType"))
                    nct_VslName = chkNull(row("ct_VslName"))
                    nct_VslCountry = chkNull(row("ct_VslCountry"))
                    nct_VslRegion = chkNull(row("ct_VslRegion"))
                    nct_VslCapacity = chkNull0(row("ct_VslCapacity"))
                    nct_VslOpenPort = chkNull(row("ct_VslOpenPort"))
                    nct_VslOpenDate = chkNullDate(row("ct_VslOpenDate"))
                    nct_VslOpenDatePlus = chkNull0(row("ct_VslOpenDatePlus"))
                    ' Always sent as 0; no grid column supplies this value.
                    nct_VslOpenDateMinus = 0

                    nct_VslRemarks = chkNull(row("ct_VslRemarks"))
                    nct_VsleMail = chkNull(row("ct_VsleMail"))
                    nct_VslContact = chkNull(row("ct_VslContact"))
                    nct_VslCompany = chkNull(row("ct_VslCompany"))
                    nct_VslDeleted = chkNull0(row("ct_VslDeleted"))
                    ' Stamped from the local clock as text at save time, rather than read from the
                    ' row.
                    nct_VslLastUpdate = CStr(Date.Now)


                    ' SaveUpdate overwrites this label with the procedure's status right after the
                    ' call.
                    lblinfo.Text = "Saving " & nct_VslID.ToString()

                    ' Each row is a separate procedure call on its own connection, with no
                    ' surrounding transaction, so earlier rows stay saved when a later one fails.
                    ' For example, edits to IDs 12 and 15 where 15 is refused give "12 - Success."
                    ' and "15 - Failed.", after SaveUpdate's own failure box for 15.
                    If SaveUpdate(nct_VslID, nct_DOeMail, nct_VslType, nct_VslName, nct_VslCountry, nct_VslRegion, nct_VslCapacity, nct_VslOpenPort, nct_VslOpenDate,
                                  nct_VslOpenDatePlus, nct_VslOpenDateMinus, nct_VslRemarks, nct_VsleMail, nct_VslContact, nct_VslCompany, nct_VslDeleted, nct_VslLastUpdate) = True Then
                        sqlstr = sqlstr & nct_VslID.ToString + " - Success." & ControlChars.NewLine
                    Else
                        sqlstr = sqlstr & nct_VslID.ToString + " - Failed." & ControlChars.NewLine
                    End If

                Next
            End If

            ' Added rows are read and sent exactly like modified ones; the procedure gets no
            ' separate insert flag, only the ID the row holds.
            If dtInsert Is Nothing = False Then
                For Each row In dtInsert.Rows


                    nct_VslID = chkNull0(row("ct_VslID"))
                    nct_DOeMail = chkNullDate(row("ct_DOeMail"))
                    nct_VslType = chkNull(row("ct_VslType"))
                    nct_VslName = chkNull(row("ct_VslName"))
                    nct_VslCountry = chkNull(row("ct_VslCountry"))
                    nct_VslRegion = chkNull(row("ct_VslRegion"))
                    nct_VslCapacity = chkNull0(row("ct_VslCapacity"))
                    nct_VslOpenPort = chkNull(row("ct_VslOpenPort"))
                    nct_VslOpenDate = chkNullDate(row("ct_VslOpenDate"))
                    nct_VslOpenDatePlus = chkNull0(row("ct_VslOpenDatePlus"))
                    nct_VslOpenDateMinus = 0

                    nct_VslRemarks = chkNull(row("ct_VslRemarks"))
                    nct_VsleMail = chkNull(row("ct_VsleMail"))
                    nct_VslContact = chkNull(row("ct_VslContact"))
                    nct_VslCompany = chkNull(row("ct_VslCompany"))
                    nct_VslDeleted = chkNull0(row("ct_VslDeleted"))
                    nct_VslLastUpdate = CStr(Date.Now)

                    lblinfo.Text = "Saving " & nct_VslID.ToString()

                    If SaveUpdate(nct_VslID, nct_DOeMail, nct_VslType, nct_VslName, nct_VslCountry, nct_VslRegion, nct_VslCapacity, nct_VslOpenPort, nct_VslOpenDate,
                                  nct_VslOpenDatePlus, nct_VslOpenDateMinus, nct_VslRemarks, nct_VsleMail, nct_VslContact, nct_VslCompany, nct_VslDeleted, nct_VslLastUpdate) = True Then
                        sqlstr = sqlstr & nct_VslID.ToString + " - Success." & ControlChars.NewLine
                    Else
                        sqlstr = sqlstr & nct_VslID.ToString + " - Failed." & ControlChars.NewLine
                    End If

                Next
            End If

            ' The reload after the report refreshes IDs and values from the database and also
            ' discards any changes whose save failed.
            If sqlstr = String.Empty Then
                MsgBox("Nothing Changed")
            Else
                MsgBox(sqlstr, MsgBoxStyle.Exclamation, "Saved Data List: ")
                cmdLoad.PerformClick()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' The parameters are untyped, so they arrive as Object and are converted when passed to
    ''' SaveChartVesselDetails's typed parameters. Success is recognized only by the LOGINSUCCESS
    ''' status. Two known refusals get their own message, and any other result counts as failure,
    ''' including returned exception text or ERRORRET when no row comes back.
    ''' </summary>
    Public Function SaveUpdate(nct_VslID, nct_DOeMail, nct_VslType, nct_VslName, nct_VslCountry, nct_VslRegion, nct_VslCapacity, nct_VslOpenPort, nct_VslOpenDate,
                               nct_VslOpenDatePlus, nct_VslOpenDateMinus, nct_VslRemarks, nct_VsleMail, nct_VslContact, nct_VslCompany, nct_VslDeleted, nct_VslLastUpdate) As Boolean

        Dim strResult As String = SaveChartVesselDetails(nct_VslID, nct_DOeMail, nct_VslType, nct_VslName, nct_VslCountry, nct_VslRegion, nct_VslCapacity, nct_VslOpenPort, nct_VslOpenDate,
                              nct_VslOpenDatePlus, nct_VslOpenDateMinus, nct_VslRemarks, nct_VsleMail, nct_VslContact, nct_VslCompany, nct_VslDeleted, nct_VslLastUpdate)

        ' Shows the raw status or error text until the save loop's next "Saving" update replaces
        ' it.
        lblinfo.Text = strResult

        If strResult = DSReturn.LOGINSUCCESS Then

            Return True

        ElseIf strResult = DSReturn.ERRALREADYEXISTS Then

            MsgBox("Updated Failed. Data Already Exists", MsgBoxStyle.Exclamation)

            Return False
        ElseIf strResult = DSReturn.ERRMODNOTALLOWED Then
            MsgBox("Updated Failed. Data Modification Not Allowed", MsgBoxStyle.Exclamation)

            Return False
        Else
            MsgBox("Update Failed!", MsgBoxStyle.Critical)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Builds the editable layout for optDOE mode, binding columns by DataPropertyName. Each Name
    ''' equals its data column, so other code addresses cells as Cells("ct_VslType"). The lookups in
    ''' CellValidating and EditingControlShowing match on HeaderText instead, so names and headers
    ''' must stay in step.
    ''' </summary>
    Public Function setColumns() As Boolean

        ' Reordering is off in this layout, so columns stay in the AddRange order.
        dgvVesselEntry.AllowUserToOrderColumns = False

        Dim scolid As New DataGridViewTextBoxColumn()
        scolid.HeaderText = "SL NO"
        scolid.DataPropertyName = "ct_VslID"
        scolid.Name = scolid.DataPropertyName
        scolid.Width = 70
        ' Read-only; its value is passed unchanged as @ct_VslID on save.
        scolid.ReadOnly = True

        Dim scolDOE As New DataGridViewTextBoxColumn()
        scolDOE.HeaderText = "MAIL DATE"
        scolDOE.DataPropertyName = "ct_DOeMail"
        scolDOE.Name = scolDOE.DataPropertyName
        scolDOE.Width = 120

        Dim scolRegion As New DataGridViewTextBoxColumn()
        scolRegion.HeaderText = "Region"
        scolRegion.DataPropertyName = "ct_VslRegion"
        scolRegion.Name = scolRegion.DataPropertyName
        scolRegion.Width = 120

        Dim scolcountry As New DataGridViewTextBoxColumn()
        scolcountry.HeaderText = "Country"
        scolcountry.DataPropertyName = "ct_VslCountry"
        scolcountry.Name = scolcountry.DataPropertyName
        scolcountry.Width = 120

        Dim scolVslType As New DataGridViewTextBoxColumn()
        scolVslType.HeaderText = "Vessel Type"
        scolVslType.DataPropertyName = "ct_VslType"
        scolVslType.Name = scolVslType.DataPropertyName
        scolVslType.Width = 50

        Dim scolVslName As New DataGridViewTextBoxColumn()
        scolVslName.HeaderText = "Vessel Name"
        scolVslName.DataPropertyName = "ct_VslName"
        scolVslName.Name = scolVslName.DataPropertyName
        scolVslName.Width = 120

        Dim scolVslCapacity As New DataGridViewTextBoxColumn()
        scolVslCapacity.HeaderText = "Vessel Capacity"
        scolVslCapacity.DataPropertyName = "ct_VslCapacity"
        scolVslCapacity.Name = scolVslCapacity.DataPropertyName
        scolVslCapacity.Width = 120

        Dim scolVslopenport As New DataGridViewTextBoxColumn()
        scolVslopenport.HeaderText = "Open Port"
        scolVslopenport.DataPropertyName = "ct_VslOpenPort"
        scolVslopenport.Name = scolVslopenport.DataPropertyName
        scolVslopenport.Width = 120

        Dim scolVslopendate As New DataGridViewTextBoxColumn()
        scolVslopendate.HeaderText = "Open Date"
        scolVslopendate.DataPropertyName = "ct_VslOpenDate"
        scolVslopendate.Name = scolVslopendate.DataPropertyName
        scolVslopendate.Width = 120

        Dim scolVslopendatePlus As New DataGridViewTextBoxColumn()
        scolVslopendatePlus.HeaderText = "Date Plus"
        scolVslopendatePlus.DataPropertyName = "ct_VslOpenDatePlus"
        scolVslopendatePlus.Name = scolVslopendatePlus.DataPropertyName
        scolVslopendatePlus.Width = 80

        Dim scolVslRem As New DataGridViewTextBoxColumn()
        scolVslRem.HeaderText = "Remarks"
        scolVslRem.DataPropertyName = "ct_VslRemarks"
        scolVslRem.Name = scolVslRem.DataPropertyName
        scolVslRem.Width = 150

        Dim scolVsleMail As New DataGridViewTextBoxColumn()
        scolVsleMail.HeaderText = "email"
        scolVsleMail.DataPropertyName = "ct_VsleMail"
        scolVsleMail.Name = scolVsleMail.DataPropertyName
        scolVsleMail.Width = 150

        Dim scolVslcontact As New DataGridViewTextBoxColumn()
        scolVslcontact.HeaderText = "Contact"
        scolVslcontact.DataPropertyName = "ct_Vslcontact"
        scolVslcontact.Name = scolVslcontact.DataPropertyName
        scolVslcontact.Width = 150

        Dim scolVslcompany As New DataGridViewTextBoxColumn()
        scolVslcompany.HeaderText = "Company"
        scolVslcompany.DataPropertyName = "ct_VslCompany"
        scolVslcompany.Name = scolVslcompany.DataPropertyName
        scolVslcompany.Name = scolVslcompany.DataPropertyName
        scolVslcompany.Width = 150

        ' A checkbox bound to the deleted flag; saving a ticked row sends @ct_VslDeleted as true,
        ' and the optDOE query leaves out rows stored with the flag set.
        Dim scolVslDeleted As New DataGridViewCheckBoxColumn()
        scolVslDeleted.HeaderText = "Delete?"
        scolVslDeleted.DataPropertyName = "ct_VslDeleted"
        scolVslDeleted.Name = scolVslDeleted.DataPropertyName
        scolVslDeleted.Width = 50

        Dim colLastUpdate As New DataGridViewTextBoxColumn()
        colLastUpdate.HeaderText = "Last Update"
        colLastUpdate.DataPropertyName = "ct_VslLastUpdate"
        colLastUpdate.Name = colLastUpdate.DataPropertyName
        colLastUpdate.Name = colLastUpdate.DataPropertyName
        colLastUpdate.Width = 150
        colLastUpdate.ReadOnly = True
        ' Hidden but kept, so DefaultValuesNeeded can stamp ct_VslLastUpdate on new rows by name.
        colLastUpdate.Visible = False


        With dgvVesselEntry.Columns
            .Clear()
            ' Display order follows this list rather than the declaration order: contact comes
            ' before email, and the Delete checkbox comes after the hidden Last Update column.
            .AddRange(scolid, scolDOE, scolRegion, scolcountry, scolVslType, scolVslName, scolVslCapacity, scolVslopenport, scolVslopendate,
                   scolVslopendatePlus, scolVslRem, scolVslcontact, scolVsleMail, scolVslcompany, colLastUpdate, scolVslDeleted)
        End With

        Return True

    End Function
    ''' <summary>
    ''' Builds the read-only layout for the other mode, with the same names and headers as
    ''' setColumns except two. Open Date and Date Plus become VesselRange and SearchRange, and there
    ''' is no Delete column, so the Open Date and Date Plus suggestion lists never apply here.
    ''' </summary>
    Public Function setColumns2() As Boolean

        ' Users may drag columns into a new order here, unlike in the editable layout.
        dgvVesselEntry.AllowUserToOrderColumns = True

        Dim scolid As New DataGridViewTextBoxColumn()
        scolid.HeaderText = "SL NO"
        scolid.DataPropertyName = "ct_VslID"
        scolid.Name = scolid.DataPropertyName
        ' Setting the width to the column's minimum makes the ID column as narrow as the grid
        ' allows.
        scolid.Width = scolid.MinimumWidth
        scolid.ReadOnly = True

        Dim scolSMSearch As New DataGridViewTextBoxColumn()
        scolSMSearch.HeaderText = "MAIL DATE"
        scolSMSearch.DataPropertyName = "ct_DOeMail"
        scolSMSearch.Name = scolSMSearch.DataPropertyName
        scolSMSearch.Width = 120

        Dim scolRegion As New DataGridViewTextBoxColumn()
        scolRegion.HeaderText = "Region"
        scolRegion.DataPropertyName = "ct_VslRegion"
        scolRegion.Name = scolRegion.DataPropertyName
        scolRegion.Width = 120

        Dim scolcountry As New DataGridViewTextBoxColumn()
        scolcountry.HeaderText = "Country"
        scolcountry.DataPropertyName = "ct_VslCountry"
        scolcountry.Name = scolcountry.DataPropertyName
        scolcountry.Width = 120

        Dim scolVslType As New DataGridViewTextBoxColumn()
        scolVslType.HeaderText = "Vessel Type"
        scolVslType.DataPropertyName = "ct_VslType"
        scolVslType.Name = scolVslType.DataPropertyName
        scolVslType.Width = 50

        Dim scolVslName As New DataGridViewTextBoxColumn()
        scolVslName.HeaderText = "Vessel Name"
        scolVslName.DataPropertyName = "ct_VslName"
        scolVslName.Name = scolVslName.DataPropertyName
        scolVslName.Width = 120

        Dim scolVslCapacity As New DataGridViewTextBoxColumn()
        scolVslCapacity.HeaderText = "Vessel Capacity"
        scolVslCapacity.DataPropertyName = "ct_VslCapacity"
        scolVslCapacity.Name = scolVslCapacity.DataPropertyName
        scolVslCapacity.Width = 120

        Dim scolVslopenport As New DataGridViewTextBoxColumn()
        scolVslopenport.HeaderText = "Open Port"
        scolVslopenport.DataPropertyName = "ct_VslOpenPort"
        scolVslopenport.Name = scolVslopenport.DataPropertyName
        scolVslopenport.Width = 120

        Dim scolVslopendate As New DataGridViewTextBoxColumn()
        scolVslopendate.HeaderText = "Vessel Range"
        scolVslopendate.DataPropertyName = "VesselRange"
        scolVslopendate.Name = scolVslopendate.DataPropertyName
        scolVslopendate.Width = 160

        Dim scolVslopendatePlus As New DataGridViewTextBoxColumn()
        scolVslopendatePlus.HeaderText = "Search Range"
        scolVslopendatePlus.DataPropertyName = "SearchRange"
        scolVslopendatePlus.Name = scolVslopendatePlus.DataPropertyName
        scolVslopendatePlus.Width = 160

        Dim scolVslRem As New DataGridViewTextBoxColumn()
        scolVslRem.HeaderText = "Remarks"
        scolVslRem.DataPropertyName = "ct_VslRemarks"
        scolVslRem.Name = scolVslRem.DataPropertyName
        scolVslRem.Width = 150

        Dim scolVsleMail As New DataGridViewTextBoxColumn()
        scolVsleMail.HeaderText = "email"
        scolVsleMail.DataPropertyName = "ct_VsleMail"
        scolVsleMail.Name = scolVsleMail.DataPropertyName
        scolVsleMail.Width = 150

        Dim scolVslcontact As New DataGridViewTextBoxColumn()
        scolVslcontact.HeaderText = "Contact"
        scolVslcontact.DataPropertyName = "ct_Vslcontact"
        scolVslcontact.Name = scolVslcontact.DataPropertyName
        scolVslcontact.Width = 150

        Dim scolVslcompany As New DataGridViewTextBoxColumn()
        scolVslcompany.HeaderText = "Company"
        scolVslcompany.DataPropertyName = "ct_VslCompany"
        scolVslcompany.Name = scolVslcompany.DataPropertyName
        scolVslcompany.Name = scolVslcompany.DataPropertyName
        scolVslcompany.Width = 150

        Dim colLastUpdate As New DataGridViewTextBoxColumn()
        colLastUpdate.HeaderText = "Last Update"
        colLastUpdate.DataPropertyName = "ct_VslLastUpdate"
        colLastUpdate.Name = colLastUpdate.DataPropertyName
        colLastUpdate.Name = colLastUpdate.DataPropertyName
        colLastUpdate.Width = 150
        colLastUpdate.ReadOnly = True
        colLastUpdate.Visible = False


        With dgvVesselEntry.Columns
            .Clear()
            .AddRange(scolid, scolSMSearch, scolRegion, scolcountry, scolVslType, scolVslName, scolVslCapacity, scolVslopenport, scolVslopendate,
                   scolVslopendatePlus, scolVslRem, scolVslcontact, scolVsleMail, scolVslcompany, colLastUpdate)
        End With

        Return True

    End Function
    ''' <summary>
    ''' Sends one row to SP_SaveChartVesselDetails and returns a string. It returns the retstatus
    ''' text of the first result row, ERRORRET when the procedure returns no row, or the exception
    ''' message for any failure raised inside the Try.
    ''' </summary>
    Public Function SaveChartVesselDetails(ct_VslID As Integer, ct_DOeMail As String, ct_VslType As String, ct_VslName As String, ct_VslCountry As String, ct_VslRegion As String, ct_VslCapacity As Integer, ct_VslOpenPort As String,
                                           ct_VslOpenDate As String, ct_VslOpenDatePlus As Integer, ct_VslOpenDateMinus As Integer, ct_VslRemarks As String, ct_VsleMail As String, ct_VslContact As String,
                                           ct_VslCompany As String, ct_VslDeleted As Boolean, ct_VslLastUpdate As String) As String

        Dim conn As New SqlConnection(PbConnectionString)
        Dim cmd As SqlCommand = New SqlCommand()
        Dim dr As SqlDataReader
        Dim ReturnStr As String = ""

        Try


            conn.Open()
            cmd.Connection = conn

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SaveChartVesselDetails"


            ' The sixteen parameters are bound by name, so each name must match a parameter of the
            ' procedure.
            cmd.Parameters.Add("@ct_VslID", SqlDbType.Int).Value = ct_VslID
            ' The date travels as a String into a Date-typed parameter, and SqlClient converts it
            ' at execution; text it cannot convert raises an error that comes back as the returned
            ' message.
            cmd.Parameters.Add("@ct_DOeMail", SqlDbType.Date).Value = ct_DOeMail
            cmd.Parameters.Add("@ct_VslType", SqlDbType.VarChar).Value = ct_VslType
            cmd.Parameters.Add("@ct_VslName", SqlDbType.VarChar).Value = ct_VslName
            cmd.Parameters.Add("@ct_VslCountry", SqlDbType.VarChar).Value = ct_VslCountry
            cmd.Parameters.Add("@ct_VslRegion", SqlDbType.VarChar).Value = ct_VslRegion
            cmd.Parameters.Add("@ct_VslCapacity", SqlDbType.Int).Value = ct_VslCapacity
            cmd.Parameters.Add("@ct_VslOpenPort", SqlDbType.VarChar).Value = ct_VslOpenPort
            cmd.Parameters.Add("@ct_VslOpenDate", SqlDbType.Date).Value = ct_VslOpenDate
            cmd.Parameters.Add("@ct_VslOpenDatePlus", SqlDbType.Int).Value = ct_VslOpenDatePlus
            cmd.Parameters.Add("@ct_VslOpenDateMinus", SqlDbType.Int).Value = ct_VslOpenDateMinus
            cmd.Parameters.Add("@ct_VslRemarks", SqlDbType.VarChar).Value = ct_VslRemarks
            cmd.Parameters.Add("@ct_VsleMail", SqlDbType.VarChar).Value = ct_VsleMail
            cmd.Parameters.Add("@ct_VslContact", SqlDbType.VarChar).Value = ct_VslContact
            cmd.Parameters.Add("@ct_VslCompany", SqlDbType.VarChar).Value = ct_VslCompany
            cmd.Parameters.Add("@ct_VslDeleted", SqlDbType.Bit).Value = ct_VslDeleted

            ' Only the first result row is read.
            dr = cmd.ExecuteReader()
            If dr.Read() Then
                ' The column must be named retstatus; assigning its value to a String converts it
                ' implicitly.
                ReturnStr = dr("retstatus")
            Else
                ' No rows returned
                ReturnStr = DSReturn.ERRORRET
            End If
            conn.Close()
            Return ReturnStr
        Catch ex As Exception

            Return ex.Message

        Finally
            ' Runs after either Return, so disposing the command and closing the connection here
            ' also covers the exception path.
            If Not cmd Is Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If Not conn Is Nothing Then
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
                conn = Nothing
            End If

        End Try

    End Function
    ''' <summary>
    ''' True from the start of a cell edit until a mouse press on the grid; CellEndEdit uses it to
    ''' tell edits ended from the keyboard from those ended by clicking.
    ''' </summary>
    Private _dgv_list_cellEndEdit As Boolean = False
    Private Sub dgvVesselEntry_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvVesselEntry.CellBeginEdit
        _dgv_list_cellEndEdit = True
    End Sub

    Private Sub dgvVesselEntry_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvVesselEntry.CellContentClick

    End Sub

    ''' <summary>
    ''' When an edit ends with no mouse press since it began, this queues a Tab so entry moves on to
    ''' the next cell. Clearing the flag first keeps this from repeating for the same edit. A click
    ''' clears the flag, so the clicked cell stays current.
    ''' </summary>
    Private Sub dgvVesselEntry_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvVesselEntry.CellEndEdit
        If _dgv_list_cellEndEdit = True Then
            _dgv_list_cellEndEdit = False
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Suggests earlier values for a row only while its ct_VslID reads as 0, so saved rows are
    ''' never overwritten, and only when the cell's text was changed, so passing through it again
    ''' keeps what was edited since. It goes by the header text of the current cell. Renaming the
    ''' "Vessel Name", "Open Port" or "Contact" headers in setColumns silently turns these lookups off.
    ''' </summary>
    Private Sub dgvVesselEntry_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgvVesselEntry.CellValidating
        ' FormattedValue is the text the user is leaving in the cell, before it is parsed into the
        ' row.
        Dim newstr As String = e.FormattedValue.ToString()
        Dim RowIndex As Integer = e.RowIndex
        Dim VslID As Integer = chkNull0(dgvVesselEntry.Rows.Item(RowIndex).Cells("ct_VslID").Value)
        ' During validation the cell still holds its previous value, so equal text means nothing
        ' changed and no query runs.
        If newstr = CStr(dgvVesselEntry.Rows.Item(RowIndex).Cells(e.ColumnIndex).FormattedValue) Then Exit Sub


        ' On a Vessel Name match, copies eleven fields from the latest saved record of that name
        ' into the row; the mail date and name stay as they are. A name with no record returns an
        ' empty table, and nothing is filled.
        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Vessel Name") And VslID = 0 Then
            Dim dt As New DataTable
            ' An empty entry skips the query and leaves the row untouched.
            If newstr = String.Empty Then
            Else
                dt = GetVesselDetails(newstr)
                If dt.Rows.Count = 1 Then
                    Dim drow As DataRow
                    drow = dt.Rows(0)

                    Dim gRow As DataGridViewRow = dgvVesselEntry.Rows(RowIndex)
                    gRow.Cells("ct_VslType").Value = chkNull(drow.Item("ct_VslType").ToString)
                    gRow.Cells("ct_VslRegion").Value = chkNull(drow.Item("ct_VslRegion").ToString)
                    gRow.Cells("ct_VslCountry").Value = chkNull(drow.Item("ct_VslCountry").ToString)
                    gRow.Cells("ct_VslCapacity").Value = chkNull(drow.Item("ct_VslCapacity").ToString)
                    gRow.Cells("ct_VslOpenPort").Value = chkNull(drow.Item("ct_VslOpenPort").ToString)
                    gRow.Cells("ct_VslOpenDate").Value = chkNullDate(drow.Item("ct_VslOpenDate").ToString)
                    gRow.Cells("ct_VslOpenDatePlus").Value = chkNull(drow.Item("ct_VslOpenDatePlus").ToString)
                    gRow.Cells("ct_VslRemarks").Value = chkNull(drow.Item("ct_VslRemarks").ToString)
                    gRow.Cells("ct_VsleMail").Value = chkNull(drow.Item("ct_VsleMail").ToString)
                    gRow.Cells("ct_VslCompany").Value = chkNull(drow.Item("ct_VslCompany").ToString)
                    gRow.Cells("ct_VslContact").Value = chkNull(drow.Item("ct_VslContact").ToString)


                    lblinfo.Text = newstr
                End If
            End If
        End If
        ' On an Open Port match, takes only region and country from the latest record that uses
        ' that port.
        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Open Port") And VslID = 0 Then
            Dim dt As New DataTable
            If newstr = String.Empty Then
            Else
                dt = GetPortDetails(newstr)
                If dt.Rows.Count = 1 Then
                    Dim drow As DataRow
                    drow = dt.Rows(0)

                    Dim gRow As DataGridViewRow = dgvVesselEntry.Rows(RowIndex)

                    gRow.Cells("ct_VslRegion").Value = chkNull(drow.Item("ct_VslRegion").ToString)
                    gRow.Cells("ct_VslCountry").Value = chkNull(drow.Item("ct_VslCountry").ToString)

                    lblinfo.Text = newstr
                End If
            End If
        End If
        ' On a Contact match, takes only company and email from the latest record for that
        ' contact; the contact text stays as typed.
        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Contact") And VslID = 0 Then
            Dim dt As New DataTable
            If newstr = String.Empty Then
            Else
                dt = GetContactDetails(newstr)
                If dt.Rows.Count = 1 Then
                    Dim drow As DataRow
                    drow = dt.Rows(0)

                    Dim gRow As DataGridViewRow = dgvVesselEntry.Rows(RowIndex)

                    gRow.Cells("ct_VslCompany").Value = chkNull(drow.Item("ct_VslCompany").ToString)
                    gRow.Cells("ct_VsleMail").Value = chkNull(drow.Item("ct_VsleMail").ToString)

                    lblinfo.Text = newstr
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Fills the grid's new row when the user starts it: the mail date from the main picker and the
    ''' open date from today, both as dd/MMM/yyyy text, the last update as now, Date Plus as 7 and
    ''' the type as MV. These cells are addressed by Name, so each must exist in the current layout.
    ''' </summary>
    Private Sub dgvVesselEntry_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles dgvVesselEntry.DefaultValuesNeeded
        e.Row.Cells("ct_DOeMail").Value = Format(dtpDOE.Value, "dd/MMM/yyyy")
        e.Row.Cells("ct_VslOpenDate").Value = Format(Date.Now, "dd/MMM/yyyy")
        e.Row.Cells("ct_VslLastUpdate").Value = Date.Now
        e.Row.Cells("ct_VslOpenDatePlus").Value = 7
        e.Row.Cells("ct_VslType").Value = "MV"
    End Sub

    ''' <summary>
    ''' Each time a cell enters edit mode, its column header decides which distinct-value list is
    ''' fetched and attached to the editing TextBox as suggestions; any other header gets none.
    ''' </summary>
    Private Sub dgvVesselEntry_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvVesselEntry.EditingControlShowing
        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Vessel Name") Then
            ' TryCast yields Nothing for any editor that is not a TextBox, and those are skipped.
            Dim editBox = TryCast(e.Control, TextBox)
            If Not editBox Is Nothing Then
                Dim dt As New DataTable
                dt = GetVesselName()
                GetTextBoxAutoComplete(editBox, dt, "ct_VslName")
            End If
        End If


        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Country") Then
            Dim editBox = TryCast(e.Control, TextBox)
            If Not editBox Is Nothing Then
                Dim dt As New DataTable
                dt = GetCountries()
                GetTextBoxAutoComplete(editBox, dt, "ct_VslCountry")
            End If
        End If

        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Region") Then
            Dim editBox = TryCast(e.Control, TextBox)
            If Not editBox Is Nothing Then
                Dim dt As New DataTable
                dt = GetRegion()
                GetTextBoxAutoComplete(editBox, dt, "ct_VslRegion")
            End If
        End If

        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Open Port") Then
            Dim editBox = TryCast(e.Control, TextBox)
            If Not editBox Is Nothing Then
                Dim dt As New DataTable
                ' The country is always empty here, so GetPortName returns every port, not just
                ' those of the row's country.
                Dim cntry As String = ""

                dt = GetPortName(cntry)
                GetTextBoxAutoComplete(editBox, dt, "ct_VslOpenPort")
            End If
        End If
        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Remarks") Then
            Dim editBox = TryCast(e.Control, TextBox)
            If Not editBox Is Nothing Then
                Dim dt As New DataTable
                dt = GetRemarks()
                GetTextBoxAutoComplete(editBox, dt, "ct_VslRemarks")
            End If
        End If

        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("email") Then
            Dim editBox = TryCast(e.Control, TextBox)
            If Not editBox Is Nothing Then
                ' Forces typed text to lower case as it is entered.
                editBox.CharacterCasing = CharacterCasing.Lower
                Dim dt As New DataTable
                dt = GeteMail()
                GetTextBoxAutoComplete(editBox, dt, "ct_Vslemail")
            End If
        End If
        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Contact") Then
            Dim editBox = TryCast(e.Control, TextBox)
            If Not editBox Is Nothing Then
                Dim dt As New DataTable
                dt = GetContact()
                GetTextBoxAutoComplete(editBox, dt, "ct_VslContact")
            End If
        End If
        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Company") Then
            Dim editBox = TryCast(e.Control, TextBox)
            If Not editBox Is Nothing Then
                Dim dt As New DataTable
                dt = GetCompany()
                GetTextBoxAutoComplete(editBox, dt, "ct_VslCompany")
            End If
        End If
        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Open Date") Then
            Dim editBox = TryCast(e.Control, TextBox)
            If Not editBox Is Nothing Then
                Dim dt As New DataTable
                dt = GetDates()
                GetTextBoxAutoComplete(editBox, dt, "ct_VslOpenDate")
            End If
        End If
        If dgvVesselEntry.Columns(dgvVesselEntry.CurrentCell.ColumnIndex).HeaderText.Equals("Date Plus") Then
            Dim editBox = TryCast(e.Control, TextBox)
            If Not editBox Is Nothing Then
                Dim dt As New DataTable
                dt = GetDatePlus()
                GetTextBoxAutoComplete(editBox, dt, "ct_VslOpenDatePlus")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter is swallowed and replaced with a queued Tab, so Enter moves across the row rather than
    ''' down.
    ''' </summary>
    Private Sub dgvVesselEntry_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvVesselEntry.KeyDown
        If e.KeyData = Keys.Enter Then
            e.SuppressKeyPress = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' A mouse press clears the edit flag, so CellEndEdit does not send Tab when the user ends an
    ''' edit by clicking elsewhere.
    ''' </summary>
    Private Sub dgvVesselEntry_MouseDown(sender As Object, e As MouseEventArgs) Handles dgvVesselEntry.MouseDown
        _dgv_list_cellEndEdit = False
    End Sub

    ''' <summary>
    ''' Quit passes the form to DisposeApp, which disposes it and returns to the login form.
    ''' </summary>
    Private Sub QuitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitToolStripMenuItem.Click
        DisposeApp(Me)

    End Sub
    ''' <summary>
    ''' Steps the main picker back by the unit chosen in the date-mode combo: a week for ID 2, a
    ''' month for ID 3, and a day otherwise. The picker's ValueChanged then reloads. A month back
    ''' from the 31st lands on the last day of a shorter month.
    ''' </summary>
    Private Sub cmdD2Minus_Click(sender As Object, e As EventArgs) Handles DateToolStripMenuItem1.Click, cmdD2Minus.Click
        Try

            Select Case GetSelID(cboUdDateMode)
                Case 2
                    dtpDOE.Value = DateAdd(DateInterval.Day, -7, dtpDOE.Value)
                Case 3
                    dtpDOE.Value = DateAdd(DateInterval.Month, -1, dtpDOE.Value)
                Case Else
                    dtpDOE.Value = DateAdd(DateInterval.Day, -1, dtpDOE.Value)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Mirrors the back step, moving forward by the same unit.
    ''' </summary>
    Private Sub cmdD2Plus_Click(sender As Object, e As EventArgs) Handles DateToolStripMenuItem.Click, cmdD2Plus.Click
        Try

            Select Case GetSelID(cboUdDateMode)
                Case 2
                    dtpDOE.Value = DateAdd(DateInterval.Day, 7, dtpDOE.Value)
                Case 3
                    dtpDOE.Value = DateAdd(DateInterval.Month, 1, dtpDOE.Value)
                Case Else
                    dtpDOE.Value = DateAdd(DateInterval.Day, 1, dtpDOE.Value)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Any change to the main picker reloads, including changes from the step buttons; PerformClick
    ''' raises Click only while cmdLoad is visible and enabled.
    ''' </summary>
    Private Sub dtpDOE_ValueChanged(sender As Object, e As EventArgs) Handles dtpDOE.ValueChanged
        cmdLoad.PerformClick()
    End Sub

    ''' <summary>
    ''' The second picker is enabled only for combo index 3; the reload runs on every mode change.
    ''' </summary>
    Private Sub cboUdDateMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboUdDateMode.SelectedIndexChanged

        If cboUdDateMode.SelectedIndex = 3 Then
            dtpDOE2.Enabled = True
        Else
            dtpDOE2.Enabled = False
        End If

        cmdLoad.PerformClick()
    End Sub

    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        UpdateVesselFilter()
    End Sub
    ''' <summary>
    ''' Declared without a type, so it returns Object: True on success, and Nothing if an exception
    ''' reaches its Catch.
    ''' </summary>
    Public Function UpdateVesselFilter()
        Try
            GetTxtSearch(dgvVesselEntry)

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Function
    ''' <summary>
    ''' Filters in memory by setting a RowFilter on the view of the loaded table, without querying
    ''' the database. Port, country and region use LIKE with wildcards on both sides, so an empty
    ''' box becomes '%%'. Single quotes are doubled to fit the filter's string syntax.
    ''' </summary>
    Public Function GetTxtSearch(ByVal dgvDetails As DataGridView) As Boolean
        Try
            dgvDetails.SuspendLayout()
            Dim sqlstr As String
            Dim dv As DataView
            sqlstr = "ct_VslOpenPort Like '%" & txtPort.Text.Trim().Replace("'", "''") & "%'"
            sqlstr = sqlstr & " AND ct_VslCountry  Like '%" & txtCountry.Text.Trim().Replace("'", "''") & "%'"
            sqlstr = sqlstr & " AND ct_VslRegion  Like '%" & txtRegion.Text.Trim().Replace("'", "''") & "%'"

            ' Capacity bounds apply only when optCapacity is unchecked and both boxes hold
            ' numbers. Both ends are exclusive, so 1000 and 5000 keep capacities strictly between
            ' them.
            If optCapacity.Checked = False Then
                If IsNumeric(txtCapacity.Text) And IsNumeric(txtCapacity2.Text) Then
                    sqlstr = sqlstr & " AND ct_Vslcapacity  > " & txtCapacity.Text.Trim() & " AND ct_Vslcapacity < " & txtCapacity2.Text.Trim()
                End If
            End If

            ' The view comes from the grid's current binding; rebinding the grid to it means the
            ' table-bound optDOE grid is bound to a view from then on.
            dv = GetDataViewFromDGV(dgvDetails)

            dv.RowFilter = sqlstr

            dgvDetails.DataSource = dv
            ' CurrentRows keeps added and modified rows visible with their current values and
            ' hides deleted ones.
            dv.RowStateFilter = DataViewRowState.CurrentRows
            dgvDetails.ResumeLayout()
            ' The label shows the exact filter expression that was applied.
            lblinfo.Text = sqlstr
            Return True

        Catch ex As Exception
            ' A filter expression the view rejects lands here, and the method returns False,
            ' leaving the earlier binding in place.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Disposes the given form, then opens a fresh login form.
    ''' </summary>
    Public Sub DisposeApp(ByVal frm As Form)

        frm.Dispose()
        Dim f As New frmLogin
        f.Show()
    End Sub

    ''' <summary>
    ''' Asks MTAppFunctions to record the logout; on success the form is disposed and login returns.
    ''' On failure the user picks Yes to leave anyway or No to return without disposing. Any
    ''' exception is only reported.
    ''' </summary>
    Public Sub Logout()
        Try

            If MTMAN.MTAppFunctions.frmCloseLogin(100) Then
                DisposeApp(Me)


            Else
                Dim msg As String
                msg = "Logout information not saved in the Server." & ControlChars.CrLf
                msg = msg & "Press Yes to Continue with Closing the Application or press No to retry again."

                Dim caption As String = "Logout Error:"

                Dim response As DialogResult = MessageBox.Show(Me, msg, caption, MessageBoxButtons.YesNo)

                'we can just close the entire thing without worrying about logout
                If response = Windows.Forms.DialogResult.Yes Then
                    DisposeApp(Me)
                Else
                    Exit Sub
                End If

            End If


        Catch ex As Exception

            MsgBox("Error Message: " & ex.Message, MsgBoxStyle.Critical, "Logout Error:")


        End Try
    End Sub

    ''' <summary>
    ''' Handles only optDOE, but CheckedChanged fires when it is checked and when it is unchecked,
    ''' so switching modes either way reloads.
    ''' </summary>
    Private Sub optDOE_CheckedChanged(sender As Object, e As EventArgs) Handles optDOE.CheckedChanged
        cmdLoad.PerformClick()
    End Sub

    ''' <summary>
    ''' Clears every text filter except txtCapacity2. With txtCapacity empty, IsNumeric fails, so
    ''' the capacity bounds drop out and Find reapplies a filter of wildcards only.
    ''' </summary>
    Private Sub cmdReset_Click(sender As Object, e As EventArgs) Handles cmdReset.Click

        txtCapacity.Text = ""
        txtPort.Text = ""
        txtRegion.Text = ""
        txtCountry.Text = ""

        cmdFind.PerformClick()
    End Sub

    Private Sub txtCapacity_TextChanged(sender As Object, e As EventArgs) Handles txtCapacity.TextChanged

    End Sub

    ''' <summary>
    ''' Digit checking is delegated to CodeFunctions with the form's error provider; the value later
    ''' goes unquoted into GetTxtSearch's filter.
    ''' </summary>
    Private Sub txtCapacity_Validating(sender As Object, e As CancelEventArgs) Handles txtCapacity.Validating
        CodeFunctions.txtBoxDigitsOnly(txtCapacity, ErrProvider1, e, 10)
    End Sub

    Private Sub txtCapacity2_TextChanged(sender As Object, e As EventArgs) Handles txtCapacity2.TextChanged

    End Sub

    ''' <summary>
    ''' Applies the same check to the upper capacity bound.
    ''' </summary>
    Private Sub txtCapacity2_Validating(sender As Object, e As CancelEventArgs) Handles txtCapacity2.Validating
        CodeFunctions.txtBoxDigitsOnly(txtCapacity2, ErrProvider1, e, 10)
    End Sub
End Class
