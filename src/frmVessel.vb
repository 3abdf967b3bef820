Imports System.Data.SqlClient
Imports DranoRix.MTMAN

''' <summary>
''' The vessel register (VesselProfile). Add mode starts with empty fields, Modify mode with the
''' chosen vessel; Save sends the fields to SP_SaveVesselDetails and reloads the list.
''' </summary>
Public Class frmVessel
    ''' <summary>
    ''' The mode defaults to Add, so a form opened without the Show overload starts with empty
    ''' fields.
    ''' </summary>
    Private SelMode As String = emConstants.ModeAdd
    ''' <summary>
    ''' A value of 0 stands for a vessel not yet saved. This ID goes to SaveShipDetails as
    ''' Vessel_ID, and LoadVessels uses it to find the same row again after a reload.
    ''' </summary>
    Private SelVesselID As Integer = 0

    Public Overloads Sub Show(ByVal owner As IWin32Window, ByVal Mode As String)
        SelMode = Mode
        ' Passing the owner keeps this window above the form that opened it.
        MyBase.Show(owner)
    End Sub

    Private Sub frmVessel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Order matters here: the grid style is set before any data is bound. The five
            ' route-port boxes complete from the world list and the arrival port from the India
            ' list. LoadVessels comes last and ends in ShowVessel, so the mode given to Show
            ' decides whether the fields open empty or filled.
            UpdateCaption(Me)
            Me.Text = Me.Text & " - Vessels"
            SetGridStyleShipList(dgvVessel, Nothing)
            UpdatePortListAutoCompleteMulti(New List(Of TextBox) From {txtPortofOrigin, txtLastPortCalled, txtPortCalledSNo12,
                                                                      txtPortCalledSNo13, txtNextPortCalled}, emConstants.PortListWorld)
            UpdatePortListAutoComplete(txtPortofArrival, emConstants.PortListIndia)
            LoadVessels()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the list and keeps the vessel being modified chosen.
    ''' </summary>
    Private Sub LoadVessels()
        Try
            ' The ID is read before the grid is rebound so its row can be found again in the fresh
            ' data.
            Dim LastID As Integer = SelVesselID
            Dim dt As New DataTable
            Using da As New SqlDataAdapter("SELECT * FROM VesselProfile ORDER BY VesselName", PbConnectionString)
                da.Fill(dt)
            End Using
            ' Binding a new DataView replaces the old rows and moves the current row back to the
            ' grid's default.
            dgvVessel.DataSource = New DataView(dt)
            ' A search text already typed is applied again to the new view, so the filter survives
            ' the reload.
            If txtSearch.Text <> "" Then txtSearch_TextChanged(txtSearch, EventArgs.Empty)
            For Each r As DataGridViewRow In dgvVessel.Rows
                ' The row whose Vessel_id equals the kept ID becomes current. If no row matches,
                ' for example after a new vessel where the ID is still 0, the grid's current row
                ' is left as it is.
                If chkNull0(r.Cells("Vessel_id").Value) = LastID Then dgvVessel.CurrentCell = r.Cells("IMOCODE")
            Next
            ' In Modify mode the fields are refilled from the row just found, so they show the
            ' stored values. In Add mode they are cleared.
            ShowVessel()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged, optSearchName.Click,
            optSearchIMO.Click, optSearchCallSign.Click
        ' The filter runs again when the text changes or any of the three search options is
        ' clicked.
        GetTxtSearchDGV(dgvVessel, optSearchName, optSearchIMO, txtSearch, "VesselName", "IMOCode", "VesselCallSign")
    End Sub

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        SelMode = emConstants.ModeAdd
        ShowVessel()
    End Sub

    ''' <summary>
    ''' The Modify button and a double-click on the grid both load the current row.
    ''' </summary>
    Private Sub cmdModify_Click(sender As Object, e As EventArgs) Handles cmdModify.Click, dgvVessel.CellDoubleClick
        SelMode = emConstants.ModeModify
        ShowVessel()
    End Sub

    ''' <summary>
    ''' Add mode (or no vessel to modify) clears the fields; Modify mode fills them from the chosen row.
    ''' </summary>
    Private Sub ShowVessel()
        If SelMode = emConstants.ModeModify AndAlso dgvVessel.CurrentRow IsNot Nothing Then
            ' The grid is bound to a DataView, so each bound item is a DataRowView that wraps its
            ' DataRow.
            FillFields(CType(dgvVessel.CurrentRow.DataBoundItem, DataRowView).Row)
        Else
            SelVesselID = 0
            ' Only the text boxes placed directly in grpVessel are cleared. A box placed in
            ' another container inside the group is kept.
            For Each txt As TextBox In grpVessel.Controls.OfType(Of TextBox)()
                txt.Text = ""
            Next
            ErrProvider1.Clear()
        End If
        lblMode.Text = SelMode
    End Sub

    Private Sub FillFields(ByVal row As DataRow)
        ' The ID is taken first, so a later save modifies this vessel and does not add a new one.
        SelVesselID = chkNull0(row("Vessel_ID"))
        txtIMOCode.Text = chkNull(row("IMOCode"))
        txtCallSign.Text = chkNull(row("VesselCallSign"))
        txtVesselName.Text = chkNull(row("VesselName"))
        txtFlag.Text = chkNull(row("VesselFlag"))
        txtYBLT.Text = chkNull(row("VesselYBLT"))
        txtClass.Text = chkNull(row("VesselClass"))
        txtType.Text = chkNull(row("VesselType"))
        txtOwnerName.Text = chkNull(row("VesselOwnerName"))
        txtOwnerEmail.Text = chkNull(row("VesselOwnerEmailID"))
        txtMobile.Text = chkNull(row("VesselMobile"))
        txtTelNo.Text = chkNull(row("VesselTelNo"))
        txtMasterName.Text = chkNull(row("VesselMasterName"))
        txtMasterNationality.Text = chkNull(row("VesselMasterNationality"))
        txtMasterEmail.Text = chkNull(row("VesselMasterEmailID"))
        txtMasterContact.Text = chkNull(row("VesselMasterContact"))
        txtPortofOrigin.Text = chkNull(row("PortofOrigin"))
        txtPortofArrival.Text = chkNull(row("PortofArrival"))
        txtLastPortCalled.Text = chkNull(row("LastPortCalled"))
        txtPortCalledSNo12.Text = chkNull(row("PortCalledSNo12"))
        txtPortCalledSNo13.Text = chkNull(row("PortCalledSNo13"))
        txtNextPortCalled.Text = chkNull(row("NextPortCalled"))
        txtCargoDesc.Text = chkNull(row("CargoDesc"))
        txtGRT.Text = chkNullDate(row("VesselGRT"))
        txtNRT.Text = chkNullDate(row("VesselNRT"))
        txtDWT.Text = chkNullDate(row("VesselDWT"))
        txtPortDraft.Text = chkNull(row("VesselPortDraft"))
        txtHSDraft.Text = chkNull(row("VesselHSDraft"))
        txtECAP.Text = chkNull(row("VesselECAP"))
        txtRFPT.Text = chkNull(row("VesselRFPT"))
        txtSpeed.Text = chkNull(row("VesselSpeed"))
        ErrProvider1.Clear()
    End Sub

    Private Sub cmdPort_Click(sender As Object, e As EventArgs) Handles cmdPortofOrigin.Click, cmdPortofArrival.Click,
            cmdLastPortCalled.Click, cmdPortCalledSNo12.Click, cmdPortCalledSNo13.Click, cmdNextPortCalled.Click
        ' The button's name, minus its first three characters and prefixed with "txt", names its
        ' text box. For example, cmdPortofOrigin gives txtPortofOrigin. A new port button
        ' therefore needs a box named that way directly in grpVessel.
        Dim txt As TextBox = grpVessel.Controls("txt" & CType(sender, Button).Name.Substring(3))
        ' The arrival port is picked from the India list and every other port from the world list.
        ShowSelectForm(If(txt Is txtPortofArrival, emConstants.PortListIndia, emConstants.PortListWorld))
        ' An empty pbSelectedValue, as Cancel leaves it, keeps the box's current text.
        If pbSelectedValue <> "" Then txt.Text = pbSelectedValue
    End Sub

    ''' <summary>
    ''' A field the validation helpers refuse is marked, its message shown, and the save stops.
    ''' </summary>
    Private Function IsValidField(ByVal Valid As Boolean, ByVal txt As TextBox) As Boolean
        If Valid Then Return True
        MsgBox(ErrProvider1.GetError(txt), MsgBoxStyle.Exclamation, "Info: DranoRix® 2.21")
        txt.Focus()
        Return False
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            ' The checks run in this order, and AndAlso stops at the first field refused. Only
            ' that field's message is shown and focused: IMO code, then name, then the three
            ' tonnage numbers.
            If Not (IsValidField(ClsData.IsValidName(txtIMOCode, ErrProvider1, 1), txtIMOCode) AndAlso
                    IsValidField(ClsData.IsValidName(txtVesselName, ErrProvider1, 1), txtVesselName) AndAlso
                    IsValidField(ClsData.IsValidNumber(txtGRT, ErrProvider1, 9), txtGRT) AndAlso
                    IsValidField(ClsData.IsValidNumber(txtNRT, ErrProvider1, 9), txtNRT) AndAlso
                    IsValidField(ClsData.IsValidNumber(txtDWT, ErrProvider1, 9), txtDWT)) Then Exit Sub
            Try
                ' An e-mail box is checked only when it holds text. IsValidEmail signals a refusal
                ' by throwing, so its message is shown as a notice and the save stops before
                ' anything is sent.
                ClsData.IsValidEmail(txtOwnerEmail, txtOwnerEmail.TextLength > 0)
                ClsData.IsValidEmail(txtMasterEmail, txtMasterEmail.TextLength > 0)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Info: DranoRix® 2.21")
                Exit Sub
            End Try

            ' Every field is copied into pbShipData and then passed from there to SaveShipDetails.
            ' The mode and ID decide between adding and modifying.
            With pbShipData
                .Vessel_ID = SelVesselID
                .VesselMode = SelMode
                .IMOCode = txtIMOCode.Text.Trim
                .VesselCallSign = txtCallSign.Text.Trim
                .VesselName = txtVesselName.Text.Trim
                .VesselFlag = txtFlag.Text.Trim
                .VesselYBLT = txtYBLT.Text.Trim
                .VesselClass = txtClass.Text.Trim
                .VesselType = txtType.Text.Trim
                .VesselOwnerName = txtOwnerName.Text.Trim
                .VesselOwnerEmailID = txtOwnerEmail.Text.Trim
                .VesselMobile = txtMobile.Text.Trim
                .VesselTelNo = txtTelNo.Text.Trim
                .VesselMasterName = txtMasterName.Text.Trim
                .VesselMasterNationality = txtMasterNationality.Text.Trim
                .VesselMasterEmailID = txtMasterEmail.Text.Trim
                .VesselMasterContact = txtMasterContact.Text.Trim
                .PortofOrigin = txtPortofOrigin.Text.Trim
                .PortofArrival = txtPortofArrival.Text.Trim
                .LastPortCalled = txtLastPortCalled.Text.Trim
                .PortCalledSNo12 = txtPortCalledSNo12.Text.Trim
                .PortCalledSNo13 = txtPortCalledSNo13.Text.Trim
                .NextPortCalled = txtNextPortCalled.Text.Trim
                .CargoDesc = txtCargoDesc.Text.Trim
                ' These numbers passed IsValidNumber above. A text that CInt still cannot convert
                ' throws into the outer Catch, and nothing is saved.
                .VesselGRT = CInt(txtGRT.Text)
                .VesselNRT = CInt(txtNRT.Text)
                .VesselDWT = CInt(txtDWT.Text)
                .VesselPortDraft = txtPortDraft.Text.Trim
                .VesselHSDraft = txtHSDraft.Text.Trim
                .VesselECAP = txtECAP.Text.Trim
                .VesselRFPT = txtRFPT.Text.Trim
                .VesselSpeed = txtSpeed.Text.Trim

                Dim retstatus As String = SaveShipDetails(.Vessel_ID, .IMOCode, .VesselCallSign, .VesselName, .VesselFlag, .VesselYBLT,
                                                          .VesselClass, .VesselType, .VesselOwnerName, .VesselOwnerEmailID, .VesselMobile,
                                                          .VesselTelNo, .VesselMasterName, .VesselMasterNationality, .VesselMasterEmailID,
                                                          .VesselMasterContact, .PortofOrigin, .PortofArrival, .LastPortCalled,
                                                          .PortCalledSNo12, .PortCalledSNo13, .NextPortCalled, .CargoDesc, .VesselGRT,
                                                          .VesselNRT, .VesselDWT, .VesselPortDraft, .VesselHSDraft, .VesselECAP,
                                                          .VesselRFPT, .VesselSpeed)
                ' The returned status replaces the mode label, so whatever the server answered
                ' stays visible.
                lblMode.Text = retstatus

                ' LOGINSUCCESS is the success value for this save. After a modify, the reload
                ' finds the vessel by SelVesselID and refills the fields. After an add, SelMode is
                ' still Add, so the fields are cleared for the next vessel.
                If retstatus = DSReturn.LOGINSUCCESS Then
                    MsgBox("Vessel Details Saved.", MsgBoxStyle.Information, "Info: DranoRix® 2.21")
                    LoadVessels()
                ElseIf retstatus = DSReturn.ERRALREADYEXISTS Then
                    ' The IMO code must be unique, and this status reports a duplicate.
                    MsgBox("Save Failed. Vessel IMO Code " & .IMOCode & " Already Exists.", MsgBoxStyle.Exclamation, "Info: DranoRix® 2.21")
                ElseIf retstatus = DSReturn.ERRMODNOTALLOWED Then
                    MsgBox("Save Failed. Data Modification Not Allowed.", MsgBoxStyle.Exclamation, "Info: DranoRix® 2.21")
                Else
                    ' Any other status text is shown as returned.
                    MsgBox("Save Failed! " & retstatus, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txt_Enter(sender As Object, e As EventArgs) Handles txtIMOCode.Enter, txtCallSign.Enter, txtVesselName.Enter,
            txtFlag.Enter, txtYBLT.Enter, txtClass.Enter, txtType.Enter, txtOwnerName.Enter, txtOwnerEmail.Enter, txtMobile.Enter,
            txtTelNo.Enter, txtMasterName.Enter, txtMasterNationality.Enter, txtMasterEmail.Enter, txtMasterContact.Enter,
            txtPortofOrigin.Enter, txtPortofArrival.Enter, txtLastPortCalled.Enter, txtPortCalledSNo12.Enter,
            txtPortCalledSNo13.Enter, txtNextPortCalled.Enter, txtCargoDesc.Enter, txtGRT.Enter, txtNRT.Enter, txtDWT.Enter,
            txtPortDraft.Enter, txtHSDraft.Enter, txtECAP.Enter, txtRFPT.Enter, txtSpeed.Enter
        ' One handler serves every text box on the form. A new box needs adding to both this list
        ' and the Leave list.
        txtBoxEnter(sender)
    End Sub

    Private Sub txt_Leave(sender As Object, e As EventArgs) Handles txtIMOCode.Leave, txtCallSign.Leave, txtVesselName.Leave,
            txtFlag.Leave, txtYBLT.Leave, txtClass.Leave, txtType.Leave, txtOwnerName.Leave, txtOwnerEmail.Leave, txtMobile.Leave,
            txtTelNo.Leave, txtMasterName.Leave, txtMasterNationality.Leave, txtMasterEmail.Leave, txtMasterContact.Leave,
            txtPortofOrigin.Leave, txtPortofArrival.Leave, txtLastPortCalled.Leave, txtPortCalledSNo12.Leave,
            txtPortCalledSNo13.Leave, txtNextPortCalled.Leave, txtCargoDesc.Leave, txtGRT.Leave, txtNRT.Leave, txtDWT.Leave,
            txtPortDraft.Leave, txtHSDraft.Leave, txtECAP.Leave, txtRFPT.Leave, txtSpeed.Leave
        txtBoxLeave(sender)
    End Sub
End Class
