''' <summary>
''' The cargo lines of an IGM through frmcargoDetails.
''' </summary>
Public Class CargoDetailsTests

    ''' <summary>A new IGM of the user's agent port, made as the IGM master saves one; returns its IgmID.</summary>
    Private Function NewIgm() As Integer
        Dim u = Db.Unique()
        ' Several text fields get the whole unique value u, while the numeric field gets CInt(u)
        ' Mod 1000000, which keeps it under a million.
        Dim ret As String = SaveVoyageDetails("0", PbUserData.DefaultAgentPortID, CInt(u) Mod 1000000, Format(Date.Today, "yyyy-MM-dd"),
                                              "CUST" & u, 0, "", "IMO" & u, "CS" & u, "V" & u, "", "", "", "INMAA1", "", "", "", "",
                                              "C", "0", "", Format(Date.Today, "yyyy-MM-dd"), 0, "", "", "", "", "", "", "", "", "", 0, 0)
        ' The reply is split on '|' and its second field is read as the IgmID, so a reply with no
        ' '|' fails here with an index error.
        Return CInt(ret.Split("|"c)(1))
    End Function

    Private Function OpenCargo(ByVal IgmID As Integer) As frmcargoDetails
        ' These globals are set before ShowcargoDetailsform is called, and the first test checks
        ' that the form's IGM box then selects this IGM.
        PbUserData.SelIGMID = IgmID
        PbPortListXMLIndia = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "PortListIndia.xml")
        PbPortListXMLWorld = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "PortListWorld.xml")
        ShowcargoDetailsform(emConstants.ModeAdd)
        Return Ui.OpenForm(Of frmcargoDetails)()
    End Function

    Private Sub FillLine(ByVal f As frmcargoDetails, ByVal LineNo As String, ByVal BLNo As String, ByVal Weight As String)
        f.txtLineNo.Text = LineNo
        f.txtSubLineNo.Text = "0"
        f.txtBLNo.Text = BLNo
        f.txtHouseBLNo.Text = "H" & BLNo
        f.txtPortLoad.Text = "SGSIN"
        f.txtPortDest.Text = "INMAA1"
        f.txtPortDischarge.Text = "INMAA1"
        f.txtNumberPack.Text = "10"
        f.txtGrossWeight.Text = Weight
        f.txtGrossVolume.Text = "1.5"
        f.txtGoodsDesc.Text = "GOODS " & BLNo
    End Sub

    Private Function Save(ByVal f As frmcargoDetails) As String
        ' Every message shown during the click is joined with '|'. A test can therefore compare
        ' the whole text when only one message is expected, or use Contains to find a fragment.
        Return String.Join("|", Ui.Messages(Sub() f.cmdSave.PerformClick()))
    End Function

    Private Function GridBLs(ByVal f As frmcargoDetails) As List(Of String)
        ' The BL numbers are sorted, so the comparisons do not depend on the grid's row order.
        Return f.dgvCargo.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("BLNo").Value)).OrderBy(Function(s) s).ToList()
    End Function

    <Fact>
    Public Sub AddTwoLines_ModifyOne_ListedOnlyUnderThatIgm()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim other = NewIgm()
                   Dim igm = NewIgm()
                   Dim u = Db.Unique()
                   Dim f = OpenCargo(igm)
                   Assert.Equal(igm, GetCboSelID(f.cboIGM))
                   Assert.Equal(emConstants.ModeAdd, f.lblMode.Text)

                   FillLine(f, "1", "BLA" & u, "1200.5")
                   Assert.Contains("Saved", Save(f))
                   ' After an add is saved, the BL field is cleared. After a modify is saved, it
                   ' keeps the BL number, as checked further down.
                   Assert.Equal("", f.txtBLNo.Text)
                   FillLine(f, "2", "BLB" & u, "300")
                   Assert.Contains("Saved", Save(f))
                   Assert.Equal({"BLA" & u, "BLB" & u}, GridBLs(f))

                   ' Modify: the chosen line fills the fields, and its save changes that line only.
                   Dim row = f.dgvCargo.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("BLNo").Value) = "BLB" & u)
                   ' Making a cell of the BLB row current is what tells cmdModify which line to
                   ' load into the fields.
                   f.dgvCargo.CurrentCell = row.Cells("LineNo")
                   f.cmdModify.PerformClick()
                   Assert.Equal("2", f.txtLineNo.Text)
                   Assert.Equal("BLB" & u, f.txtBLNo.Text)
                   f.txtGoodsDesc.Text = "CHANGED"
                   f.txtGrossWeight.Text = "450.25"
                   Assert.Contains("Saved", Save(f))
                   Assert.Equal("BLB" & u, f.txtBLNo.Text)
                   ' The modify updated the line in place: the grid still has two rows, and the
                   ' database has two lines for this IGM.
                   Assert.Equal(2, f.dgvCargo.Rows.Count)
                   Assert.Equal("CHANGED", Db.Scalar("SELECT GoodsDesc FROM CargoDetails WHERE BLNo = @p0", "BLB" & u))
                   Assert.Equal(450.25D, CDec(Db.Scalar("SELECT GrossWeight FROM CargoDetails WHERE BLNo = @p0", "BLB" & u)))
                   Assert.Equal(2L, CLng(Db.Scalar("SELECT count(*) FROM CargoDetails WHERE IgmID = @p0", igm)))

                   ' The other IGM has none of them.
                   SetSelIDCboListItem(f.cboIGM, other)
                   ' Lets the UI events queued by the combo change run, so the grid and SelIGMID
                   ' are refreshed before they are checked.
                   Ui.Pump()
                   Assert.Equal(0, f.dgvCargo.Rows.Count)
                   Assert.Equal(other, PbUserData.SelIGMID)
               End Sub)
    End Sub

    <Fact>
    Public Sub UsedLineNo_GivesCargoExists()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim u = Db.Unique()
                   Dim f = OpenCargo(NewIgm())
                   FillLine(f, "5", "BLC" & u, "10")
                   Assert.Contains("Saved", Save(f))
                   FillLine(f, "5", "BLD" & u, "20")
                   ' The second save reuses line number 5 under the same IGM with a new BL. It is
                   ' refused, and only the first BL stays listed.
                   Assert.Contains("Already Exists", Save(f))
                   Assert.Equal({"BLC" & u}, GridBLs(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub WeightNotANumber_IsRefused()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim u = Db.Unique()
                   Dim igm = NewIgm()
                   Dim f = OpenCargo(igm)
                   FillLine(f, "1", "BLE" & u, "12kg")
                   Assert.Equal("Gross Weight Should be a Valid Weight", Save(f))
                   ' 1200.5 and 450.25 are accepted elsewhere in these tests, but a value with
                   ' four decimals is refused like text.
                   FillLine(f, "1", "BLE" & u, ".1234")
                   Assert.Equal("Gross Weight Should be a Valid Weight", Save(f))
                   FillLine(f, "x", "BLE" & u, "12")
                   Assert.Equal("Line No Should be a Valid Number", Save(f))
                   ' None of the refused saves stored a row for this IGM.
                   Assert.Equal(0L, CLng(Db.Scalar("SELECT count(*) FROM CargoDetails WHERE IgmID = @p0", igm)))
               End Sub)
    End Sub
End Class
