Imports System.IO
Imports DranoRix.MTMANJSON

''' <summary>
''' The voyage master for the JSON filing through frmjsonMaster.
''' </summary>
Public Class JsonMasterTests

    ''' <summary>
    ''' Signs in as agent1 before showing the form, so every test that opens the JSON master through
    ''' here runs as that user; Ui.OpenForm then fetches the instance that ShowjsonMasterform
    ''' opened.
    ''' </summary>
    Private Function OpenJson(ByVal Mode As String) As frmjsonMaster
        Db.SignIn("agent1", "agent123")
        ShowjsonMasterform(Mode)
        Return Ui.OpenForm(Of frmjsonMaster)()
    End Function

    ''' <summary>A new voyage in the fields; returns its job number.</summary>
    Private Function FillVoyage(ByVal f As frmjsonMaster, ByVal u As String) As Integer
        ' Pressing New first starts a fresh voyage, so values from an earlier voyage on the same
        ' form do not mix into this one.
        f.cmdNew.PerformClick()
        ' Mod binds tighter than +, so Job = 1000 + (u Mod 1000000); u must be numeric text for
        ' CInt. For example, u = "2500123" gives 500123, and Job = 501123.
        Dim Job As Integer = 1000 + CInt(u) Mod 1000000
        f.txtJobNo.Text = Job.ToString
        ' The manifest number is set equal to the job number, and the filing's MnfstNoRotnNo is
        ' later checked against Job.
        f.txtIGMNo.Text = Job.ToString
        f.txtCustCode.Text = "INNSA1"
        f.txtIceGateID.Text = "AGT" & u
        f.txtVoyageNo.Text = "V" & u
        f.txtIMOVesselCode.Text = "9" & u
        f.txtVesselCode.Text = "CS" & u
        f.txtMasterName.Text = "J SMITH"
        f.txtShipLineCode.Text = "SLC01"
        f.txtShipAgentCode.Text = "SAC01"
        f.txtPortOfArrival.Text = "INNSA1"
        f.txtLastPortCalled.Text = "SGSIN"
        ' This port and txtLastPortCalled make up the itinerary that the first test expects, in
        ' the order LKCMB then SGSIN.
        f.txtPortCalledSNo12.Text = "LKCMB"
        f.txtTotalNoLines.Text = "1"
        f.txtCargoDesc.Text = "GENERAL CARGO"
        f.txtPurposeOfCall.Text = "1"
        f.txtShipType.Text = "50"
        Return Job
    End Function

    ''' <summary>
    ''' Joins every message the click raised with "|". Assert.Contains then matches text inside any
    ''' one of them, while Assert.Equal passes only when exactly one message with that text
    ''' appeared.
    ''' </summary>
    Private Function Click(ByVal b As Button) As String
        Return String.Join("|", Ui.Messages(Sub() b.PerformClick()))
    End Function

    ''' <summary>Clicks the voyage's row in the list, as a user does.</summary>
    Private Sub ShowRow(ByVal f As frmjsonMaster, ByVal VoyageNo As String)
        ' First throws when no row has this voyage number, so a voyage missing from the list fails
        ' the test here.
        Dim r = f.dgvVoyage.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("VoyageNo").Value) = VoyageNo)
        ' OnCellClick is protected on DataGridView, so reflection raises the CellClick event for
        ' column 0 of the found row, as a mouse click would.
        f.dgvVoyage.GetType.GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(f.dgvVoyage, {New DataGridViewCellEventArgs(0, r.Index)})
    End Sub

    <Fact>
    Public Sub SaveVoyage_WriteJson_ReadsBack()
        Ui.Run(Sub()
                   Dim u = Db.Unique()
                   Dim f = OpenJson(emConstants.ModeAdd)
                   Dim Job = FillVoyage(f, u)
                   Assert.Contains("Voyage saved.", Click(f.cmdSave))
                   ' The saved row is found by its unique voyage number, and its IgmID ties the
                   ' cargo line below to this voyage.
                   Dim IgmID = CInt(Db.Scalar("SELECT IgmID FROM IgmMaster WHERE VoyageNo = @p0", "V" & u))
                   Assert.Equal("CS" & u, Db.Scalar("SELECT VesselCode FROM IgmMaster WHERE IgmID = @p0", IgmID))
                   Assert.Contains(f.dgvVoyage.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells("VoyageNo").Value) = "V" & u)
                   ' Adds the single cargo line for this voyage. The filing must later hold
                   ' exactly one master consignment, with bill number "BL" & u and gross weight
                   ' 1200.5.
                   SaveCargoLine(0, IgmID, Job, "2024-01-05", "INNSA1", "9" & u, "CS" & u, "V" & u, Job.ToString, Date.Today, 1, 0,
                                 "BL" & u, "2024-01-02", "SGSIN", "INNSA1", "", "2024-01-02", "0", "IMPORTER ONE", "STREET 1", "", "",
                                 "0", "", "", "", "", "C", "OT", "LC", "INNSA1", 10, "PK", 1200.5D, "KGS", 1.5D, "CBM", "MARKS",
                                 "GOODS " & u, "", "", "", "", "S", "", 0, 0)

                   ' The button follows the JSON setting, which is kept in My.Settings.
                   f.chkGenJSON.Checked = False
                   ' With the JSON option off, the write button is disabled.
                   Assert.False(f.cmdWriteJson.Enabled)
                   f.chkGenJSON.Checked = True
                   ' Ticking the box turns on pbGenerateJsonFile, the GenJSONIGM setting and the
                   ' write button together; And evaluates all three, so any one still off fails
                   ' the assert.
                   Assert.True(pbGenerateJsonFile And Global.DranoRix.My.MySettings.Default.GenJSONIGM And f.cmdWriteJson.Enabled)

                   ' The file name carries the unique value, so each run writes and deletes its
                   ' own temporary file.
                   Dim FileName = Path.Combine(Path.GetTempPath(), "igm" & u & ".json")
                   f.txtJsonFile.Text = FileName
                   ' With message type index 0, the header is expected to report the event "SAM".
                   f.cboMessageType.SelectedIndex = 0
                   Assert.Contains("JSON file written", Click(f.cmdWriteJson))
                   ' Parses the written file back into the filing object, so each assert below
                   ' checks a field exactly as it was serialised.
                   Dim filing = Prinonex23.FromJson(File.ReadAllText(FileName))
                   Assert.Equal("SAM", filing.HeaderField.ReportingEvent)
                   Assert.Equal("AGT" & u, filing.HeaderField.SenderId)
                   Assert.Equal("INNSA1", filing.Master.DecRef.PrtofRptng)
                   ' The manifest number comes back as a Double, so Job is converted before
                   ' comparing.
                   Assert.Equal(CDbl(Job), filing.Master.DecRef.MnfstNoRotnNo)
                   Assert.Equal("FI", filing.Master.DecRef.VesselTypMvmt)
                   Assert.Equal("J SMITH", filing.Master.AuthPrsn.MasterName)
                   Assert.Equal("9" & u, filing.Master.VesselDtls.TrnsprtMeansId)
                   Assert.Equal("50", filing.Master.VesselDtls.ShipTyp)
                   Assert.Equal("V" & u, filing.Master.VoyageDtls.VoyageNo)
                   Assert.Equal({"LKCMB", "SGSIN"}, filing.Master.VoyageDtls.ShipItnry.Select(Function(p) p.PrtOfCallCdd))
                   Dim Line = Assert.Single(filing.Master.MastrCnsgmtDec)
                   Assert.Equal("BL" & u, Line.McRef.MstrBlNo)
                   Assert.Equal(1200.5, Line.TrnsprtDocMsr.GrossWeight)
                   File.Delete(FileName)
               End Sub)
    End Sub

    <Fact>
    Public Sub NoAgentPortOrAValueOutsideItsConverter_IsRefused()
        Ui.Run(Sub()
                   Dim u = Db.Unique()
                   Dim f = OpenJson(emConstants.ModeAdd)
                   ' Ticking JSON generation before anything is saved shows that the write check
                   ' does not depend on the option.
                   f.chkGenJSON.Checked = True
                   Dim FileName = Path.Combine(Path.GetTempPath(), "igm" & u & ".json")
                   f.txtJsonFile.Text = FileName
                   FillVoyage(f, u)
                   ' Filled fields alone are not enough: writing before the voyage is saved or
                   ' selected is refused.
                   Assert.Contains("Save or select a voyage first.", Click(f.cmdWriteJson))
                   ' Keeps the port the form chose so it can be restored; index 0 is the choice
                   ' the save refuses as no agent port.
                   Dim Port = f.cboAgentPort.SelectedIndex
                   f.cboAgentPort.SelectedIndex = 0
                   Assert.Equal("Select the Agent Port of the voyage.", Click(f.cmdSave))
                   ' The refused save must leave no IgmMaster row for this voyage.
                   Assert.Equal(0L, CLng(Db.Scalar("SELECT count(*) FROM IgmMaster WHERE VoyageNo = @p0", "V" & u)))
                   f.cboAgentPort.SelectedIndex = Port
                   ' Restoring the earlier port makes the same fields save.
                   Assert.Contains("Voyage saved.", Click(f.cmdSave))

                   ' The vessel code allows 1 to 25 characters.
                   f.txtIMOVesselCode.Text = New String("9"c, 26)
                   ' 26 characters is one over the allowed 25. The field is changed without a new
                   ' save, so the failure comes from the text on the form, and no file may be left
                   ' behind.
                   Assert.Contains("JSON file not written: Cannot marshal type string", Click(f.cmdWriteJson))
                   Assert.False(File.Exists(FileName))

                   ' The manifest number must be given.
                   f.txtIMOVesselCode.Text = "9" & u
                   ' The vessel code is put back first so that only the emptied manifest number
                   ' can cause this refusal.
                   f.txtIGMNo.Text = ""
                   Assert.Contains("JSON file not written", Click(f.cmdWriteJson))
                   Assert.False(File.Exists(FileName))
               End Sub)
    End Sub

    <Fact>
    Public Sub VoyageWithoutIgmDate_FilesNoDateOfTheVoyageShownBefore()
        Ui.Run(Sub()
                   ' Other is u + 1, a second distinct voyage saved on the same form.
                   Dim u = Db.Unique(), Other = CStr(CInt(u) + 1)
                   Dim f = OpenJson(emConstants.ModeAdd)
                   FillVoyage(f, u)
                   Assert.Contains("Voyage saved.", Click(f.cmdSave))
                   FillVoyage(f, Other)
                   Assert.Contains("Voyage saved.", Click(f.cmdSave))
                   ' This form saves no IGM number or date; the IGM master gave the first voyage its date.
                   Db.Table("UPDATE IgmMaster SET IGMDate = @p1 WHERE VoyageNo = @p0", "V" & u, #3/3/2025#)
                   ' Reloading the list brings the changed date into the grid before the rows are
                   ' clicked.
                   f.cmdLoad.PerformClick()

                   ' Showing the dated voyage first and then the undated one checks that its date
                   ' is not carried over to the next voyage shown.
                   ShowRow(f, "V" & u)
                   ShowRow(f, "V" & Other)
                   ' A manifest number is typed in by hand, because the form saves none for the
                   ' voyage.
                   f.txtIGMNo.Text = "777"
                   Dim FileName = Path.Combine(Path.GetTempPath(), "igm" & Other & ".json")
                   f.txtJsonFile.Text = FileName
                   f.chkGenJSON.Checked = True
                   f.cboMessageType.SelectedIndex = 0
                   Assert.Contains("JSON file written", Click(f.cmdWriteJson))
                   ' With no date of its own, the filing's manifest date is today, written as
                   ' year, month and day in yyyyMMdd.
                   Assert.Equal(Format(Date.Today, "yyyyMMdd"), Prinonex23.FromJson(File.ReadAllText(FileName)).Master.DecRef.MnfstDtRotnDt)
                   File.Delete(FileName)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModeDecidesTheStartingFields_FlagsReadAsTheIgmMasterSavesThem()
        Ui.Run(Sub()
                   Dim u = Db.Unique()
                   Dim f = OpenJson(emConstants.ModeAdd)
                   FillVoyage(f, u)
                   Assert.Contains("Voyage saved.", Click(f.cmdSave))
                   ' Closed before the IGM master is opened, so the later OpenJson calls create
                   ' new instances.
                   f.Close()

                   ' The IGM master keeps the declaration flags as Yes / No.
                   ShowIgmMasterform(emConstants.ModeModify)
                   Dim Igm = Ui.OpenForm(Of frmigmMaster)()
                   ' Setting CurrentCell selects the saved voyage in the IGM master's grid before
                   ' its flags change.
                   Igm.dgvVoyage.CurrentCell = Igm.dgvVoyage.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("VoyageNo").Value) = "V" & u).Cells("VoyageNo")
                   ' Index 0 here is the choice that this form later reads as SB cargo ticked and
                   ' that the database stores as "Yes".
                   Igm.cboSBCargo.SelectedIndex = 0
                   Assert.Contains("Voyage saved.", Click(Igm.cmdSave))
                   Igm.Close()

                   ' Opened in Modify mode, the fields start from the grid's current row; the
                   ' asserts below compare them with that row.
                   f = OpenJson(emConstants.ModeModify)
                   Dim Row = f.dgvVoyage.CurrentRow
                   Assert.NotEqual("", f.txtVoyageNo.Text)
                   Assert.Equal(CStr(Row.Cells("VoyageNo").Value), f.txtVoyageNo.Text)
                   Assert.Equal(CStr(Row.Cells("VesselCode").Value), f.txtVesselCode.Text)
                   ' Selecting the voyage loads its Yes/No flags into the two checkboxes.
                   ShowRow(f, "V" & u)
                   Assert.True(f.chkSBCargo.Checked)
                   Assert.False(f.chkShipStoreDecl.Checked)
                   ' Saving from this form writes the flags back as "Yes" and "No", the same text
                   ' the IGM master uses.
                   Assert.Contains("Voyage saved.", Click(f.cmdSave))
                   Assert.Equal("Yes", Db.Scalar("SELECT SBCargo FROM IgmMaster WHERE VoyageNo = @p0", "V" & u))
                   Assert.Equal("No", Db.Scalar("SELECT ShipStoreDecl FROM IgmMaster WHERE VoyageNo = @p0", "V" & u))
                   f.Close()

                   ' Add mode lists existing voyages but leaves the fields empty.
                   f = OpenJson(emConstants.ModeAdd)
                   Assert.True(f.dgvVoyage.Rows.Count > 0)
                   Assert.Equal("", f.txtVoyageNo.Text)
               End Sub)
    End Sub
End Class
