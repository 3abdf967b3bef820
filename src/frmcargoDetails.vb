Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports DranoRix.MTMAN

''' <summary>
''' The cargo (B/L) lines of one IGM: the IGM selected in the IGM master (PbUserData.SelIGMID) or
''' chosen in the combo. Add mode starts with empty fields, Modify mode with the chosen line.
''' </summary>
Public Class frmcargoDetails
    ''' <summary>
    ''' The mode shown in lblMode and passed to SaveCargoLine as AddMode. Show, cmdNew and cmdModify
    ''' set it, and it starts as Add.
    ''' </summary>
    Private SelMode As String = emConstants.ModeAdd
    ''' <summary>
    ''' The CargoLineID of the line in the fields, and 0 once ClearFields has run. The save passes
    ''' it as the line's id, and LoadCargo uses it to choose the same row again after a reload.
    ''' </summary>
    Private SelCargoLineID As Integer = 0

    ''' <summary>
    ''' The mode is stored before MyBase.Show because the Load event runs during the first Show and
    ''' writes SelMode into lblMode.
    ''' </summary>
    Public Overloads Sub Show(ByVal owner As IWin32Window, ByVal Mode As String)
        SelMode = Mode
        MyBase.Show(owner)
    End Sub

    ''' <summary>
    ''' Every lookup combo is filled before UpdateIGMList runs. Choosing the IGM there loads its
    ''' lines, and ShowLine then selects entries in these combos and reads the party combos.
    ''' </summary>
    Private Sub frmcargoDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            UpdateCaption(Me)
            Me.Text = Me.Text & " - Cargo Details"
            dtpBLDate.Format = DateTimePickerFormat.Custom
            dtpBLDate.CustomFormat = FormatStrings.DateFormatIST
            dtpHouseBLDate.Format = DateTimePickerFormat.Custom
            dtpHouseBLDate.CustomFormat = FormatStrings.DateFormatIST

            SetGridStyleCargoDetails(dgvCargo, Nothing)

            UpdateNatureofCargoList(cboNatureofCargo, "")
            UpdateItemTypeList(cboItemType, "")
            UpdateCargoMeovementList(cboCargoMove, "")
            UpdateModeofTransportList(cboMT, "")
            UpdateChecklistOptions(cboCLImporter, "")
            UpdateChecklistOptions(cboCLConsignee, "")
            ' The Str lists are read back on save with GetCboSelStr as text codes. The Int lists
            ' (importer and notified party) are read back with GetCboSelID as numeric ids.
            UpdateClientTypeListStr(cboTypePack, Nothing, "TYPEPACK")
            UpdateClientTypeListStr(cboUnitWeight, Nothing, "UNITS")
            UpdateClientTypeListStr(cboUnitVolume, Nothing, "UNITS")
            UpdateClientTypeListStr(cboCarrierCode, Nothing, emConstants.Transporter, True)
            UpdateClientTypeListStr(cboMLOCode, Nothing, emConstants.MLO, True)
            UpdateClientTypeListInt(cboImporter, Nothing, emConstants.Importer)
            UpdateClientTypeListInt(cboNOPY, Nothing, emConstants.NotifiedParty)

            ' The load port completes from the world port list, and destination and discharge
            ' complete from the India list. These are the same lists cmdPort_Click offers for each
            ' box.
            UpdatePortListAutoComplete(txtPortLoad, emConstants.PortListWorld)
            UpdatePortListAutoComplete(txtPortDest, emConstants.PortListIndia)
            UpdatePortListAutoComplete(txtPortDischarge, emConstants.PortListIndia)

            lblMode.Text = SelMode
            UpdateIGMList()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

    ''' <summary>
    ''' The IGMs of the user's agent port, and the selected IGM; selecting one loads its lines.
    ''' </summary>
    Private Sub UpdateIGMList()
        ' The OR brings in the IGM already chosen in PbUserData even when it belongs to another
        ' agent port, so it can still be shown and selected. The newest IgmID comes first.
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT IgmID as ID, concat(JobNo, ' - ', VesselCode, ' / ', VoyageNo) as NAME FROM IgmMaster " &
                                       "WHERE AgentPortID = @AgentPortID OR IgmID = @IgmID order by IgmID desc", PbConnectionString)
            da.SelectCommand.Parameters.AddWithValue("@AgentPortID", PbUserData.DefaultAgentPortID)
            da.SelectCommand.Parameters.AddWithValue("@IgmID", PbUserData.SelIGMID)
            da.Fill(dt)
        End Using

        cboIGM.Items.Clear()
        For Each dr As DataRow In dt.Rows
            ' Each item keeps the IGM's id beside its display text; GetCboSelID reads that id back
            ' later.
            cboIGM.Items.Add(New ListItem(chkNull(dr("NAME")), chkNull0(dr("ID"))))
        Next
        ' Selecting the stored IGM raises cboIGM_SelectedIndexChanged, and that handler loads the
        ' cargo lines. With no IGMs nothing is selected and the grid stays unbound.
        If cboIGM.Items.Count > 0 Then SetSelIDCboListItem(cboIGM, PbUserData.SelIGMID)
    End Sub

    Private Sub cboIGM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboIGM.SelectedIndexChanged
        ' The choice is written back to PbUserData.SelIGMID, which the IGM master form also reads
        ' and writes, so the two forms share one current IGM.
        PbUserData.SelIGMID = GetCboSelID(cboIGM)
        LoadCargo()
    End Sub

    ''' <summary>
    ''' Reloads the lines of the IGM and keeps the line being modified chosen.
    ''' </summary>
    Private Sub LoadCargo()
        Try
            ' The id is taken before the grid is rebound. After an Add, ClearFields has left it at
            ' 0, so the new line is not chosen and the grid keeps the current row that binding
            ' gave it.
            Dim LastID As Integer = SelCargoLineID
            ' [LineNo] is bracketed because LINENO is a reserved word in T-SQL. The order by line
            ' and then sub-line matches the order the flat file writes.
            dgvCargo.DataSource = GetIgmTable("SELECT * FROM CargoDetails WHERE IgmID = @IgmID ORDER BY [LineNo], SubLineNo", GetCboSelID(cboIGM))
            For Each r As DataGridViewRow In dgvCargo.Rows
                ' Moving CurrentCell moves CurrentRow, which ShowLine reads in Modify mode. If no
                ' row matches, the current row is left as the binding set it.
                If chkNull0(r.Cells("CargoLineID").Value) = LastID Then dgvCargo.CurrentCell = r.Cells("LineNo")
            Next
            ' Fields are refreshed in the current mode: cleared in Add, and filled from the chosen
            ' row in Modify.
            ShowLine()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

    ''' <summary>
    ''' The grid's current row is left alone; ShowLine in Add mode always clears the fields,
    ''' whatever row is chosen.
    ''' </summary>
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        SelMode = emConstants.ModeAdd
        ShowLine()
    End Sub

    ''' <summary>
    ''' A double-click on a grid cell takes the same path as the Modify button.
    ''' </summary>
    Private Sub cmdModify_Click(sender As Object, e As EventArgs) Handles cmdModify.Click, dgvCargo.CellDoubleClick
        SelMode = emConstants.ModeModify
        ShowLine()
    End Sub

    ''' <summary>
    ''' Add mode (or no line to modify) clears the fields; Modify mode fills them from the chosen line.
    ''' </summary>
    Private Sub ShowLine()
        ' An empty grid has no CurrentRow, so the fields are cleared. SelMode stays Modify in that
        ' case, and the label and a later save still carry Modify, with CargoLineID 0.
        If SelMode = emConstants.ModeModify AndAlso dgvCargo.CurrentRow IsNot Nothing Then
            ' The grid is bound to a DataTable, so each bound item is a DataRowView whose Row
            ' holds every CargoDetails column.
            FillFields(CType(dgvCargo.CurrentRow.DataBoundItem, DataRowView).Row)
        Else
            ClearFields()
        End If
        lblMode.Text = SelMode
    End Sub

    Private Sub ClearFields()
        SelCargoLineID = 0
        For Each txt As TextBox In New TextBox() {txtLineNo, txtSubLineNo, txtBLNo, txtHouseBLNo, txtPortLoad, txtPortDest,
                                                  txtPortDischarge, txtNumberPack, txtGrossWeight, txtGrossVolume, txtMarksNum,
                                                  txtGoodsDesc, txtUNOCode, txtIMOCode, txtTransitBondNo}
            txt.Text = ""
        Next
        ' A DateTimePicker cannot be empty, so both B/L dates fall back to today.
        dtpBLDate.Value = Date.Today
        dtpHouseBLDate.Value = Date.Today
        ' The party combos keep their selection, so these boxes are refilled with the name and
        ' address of whichever customer is still selected.
        FillParty(cboImporter, txtImporterName, txtImpAddress1, txtImpAddress2, txtImpAddress3)
        FillParty(cboNOPY, txtNameOfParty, txtPartyAddress1, txtPartyAddress2, txtPartyAddress3)
        ' This removes the marks IsValidRegEx left on fields from an earlier save attempt.
        ErrProvider1.Clear()
    End Sub

    Private Sub FillFields(ByVal row As DataRow)
        SelCargoLineID = chkNull0(row("CargoLineID"))
        txtLineNo.Text = chkNullDate(row("LineNo"))
        txtSubLineNo.Text = chkNullDate(row("SubLineNo"))
        txtBLNo.Text = chkNull(row("BLNo"))
        dtpBLDate.Value = ClsData.ChkDate(row("BLDate"))
        txtHouseBLNo.Text = chkNull(row("HouseBLNo"))
        dtpHouseBLDate.Value = ClsData.ChkDate(row("HouseBLDate"))
        txtPortLoad.Text = chkNull(row("PortLoad"))
        txtPortDest.Text = chkNull(row("PortDest"))
        txtPortDischarge.Text = chkNull(row("PortDischarge"))

        ' The party combos fill name and address from the customer; the line keeps its own.
        If cboImporter.Items.Count > 0 Then SetSelIDCboListItem(cboImporter, chkNull0(row("ImporterCode")))
        ' These boxes are assigned after the combo is selected. Selecting the combo runs
        ' FillParty, which writes the customer's name and address, and the line's own stored
        ' values then replace them.
        txtImporterName.Text = chkNull(row("ImporterName"))
        txtImpAddress1.Text = chkNull(row("ImpAddress1"))
        txtImpAddress2.Text = chkNull(row("ImpAddress2"))
        txtImpAddress3.Text = chkNull(row("ImpAddress3"))
        If cboNOPY.Items.Count > 0 Then SetSelIDCboListItem(cboNOPY, chkNull0(row("NOPYCode")))
        txtNameOfParty.Text = chkNull(row("NameOfParty"))
        txtPartyAddress1.Text = chkNull(row("PartyAddress1"))
        txtPartyAddress2.Text = chkNull(row("PartyAddress2"))
        txtPartyAddress3.Text = chkNull(row("PartyAddress3"))

        SetSelIDCboListString(cboNatureofCargo, chkNull(row("NatureOfCargo")))
        SetSelIDCboListString(cboItemType, chkNull(row("ItemType")))
        SetSelIDCboListString(cboCargoMove, chkNull(row("CargoMove")))
        txtNumberPack.Text = chkNullDate(row("NumberPack"))
        SetSelIDCboListString(cboTypePack, chkNull(row("TypePack")))
        txtGrossWeight.Text = chkNullDate(row("GrossWeight"))
        SetSelIDCboListString(cboUnitWeight, chkNull(row("UnitOfWeight")))
        txtGrossVolume.Text = chkNullDate(row("GrossVolume"))
        SetSelIDCboListString(cboUnitVolume, chkNull(row("UnitVolume")))
        txtMarksNum.Text = chkNull(row("MarksNum"))
        txtGoodsDesc.Text = chkNull(row("GoodsDesc"))
        txtUNOCode.Text = chkNull(row("UNOCode"))
        txtIMOCode.Text = chkNull(row("IMOCode"))
        txtTransitBondNo.Text = chkNull(row("TransitBondNo"))
        SetSelIDCboListString(cboCarrierCode, chkNull(row("CarrierCode")))
        SetSelIDCboListString(cboMT, chkNull(row("MT")))
        SetSelIDCboListString(cboMLOCode, chkNull(row("MLOCode")))
        ' The checklist combos hold numeric ids, so they are matched with chkNull0, not as
        ' strings.
        SetSelIDCboListItem(cboCLImporter, chkNull0(row("igmCLImporter")))
        SetSelIDCboListItem(cboCLConsignee, chkNull0(row("igmCLConsignee")))
        ErrProvider1.Clear()
    End Sub

    ''' <summary>
    ''' This runs both on a user's choice and when FillFields or ClearFields select the combo. Each
    ''' time, it overwrites the four text boxes with the customer's stored data.
    ''' </summary>
    Private Sub cboImporter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboImporter.SelectedIndexChanged
        FillParty(cboImporter, txtImporterName, txtImpAddress1, txtImpAddress2, txtImpAddress3)
    End Sub

    Private Sub cboNOPY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNOPY.SelectedIndexChanged
        FillParty(cboNOPY, txtNameOfParty, txtPartyAddress1, txtPartyAddress2, txtPartyAddress3)
    End Sub

    ''' <summary>
    ''' Name and address of the customer chosen in the combo.
    ''' </summary>
    Private Sub FillParty(ByVal cbo As ComboBox, ByVal txtName As TextBox, ByVal txtAdd1 As TextBox, ByVal txtAdd2 As TextBox, ByVal txtAdd3 As TextBox)
        Try
            Dim dt As New DataTable
            ' Only the first row returned for the ctID is used.
            Using da As New SqlDataAdapter("SELECT ctName, ctAddress1, ctAddress2, ctAddress3 FROM LstCustomer WHERE ctID = @ctID", PbConnectionString)
                da.SelectCommand.Parameters.AddWithValue("@ctID", GetCboSelID(cbo))
                da.Fill(dt)
            End Using
            ' The boxes are emptied only after the query succeeds. An id with no LstCustomer row
            ' leaves them blank, while a failed query leaves the previous text in place.
            txtName.Text = "" : txtAdd1.Text = "" : txtAdd2.Text = "" : txtAdd3.Text = ""
            If dt.Rows.Count > 0 Then
                txtName.Text = chkNull(dt.Rows(0)("ctName"))
                txtAdd1.Text = chkNull(dt.Rows(0)("ctAddress1"))
                txtAdd2.Text = chkNull(dt.Rows(0)("ctAddress2"))
                txtAdd3.Text = chkNull(dt.Rows(0)("ctAddress3"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves three buttons, and the sender decides both the target box and the port
    ''' list. The load port comes from the world list, and destination and discharge come from the
    ''' India list.
    ''' </summary>
    Private Sub cmdPort_Click(sender As Object, e As EventArgs) Handles cmdPortLoad.Click, cmdPortDest.Click, cmdPortDischarge.Click
        Dim txt As TextBox
        If sender Is cmdPortLoad Then
            txt = txtPortLoad
            ShowSelectForm(emConstants.PortListWorld)
        Else
            txt = If(sender Is cmdPortDest, txtPortDest, txtPortDischarge)
            ShowSelectForm(emConstants.PortListIndia)
        End If
        ' pbSelectedValue is read as soon as ShowSelectForm returns; an empty value leaves the box
        ' unchanged.
        If pbSelectedValue <> "" Then txt.Text = pbSelectedValue
    End Sub

    ''' <summary>
    ''' A field that does not match its rule is marked and the save stops.
    ''' </summary>
    Private Function IsValidRegEx(ByVal txt As TextBox, ByVal Pattern As String, ByVal Rule As String) As Boolean
        ' The text is trimmed before matching, the same way the save trims it, so spaces around a
        ' number do not fail the rule.
        If Regex.IsMatch(txt.Text.Trim, Pattern) Then
            ErrProvider1.SetError(txt, "")
            Return True
        End If
        ' The field's Tag supplies its label for both the error icon and the message box. Focus
        ' then moves to the field so it can be corrected.
        ErrProvider1.SetError(txt, txt.Tag & " Should be a Valid " & Rule)
        MsgBox(txt.Tag & " Should be a Valid " & Rule, MsgBoxStyle.Exclamation, "Info: DranoRix® 2.21")
        txt.Focus()
        Return False
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            ' AndAlso stops at the first field that fails, so only one message appears. For
            ' example, LineNo "12" passes and clears its mark, SubLineNo "a" fails, and
            ' NumberPack, GrossWeight and GrossVolume are not checked on this click.
            If Not (IsValidRegEx(txtLineNo, ValidRegEx.RegNumber, "Number") AndAlso
                    IsValidRegEx(txtSubLineNo, ValidRegEx.RegNumber, "Number") AndAlso
                    IsValidRegEx(txtNumberPack, ValidRegEx.RegNumber, "Number") AndAlso
                    IsValidRegEx(txtGrossWeight, ValidRegEx.RegWeight, "Weight") AndAlso
                    IsValidRegEx(txtGrossVolume, ValidRegEx.RegWeight, "Weight")) Then Exit Sub

            ' The IGM header is read again from the database, not from the combo text. The job,
            ' vessel, voyage and IGM values saved with the line are therefore the master's current
            ' values.
            Dim dtIGM As DataTable = GetIgmTable("SELECT * FROM IgmMaster WHERE IgmID = @IgmID", GetCboSelID(cboIGM))
            If dtIGM.Rows.Count = 0 Then
                MsgBox("Select an IGM first.", MsgBoxStyle.Exclamation, "Info: DranoRix® 2.21")
                Exit Sub
            End If
            Dim igm As DataRow = dtIGM.Rows(0)

            With pbCargoLine
                .CargoLineID = SelCargoLineID
                .IgmID = chkNull0(igm("IgmID"))
                .AddMode = SelMode
                .JobNo = chkNullDate(igm("JobNo"))
                .JobDate = ClsData.ChkDate(igm("JobDate"))
                .CustCode = chkNull(igm("CustCode"))
                .IMOVesselCode = chkNull(igm("IMOVesselCode"))
                .VesselCode = chkNull(igm("VesselCode"))
                .VoyageNo = chkNull(igm("VoyageNo"))
                .IGMNo = chkNullDate(igm("IGMNo"))
                .IGMDate = CStr(ClsData.ChkDate(igm("IGMDate")))
                .LineNo = txtLineNo.Text.Trim
                .SubLineNo = txtSubLineNo.Text.Trim
                .BLNo = txtBLNo.Text.Trim
                ' Date drops the time part the picker holds, so only the calendar day is formatted
                ' below.
                .BLDate = dtpBLDate.Value.Date
                .PortLoad = txtPortLoad.Text.Trim
                .PortDest = txtPortDest.Text.Trim
                .HouseBLNo = txtHouseBLNo.Text.Trim
                .HouseBLDate = dtpHouseBLDate.Value.Date
                ' The importer, notified party and checklist fields go out as numeric ids; the
                ' other combos go out as their selected text codes.
                .ImporterCode = GetCboSelID(cboImporter)
                .ImporterName = txtImporterName.Text.Trim
                .ImpAddress1 = txtImpAddress1.Text.Trim
                .ImpAddress2 = txtImpAddress2.Text.Trim
                .ImpAddress3 = txtImpAddress3.Text.Trim
                .NOPYCode = GetCboSelID(cboNOPY)
                .NameOfParty = txtNameOfParty.Text.Trim
                .PartyAddress1 = txtPartyAddress1.Text.Trim
                .PartyAddress2 = txtPartyAddress2.Text.Trim
                .PartyAddress3 = txtPartyAddress3.Text.Trim
                .NatureOfCargo = GetCboSelStr(cboNatureofCargo)
                .ItemType = GetCboSelStr(cboItemType)
                .CargoMove = GetCboSelStr(cboCargoMove)
                .PortDischarge = txtPortDischarge.Text.Trim
                .NumberPack = txtNumberPack.Text.Trim
                .TypePack = GetCboSelStr(cboTypePack)
                .GrossWeight = txtGrossWeight.Text.Trim
                .UnitOfWeight = GetCboSelStr(cboUnitWeight)
                .GrossVolume = txtGrossVolume.Text.Trim
                .UnitVolume = GetCboSelStr(cboUnitVolume)
                .MarksNum = txtMarksNum.Text.Trim
                .GoodsDesc = txtGoodsDesc.Text.Trim
                .UNOCode = txtUNOCode.Text.Trim
                .IMOCode = txtIMOCode.Text.Trim
                .TransitBondNo = txtTransitBondNo.Text.Trim
                .CarrierCode = GetCboSelStr(cboCarrierCode)
                .ModeofTransport = GetCboSelStr(cboMT)
                .MLOCode = GetCboSelStr(cboMLOCode)
                .igmCLImporter = GetCboSelID(cboCLImporter)
                .igmCLConsignee = GetCboSelID(cboCLConsignee)

                ' Every field is passed one by one from pbCargoLine. The dates are formatted as
                ' yyyy-MM-dd text.
                Dim retstatus As String = SaveCargoLine(.CargoLineID, .IgmID, .JobNo, Format(.JobDate, "yyyy-MM-dd"), .CustCode,
                                                        .IMOVesselCode, .VesselCode, .VoyageNo, .IGMNo, .IGMDate, .LineNo, .SubLineNo,
                                                        .BLNo, Format(.BLDate, "yyyy-MM-dd"), .PortLoad, .PortDest, .HouseBLNo,
                                                        Format(.HouseBLDate, "yyyy-MM-dd"), .ImporterCode, .ImporterName,
                                                        .ImpAddress1, .ImpAddress2, .ImpAddress3, .NOPYCode, .NameOfParty,
                                                        .PartyAddress1, .PartyAddress2, .PartyAddress3, .NatureOfCargo, .ItemType,
                                                        .CargoMove, .PortDischarge, .NumberPack, .TypePack, .GrossWeight,
                                                        .UnitOfWeight, .GrossVolume, .UnitVolume, .MarksNum, .GoodsDesc, .UNOCode,
                                                        .IMOCode, .TransitBondNo, .CarrierCode, .ModeofTransport, .MLOCode,
                                                        .igmCLImporter, .igmCLConsignee)
                ' The label shows the returned status until LoadCargo's ShowLine puts the mode
                ' back.
                lblMode.Text = retstatus

                ' This code treats DSReturn.LOGINSUCCESS as a saved line. Only then is the grid
                ' reloaded: Modify keeps the saved line chosen and shown, and Add clears the
                ' fields for the next line.
                If retstatus = DSReturn.LOGINSUCCESS Then
                    MsgBox("Cargo Line Saved.", MsgBoxStyle.Information, "Info: DranoRix® 2.21")
                    LoadCargo()
                ElseIf retstatus = DSReturn.CARGOEXISTS Then
                    MsgBox("Save Failed. Cargo Line No " & .LineNo & "/" & .SubLineNo & " Already Exists in this IGM.", MsgBoxStyle.Exclamation, "Info: DranoRix® 2.21")
                Else
                    ' Any other return text is shown as it came back.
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

    ''' <summary>
    ''' These are the same fifteen boxes ClearFields empties. The party name and address boxes are
    ''' not included.
    ''' </summary>
    Private Sub txt_Enter(sender As Object, e As EventArgs) Handles txtLineNo.Enter, txtSubLineNo.Enter, txtBLNo.Enter,
            txtHouseBLNo.Enter, txtPortLoad.Enter, txtPortDest.Enter, txtPortDischarge.Enter, txtNumberPack.Enter,
            txtGrossWeight.Enter, txtGrossVolume.Enter, txtMarksNum.Enter, txtGoodsDesc.Enter, txtUNOCode.Enter,
            txtIMOCode.Enter, txtTransitBondNo.Enter
        txtBoxEnter(sender)
    End Sub

    Private Sub txt_Leave(sender As Object, e As EventArgs) Handles txtLineNo.Leave, txtSubLineNo.Leave, txtBLNo.Leave,
            txtHouseBLNo.Leave, txtPortLoad.Leave, txtPortDest.Leave, txtPortDischarge.Leave, txtNumberPack.Leave,
            txtGrossWeight.Leave, txtGrossVolume.Leave, txtMarksNum.Leave, txtGoodsDesc.Leave, txtUNOCode.Leave,
            txtIMOCode.Leave, txtTransitBondNo.Leave
        txtBoxLeave(sender)
    End Sub
End Class
