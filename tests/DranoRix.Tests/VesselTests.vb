''' <summary>
''' The vessel register through frmVessel.
''' </summary>
Public Class VesselTests

    Private Function OpenVessel(ByVal Mode As String) As frmVessel
        ' Does not sign in; every test calls Db.SignIn before opening the form.
        ShowShipform(Mode)
        Return Ui.OpenForm(Of frmVessel)()
    End Function

    Private Sub FillVessel(ByVal f As frmVessel, ByVal IMOCode As String, ByVal Name As String, ByVal GRT As String)
        f.txtIMOCode.Text = IMOCode
        f.txtCallSign.Text = "CS" & IMOCode
        f.txtVesselName.Text = Name
        f.txtFlag.Text = "IN"
        f.txtYBLT.Text = "2010"
        f.txtOwnerName.Text = "OWNER " & Name
        f.txtOwnerEmail.Text = "owner@ship.example"
        f.txtMasterName.Text = "MASTER " & Name
        f.txtPortofOrigin.Text = "SGSIN"
        f.txtPortofArrival.Text = "INMAA1"
        f.txtGRT.Text = GRT
        f.txtNRT.Text = "900"
        f.txtDWT.Text = "2500"
        f.txtSpeed.Text = "14"
    End Sub

    Private Function Save(ByVal f As frmVessel) As String
        ' Joins all messages from one save with "|", so Contains checks any of them and Equal
        ' requires exactly one message.
        Return String.Join("|", Ui.Messages(Sub() f.cmdSave.PerformClick()))
    End Function

    Private Function GridRow(ByVal f As frmVessel, ByVal IMOCode As String) As DataGridViewRow
        ' Gives Nothing when the code is not listed, so reading Cells on the result then fails the
        ' test.
        Return f.dgvVessel.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CStr(r.Cells("IMOCODE").Value) = IMOCode)
    End Function

    Private Function Count(ByVal IMOCode As String) As Long
        Return CLng(Db.Scalar("SELECT count(*) FROM VesselProfile WHERE IMOCode = @p0", IMOCode))
    End Function

    <Fact>
    Public Sub AddVessel_ModifyIt_ListedWithNewValues()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim u = Db.Unique()
                   Dim f = OpenVessel(emConstants.ModeAdd)
                   Assert.Equal(emConstants.ModeAdd, f.lblMode.Text)
                   Assert.Equal("", f.txtIMOCode.Text)

                   FillVessel(f, "I" & u, "VSL " & u, "1000")
                   Assert.Contains("Saved", Save(f))
                   ' A save in Add mode clears the fields for the next vessel.
                   Assert.Equal("", f.txtVesselName.Text)
                   Assert.Equal("VSL " & u, GridRow(f, "I" & u).Cells("VesselName").Value)

                   ' Modify: the chosen vessel fills the fields, and its save changes that vessel.
                   f.dgvVessel.CurrentCell = GridRow(f, "I" & u).Cells("IMOCODE")
                   f.cmdModify.PerformClick()
                   Assert.Equal(emConstants.ModeModify, f.lblMode.Text)
                   Assert.Equal("VSL " & u, f.txtVesselName.Text)
                   Assert.Equal("SGSIN", f.txtPortofOrigin.Text)
                   Assert.Equal("1000", f.txtGRT.Text)
                   f.txtVesselName.Text = "NEW " & u
                   f.txtGRT.Text = "1500"
                   f.txtNextPortCalled.Text = "LKCMB"
                   Assert.Contains("Saved", Save(f))
                   ' A save in Modify mode keeps the edited values in the fields, unlike an Add
                   ' save.
                   Assert.Equal("NEW " & u, f.txtVesselName.Text)
                   Dim row = GridRow(f, "I" & u)
                   Assert.Equal("NEW " & u, row.Cells("VesselName").Value)
                   Assert.Equal(1500, CInt(row.Cells("VesselGRT").Value))
                   Assert.Equal("LKCMB", row.Cells("NextPortCalled").Value)
                   ' Still one row, so the modify save updated the vessel rather than adding a
                   ' second one.
                   Assert.Equal(1L, Count("I" & u))

                   ' The search box filters the list by the chosen field.
                   f.optSearchIMO.Checked = True
                   f.txtSearch.Text = "I" & u
                   ' Searching by IMO code for this unique code leaves only its row.
                   Assert.Equal(1, f.dgvVessel.Rows.Count)

                   ' Opened in Modify mode, the form starts from the chosen (first) row.
                   Dim g = OpenVessel(emConstants.ModeModify)
                   Assert.Equal(emConstants.ModeModify, g.lblMode.Text)
                   ' A form opened straight in Modify mode fills its fields from the first listed
                   ' row.
                   Assert.Equal(CStr(g.dgvVessel.Rows(0).Cells("IMOCODE").Value), g.txtIMOCode.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SameIMOCode_GivesAlreadyExists()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim u = Db.Unique()
                   Dim f = OpenVessel(emConstants.ModeAdd)
                   FillVessel(f, "D" & u, "FIRST " & u, "100")
                   Assert.Contains("Saved", Save(f))
                   FillVessel(f, "D" & u, "SECOND " & u, "200")
                   ' A second vessel with the same IMO code is refused with "Already Exists".
                   Assert.Contains("Already Exists", Save(f))
                   Assert.Equal(1L, Count("D" & u))
                   ' The first vessel's name is kept, so the refused save changed nothing.
                   Assert.Equal("FIRST " & u, Db.Scalar("SELECT VesselName FROM VesselProfile WHERE IMOCode = @p0", "D" & u))
               End Sub)
    End Sub

    <Fact>
    Public Sub RefusedFields_StopTheSave()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim u = Db.Unique()
                   Dim f = OpenVessel(emConstants.ModeAdd)
                   FillVessel(f, "E" & u, "", "100")
                   ' The checks run field by field; each fill below corrects the earlier fault, so
                   ' each message comes from one bad field only.
                   Assert.Equal("Vessel Name is Empty!", Save(f))
                   FillVessel(f, "E" & u, "VSL " & u, "abc")
                   Assert.Equal("GRT Should be a valid Number", Save(f))
                   FillVessel(f, "E" & u, "VSL " & u, "100")
                   f.txtMasterEmail.Text = "master"
                   Assert.StartsWith("E-mail address must be in a valid e-mail address format.", Save(f))
                   ' None of the refused saves wrote a row.
                   Assert.Equal(0L, Count("E" & u))
               End Sub)
    End Sub
End Class
