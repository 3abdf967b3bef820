Imports System.Data.SqlClient
Imports DranoRix.MTMAN
Imports DranoRix.MTMAN.MTFunctions
Imports DranoRix.MTMAN.MTListFunctions

''' <summary>
''' Picks one code for the SortMode given: a port (emConstants.PortListIndia / PortListWorld), a
''' country or nationality, every code (CodeList) or the codes of one code-list type (clPURP_CALL,
''' clSHIP_TYP, clCRW_RNK ...). The chosen code comes back in pbSelectedValue, which Cancel leaves
''' empty. Shown as a dialog, so a caller reads pbSelectedValue as soon as Show returns.
''' </summary>
Public Class frmSelect
    ''' <summary>
    ''' The SortMode is held from Show until Load reads it to choose the query.
    ''' </summary>
    Private SelSortMode As String

    Public Overloads Sub Show(ByVal SortMode As String)
        SelSortMode = SortMode
        ' The result is emptied before the dialog opens, so a code picked on an earlier call can
        ' never be read back. ShowDialog blocks until the dialog closes. A form shown that way is
        ' not disposed on close, so it is disposed here.
        pbSelectedValue = ""
        MyBase.ShowDialog()
        Me.Dispose()
    End Sub

    Private Sub frmSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Text = "Select [" & SelSortMode & "] - " & GetTitle()
            Dim ds As New DataSet
            Select Case SelSortMode
                Case emConstants.PortListIndia, emConstants.PortListWorld
                    ' The port tables are renamed on a copy, so the table GetPortList returned
                    ' keeps its own column names. The new names, clid, clCODE and clCodeName,
                    ' match the code-list queries, so the grid style, the search and OK all read
                    ' the same columns for every kind of list.
                    Dim dt As DataTable = GetPortList(SelSortMode).Copy
                    dt.Columns("ID").ColumnName = "clid"
                    dt.Columns("TSCODE").ColumnName = "clCODE"
                    dt.Columns("TSName").ColumnName = "clCodeName"
                    ds.Tables.Add(dt)
                Case emConstants.CountryList, emConstants.Nationality, emConstants.NationalityALL
                    ' All three country kinds share this query. Here "order by 2" sorts by country
                    ' name, and the empty CodeType means no parameter is added.
                    GetCodes(ds, "SELECT distinct CountryCode as clCODE, CountryName as clCodeName FROM LstPortCountry order by 2", "")
                Case emConstants.CodeList
                    GetCodes(ds, "SELECT clid, clCode, clCodeName, clCodeDesc, clCodeType, clLastUpdate FROM LstCodeList order by clCodeType, clCode", "")
                Case Else
                    ' Any other SortMode is taken as a code-list type. For example, clSHIP_TYP
                    ' keeps only the rows whose clCodeType equals it.
                    GetCodes(ds, "SELECT clid, clCode, clCodeName, clCodeDesc, clCodeType, clLastUpdate FROM LstCodeList WHERE clCodeType = @CodeType order by clCode", SelSortMode)
            End Select
            SetGridStyleCodeList(dgvSelect, ds, SelSortMode)
            dgvSelect.DataSource = ds.Tables(0).DefaultView
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

    Private Sub GetCodes(ByVal ds As DataSet, ByVal sqlstr As String, ByVal CodeType As String)
        Using adapter As New SqlDataAdapter(sqlstr, PbConnectionString)
            ' The @CodeType parameter is added only when a type is given. The queries without that
            ' placeholder take none.
            If CodeType <> "" Then adapter.SelectCommand.Parameters.AddWithValue("@CodeType", CodeType)
            adapter.Fill(ds)
        End Using
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged, optCode.CheckedChanged
        ' The filter runs again when the search text changes or the code/name choice flips.
        GetTxtSearchDGV(dgvSelect, optCode, optName, txtSearch, "clCODE", "clCodeName", "clCodeName")
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' With no row chosen, OK does nothing and the dialog stays open.
        If dgvSelect.CurrentRow Is Nothing Then Exit Sub
        pbSelectedValue = chkNull(dgvSelect.CurrentRow.Cells("clCODE").Value)
        ' Setting DialogResult closes the dialog and lets Show return.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub dgvSelect_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSelect.CellDoubleClick
        ' A double-click on the header row, where RowIndex is -1, is ignored.
        If e.RowIndex >= 0 Then cmdOK.PerformClick()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        pbSelectedValue = ""
    End Sub
End Class
