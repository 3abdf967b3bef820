Imports System.Data.SqlClient
Imports DranoRix.MTMAN
Imports DranoRix.MTMAN.MTFunctions
Imports DranoRix.MTMAN.MTListFunctions
Imports DranoRix.MTMANJSON

''' <summary>
''' Voyage master for the JSON filing: the voyages of the agent port chosen, their details (saved
''' with SaveVoyageDetailsJson) and the JSON filing of the voyage shown, written with
''' Serialize.ToJson to the file the user chooses.
''' </summary>
Public Class frmjsonMaster
    ''' <summary>
    ''' Whether Save inserts a new voyage (Add) or overwrites SelIgmID (Modify); ClearFields sets
    ''' Add, and ShowVoyage and a successful Save set Modify.
    ''' </summary>
    Private FormMode As String = emConstants.ModeAdd
    ''' <summary>
    ''' IgmID of the voyage in the fields, or 0 when none is shown; Save overwrites this ID in
    ''' Modify mode, and the JSON write refuses to run while it is 0.
    ''' </summary>
    Private SelIgmID As Integer = 0
    ''' <summary>
    ''' Set while Load fills the combos and the checkbox, so the change events those assignments
    ''' raise neither query the voyages early nor write the setting back.
    ''' </summary>
    Private Loading As Boolean = False

    ''' <summary>
    ''' The mode is stored before MyBase.Show because Show raises Load, which reads FormMode to
    ''' decide between showing the current row and clearing the fields.
    ''' </summary>
    Public Overloads Sub Show(ByVal owner As IWin32Window, ByVal Mode As String)
        FormMode = Mode
        MyBase.Show(owner)
    End Sub

    Private Sub frmjsonMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Loading = True
            UpdateCaption(Me)
            Me.Text = Me.Text & " - Voyage Master (JSON)"
            UpdateBranchList(cboAgentPort, "Select Agent Port")
            ' Selecting the default port raises cboAgentPort_SelectedIndexChanged, but LoadVoyages
            ' returns at once while Loading is True, so the list is queried only once, below.
            If PbUserData.DefaultAgentPortID <> 0 Then SetSelIDCboListItem(cboAgentPort, PbUserData.DefaultAgentPortID)
            UpdateVesselTypeList(cboVesselType, "")
            UpdateMessageType(cboMessageType, "")
            UpdateVesselTypMvmt(cboVesselTypMvmt, "")
            ' The checkbox starts from the saved setting; chkGenJSON_CheckedChanged skips this
            ' assignment because Loading is still True.
            pbGenerateJsonFile = My.Settings.GenJSONIGM
            chkGenJSON.Checked = pbGenerateJsonFile
            cmdWriteJson.Enabled = pbGenerateJsonFile
            Loading = False
            ' LoadVoyages must come after Loading is cleared, or it would exit without filling the
            ' grid.
            LoadVoyages()
            ' In Modify mode the current row after binding is shown, which is the highest job
            ' number because of the query's order.
            If FormMode = emConstants.ModeModify And dgvVoyage.CurrentRow IsNot Nothing Then
                ShowVoyage(dgvVoyage.CurrentRow)
            Else
                ClearFields()
            End If
        Catch ex As Exception
            Loading = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

#Region "Voyage List"
    ''' <summary>
    ''' The voyages of the agent port chosen, highest job number first.
    ''' </summary>
    Private Sub LoadVoyages()
        ' The guard lets Load set up the agent port combo without a query per change.
        If Loading Then Exit Sub
        Dim dt As New DataTable
        ' With no port chosen, AgentPortID gives 0, so only voyages stored with AgentPortID 0 are
        ' listed.
        Using da As New SqlDataAdapter("SELECT * FROM IgmMaster WHERE AgentPortID = @AgentPortID ORDER BY JobNo DESC", PbConnectionString)
            da.SelectCommand.Parameters.AddWithValue("@AgentPortID", AgentPortID())
            da.Fill(dt)
        End Using
        ' Back to the first column before its columns are rebuilt: Mono's grid keeps its first scrolled
        ' column across the rebuild, and painting it then throws and freezes the window.
        If dgvVoyage.Rows.Count > 0 Then dgvVoyage.CurrentCell = dgvVoyage.Rows(0).Cells(0)
        SetGridStyleVoyageList(dgvVoyage, Nothing)
        ' Binding to the view makes each row's DataBoundItem a DataRowView, which ShowVoyage
        ' relies on.
        dgvVoyage.DataSource = dt.DefaultView
    End Sub

    Private Function AgentPortID() As Integer
        ' Nothing selected gives 0, which cmdSave_Click treats as no port chosen.
        If cboAgentPort.SelectedItem Is Nothing Then Return 0
        Return CType(cboAgentPort.SelectedItem, ListItem).ID
    End Function

    ''' <summary>
    ''' The Load button shares this handler, so it re-queries the list for the same port without
    ''' changing the selection.
    ''' </summary>
    Private Sub cboAgentPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAgentPort.SelectedIndexChanged, cmdLoad.Click
        Try
            LoadVoyages()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

    Private Sub dgvVoyage_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvVoyage.CellClick
        ' A click on the column header gives row index -1, which has no voyage to show.
        If e.RowIndex < 0 Then Exit Sub
        ShowVoyage(dgvVoyage.Rows(e.RowIndex))
    End Sub
#End Region

#Region "Fields"
    Private Sub ClearFields()
        FormMode = emConstants.ModeAdd
        SelIgmID = 0
        For Each c As Control In grpDetails.Controls
            ' The JSON file path is kept, so a new voyage is written to the last file chosen.
            If TypeOf c Is TextBox And c IsNot txtJsonFile Then c.Text = ""
            If TypeOf c Is CheckBox Then CType(c, CheckBox).Checked = False
        Next
        ' Job and IGM dates reset to today's date, while expected arrival keeps the current time
        ' because Save writes it with a date-and-time format.
        dtpJobDate.Value = Today
        dtpIGMDate.Value = Today
        dtpExpArrDate.Value = Now
        cboVesselType.SelectedIndex = 0
        txtJobNo.Focus()
    End Sub

    ''' <summary>
    ''' Puts the voyage of the grid row into the fields; Save then modifies it.
    ''' </summary>
    Private Sub ShowVoyage(ByVal row As DataGridViewRow)
        ' Valid only while the grid is bound to a DataView, as LoadVoyages does.
        Dim dr As DataRow = CType(row.DataBoundItem, DataRowView).Row
        FormMode = emConstants.ModeModify
        ' This ID is the key Save overwrites and the key MakeFiling reads the cargo lines by.
        SelIgmID = chkNull0(dr("IgmID"))
        txtJobNo.Text = chkNull0(dr("JobNo")).ToString
        dtpJobDate.Value = ClsData.ChkDate(dr("JobDate"))
        txtIGMNo.Text = chkNull0(dr("IGMNo")).ToString
        dtpIGMDate.Value = ClsData.ChkDate(dr("IGMDate"))
        txtCustCode.Text = chkNull(dr("CustCode"))
        txtIceGateID.Text = chkNull(dr("IceGateID"))
        txtVoyageNo.Text = chkNull(dr("VoyageNo"))
        ' Vessel type is matched by its stored code string rather than by list position.
        SetSelIDCboListString(cboVesselType, chkNull(dr("VesselType")))
        txtTotalNoLines.Text = chkNull0(dr("TotalNoLines")).ToString
        txtIMOVesselCode.Text = chkNull(dr("IMOVesselCode"))
        txtVesselCode.Text = chkNull(dr("VesselCode"))
        txtMasterName.Text = chkNull(dr("MasterName"))
        txtShipLineCode.Text = chkNull(dr("ShipLineCode"))
        txtShipAgentCode.Text = chkNull(dr("ShipAgentCode"))
        txtTerminalOCode.Text = chkNull(dr("TerminalOCode"))
        txtLightHouseDues.Text = chkNull0(dr("LightHouseDues")).ToString
        txtCargoDesc.Text = chkNull(dr("CargoDesc"))
        dtpExpArrDate.Value = ClsData.ChkDate(dr("ExpArrDate"))
        txtPortOfArrival.Text = chkNull(dr("PortOfArrival"))
        txtPortOfOrigin.Text = chkNull(dr("PortOfOrigin"))
        txtLastPortCalled.Text = chkNull(dr("LastPortCalled"))
        txtPortCalledSNo12.Text = chkNull(dr("PortCalledSNo12"))
        txtPortCalledSNo13.Text = chkNull(dr("PortCalledSNo13"))
        ' The declaration flags are stored as the text "Yes" or "No" (see YN); any other stored
        ' value, including null, leaves the box unchecked.
        chkSBCargo.Checked = (chkNull(dr("SBCargo")) = "Yes")
        chkShipStoreDecl.Checked = (chkNull(dr("ShipStoreDecl")) = "Yes")
        chkCrewListDecl.Checked = (chkNull(dr("CrewListDecl")) = "Yes")
        chkPassengerList.Checked = (chkNull(dr("PassengerList")) = "Yes")
        chkCrewEffectDecl.Checked = (chkNull(dr("CrewEffectDecl")) = "Yes")
        chkMaritimeDecl.Checked = (chkNull(dr("MaritimeDecl")) = "Yes")
        chkCargoDecl.Checked = (chkNull(dr("CargoDecl")) = "Yes")
        ' MultiVoyage is stored as a number, 1 or 0, as cmdSave_Click passes it; any non-zero
        ' value checks the box.
        chkMultiVoyage.Checked = (chkNull0(dr("MultiVoyage")) <> 0)
    End Sub

    ''' <summary>
    ''' Counterpart of the "Yes" test in ShowVoyage, so a voyage saved and shown again keeps its
    ''' boxes.
    ''' </summary>
    Private Function YN(ByVal chk As CheckBox) As String
        Return If(chk.Checked, "Yes", "No")
    End Function

    Private Sub txt_Enter(sender As Object, e As EventArgs) Handles txtJobNo.Enter, txtIGMNo.Enter, txtCustCode.Enter, txtIceGateID.Enter,
            txtVoyageNo.Enter, txtTotalNoLines.Enter, txtIMOVesselCode.Enter, txtVesselCode.Enter, txtMasterName.Enter, txtShipLineCode.Enter,
            txtShipAgentCode.Enter, txtTerminalOCode.Enter, txtLightHouseDues.Enter, txtCargoDesc.Enter, txtPortOfArrival.Enter,
            txtPortOfOrigin.Enter, txtLastPortCalled.Enter, txtPortCalledSNo12.Enter, txtPortCalledSNo13.Enter
        txtBoxEnter(sender)
    End Sub

    Private Sub txt_Leave(sender As Object, e As EventArgs) Handles txtJobNo.Leave, txtIGMNo.Leave, txtCustCode.Leave, txtIceGateID.Leave,
            txtVoyageNo.Leave, txtTotalNoLines.Leave, txtIMOVesselCode.Leave, txtVesselCode.Leave, txtMasterName.Leave, txtShipLineCode.Leave,
            txtShipAgentCode.Leave, txtTerminalOCode.Leave, txtLightHouseDues.Leave, txtCargoDesc.Leave, txtPortOfArrival.Leave,
            txtPortOfOrigin.Leave, txtLastPortCalled.Leave, txtPortCalledSNo12.Leave, txtPortCalledSNo13.Leave
        txtBoxLeave(sender)
    End Sub

    ''' <summary>
    ''' Purpose of call and ship type come from the code lists of the picker.
    ''' </summary>
    Private Sub cmdPurposeOfCall_Click(sender As Object, e As EventArgs) Handles cmdPurposeOfCall.Click
        ' The picker leaves its choice in pbSelectedValue; an empty value keeps the field as it
        ' was. These two fields are neither filled by ShowVoyage nor passed to
        ' SaveVoyageDetailsJson, so they reach the filing only from what is typed or picked here.
        ShowSelectForm(emConstants.clPURP_CALL)
        If pbSelectedValue <> "" Then txtPurposeOfCall.Text = pbSelectedValue
    End Sub

    Private Sub cmdShipType_Click(sender As Object, e As EventArgs) Handles cmdShipType.Click
        ShowSelectForm(emConstants.clSHIP_TYP)
        If pbSelectedValue <> "" Then txtShipType.Text = pbSelectedValue
    End Sub

    Private Sub chkGenJSON_CheckedChanged(sender As Object, e As EventArgs) Handles chkGenJSON.CheckedChanged
        ' Skipped during Load so restoring the saved value does not save it again.
        If Loading Then Exit Sub
        pbGenerateJsonFile = chkGenJSON.Checked
        ' Saved at once so the next Load of this form starts with the same choice.
        My.Settings.GenJSONIGM = pbGenerateJsonFile
        My.Settings.Save()
        cmdWriteJson.Enabled = pbGenerateJsonFile
    End Sub
#End Region

#Region "Save"
    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        ClearFields()
    End Sub

    ''' <summary>
    ''' Saves the fields as a new voyage (Add) or over the one shown (Modify), then reloads the list.
    ''' The fields stay as they are, and the voyage saved becomes the one shown.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            If AgentPortID() = 0 Then
                MsgBox("Select the Agent Port of the voyage.", MsgBoxStyle.Exclamation, "Voyage Master (JSON)")
                Exit Sub
            End If
            ' Add passes ID 0 so a new voyage is created. Numbers go through Val, so "120A" saves
            ' as 120 and an empty box as 0. The dates go as yyyy-MM-dd text, except expected
            ' arrival, which keeps its time.
            Dim RetStatus As String = SaveVoyageDetailsJson(If(FormMode = emConstants.ModeAdd, 0, SelIgmID), AgentPortID(), Val(txtJobNo.Text),
                Format(dtpJobDate.Value, "yyyy-MM-dd"), txtCustCode.Text.Trim, txtIGMNo.Text.Trim, Format(dtpIGMDate.Value, "yyyy-MM-dd"),
                txtIMOVesselCode.Text.Trim, txtVesselCode.Text.Trim, txtVoyageNo.Text.Trim, txtShipLineCode.Text.Trim,
                txtShipAgentCode.Text.Trim, txtMasterName.Text.Trim, txtPortOfArrival.Text.Trim, txtPortOfOrigin.Text.Trim,
                txtLastPortCalled.Text.Trim, txtPortCalledSNo12.Text.Trim, txtPortCalledSNo13.Text.Trim,
                CType(cboVesselType.SelectedItem, ListString).ID, Val(txtTotalNoLines.Text), txtCargoDesc.Text.Trim,
                Format(dtpExpArrDate.Value, FormatStrings.DateTime01), Val(txtLightHouseDues.Text), YN(chkSBCargo),
                YN(chkShipStoreDecl), YN(chkCrewListDecl), YN(chkPassengerList), YN(chkCrewEffectDecl),
                YN(chkMaritimeDecl), YN(chkCargoDecl), txtTerminalOCode.Text.Trim, txtIceGateID.Text.Trim, If(chkMultiVoyage.Checked, 1, 0))
            ' The reply is read as "status|ID": "OK|57" passes and shows voyage 57 from now on,
            ' while a reply without exactly one bar, an ID of 0 or a status starting with ERR
            ' counts as a failure and is shown as it came.
            Dim Ret() As String = RetStatus.Split("|"c)
            If Ret.Length = 2 AndAlso Val(Ret(1)) > 0 AndAlso Not Ret(0).StartsWith("ERR") Then
                ' Keeping the returned ID makes a second Save overwrite this voyage instead of
                ' adding a copy.
                SelIgmID = Val(Ret(1))
                FormMode = emConstants.ModeModify
                ' The reload rebinds the grid but leaves the fields alone, so what was typed stays
                ' on screen.
                LoadVoyages()
                MsgBox("Voyage saved.", MsgBoxStyle.Information, "Voyage Master (JSON)")
            Else
                MsgBox("Voyage not saved: " & RetStatus, MsgBoxStyle.Exclamation, "Voyage Master (JSON)")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub
#End Region

#Region "JSON Filing"
    Private Sub cmdBrowse_Click(sender As Object, e As EventArgs) Handles cmdBrowse.Click
        ' The dialog opens on the current path; Cancel leaves the path unchanged.
        sfdJson.FileName = txtJsonFile.Text
        If sfdJson.ShowDialog(Me) = DialogResult.OK Then txtJsonFile.Text = sfdJson.FileName
    End Sub

    ''' <summary>
    ''' Writes the voyage shown as the JSON filing. A value outside its converter's length or range
    ''' stops the write with the converter's message, and no file is written.
    ''' </summary>
    Private Sub cmdWriteJson_Click(sender As Object, e As EventArgs) Handles cmdWriteJson.Click
        Try
            ' MakeFiling needs a stored IgmID to read the cargo lines, so an unsaved voyage cannot
            ' be written.
            If SelIgmID = 0 Then
                MsgBox("Save or select a voyage first.", MsgBoxStyle.Exclamation, "Voyage Master (JSON)")
                Exit Sub
            End If
            ' With no path, the save dialog opens; if it is cancelled the path is still empty and
            ' the write stops without a message.
            If txtJsonFile.Text.Trim = "" Then cmdBrowse.PerformClick()
            If txtJsonFile.Text.Trim = "" Then Exit Sub
            Dim strJson As String
            ' The filing is serialized in full before any file is opened, so a converter error
            ' leaves an existing file untouched and is reported as a warning, apart from the error
            ' handler used for failures of the write itself.
            Try
                strJson = Serialize.ToJson(MakeFiling())
            Catch ex As Exception
                MsgBox("JSON file not written: " & ex.Message, MsgBoxStyle.Exclamation, "Voyage Master (JSON)")
                Exit Sub
            End Try
            ' Overwrites the file if it exists.
            IO.File.WriteAllText(txtJsonFile.Text.Trim, strJson)
            MsgBox("JSON file written: " & txtJsonFile.Text.Trim, MsgBoxStyle.Information, "Voyage Master (JSON)")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Sub

    ''' <summary>
    ''' The filing of the voyage shown: header, declaration reference, authorised person, vessel and
    ''' voyage details, a consignment per cargo line of the voyage, and the signature, still empty.
    ''' Empty values are left out.
    ''' </summary>
    Private Function MakeFiling() As Prinonex23
        ' The message type's code fills both the header's reporting event and the declaration's,
        ' so the two always match.
        Dim MsgType As String = CType(cboMessageType.SelectedItem, ListString).ID
        Dim Filing As New Prinonex23
        ' The message ID is the voyage's IgmID, and date and time are those of the moment the file
        ' is built.
        Filing.HeaderField = New HeaderField With {
            .SenderId = JText(txtIceGateID.Text), .ReceiverId = JText(txtCustCode.Text), .MessageId = SelIgmID.ToString,
            .ReportingEvent = MsgType, .Date = Format(Now, FormatStrings.DateOnlyISO), .Time = Format(Now, FormatStrings.TimeOnlyISO)}
        Filing.Master = New Master
        Filing.Master.DecRef = New DecRef With {
            .PrtofRptng = JText(txtCustCode.Text), .JobNo = JNum(txtJobNo.Text), .JobDt = Format(dtpJobDate.Value, FormatStrings.DateOnlyISO),
            .RptngEvent = MsgType, .MnfstNoRotnNo = JNum(txtIGMNo.Text), .MnfstDtRotnDt = Format(dtpIGMDate.Value, FormatStrings.DateOnlyISO),
            .VesselTypMvmt = CType(cboVesselTypMvmt.SelectedItem, ListString).ID}
        Filing.Master.AuthPrsn = New AuthPrsn With {
            .SbmtrCd = JText(txtIceGateID.Text), .AuthReprsntvCd = JText(txtShipAgentCode.Text), .ShpngLineCd = JText(txtShipLineCode.Text),
            .MasterName = JText(txtMasterName.Text), .TrmnlOprtrCd = JText(txtTerminalOCode.Text)}
        Filing.Master.VesselDtls = New VesselDtls With {
            .TrnsprtMeansId = JText(txtIMOVesselCode.Text), .PurposeOfCall = JText(txtPurposeOfCall.Text), .ShipTyp = JText(txtShipType.Text)}
        Dim Itnry As New List(Of ShipItnry)
        ' Ports go oldest first, and the sequence counts only the ports kept: with SNo13 empty,
        ' SNo12 gets 1 and the last port called gets 2.
        For Each Port As String In {txtPortCalledSNo13.Text, txtPortCalledSNo12.Text, txtLastPortCalled.Text}
            If JText(Port) IsNot Nothing Then Itnry.Add(New ShipItnry With {.PrtOfCallCdd = JText(Port), .ShipItnrySeq = (Itnry.Count + 1).ToString})
        Next
        ' A total of 0 lines, or an empty box, is left out through JNum; expected arrival is the
        ' only value here written with the universal date-time format.
        Filing.Master.VoyageDtls = New VoyageDtls With {
            .VoyageNo = JText(txtVoyageNo.Text), .BriefCrgoDesc = JText(txtCargoDesc.Text), .TotalNmbrOfLines = JNum(txtTotalNoLines.Text),
            .ExptdDtAndTimeOfArvl = Format(dtpExpArrDate.Value, FormatStrings.DateUniversal), .ShipItnry = Itnry.ToArray}

        Dim Cargo As New List(Of MastrCnsgmtDec)
        ' One consignment per cargo line stored for this voyage, in the order GetCargoDetails
        ' returns them.
        For Each dr As DataRow In GetCargoDetails(SelIgmID).Rows
            Cargo.Add(New MastrCnsgmtDec With {
                .McRef = New McRef With {.LineNo = chkNull0(dr("LineNo")), .MstrBlNo = JText(dr("BLNo")), .MstrBlDt = DateStr(dr("BLDate"))},
                .LocCstm = New MastrCnsgmtDecLocCstm With {.DestPrt = JText(dr("PortDest")), .NatrOfCrgo = JText(dr("NatureOfCargo")),
                    .ItemTyp = JText(dr("ItemType")), .CrgoMvmt = JText(dr("CargoMove"))},
                .TrnsprtDoc = New MastrCnsgmtDecTrnsprtDoc With {.PrtOfAcptCdd = JText(dr("PortLoad")), .CnsgnesName = JText(dr("ImporterName")),
                    .CnsgneStreetAddress = JText(dr("ImporterAddress")), .NameOfAnyOtherNotfdParty = JText(dr("NameOfParty")),
                    .NotfdPartyStreetAddress = JText(dr("PartyAddress")), .GoodsDescAsPerBl = JText(dr("GoodsDesc"))},
                .TrnsprtDocMsr = New MastrCnsgmtDecTrnsprtDocMsr With {.NmbrOfPkgs = JNum(dr("NumberPack")), .TypsOfPkgs = JText(dr("TypePack")),
                    .GrossWeight = JNum(dr("GrossWeight")), .UnitOfWeight = JText(dr("UnitOfWeight")), .GrossVolume = JNum(dr("GrossVolume")),
                    .UnitOfVolume = JText(dr("UnitVolume")), .MarksNoOnPkgs = JText(dr("MarksNum"))}})
        Next
        ' With no cargo lines the array stays unset rather than empty, like any other empty value.
        If Cargo.Count > 0 Then Filing.Master.MastrCnsgmtDec = Cargo.ToArray
        ' The file is signed after it is written; until then the signature fields are empty.
        Filing.DigSign = New DigSign With {.StartSignature = "", .StartCertificate = "", .SignerVersion = ""}
        Return Filing
    End Function

    ''' <summary>
    ''' The trimmed text, or Nothing when empty, so the field is left out of the filing.
    ''' </summary>
    Private Function JText(ByVal Value As Object) As String
        ' Takes both text boxes and DataRow values, so a null column and blank text both end up as
        ' Nothing.
        Dim s As String = chkNull(Value).Trim
        Return If(s = "", Nothing, s)
    End Function

    Private Function JNum(ByVal Value As Object) As Double?
        ' Text goes through Val, so "12.5 kg" gives 12.5 and "" gives 0; other values, such as
        ' database columns, go through chkNull00.
        Dim d As Double = If(TypeOf Value Is String, Val(Value), chkNull00(Value))
        ' Zero becomes Nothing, so a real zero quantity is left out just like an empty one.
        Return If(d = 0, CType(Nothing, Double?), d)
    End Function

    Private Function DateStr(ByVal Value As Object) As String
        ' A null date gives Nothing; any other value keeps only its date part, in ISO form.
        Return If(IsDBNull(Value), Nothing, Format(CDate(Value), FormatStrings.DateOnlyISO))
    End Function
#End Region

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
