Imports System.Data.SqlClient
Imports DranoRix.MTMAN.MTFunctions
Imports DranoRix.MTMAN.MTListFunctions
Imports DranoRix.MTMAN

''' <summary>
''' The voyages (IGMs) of the user's agent ports: add or modify one, write its IGM flat file, print
''' Form 3 or the IGM check list, export the list to Excel.
''' </summary>
Public Class frmigmMaster
    ''' <summary>
    ''' In Modify mode, a grid selection refills the fields, and GetIgmMaster keeps the selected
    ''' voyage's id. In Add mode, the fields are left for a new voyage.
    ''' </summary>
    Private FormMode As String = emConstants.ModeAdd

    ' The voyage list; the agent ports are added as parameters, the user's ones only.
    Private Const VoyageListSQL As String = "SELECT IgmID, AgentPortID, ShortAgentPortName, IceGateID, JobNo, JobDate, IGMNo, IGMDate, CustCode, " &
        "COALESCE(IMOVesselCode, '') AS IMOVesselCode, VesselCode, VesselFlag, COALESCE(VesselName, '') AS VesselName, " &
        "COALESCE(VoyageNo, '') AS VoyageNo, ShipLineCode, ShipAgentCode, PortOfArrival, PortOfOrigin, MasterName, VesselMasterNationality, " &
        "LastPortCalled, PortCalledSNo12, PortCalledSNo13, intMultiVoyage, intigm_Ready, VesselType, strVesselType, TotalNoLines, CargoDesc, " &
        "ExpArrDate, LightHouseDues, SBCargo, ShipStoreDecl, CrewListDecl, PassengerList, CrewEffectDecl, MaritimeDecl, CargoDecl, " &
        "TerminalOCode, IGM_Sent_Time, IGM_AckRecdTime FROM IgmMaster "

    ' The cargo lines of the flat file, in line order.
    Private Const CargoLinesSQL As String = "SELECT * FROM CargoDetails WHERE IgmID = @IgmID ORDER BY [LineNo], SubLineNo"

    ''' <summary>
    ''' FormMode is set before MyBase.Show so that the SetMode call at the end of Load uses it.
    ''' </summary>
    Public Overloads Sub Show(ByVal owner As IWin32Window, ByVal Mode As String)
        FormMode = Mode
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' The agent port combo is filled before LoadVoyages because LoadVoyages builds its port list
    ''' from the combo's items. SetMode runs last so that Modify mode finds a selected row.
    ''' </summary>
    Private Sub frmigmMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            UpdateCaption(Me)
            dtpJobDate.Format = DateTimePickerFormat.Custom
            dtpJobDate.CustomFormat = "dd/MM/yyyy"
            dtpIGMDate.Format = DateTimePickerFormat.Custom
            dtpIGMDate.CustomFormat = "dd/MM/yyyy"
            dtpExpArrDate.Format = DateTimePickerFormat.Custom
            dtpExpArrDate.CustomFormat = "dd/MM/yyyy HH:mm"

            UpdateVesselTypeList(cboVesselType, "")
            For Each cbo As ComboBox In YesNoLists()
                ' Each yes/no declaration combo starts on "No".
                UpdateYesNoList(cbo, "No")
            Next
            UpdatePortListAutoComplete(txtPortOfArrival, emConstants.PortListIndia)
            UpdatePortListAutoCompleteMulti(New List(Of TextBox) From {txtPortOfOrigin, txtLastPortCalled, txtPortCalledSNo12, txtPortCalledSNo13}, emConstants.PortListWorld)
            ' pbGenerateTestIGM is also set directly here. Setting Checked raises CheckedChanged
            ' only when the value changes, so a stored False on an unchecked box would not update
            ' the flag.
            chkTestIGM.Checked = My.Settings.GenTestIGM
            pbGenerateTestIGM = chkTestIGM.Checked

            ' LoadVoyages skips items whose ID is 0, so an entry such as "-ALL-" adds no agent
            ' port to the query.
            UpdateBranchList(cboAgentPort, "-ALL-")
            LoadVoyages()
            ' Selecting the user's default port raises cboAgentPort_SelectedIndexChanged, which
            ' filters the loaded grid to that port.
            If PbUserData.DefaultAgentPortID <> 0 Then SetSelIDCboListItem(cboAgentPort, PbUserData.DefaultAgentPortID)
            SetMode(FormMode)
        Catch ex As Exception
            ShowErrMessage(ex.Message, "Error: DranoRix® 2.21")
        End Try
    End Sub

    ''' <summary>
    ''' Load and FillFields share this one list of the seven yes/no combos.
    ''' </summary>
    Private Function YesNoLists() As ComboBox()
        Return {cboSBCargo, cboShipStoreDecl, cboCrewListDecl, cboPassengerList, cboCrewEffectDecl, cboMaritimeDecl, cboCargoDecl}
    End Function

#Region "List"
    ''' <summary>
    ''' Loads the voyages of every agent port in the combo; the combo and the search box then filter
    ''' the grid.
    ''' </summary>
    Private Function LoadVoyages() As Boolean
        Dim ds As New DataSet
        ' The list starts with 0 so the IN clause is never empty. With nonzero items 3 and 7, the
        ' command ends "WHERE AgentPortID IN (0, @p3, @p7) ORDER BY IgmID DESC".
        Dim ports As String = "0"
        Try
            Using da As New SqlDataAdapter(VoyageListSQL, PbConnectionString)
                For Each item As ListItem In cboAgentPort.Items
                    If item.ID <> 0 Then
                        ports &= ", @p" & item.ID
                        da.SelectCommand.Parameters.AddWithValue("@p" & item.ID, item.ID)
                    End If
                Next
                ' This append relies on VoyageListSQL ending with a space after "FROM IgmMaster".
                da.SelectCommand.CommandText &= "WHERE AgentPortID IN (" & ports & ") ORDER BY IgmID DESC"
                da.Fill(ds)
            End Using
            ' Back to the first column before its columns are rebuilt: Mono's grid keeps its first scrolled
            ' column across the rebuild, and painting it then throws and freezes the window.
            If dgvVoyage.Rows.Count > 0 Then dgvVoyage.CurrentCell = dgvVoyage.Rows(0).Cells(0)
            SetGridStyleVoyageList(dgvVoyage, ds)
            ' The grid is bound through DefaultView, so FilterVoyages can narrow the rows shown
            ' without another query.
            dgvVoyage.DataSource = ds.Tables(0).DefaultView
            Return FilterVoyages()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
            Return False
        End Try
    End Function

    Private Function FilterVoyages() As Boolean
        ' This can run before LoadVoyages has bound the grid, such as when the agent port combo
        ' changes during Load. In that case there is nothing to filter.
        If dgvVoyage.DataSource Is Nothing Then Return False
        ' The chosen agent port is kept in PbUserData as well as being used for the filter.
        PbUserData.SelAgentPortID = GetCboSelID(cboAgentPort)
        ' The search text is matched against the column chosen by the option buttons, within the
        ' chosen agent port.
        Return GetTxtSearchDGV(dgvVoyage, optVesselName, optVoyageNo, txtSearch, "VesselName", "VoyageNo", "IMOVesselCode", PbUserData.SelAgentPortID)
    End Function

    Private Sub cboAgentPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAgentPort.SelectedIndexChanged
        FilterVoyages()
    End Sub

    Private Sub Search_Changed(sender As Object, e As EventArgs) Handles txtSearch.TextChanged, optVesselName.CheckedChanged, optVoyageNo.CheckedChanged, optIMOCode.CheckedChanged
        FilterVoyages()
    End Sub

    ''' <summary>
    ''' The result is Nothing when the grid has no current row, for example when the filter has
    ''' hidden every voyage.
    ''' </summary>
    Private Function SelectedVoyage() As DataRowView
        If dgvVoyage.CurrentRow Is Nothing Then Return Nothing
        Return CType(dgvVoyage.CurrentRow.DataBoundItem, DataRowView)
    End Function

    ''' <summary>
    ''' Every selection change updates the shared SelIGMID that the cargo form reads. In Modify mode
    ''' it also refills the fields, which discards unsaved edits, and no row clears them.
    ''' </summary>
    Private Sub dgvVoyage_SelectionChanged(sender As Object, e As EventArgs) Handles dgvVoyage.SelectionChanged
        Dim row As DataRowView = SelectedVoyage()
        PbUserData.SelIGMID = If(row Is Nothing, 0, chkNull0(row("igmID")))
        If FormMode = emConstants.ModeModify Then FillFields(row)
    End Sub
#End Region

#Region "Fields"
    ''' <summary>
    ''' Add starts with empty fields; Modify shows the voyage chosen in the list.
    ''' </summary>
    Private Sub SetMode(ByVal Mode As String)
        ' The mode is written into the group caption, for example "Voyage Details [Modify]".
        FormMode = Mode
        grpVoyage.Text = "Voyage Details [" & Mode & "]"
        If Mode = emConstants.ModeModify Then
            FillFields(SelectedVoyage())
        Else
            FillFields(Nothing)
        End If
    End Sub

    Private Sub FillFields(ByVal row As DataRowView)
        If row Is Nothing Then
            ' Only text boxes placed directly in grpVoyage are emptied.
            For Each ctl As Control In grpVoyage.Controls
                If TypeOf ctl Is TextBox Then ctl.Text = ""
            Next
            dtpJobDate.Value = Date.Today
            dtpIGMDate.Value = Date.Today
            ' The expected arrival keeps the current time as well as the date, since its picker
            ' shows hours and minutes.
            dtpExpArrDate.Value = Date.Now
            cboVesselType.SelectedIndex = 0
            For Each cbo As ComboBox In YesNoLists()
                ' Index 1 is used for every yes/no combo, and index 0 for the vessel type.
                cbo.SelectedIndex = 1
            Next
            chkMultiVoyage.Checked = False
            Exit Sub
        End If
        txtJobNo.Text = chkNull0(row("JobNo"))
        dtpJobDate.Value = ClsData.ChkDate(row("JobDate"))
        txtCustCode.Text = chkNull(row("custCode"))
        txtIGMNo.Text = chkNull0(row("IGMNo"))
        dtpIGMDate.Value = ClsData.ChkDate(row("IGMDate"))
        txtIMOVesselCode.Text = chkNull(row("IMOVesselCode"))
        txtVesselCode.Text = chkNull(row("VesselCode"))
        txtVoyageNo.Text = chkNull(row("VoyageNo"))
        txtShipLineCode.Text = chkNull(row("ShipLineCode"))
        txtShipAgentCode.Text = chkNull(row("ShipAgentCode"))
        txtMasterName.Text = chkNull(row("MasterName"))
        txtPortOfArrival.Text = chkNull(row("PortOfArrival"))
        txtPortOfOrigin.Text = chkNull(row("PortOfOrigin"))
        txtLastPortCalled.Text = chkNull(row("LastPortCalled"))
        txtPortCalledSNo12.Text = chkNull(row("PortCalledSNo12"))
        txtPortCalledSNo13.Text = chkNull(row("PortCalledSNo13"))
        SetSelIDCboListString(cboVesselType, chkNull(row("VesselType")))
        txtTotalNoLines.Text = chkNull0(row("TotalNoLines"))
        txtCargoDesc.Text = chkNull(row("CargoDesc"))
        dtpExpArrDate.Value = ClsData.ChkDate(row("ExpArrDate"))
        txtLightHouseDues.Text = chkNull0(row("LightHouseDues"))
        SetSelIDCboListString(cboSBCargo, chkNull(row("SBCargo")))
        SetSelIDCboListString(cboShipStoreDecl, chkNull(row("ShipStoreDecl")))
        SetSelIDCboListString(cboCrewListDecl, chkNull(row("CrewListDecl")))
        SetSelIDCboListString(cboPassengerList, chkNull(row("PassengerList")))
        SetSelIDCboListString(cboCrewEffectDecl, chkNull(row("CrewEffectDecl")))
        SetSelIDCboListString(cboMaritimeDecl, chkNull(row("MaritimeDecl")))
        SetSelIDCboListString(cboCargoDecl, chkNull(row("CargoDecl")))
        txtTerminalOCode.Text = chkNull(row("TerminalOCode"))
        txtIceGateID.Text = chkNull(row("IcegateID"))
        ' Any nonzero intMultiVoyage shows as checked.
        chkMultiVoyage.Checked = chkNull0(row("intMultiVoyage")) <> 0
    End Sub

    ''' <summary>
    ''' The voyage as the fields hold it; in Modify mode it keeps the id, agent port and IGM state
    ''' of the voyage chosen in the list.
    ''' </summary>
    Private Function GetIgmMaster() As IgmMaster
        ' In Add mode, IgmID and IGM_Ready keep the defaults of a new IgmMaster, and the agent
        ' port comes from the combo.
        Dim igm As New IgmMaster
        Dim row As DataRowView = SelectedVoyage()
        If FormMode = emConstants.ModeModify AndAlso row IsNot Nothing Then
            igm.IgmID = chkNull0(row("igmID"))
            igm.AgentPortID = chkNull0(row("AgentPortID"))
            igm.IGM_Ready = chkNull0(row("intigm_Ready"))
        Else
            igm.AgentPortID = GetCboSelID(cboAgentPort)
        End If
        ' Val takes leading digits and returns 0 for text without any. "12A" gives 12 and "" gives
        ' 0, and the same holds for the total lines and light house dues.
        igm.JobNo = Val(txtJobNo.Text)
        igm.JobDate = dtpJobDate.Value
        igm.CustCode = txtCustCode.Text.Trim
        ' The IGM number is kept as text here; cmdSave turns it into a number with Val.
        igm.IGMNo = txtIGMNo.Text.Trim
        igm.IGMDate = dtpIGMDate.Value
        igm.IMOVesselCode = txtIMOVesselCode.Text.Trim
        igm.VesselCode = txtVesselCode.Text.Trim
        igm.VoyageNo = txtVoyageNo.Text.Trim
        igm.ShipLineCode = txtShipLineCode.Text.Trim
        igm.ShipAgentCode = txtShipAgentCode.Text.Trim
        igm.MasterName = txtMasterName.Text.Trim
        igm.PortOfArrival = txtPortOfArrival.Text.Trim
        igm.PortofOrigin = txtPortOfOrigin.Text.Trim
        igm.LastPortCalled = txtLastPortCalled.Text.Trim
        igm.PortCalledSNo12 = txtPortCalledSNo12.Text.Trim
        igm.PortCalledSNo13 = txtPortCalledSNo13.Text.Trim
        igm.VesselType = GetCboSelStr(cboVesselType)
        igm.TotalNoLines = Val(txtTotalNoLines.Text)
        igm.CargoDesc = txtCargoDesc.Text.Trim
        igm.ExpArrDate = dtpExpArrDate.Value
        igm.LightHouseDues = Val(txtLightHouseDues.Text)
        igm.SBCargo = GetCboSelStr(cboSBCargo)
        igm.ShipStoreDecl = GetCboSelStr(cboShipStoreDecl)
        igm.CrewListDecl = GetCboSelStr(cboCrewListDecl)
        igm.PassengerList = GetCboSelStr(cboPassengerList)
        igm.CrewEffectDecl = GetCboSelStr(cboCrewEffectDecl)
        igm.MaritimeDecl = GetCboSelStr(cboMaritimeDecl)
        igm.CargoDecl = GetCboSelStr(cboCargoDecl)
        igm.TerminalOCode = txtTerminalOCode.Text.Trim
        igm.IceGateID = txtIceGateID.Text.Trim
        igm.MultiVoyage = If(chkMultiVoyage.Checked, 1, 0)
        Return igm
    End Function

    Private Sub cmdNew_Click(sender As Object, e As EventArgs) Handles cmdNew.Click
        SetMode(emConstants.ModeAdd)
    End Sub

    Private Sub cmdModify_Click(sender As Object, e As EventArgs) Handles cmdModify.Click
        SetMode(emConstants.ModeModify)
    End Sub

    ''' <summary>
    ''' The port pickers: the text box beside the button takes the port chosen in frmSelect.
    ''' </summary>
    Private Sub cmdPort_Click(sender As Object, e As EventArgs) Handles cmdPortOfArrival.Click, cmdPortOfOrigin.Click,
            cmdLastPortCalled.Click, cmdPortCalledSNo12.Click, cmdPortCalledSNo13.Click
        ' The box is found by name: the button's name without its first three letters, prefixed
        ' with "txt". cmdPortOfOrigin gives txtPortOfOrigin, so each button and box must keep
        ' matching names directly inside grpVoyage.
        Dim txt As TextBox = grpVoyage.Controls("txt" & CType(sender, Button).Name.Substring(3))
        ' Only the port of arrival picks from the India list; the other four pick from the world
        ' list.
        ShowSelectForm(If(txt Is txtPortOfArrival, emConstants.PortListIndia, emConstants.PortListWorld))
        If pbSelectedValue <> "" Then txt.Text = pbSelectedValue
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            Dim igm As IgmMaster = GetIgmMaster()
            ' A new voyage saved while the combo shows an entry with ID 0 stops here, because the
            ' voyage needs one agent port.
            If igm.AgentPortID = 0 Then
                MsgBox("Select the Agent Port of the voyage.", MsgBoxStyle.Exclamation, "Info: DranoRix® 2.21")
                Exit Sub
            End If
            ' Dates go out as yyyy-MM-dd text, and the expected arrival adds HH:mm.
            Dim ret As String = ModDAL01.SaveVoyageDetails(igm.IgmID, igm.AgentPortID, igm.JobNo, Format(igm.JobDate, "yyyy-MM-dd"),
                igm.CustCode, Val(igm.IGMNo), Format(igm.IGMDate, "yyyy-MM-dd"), igm.IMOVesselCode, igm.VesselCode, igm.VoyageNo,
                igm.ShipLineCode, igm.ShipAgentCode, igm.MasterName, igm.PortOfArrival, igm.PortofOrigin, igm.LastPortCalled,
                igm.PortCalledSNo12, igm.PortCalledSNo13, igm.VesselType, igm.TotalNoLines, igm.CargoDesc,
                Format(igm.ExpArrDate, "yyyy-MM-dd HH:mm"), igm.LightHouseDues, igm.SBCargo, igm.ShipStoreDecl, igm.CrewListDecl,
                igm.PassengerList, igm.CrewEffectDecl, igm.MaritimeDecl, igm.CargoDecl, igm.TerminalOCode, igm.IceGateID,
                igm.MultiVoyage, igm.IGM_Ready)
            ' The return is read as status, a "|", then the voyage id, for example "text|42". A
            ' missing or zero id, or a status starting with ERR, is treated as not saved, and the
            ' status part is shown.
            Dim status() As String = ret.Split("|"c)
            If status.Length < 2 OrElse Val(status(1)) = 0 OrElse status(0).StartsWith("ERR") Then
                MsgBox("Voyage not saved: " & status(0), MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
                Exit Sub
            End If
            ' After the reload, the saved voyage is chosen again by its id. The SelectionChanged
            ' that follows updates SelIGMID.
            LoadVoyages()
            For Each row As DataGridViewRow In dgvVoyage.Rows
                If chkNull0(row.Cells("igmID").Value) = Val(status(1)) Then dgvVoyage.CurrentCell = row.Cells("ShortAgentPortName")
            Next
            ' Modify mode is set even after an Add. The fields then show the stored voyage, and a
            ' further save updates it through the selected row's IgmID.
            SetMode(emConstants.ModeModify)
            MsgBox("Voyage saved.", MsgBoxStyle.Information, "Info: DranoRix® 2.21")
        Catch ex As Exception
            ShowErrMessage(ex.Message, "Error: DranoRix® 2.21")
        End Try
    End Sub
#End Region

#Region "IGM Flat File"
    Private Sub chkTestIGM_CheckedChanged(sender As Object, e As EventArgs) Handles chkTestIGM.CheckedChanged
        ' The choice is kept both in the shared flag the flat file reads and in the user settings
        ' for the next start.
        pbGenerateTestIGM = chkTestIGM.Checked
        My.Settings.GenTestIGM = chkTestIGM.Checked
    End Sub

    ''' <summary>
    ''' Writes the chosen IGM and its cargo lines as an ICES 1.5 flat file: the header names the IGM's
    ''' ICEGATE id as sender, its port of arrival as receiver, and T (test) or P (live).
    ''' </summary>
    Private Sub cmdFlatFile_Click(sender As Object, e As EventArgs) Handles cmdFlatFile.Click
        Try
            Dim igm As DataRowView = SelectedVoyage()
            If igm Is Nothing Then Exit Sub
            dlgSave.Filter = "IGM Flat File (*.igm)|*.igm|All Files (*.*)|*.*"
            If dlgSave.ShowDialog(Me) <> DialogResult.OK Then Exit Sub

            ' The IGM number and date are formatted once and repeated in the VD record and in
            ' every CD record. A null date becomes an empty string.
            Dim IgmNo As String = chkNull0(igm("IGMNo"))
            Dim IgmDate As String = If(IsDBNull(igm("IGMDate")), "", Format(igm("IGMDate"), "ddMMyyyy"))
            Dim CustomHouse As String = chkNull(igm("PortOfArrival"))
            Dim lines As DataTable = GetIgmTable(CargoLinesSQL, chkNull0(igm("igmID")))
            Dim xim As New ClsXim2_5

            ' The header takes the IGM's ICEGATE id, its port of arrival, T or P from the test
            ' flag, the job number, and the current date and time.
            xim.MakeMSH(chkNull(igm("IcegateID")), CustomHouse, If(pbGenerateTestIGM, "T", "P"), "SACHI01", chkNull0(igm("JobNo")),
                        Format(Now, "yyyyMMdd"), Format(Now, "HHmm"))
            xim.MakeMSF(chkNull0(igm("JobNo")))
            ' The port of arrival fills both the custom house and port of arrival places. The
            ' expected arrival is written as ddMMyyyy HH:mm.
            xim.MakeVD("F", CustomHouse, IgmNo, IgmDate, chkNull(igm("IMOVesselCode")), chkNull(igm("VesselCode")),
                       chkNull(igm("VoyageNo")), chkNull(igm("ShipLineCode")), chkNull(igm("ShipAgentCode")), chkNull(igm("MasterName")),
                       CustomHouse, chkNull(igm("LastPortCalled")), chkNull(igm("PortCalledSNo12")), chkNull(igm("PortCalledSNo13")),
                       chkNull(igm("VesselType")), CStr(chkNull0(igm("TotalNoLines"))), chkNull(igm("CargoDesc")),
                       Format(ClsData.ChkDate(igm("ExpArrDate")), "ddMMyyyy HH:mm"), chkNull0(igm("LightHouseDues")),
                       chkNull(igm("SBCargo")), chkNull(igm("ShipStoreDecl")), chkNull(igm("CrewListDecl")), chkNull(igm("PassengerList")),
                       chkNull(igm("CrewEffectDecl")), chkNull(igm("MaritimeDecl")), chkNull(igm("TerminalOCode")))
            For i As Integer = 0 To lines.Rows.Count - 1
                Dim cl As DataRow = lines.Rows(i)
                xim.MakeCD("F", CustomHouse, chkNull(igm("IMOVesselCode")), chkNull(igm("VesselCode")), chkNull(igm("VoyageNo")),
                           IgmNo, IgmDate, chkNull0(cl("LineNo")), chkNull0(cl("SubLineNo")), chkNull(cl("BLNo")),
                           If(IsDBNull(cl("BLDate")), "", Format(cl("BLDate"), "ddMMyyyy")), chkNull(cl("PortLoad")), chkNull(cl("PortDest")),
                           chkNull(cl("HouseBLNo")), If(IsDBNull(cl("HouseBLDate")), "", Format(cl("HouseBLDate"), "ddMMyyyy")),
                           chkNull(cl("ImporterName")), chkNull(cl("ImpAddress1")), chkNull(cl("ImpAddress2")), chkNull(cl("ImpAddress3")),
                           chkNull(cl("NameOfParty")), chkNull(cl("PartyAddress1")), chkNull(cl("PartyAddress2")), chkNull(cl("PartyAddress3")),
                           chkNull(cl("NatureOfCargo")), chkNull(cl("ItemType")), chkNull(cl("CargoMove")), chkNull(cl("PortDischarge")),
                           chkNull0(cl("NumberPack")), chkNull(cl("TypePack")), CStr(chkNull00(cl("GrossWeight"))), chkNull(cl("UnitOfWeight")),
                           CStr(chkNull00(cl("GrossVolume"))), chkNull(cl("UnitVolume")), chkNull(cl("MarksNum")), chkNull(cl("GoodsDesc")),
                           chkNull(cl("UNOCode")), chkNull(cl("IMOCode")), chkNull(cl("TransitBondNo")), chkNull(cl("CarrierCode")),
                           chkNull(cl("MT")), chkNull(cl("MLOCode")))
                ' CreateFlatFile adds the last line itself.
                If i < lines.Rows.Count - 1 Then xim.GenerateCD()
            Next
            ' The dialog's file name is used as given, and the result reports whether the file was
            ' written.
            If xim.CreateFlatFile(dlgSave.FileName) Then
                MsgBox("IGM Flat File created: " & dlgSave.FileName, MsgBoxStyle.Information, "Info: DranoRix® 2.21")
            Else
                MsgBox("IGM Flat File not created: " & dlgSave.FileName, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
            End If
        Catch ex As Exception
            ShowErrMessage(ex.Message, "Error: DranoRix® 2.21")
        End Try
    End Sub
#End Region

#Region "Print and Export"
    ''' <summary>
    ''' Prints the voyage selected in this list, whichever IGM the cargo form chose since.
    ''' </summary>
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdForm3.Click, cmdCheckList.Click
        ' The report kind is taken from the button that was clicked. It is set together with
        ' SelIGMID before FrmForm3 is created and shown.
        Dim igm As DataRowView = SelectedVoyage()
        If igm Is Nothing Then Exit Sub
        PbUserData.SelIGMID = chkNull0(igm("igmID"))
        pbReportFormNames = If(sender Is cmdForm3, ReportFormNames.form3, ReportFormNames.igmchecklist)
        Dim frm As New FrmForm3
        frm.Show()
    End Sub

    Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles cmdExcel.Click
        Try
            dlgSave.Filter = "Excel Workbook (*.xlsx)|*.xlsx"
            If dlgSave.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            ' The voyage grid is written to the workbook chosen in the dialog.
            CodeFunctions.Export2Excel(dgvVoyage, dlgSave.FileName)
            MsgBox("Exported to " & dlgSave.FileName, MsgBoxStyle.Information, "Info: DranoRix® 2.21")
        Catch ex As Exception
            ShowErrMessage(ex.Message, "Error: DranoRix® 2.21")
        End Try
    End Sub
#End Region

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
