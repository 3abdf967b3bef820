Imports System.IO
Imports System.IO.Compression
Imports System.Xml.Linq

''' <summary>
''' The IGM master, the IGM flat file, Form 3 and the IGM check list, and Export to Excel.
''' </summary>
Public Class IgmMasterTests
    ''' <summary>
    ''' Chr(29) is the ASCII group separator, which divides the fields of each flat-file record.
    ''' </summary>
    Private ReadOnly GS As String = Chr(29)

    Private Function Open(ByVal Mode As String) As frmigmMaster
        ShowIgmMasterform(Mode)
        Return Ui.OpenForm(Of frmigmMaster)()
    End Function

    Private Function AgentPorts() As List(Of Integer)
        Return Db.Table("SELECT AgentPortID FROM LstAgentPort ORDER BY AgentPortID").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
    End Function

    Private Sub ChoosePort(ByVal f As frmigmMaster, ByVal AgentPortID As Integer)
        ' Choosing the port changes which voyages the grid lists, and the pump lets that finish.
        SetSelIDCboListItem(f.cboAgentPort, AgentPortID)
        Ui.Pump()
    End Sub

    Private Sub Fill(ByVal f As frmigmMaster, ByVal u As String)
        ' The job and IGM numbers are the last six digits of u; for example, u = "23456789" gives
        ' 456789. The flat-file test expects this number in every record.
        f.txtJobNo.Text = CInt(u) Mod 1000000
        f.dtpJobDate.Value = #1/10/2026#
        f.txtCustCode.Text = "CUST" & u
        f.txtIGMNo.Text = CInt(u) Mod 1000000
        f.dtpIGMDate.Value = #1/15/2026#
        f.txtIMOVesselCode.Text = "IMO" & u
        f.txtVesselCode.Text = "CS" & u
        f.txtVoyageNo.Text = "V" & u
        f.txtShipLineCode.Text = "SL" & u
        f.txtShipAgentCode.Text = "AG" & u
        f.txtMasterName.Text = "MASTER " & u
        f.txtPortOfArrival.Text = "INMAA1"
        f.txtPortOfOrigin.Text = "SGSIN"
        f.txtLastPortCalled.Text = "LKCMB"
        f.txtPortCalledSNo12.Text = "AEJEA"
        f.txtPortCalledSNo13.Text = "NLRTM"
        f.txtTotalNoLines.Text = "2"
        f.txtCargoDesc.Text = "GENERAL"
        ' The expected arrival carries a time because the flat file writes it with hours and
        ' minutes.
        f.dtpExpArrDate.Value = #1/20/2026 10:30:00 AM#
        f.txtLightHouseDues.Text = "1500"
        f.cboSBCargo.SelectedIndex = 0
        f.txtTerminalOCode.Text = "TERM" & u
        f.txtIceGateID.Text = "ICE" & u
    End Sub

    Private Function Save(ByVal f As frmigmMaster) As String
        Return String.Join("|", Ui.Messages(Sub() f.cmdSave.PerformClick()))
    End Function

    ''' <summary>A voyage added through the form under the first agent port, with two cargo lines.</summary>
    Private Function AddVoyage(ByVal f As frmigmMaster, ByVal u As String) As Integer
        ' New clears the form for a voyage added under the first agent port.
        ChoosePort(f, AgentPorts()(0))
        f.cmdNew.PerformClick()
        Fill(f, u)
        Assert.Contains("Voyage saved.", Save(f))
        ' The voyage number "V" & u finds the IgmID the form just saved, which both cargo lines
        ' point to.
        Dim igm As Integer = Db.Scalar("SELECT IgmID FROM IgmMaster WHERE VoyageNo = @p0", "V" & u)
        For Each line In {1, 2}
            ' Cargo lines are written through the data layer rather than a form, and each call
            ' must return "LOGINSUCCESS".
            Assert.Equal("LOGINSUCCESS", ModDAL01.SaveCargoLine(0, igm, CInt(u) Mod 1000000, "2026-01-10", "CUST" & u, "IMO" & u, "CS" & u, "V" & u,
                CInt(u) Mod 1000000, #1/15/2026#, line, 0, "BL" & line & u, "2026-01-05", "SGSIN", "INMAA1", "", "2026-01-05", "0", "IMPORTER " & line,
                "ADDR1", "ADDR2", "ADDR3", "0", "PARTY " & line, "P1", "P2", "P3", "C", "OT", "LC", "INMAA1", 10 * line, "PKG", 1200.5D, "KGS",
                1.5D, "CBM", "MARKS", "GOODS " & line, "", "", "", "", "T", "", 1, 2))
        Next
        Return igm
    End Function

    Private Function GridVoyages(ByVal f As frmigmMaster) As List(Of String)
        Return f.dgvVoyage.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("VoyageNo").Value)).ToList()
    End Function

    Private Sub Choose(ByVal f As frmigmMaster, ByVal VoyageNo As String)
        ' First throws if the voyage is not listed under the current port and search.
        Dim row = f.dgvVoyage.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("VoyageNo").Value) = VoyageNo)
        ' Making a cell current selects the voyage, and the form fills from that row, as the
        ' modify check shows.
        f.dgvVoyage.CurrentCell = row.Cells("VoyageNo")
    End Sub

    ''' <summary>Clicks the button and answers its save dialog with the file given.</summary>
    Private Function SaveAs(ByVal f As frmigmMaster, ByVal button As Button, ByVal file As String) As String
        ' The file name is set before the click so the dialog opens on it; the timer then presses
        ' the dialog's Save button.
        f.dlgSave.FileName = file
        Dim accept As New Timer With {.Interval = 100}
        AddHandler accept.Tick, Sub()
                                    ' The dialog is found by its type name and its button by the
                                    ' text "Save", so this depends on internals of the Windows
                                    ' Forms implementation in use.
                                    For Each dlg In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "DialogForm").ToList()
                                        dlg.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                                    Next
                                End Sub
        accept.Start()
        Try
            Return String.Join("|", Ui.Messages(Sub() button.PerformClick()))
        Finally
            ' Disposing in Finally stops the timer even when the click throws.
            accept.Dispose()
        End Try
    End Function

    <Fact>
    Public Sub AddModify_ListedUnderItsAgentPortOnly()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim u = Db.Unique()
                   Dim ports = AgentPorts()
                   Dim f = Open(emConstants.ModeAdd)
                   Assert.Equal("Voyage Details [Add]", f.grpVoyage.Text)
                   Assert.Equal("", f.txtVoyageNo.Text)

                   ChoosePort(f, ports(0))
                   Fill(f, u)
                   ' Saving a new voyage stores it under the chosen port, lists it, makes it the
                   ' selected IGM and switches the form to Modify.
                   Assert.Contains("Voyage saved.", Save(f))
                   Dim igm As Integer = Db.Scalar("SELECT IgmID FROM IgmMaster WHERE VoyageNo = @p0", "V" & u)
                   Assert.Equal(ports(0), CInt(Db.Scalar("SELECT AgentPortID FROM IgmMaster WHERE IgmID = @p0", igm)))
                   Assert.Contains("V" & u, GridVoyages(f))
                   Assert.Equal(igm, PbUserData.SelIGMID)
                   Assert.Equal("Voyage Details [Modify]", f.grpVoyage.Text)

                   ' Modify changes the same voyage.
                   f.txtMasterName.Text = "NEW MASTER " & u
                   ' Index 0 of the ship-store list is stored as "Yes".
                   f.cboShipStoreDecl.SelectedIndex = 0
                   Assert.Contains("Voyage saved.", Save(f))
                   ' There is still one row for the voyage number, so the second save updated it
                   ' rather than adding another.
                   Assert.Equal(1L, CLng(Db.Scalar("SELECT count(*) FROM IgmMaster WHERE VoyageNo = @p0", "V" & u)))
                   Assert.Equal("NEW MASTER " & u, Db.Scalar("SELECT MasterName FROM IgmMaster WHERE IgmID = @p0", igm))
                   Assert.Equal("Yes", Db.Scalar("SELECT ShipStoreDecl FROM IgmMaster WHERE IgmID = @p0", igm))

                   ' Listed under its agent port, not under another; the search box narrows the list.
                   ChoosePort(f, ports(1))
                   Assert.DoesNotContain("V" & u, GridVoyages(f))
                   ChoosePort(f, ports(0))
                   Assert.Contains("V" & u, GridVoyages(f))
                   ' With optVoyageNo, the search box filters on the voyage number and leaves just
                   ' this voyage.
                   f.optVoyageNo.Checked = True
                   f.txtSearch.Text = "V" & u
                   Assert.Equal({"V" & u}, GridVoyages(f))

                   ' A form opened to modify starts from the chosen row.
                   Dim g = Open(emConstants.ModeModify)
                   Choose(g, "V" & u)
                   Assert.Equal("NEW MASTER " & u, g.txtMasterName.Text)
                   Assert.Equal("INMAA1", g.txtPortOfArrival.Text)
                   Assert.Equal("1500", g.txtLightHouseDues.Text)
                   Assert.Equal(#1/15/2026#, g.dtpIGMDate.Value.Date)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveWithoutAgentPortIsRefused()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim u = Db.Unique()
                   Dim f = Open(emConstants.ModeAdd)
                   ' Index 0 is the entry with no agent port. The save is refused and nothing is
                   ' written.
                   f.cboAgentPort.SelectedIndex = 0
                   Fill(f, u)
                   Assert.Contains("Select the Agent Port of the voyage.", Save(f))
                   Assert.Equal(0L, CLng(Db.Scalar("SELECT count(*) FROM IgmMaster WHERE VoyageNo = @p0", "V" & u)))
               End Sub)
    End Sub

    <Fact>
    Public Sub FlatFile_CarriesTheSavedValuesInIces15Layout()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim u = Db.Unique()
                   Dim no As String = CInt(u) Mod 1000000
                   Dim f = Open(emConstants.ModeAdd)
                   AddVoyage(f, u)
                   f.chkTestIGM.Checked = False
                   Dim file = Path.Combine(Path.GetTempPath(), "igm" & u & ".igm")
                   Assert.Contains("IGM Flat File created", SaveAs(f, f.cmdFlatFile, file))

                   ' Lines by index: 0 is the header, 1–2, 4–5 and 8–9 are section tags, 3 is the
                   ' vessel record, 6 and 7 are the two cargo lines, and 10 is the trailer.
                   Dim lines = IO.File.ReadAllText(file).Split({vbCrLf}, StringSplitOptions.None)
                   Assert.Equal({"<manifest>", "<vesinfo>", "<END-vesinfo>", "<cargo>", "<END-cargo>", "<END-manifest>"},
                                {lines(1), lines(2), lines(4), lines(5), lines(8), lines(9)})
                   Dim head = lines(0).Split(GS)
                   ' Only the first ten of the twelve header fields are compared. Field 6 is "P"
                   ' here and "T" for a test message.
                   Assert.Equal({"HREC", "ZZ", "ICE" & u, "ZZ", "INMAA1", "ICES1_5", "P", "", "SACHI01", no}, head.Take(10).ToArray())
                   Assert.Equal(12, head.Length)
                   ' Dates are written as ddMMyyyy, so the IGM date of 15 January 2026 becomes
                   ' 15012026 and the expected arrival becomes 20012026 10:30.
                   Assert.Equal({"F", "INMAA1", no, "15012026", "IMO" & u, "CS" & u, "V" & u, "SL" & u, "AG" & u, "MASTER " & u,
                                 "INMAA1", "LKCMB", "AEJEA", "NLRTM", "C", "2", "GENERAL", "20012026 10:30", "1500",
                                 "Y", "N", "N", "N", "N", "N", "TERM" & u}, lines(3).Split(GS))
                   For Each line In {1, 2}
                       ' Each cargo record has 41 fields. Fields 0–19, 26–28 and 34 are compared
                       ' with what SaveCargoLine stored; for example, the BL date "2026-01-05"
                       ' appears as 05012026.
                       Dim cd = lines(5 + line).Split(GS)
                       Assert.Equal(41, cd.Length)
                       Assert.Equal({"F", "INMAA1", "IMO" & u, "CS" & u, "V" & u, no, "15012026", CStr(line), "0", "BL" & line & u, "05012026",
                                     "SGSIN", "INMAA1", "", "", "IMPORTER " & line, "ADDR1", "ADDR2", "ADDR3", "PARTY " & line},
                                    cd.Take(20).ToArray())
                       Assert.Equal({"INMAA1", CStr(10 * line), "PKG"}, cd.Skip(26).Take(3).ToArray())
                       Assert.Equal("GOODS " & line, cd(34))
                   Next
                   ' The trailer repeats the IGM number after its tag.
                   Assert.Equal("TREC" & GS & no, lines(10))

                   ' The test setting makes a test message.
                   f.chkTestIGM.Checked = True
                   ' A test message needs both the saved setting and pbGenerateTestIGM to be true,
                   ' and both are expected true once the box is ticked.
                   Assert.True(Global.DranoRix.My.MySettings.Default.GenTestIGM And pbGenerateTestIGM)
                   Assert.Contains("IGM Flat File created", SaveAs(f, f.cmdFlatFile, file))
                   Assert.Equal("T", IO.File.ReadAllLines(file)(0).Split(GS)(6))
                   f.chkTestIGM.Checked = False
               End Sub)
    End Sub

    Private Function ReportGrid(ByVal r As FrmForm3, ByVal DataSet As String) As DataGridView
        ' Fails if the viewer holds a control named errorText, then takes the one grid named after
        ' the dataset; Single throws when there is none or more than one.
        Assert.Empty(r.rptForm3.Controls.Find("errorText", True))
        Return r.rptForm3.Controls.Find(DataSet, True).OfType(Of DataGridView).Single()
    End Function

    <Fact>
    Public Sub Form3AndCheckList_ShowTheIgmAndItsLines()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim u = Db.Unique()
                   Dim f = Open(emConstants.ModeAdd)
                   Dim igm = AddVoyage(f, u)
                   ' The cargo form choosing another IGM does not change the voyage the master prints.
                   Dim other = AddVoyage(f, CStr(CInt(u) + 1))
                   Choose(f, "V" & u)
                   ShowcargoDetailsform(emConstants.ModeAdd)
                   Dim cargoForm = Ui.OpenForm(Of frmcargoDetails)()
                   SetSelIDCboListItem(cargoForm.cboIGM, other)
                   Assert.Equal(other, PbUserData.SelIGMID)
                   cargoForm.Close()

                   ' Both buttons open the same report form and set pbReportFormNames to their
                   ' report. Each gives a one-row master dataset, with 48 or 21 columns, and the
                   ' cargo lines BL1 then BL2.
                   For Each button In {f.cmdForm3, f.cmdCheckList}
                       button.PerformClick()
                       Dim r = Ui.OpenForm(Of FrmForm3)()
                       Assert.Equal(If(button Is f.cmdForm3, ReportFormNames.form3, ReportFormNames.igmchecklist), pbReportFormNames)
                       Dim master = ReportGrid(r, "DataSet1")
                       Assert.Equal(1, master.Rows.Count)
                       Assert.Equal(If(button Is f.cmdForm3, 48, 21), master.Columns.Count)
                       Assert.Equal("V" & u, CStr(master.Rows(0).Cells("VoyageNo").Value))
                       Assert.Equal("MASTER " & u, CStr(master.Rows(0).Cells("MasterName").Value))
                       Assert.Equal(CStr(igm), CStr(master.Rows(0).Cells("IgmID").Value))
                       Dim cargo = ReportGrid(r, "DataSet2")
                       Assert.Equal({"BL1" & u, "BL2" & u}, cargo.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells("BLNo").Value)).ToArray())
                       Assert.Equal("IMPORTER 1", CStr(cargo.Rows(0).Cells("ImporterName").Value))
                       r.Close()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportToExcel_WorkbookHoldsTheGridCells()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim u = Db.Unique()
                   Dim f = Open(emConstants.ModeAdd)
                   AddVoyage(f, u)
                   ' u & "1" makes a second voyage number that starts with "V" & u, so the
                   ' voyage-number search keeps both.
                   AddVoyage(f, u & "1")
                   f.optVoyageNo.Checked = True
                   f.txtSearch.Text = "V" & u
                   Assert.Equal(2, f.dgvVoyage.Rows.Count)

                   Dim file = Path.Combine(Path.GetTempPath(), "voyages" & u & ".xlsx")
                   Assert.Contains("Exported to", SaveAs(f, f.cmdExcel, file))
                   Dim rows As List(Of List(Of String))
                   ' An .xlsx workbook is a zip package. The first sheet's XML lists the rows, and
                   ' each cell's text content is taken as its value.
                   Using zip = ZipFile.OpenRead(file)
                       Dim sheet = XDocument.Load(zip.GetEntry("xl/worksheets/sheet1.xml").Open())
                       rows = sheet.Descendants().Where(Function(x) x.Name.LocalName = "row").Select(
                           Function(r) r.Elements().Select(Function(c) c.Value).ToList()).ToList()
                   End Using
                   Dim grid = f.dgvVoyage
                   ' Sheet row 0 holds the column headers. Each later sheet row r + 1 matches grid
                   ' row r, with cell values compared as strings.
                   Assert.Equal(grid.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToList(), rows(0))
                   Assert.Equal(grid.RowCount + 1, rows.Count)
                   For r = 0 To grid.RowCount - 1
                       Assert.Equal(grid.Rows(r).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value.ToString).ToList(), rows(r + 1))
                   Next
               End Sub)
    End Sub
End Class
