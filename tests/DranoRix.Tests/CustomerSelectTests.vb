''' <summary>
''' Customers by type (frmCustomer) and the code/port picker (frmSelect), through the forms.
''' </summary>
Public Class CustomerSelectTests

    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        ' Find searches nested containers too. Indexing the first match throws when no control has
        ' that name, which fails the test at that point.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function GridColumn(ByVal f As Form, ByVal grid As String, ByVal col As String) As List(Of String)
        ' Values are trimmed, so padded codes and names compare equal to what was typed.
        Return Ctl(Of DataGridView)(f, grid).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(col).Value).Trim).ToList()
    End Function

    Private Shared Function OpenCustomers(ByVal custType As String, ByVal mode As String, Optional ByVal code As String = "") As frmCustomer
        ' ShowCustform opens the form, and OpenForm then pumps messages and takes the newest
        ' frmCustomer.
        ShowCustform(custType, mode, code)
        Return OpenForm(Of frmCustomer)()
    End Function

    Private Shared Function Save(ByVal f As Form) As List(Of String)
        ' Returns every message-box text the save raised, in the order raised.
        Return Messages(Sub() Ctl(Of Button)(f, "cmdSave").PerformClick())
    End Function

    <Fact>
    Public Sub AddModify_ListedUnderItsTypeOnly()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim code = "IM" & Unique()
                   Dim f = OpenCustomers(emConstants.Importer, emConstants.ModeAdd)
                   Assert.Equal("", Ctl(Of TextBox)(f, "txtName").Text)
                   Ctl(Of TextBox)(f, "txtCode").Text = code
                   Ctl(Of TextBox)(f, "txtName").Text = "Test Importer"
                   Ctl(Of TextBox)(f, "txtEmail").Text = "imp@company.example"
                   Ctl(Of TextBox)(f, "txtAddress1").Text = "Dock Road"
                   ' In add mode the save lists the new code under the importer type.
                   Assert.Equal({"Customer Details Saved."}, Save(f))
                   Assert.Contains(code, GridColumn(f, "dgvCustomers", "ctCODE"))

                   Ctl(Of TextBox)(f, "txtName").Text = "Test Importer Ltd"
                   ' Saving again after a name change updates the same customer: the code is
                   ' listed once, with the new name.
                   Assert.Equal({"Customer Details Saved."}, Save(f))
                   Assert.Equal(1, GridColumn(f, "dgvCustomers", "ctCODE").Where(Function(c) c = code).Count)
                   Assert.Contains("Test Importer Ltd", GridColumn(f, "dgvCustomers", "ctNAME"))
                   Assert.Contains("Dock Road", Ctl(Of TextBox)(f, "txtAddressPreview").Text)
                   ' A third line over 35 characters folds the address into lines of 35.
                   Ctl(Of TextBox)(f, "txtAddress3").Text = New String("x"c, 36)
                   ' The preview folds at 35 characters, so the 36 x's are split across lines. The
                   ' assertion finds one line holding exactly twelve of them.
                   Assert.Contains(vbCrLf & New String("x"c, 12) & vbCrLf, Ctl(Of TextBox)(f, "txtAddressPreview").Text)
                   f.Close()

                   ' Opened to modify that code: the fields start from its row.
                   f = OpenCustomers(emConstants.Importer, emConstants.ModeModify, code)
                   Assert.Equal("Test Importer Ltd", Ctl(Of TextBox)(f, "txtName").Text)
                   Assert.Equal("imp@company.example", Ctl(Of TextBox)(f, "txtEmail").Text)
                   f.Close()

                   ' Opening customers of another type does not list the code.
                   f = OpenCustomers(emConstants.NotifiedParty, emConstants.ModeAdd)
                   Assert.DoesNotContain(code, GridColumn(f, "dgvCustomers", "ctCODE"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RefusedFieldsStopTheSave()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim code = "NP" & Unique()
                   Dim f = OpenCustomers(emConstants.NotifiedParty, emConstants.ModeAdd)
                   Ctl(Of TextBox)(f, "txtCode").Text = code
                   ' With no name the save stops at the first refusal, and an e-mail without the
                   ' expected form is refused next. Neither attempt writes a row for the code.
                   Assert.Equal({"Name is Empty!"}, Save(f))

                   Ctl(Of TextBox)(f, "txtName").Text = "Party"
                   Ctl(Of TextBox)(f, "txtEmail").Text = "no-mail"
                   Assert.StartsWith("E-mail address must be", Save(f).Single())
                   Assert.Equal(0, CInt(Db.Scalar("SELECT count(*) FROM LstCustomer WHERE ctCode = @p0", code)))
               End Sub)
    End Sub

    ''' <summary>
    ''' Opens the picker through its wrapper; while it is shown, act drives it. Returns pbSelectedValue.
    ''' </summary>
    Private Shared Function Pick(ByVal sortMode As String, ByVal act As Action(Of frmSelect)) As String
        ' The timer ticks on the UI thread every 100 ms until a visible frmSelect appears. The
        ' test relies on ShowSelectForm not returning until the picker closes, so act runs from
        ' the tick.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of frmSelect).FirstOrDefault()
                               If f Is Nothing OrElse Not f.Visible Then Return
                               ' Stopping before act keeps another tick from starting act again
                               ' while it runs.
                               t.Stop()
                               act(f)
                               ' Closes the picker if act left it open, so ShowSelectForm can
                               ' return.
                               If f.Visible Then f.Close()
                           End Sub
        t.Start()
        ShowSelectForm(sortMode)
        t.Dispose()
        ' pbSelectedValue holds what OK picked; after Cancel it is empty, as the last pick checks.
        Return pbSelectedValue
    End Function

    <Fact>
    Public Sub SearchAndPick_PortThenCode_CancelGivesEmpty()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim shown As List(Of String) = Nothing
                   ' Searching the India port list for "mumb" narrows the grid to one code, which
                   ' OK returns.
                   Assert.Equal("INBOM1", Pick(emConstants.PortListIndia,
                                               Sub(f)
                                                   Ctl(Of TextBox)(f, "txtSearch").Text = "mumb"
                                                   shown = GridColumn(f, "dgvSelect", "clCODE")
                                                   Ctl(Of Button)(f, "cmdOK").PerformClick()
                                               End Sub))
                   Assert.Equal({"INBOM1"}, shown)

                   Dim code = "Z" & Unique()
                   ' Scalar runs any statement that returns rows; RETURNING gives it one, and the
                   ' value is ignored.
                   Db.Scalar("INSERT INTO LstCodeList (clCode, clCodeName, clCodeType) VALUES (@p0, 'Test purpose', @p1) RETURNING clid",
                             code, emConstants.clPURP_CALL)
                   Assert.Equal(code, Pick(emConstants.clPURP_CALL,
                                           Sub(f)
                                               ' optCode makes the search match codes, so the new
                                               ' code is found by its own text.
                                               Ctl(Of RadioButton)(f, "optCode").Checked = True
                                               Ctl(Of TextBox)(f, "txtSearch").Text = code
                                               shown = GridColumn(f, "dgvSelect", "clCODE")
                                               Ctl(Of Button)(f, "cmdOK").PerformClick()
                                           End Sub))
                   Assert.Equal({code}, shown)
                   ' Another type's list does not hold it; Cancel gives an empty value.
                   Assert.Equal("", Pick(emConstants.clSHIP_TYP,
                                         Sub(f)
                                             shown = GridColumn(f, "dgvSelect", "clCODE")
                                             Ctl(Of Button)(f, "cmdCancel").PerformClick()
                                         End Sub))
                   Assert.DoesNotContain(code, shown)
               End Sub)
    End Sub
End Class
