Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DranoRix.MTMAN
Imports DranoRix.MTMAN.MTFunctions
Imports DranoRix.MTMAN.MTListFunctions

''' <summary>
''' The customers of one type (emConstants.Importer, NotifiedParty, MLO, ContainerAgent, ShipLine,
''' Transporter, TerminalOperator) and the fields of one of them (pbCustData). New starts an empty
''' customer, Modify (or a double-click) takes the selected row; Save sends it to
''' SP_SaveClientDetails, where ctId 0 adds and any other modifies.
''' </summary>
Public Class frmCustomer
    Private SelCustType As String
    Private SelMode As String
    Private SelCode As String

    ''' <summary>
    ''' Mode emConstants.ModeModify opens the customer of the Code given (else the first row) in
    ''' the fields; any other mode starts them empty.
    ''' </summary>
    Public Overloads Sub Show(ByVal CustType As String, ByVal Mode As String, ByVal Code As String)
        SelCustType = CustType
        SelMode = Mode
        SelCode = Code
        MyBase.Show()
    End Sub

    Private Sub frmCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Customers [" & SelCustType & "] - " & GetTitle()
        LoadCustomers()
        If SelMode = emConstants.ModeModify Then
            SelectCustomer(SelCode)
            ShowCustomer()
        Else
            ClearCustomer()
        End If
    End Sub

    Private Sub LoadCustomers()
        Try
            lblinfo.Text = Messages.getCustomerDetails
            lblinfo.Refresh()
            Dim ds As New DataSet
            Dim sqlstr As String = "SELECT ctID, ctCode, ctName, strCustType, ctContactName, ctEmailID, ctPhone, " &
                "ctAddress1, ctAddress2, ctAddress3, ctLastUpdate FROM LstCustomer WHERE ctClientType = @CustType order by ctName"
            Using adapter As New SqlDataAdapter(sqlstr, PbConnectionString)
                adapter.SelectCommand.Parameters.AddWithValue("@CustType", SelCustType)
                adapter.Fill(ds)
            End Using
            ' Back to the first column before its columns are rebuilt: Mono's grid keeps its first scrolled
            ' column across the rebuild, and painting it then throws and freezes the window.
            If dgvCustomers.Rows.Count > 0 Then dgvCustomers.CurrentCell = dgvCustomers.Rows(0).Cells(0)
            SetGridStyleCustList(dgvCustomers, ds, SelCustType)
            dgvCustomers.DataSource = ds.Tables(0).DefaultView
            lblinfo.Text = ds.Tables(0).Rows.Count & " Customer(s)"
        Catch ex As Exception
            lblinfo.Text = ""
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

    ''' <summary>
    ''' Makes the row of the code given current; an unknown or empty code leaves the first row.
    ''' </summary>
    Private Sub SelectCustomer(ByVal Code As String)
        For Each row As DataGridViewRow In dgvCustomers.Rows
            If chkNull(row.Cells("ctCODE").Value) = Code Then
                dgvCustomers.CurrentCell = row.Cells("ctCODE")
                Exit For
            End If
        Next
    End Sub

    Private Sub ClearCustomer()
        pbCustData = New CustData
        pbCustData.ctClientType = SelCustType
        pbCustData.ctMode = emConstants.ModeAdd
        txtCode.Text = ""
        txtName.Text = ""
        txtContact.Text = ""
        txtPhone.Text = ""
        txtEmail.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtAddress3.Text = ""
        ErrProvider1.Clear()
        grpDetails.Text = "Customer Details: " & pbCustData.ctMode
    End Sub

    ''' <summary>
    ''' The current row into pbCustData and the fields, in Modify mode; no row gives an empty
    ''' customer.
    ''' </summary>
    Private Sub ShowCustomer()
        If dgvCustomers.CurrentRow Is Nothing Then
            ClearCustomer()
            Exit Sub
        End If
        With dgvCustomers.CurrentRow
            pbCustData.ctId = .Cells("ctid").Value
            pbCustData.ctCode = chkNull(.Cells("ctCODE").Value)
            pbCustData.ctName = chkNull(.Cells("ctNAME").Value)
            pbCustData.ctContactName = chkNull(.Cells("ctContactName").Value)
            pbCustData.ctPhone = chkNull(.Cells("ctPhone").Value)
            pbCustData.ctEmailID = chkNull(.Cells("ctemailid").Value)
            pbCustData.ctAddress1 = chkNull(.Cells("ctAddress1").Value)
            pbCustData.ctAddress2 = chkNull(.Cells("ctAddress2").Value)
            pbCustData.ctAddress3 = chkNull(.Cells("ctAddress3").Value)
        End With
        pbCustData.ctClientType = SelCustType
        pbCustData.ctMode = emConstants.ModeModify
        txtCode.Text = pbCustData.ctCode
        txtName.Text = pbCustData.ctName
        txtContact.Text = pbCustData.ctContactName
        txtPhone.Text = pbCustData.ctPhone
        txtEmail.Text = pbCustData.ctEmailID
        txtAddress1.Text = pbCustData.ctAddress1
        txtAddress2.Text = pbCustData.ctAddress2
        txtAddress3.Text = pbCustData.ctAddress3
        ErrProvider1.Clear()
        grpDetails.Text = "Customer Details: " & pbCustData.ctMode
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ClearCustomer()
        txtCode.Focus()
    End Sub

    Private Sub cmdModify_Click(sender As Object, e As EventArgs) Handles cmdModify.Click
        ShowCustomer()
    End Sub

    Private Sub dgvCustomers_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCustomers.CellDoubleClick
        If e.RowIndex >= 0 Then ShowCustomer()
    End Sub

    ''' <summary>
    ''' True, after showing the field's message, when IsValidName refuses the box.
    ''' </summary>
    Private Function FieldRefused(ByVal txt As TextBox) As Boolean
        If ClsData.IsValidName(txt, ErrProvider1, 1) Then Return False
        MsgBox(ErrProvider1.GetError(txt), MsgBoxStyle.Exclamation, "Info: DranoRix® 2.21")
        txt.Focus()
        Return True
    End Function

    ''' <summary>
    ''' Code and name must be given; an e-mail, when given, must look like one (IsValidEmail throws
    ''' its message). The saved customer stays in the fields, in Modify mode.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            If FieldRefused(txtCode) OrElse FieldRefused(txtName) Then Exit Sub
            ClsData.IsValidEmail(txtEmail, txtEmail.TextLength <> 0)

            pbCustData.ctCode = txtCode.Text.Trim
            pbCustData.ctName = txtName.Text.Trim
            pbCustData.ctContactName = txtContact.Text.Trim
            pbCustData.ctPhone = txtPhone.Text.Trim
            pbCustData.ctEmailID = txtEmail.Text.Trim
            pbCustData.ctAddress1 = txtAddress1.Text.Trim
            pbCustData.ctAddress2 = txtAddress2.Text.Trim
            pbCustData.ctAddress3 = txtAddress3.Text.Trim
            pbCustData.ctClientType = SelCustType

            With pbCustData
                If SaveCustDetails(.ctClientType, .ctId, .ctCode, .ctName, .ctContactName, .ctPhone,
                                   .ctEmailID, .ctAddress1, .ctAddress2, .ctAddress3) Then
                    MsgBox("Customer Details Saved.", MsgBoxStyle.Information, "Info: DranoRix® 2.21")
                    LoadCustomers()
                    SelectCustomer(.ctCode)
                    ShowCustomer()
                Else
                    MsgBox("Customer Details Not Saved!", MsgBoxStyle.Exclamation, "Error: DranoRix® 2.21")
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtAddress_TextChanged(sender As Object, e As EventArgs) Handles txtAddress1.TextChanged, txtAddress2.TextChanged, txtAddress3.TextChanged
        AddressPreview(txtAddress1, txtAddress2, txtAddress3, txtAddressPreview)
    End Sub

    Private Sub txtBox_Enter(sender As Object, e As EventArgs) Handles txtCode.Enter, txtName.Enter, txtContact.Enter,
            txtPhone.Enter, txtEmail.Enter, txtAddress1.Enter, txtAddress2.Enter, txtAddress3.Enter
        txtBoxEnter(sender)
    End Sub

    Private Sub txtBox_Leave(sender As Object, e As EventArgs) Handles txtCode.Leave, txtName.Leave, txtContact.Leave,
            txtPhone.Leave, txtEmail.Leave, txtAddress1.Leave, txtAddress2.Leave, txtAddress3.Leave
        txtBoxLeave(sender)
    End Sub

    Private Sub txtBox_Validating(sender As Object, e As CancelEventArgs) Handles txtCode.Validating, txtName.Validating
        txtBoxValidating(sender, ErrProvider1, e, 1)
    End Sub
End Class
