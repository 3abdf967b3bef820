''' <summary>
''' CharterMan (frmctVessel): loading positions, adding, editing and saving them, Find / Reset,
''' and the rules the saves rest on.
''' </summary>
Public Class CharterManTests
    ' A Wednesday: the day before is in its week, the Wednesday before in its month only.
    Private ReadOnly D As Date = #7/16/2031#

    ''' <summary>A position made straight in the database.</summary>
    Private Sub Position(ByVal Name As String, ByVal MailDate As Date, ByVal OpenDate As Date, ByVal Port As String,
                         ByVal Country As String, ByVal Region As String, ByVal Capacity As Integer, Optional ByVal Contact As String = "")
        ' Parameters bind by position: @p0 is MailDate, @p1 is Name, and so on up to @p9, which is
        ' Contact. The open-date plus is fixed at 7 and the type at MV, the same values the grid
        ' gives a new row. The e-mail and company are built from Contact, so typing a known
        ' contact can be checked to fill both.
        Db.Table("INSERT INTO cm_vsldetails (ct_doemail, ct_vsltype, ct_vslname, ct_vslcountry, ct_vslregion, ct_vslcapacity, ct_vslopenport, " &
                 "ct_vslopendate, ct_vslopendateplus, ct_vslremarks, ct_vslemail, ct_vslcompany, ct_vslcontact) " &
                 "VALUES (@p0, 'MV', @p1, @p2, @p3, @p4, @p5, @p6, 7, 'PROMPT', @p7, @p8, @p9)",
                 MailDate, Name, Country, Region, Capacity, Port, OpenDate, "ops@" & Contact & ".example", "CO " & Contact, Contact)
    End Sub

    ''' <summary>
    ''' Signs in before the form is created, so the form's queries use that login's connection
    ''' string. The pump lets the form's loading and first binding finish before the test touches
    ''' the grid.
    ''' </summary>
    Private Function Open() As frmctVessel
        Db.SignIn("charter1", "charter123")
        Dim f As New frmctVessel
        f.Show()
        Ui.Pump()
        Return f
    End Function

    ''' <summary>The vessel names the grid shows, of those given.</summary>
    Private Function Shown(ByVal f As frmctVessel, ParamArray Names() As String) As String
        ' Reads the name cell of every grid row. The & "" turns an empty cell into an empty
        ' string, so the comparison never meets Nothing.
        Dim InGrid = f.dgvVesselEntry.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("ct_VslName").Value & "")).ToList()
        ' The result keeps the order of Names, not the grid's order, and drops absent names. For
        ' example, with A and C listed, Shown(f, A, B, C) gives "A…,C…"; with none listed it gives
        ' "".
        Return String.Join(",", Names.Where(Function(n) InGrid.Contains(n)))
    End Function

    ''' <summary>
    ''' First throws if no row carries that name, so a test expecting a row to be gone uses Shown
    ''' instead.
    ''' </summary>
    Private Function Row(ByVal f As frmctVessel, ByVal Name As String) As DataGridViewRow
        Return f.dgvVesselEntry.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("ct_VslName").Value & "") = Name)
    End Function

    ''' <summary>Types into a cell as a user does: the editor opens with its suggestions, the value is validated.</summary>
    Private Function Type(ByVal f As frmctVessel, ByVal r As DataGridViewRow, ByVal Column As String, ByVal Value As String) As TextBox
        Dim g = f.dgvVesselEntry
        Dim Editor As TextBox = Nothing
        ' Any message box raised while the cell is edited fails the test here, so a value the form
        ' refuses is caught at the edit rather than at the save.
        Assert.Empty(Ui.Messages(Sub()
                                     ' Making the cell current and opening its editor is what
                                     ' gives the editor its suggestions. The caller reads them
                                     ' from the returned editor's AutoCompleteCustomSource.
                                     g.CurrentCell = r.Cells(Column)
                                     g.BeginEdit(True)
                                     ' The cast assumes a text-box editor. Cells set otherwise,
                                     ' such as the Delete cell, are written through
                                     ' Cells(...).Value instead.
                                     Editor = CType(g.EditingControl, TextBox)
                                     Editor.Text = Value
                                     ' EndEdit commits the text and runs the grid's validation.
                                     ' The auto-filled cells the tests check are read right after
                                     ' this call.
                                     g.EndEdit()
                                 End Sub))
        Return Editor
    End Function

    ''' <summary>
    ''' A new position in the grid: the grid commits its new row to the bound table and raises
    ''' DefaultValuesNeeded for it, as the grid does on Windows (Mono's grid never raises that event).
    ''' </summary>
    Private Function NewRow(ByVal f As frmctVessel) As DataGridViewRow
        Dim g = f.dgvVesselEntry
        ' The cast needs the grid bound straight to a DataTable, as it is when listing by mail
        ' date; the tests call this helper only in that mode.
        Dim t = CType(g.DataSource, DataTable)
        Dim dr = t.NewRow()
        ' Adding the row to the table makes the grid show it as a bound row. It is then found
        ' through its DataBoundItem rather than by index.
        t.Rows.Add(dr)
        Dim r = g.Rows.Cast(Of DataGridViewRow).First(Function(x) TypeOf x.DataBoundItem Is DataRowView AndAlso CType(x.DataBoundItem, DataRowView).Row Is dr)
        ' OnDefaultValuesNeeded is protected, so it is reached by reflection. The form's handler
        ' then writes the defaults the add test checks, such as the mail date taken from dtpDOE.
        g.GetType.GetMethod("OnDefaultValuesNeeded", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewRowEventArgs(r)})
        Return r
    End Function

    ''' <summary>
    ''' Joins the texts of all boxes one save raises with "|". Tests can then Contains-check one
    ''' string or count the "Success." pieces in it.
    ''' </summary>
    Private Function Save(ByVal f As frmctVessel) As String
        Return String.Join("|", Ui.Messages(Sub() f.cmdsave.PerformClick()))
    End Function

    <Fact>
    Public Sub LoadByMailDateAndOpenDate_TodayWeekMonthRange_MinusPlus()
        Ui.Run(Sub()
                   Dim u = Db.Unique()
                   Dim A = "A" & u, B = "B" & u, C = "C" & u
                   Db.SignIn("charter1", "charter123")
                   Position(A, D, D.AddDays(2), "Chennai", "India", "Asia", 5000)
                   Position(B, D.AddDays(-1), D.AddDays(20), "Colombo", "Sri Lanka", "Asia", 7000)
                   Position(C, D.AddDays(-7), D.AddDays(2), "Hamburg", "Germany", "Europe", 9000)
                   Dim f = Open()
                   Dim Msgs = Ui.Messages(Sub()
                                              f.dtpDOE.Value = D
                                              Assert.Equal(A, Shown(f, A, B, C))
                                              ' Index 1 is week mode. As the search range shown
                                              ' later proves, the week runs Sunday 13 to Saturday
                                              ' 19 July, which holds D-1 (Tuesday 15th) but not
                                              ' D-7 (Wednesday 9th).
                                              f.cboUdDateMode.SelectedIndex = 1
                                              Assert.Equal(A & "," & B, Shown(f, A, B, C))
                                              f.cboUdDateMode.SelectedIndex = 2
                                              Assert.Equal(A & "," & B & "," & C, Shown(f, A, B, C))
                                              ' In range mode (index 3) the list runs from dtpDOE
                                              ' to dtpDOE2. Here that is 9 to 15 July, which holds
                                              ' B and C but not A.
                                              f.dtpDOE2.Value = D.AddDays(-1)
                                              f.cboUdDateMode.SelectedIndex = 3
                                              Assert.True(f.dtpDOE2.Enabled)
                                              f.dtpDOE.Value = D.AddDays(-7)
                                              Assert.Equal(B & "," & C, Shown(f, A, B, C))

                                              ' − and + step by the mode: a week, a month, else a day.
                                              f.cboUdDateMode.SelectedIndex = 1
                                              ' In week mode, + moves 9 July on seven days to 16
                                              ' July (D), whose week shows A and B. The − then
                                              ' goes back to 9 July, whose week of 6 to 12 July
                                              ' holds only C.
                                              f.cmdD2Plus.PerformClick()
                                              Assert.Equal(D, f.dtpDOE.Value.Date)
                                              Assert.Equal(A & "," & B, Shown(f, A, B, C))
                                              f.cmdD2Minus.PerformClick()
                                              Assert.Equal(C, Shown(f, A, B, C))
                                              f.cboUdDateMode.SelectedIndex = 2
                                              ' In month mode, − takes 9 July to 9 June, a month
                                              ' with none of the three. Then + returns to 9 July,
                                              ' and in day mode + gives 10 July, which is D-6.
                                              f.cmdD2Minus.PerformClick()
                                              Assert.Equal(D.AddDays(-7).AddMonths(-1), f.dtpDOE.Value.Date)
                                              Assert.Equal("", Shown(f, A, B, C))
                                              f.cmdD2Plus.PerformClick()
                                              f.cboUdDateMode.SelectedIndex = 0
                                              f.cmdD2Plus.PerformClick()
                                              Assert.Equal(D.AddDays(-6), f.dtpDOE.Value.Date)
                                              ' Listing by mail date leaves Save enabled; the
                                              ' open-date view below turns it off.
                                              Assert.True(f.cmdsave.Enabled)

                                              ' By open date: a read-only view with the open and searched ranges.
                                              f.optDOO.Checked = True
                                              ' By open date, the same picker sets the day
                                              ' searched. 18 July matches A and C, opened on D+2,
                                              ' but not B, opened on 5 August.
                                              f.dtpDOE.Value = D.AddDays(2)
                                              Assert.Equal(A & "," & C, Shown(f, A, B, C))
                                              Assert.False(f.cmdsave.Enabled)
                                              ' VesselRange runs from the open date to the open
                                              ' date plus ct_vslopendateplus (7), so 18 to 25
                                              ' July. SearchRange is the day or period searched.
                                              Assert.Equal("2031-07-18 - 2031-07-25", Row(f, A).Cells("VesselRange").Value)
                                              Assert.Equal("18/Jul/2031 - 18/Jul/2031", Row(f, A).Cells("SearchRange").Value)
                                              f.cboUdDateMode.SelectedIndex = 1
                                              Assert.Equal("13/Jul/2031 - 19/Jul/2031", Row(f, A).Cells("SearchRange").Value)
                                              ' Week + moves to 25 July, week 20 to 26 July. A's
                                              ' open date of the 18th lies outside it, though its
                                              ' vessel range reaches the 25th, so nothing is
                                              ' listed.
                                              f.cmdD2Plus.PerformClick()
                                              Assert.Equal("", Shown(f, A, B, C))
                                              ' Month mode on 25 July covers all of July, so A and
                                              ' C come back; B opens in August.
                                              f.cboUdDateMode.SelectedIndex = 2
                                              Assert.Equal(A & "," & C, Shown(f, A, B, C))
                                          End Sub)
                   ' Msgs gathers the boxes raised by every mode and date change above; none are
                   ' expected.
                   Assert.Empty(Msgs)
               End Sub)
    End Sub

    <Fact>
    Public Sub AddWithDefaultsSuggestionsAndAutoFill_Edit_Delete_SaveAndReload()
        Ui.Run(Sub()
                   Dim u = Db.Unique()
                   Dim Known = "K" & u, Edited = "E" & u, Gone = "G" & u, Fresh = "N" & u
                   Db.SignIn("charter1", "charter123")
                   Position(Known, D.AddDays(-30), D.AddDays(-25), "Port Klang", "Malaysia", "Asia " & u, 12000, "Kim" & u)
                   Position(Edited, D, D, "Durban", "South Africa", "Africa", 3000)
                   Position(Gone, D, D, "Durban", "South Africa", "Africa", 3000)
                   Dim f = Open()
                   ' New rows take their mail date from this picker, so every position added below
                   ' is mailed on D and stays listed after the save reloads.
                   f.dtpDOE.Value = D

                   ' A known vessel: the new row takes the defaults, then the latest details of that vessel.
                   Dim r = NewRow(f)
                   ' The defaults before a name is typed are: mail date from dtpDOE, open date
                   ' today, plus 7 and type MV.
                   Assert.Equal(D, CDate(r.Cells("ct_DOeMail").Value))
                   Assert.Equal(Date.Today, CDate(r.Cells("ct_VslOpenDate").Value))
                   Assert.Equal(7, CInt(r.Cells("ct_VslOpenDatePlus").Value))
                   Assert.Equal("MV", r.Cells("ct_VslType").Value)
                   ' A name the table already holds fills the row from that vessel's stored
                   ' position. Port, region, capacity, contact and its open date of D-25 replace
                   ' the defaults.
                   Dim Editor = Type(f, r, "ct_VslName", Known)
                   Assert.Contains(Known, Editor.AutoCompleteCustomSource.Cast(Of String))
                   Assert.Equal("Port Klang", r.Cells("ct_VslOpenPort").Value)
                   Assert.Equal("Asia " & u, r.Cells("ct_VslRegion").Value)
                   Assert.Equal(12000, CInt(r.Cells("ct_VslCapacity").Value))
                   Assert.Equal("Kim" & u, r.Cells("ct_Vslcontact").Value)
                   Assert.Equal(D.AddDays(-25), CDate(r.Cells("ct_VslOpenDate").Value))
                   ' Passing through the name again without changing it keeps what was edited since.
                   Type(f, r, "ct_VslRegion", "Edited " & u)
                   Type(f, r, "ct_VslName", Known)
                   Assert.Equal("Edited " & u, r.Cells("ct_VslRegion").Value)

                   ' A new vessel: a known port brings its region and country, a known contact the company and e-mail.
                   Dim n = NewRow(f)
                   ' Fresh has no stored position, so the region and country come from the port.
                   ' Port Klang is stored with Known's region and Malaysia.
                   Type(f, n, "ct_VslName", Fresh)
                   Assert.Contains("Port Klang", Type(f, n, "ct_VslOpenPort", "Port Klang").AutoCompleteCustomSource.Cast(Of String))
                   Assert.Equal("Asia " & u, n.Cells("ct_VslRegion").Value)
                   Assert.Equal("Malaysia", n.Cells("ct_VslCountry").Value)
                   ' The contact typed matches Known's stored contact, so its company and e-mail
                   ' are copied into the row.
                   Type(f, n, "ct_Vslcontact", "Kim" & u)
                   Assert.Equal("CO Kim" & u, n.Cells("ct_VslCompany").Value)
                   Assert.Equal("ops@Kim" & u & ".example", n.Cells("ct_VsleMail").Value)
                   ' The asserted counts are the sizes of the suggestion lists the editor gets for
                   ' the open-date cell and for the plus cell.
                   Assert.Equal(91, Type(f, n, "ct_VslOpenDate", D.ToString("dd/MMM/yyyy")).AutoCompleteCustomSource.Count)
                   Assert.Equal(99, Type(f, n, "ct_VslOpenDatePlus", "3").AutoCompleteCustomSource.Count)
                   Type(f, n, "ct_VslCapacity", "4500")

                   ' Edit one saved position, tick Delete on another.
                   Type(f, Row(f, Edited), "ct_VslRemarks", "FIXED " & u)
                   ' The save below keeps this row in the table with ct_vsldeleted set to true and
                   ' drops it from the list.
                   Row(f, Gone).Cells("ct_VslDeleted").Value = True
                   Dim Said = Save(f)
                   ' Four changes are saved, each reported with "Success.": the new rows for Known
                   ' and Fresh, the edited remarks and the deletion. Splitting on the word gives
                   ' one piece more than the count.
                   Assert.Equal(4, Said.Split({"Success."}, StringSplitOptions.None).Length - 1)
                   Assert.DoesNotContain("Failed", Said)

                   Assert.Equal(Known & "," & Edited & "," & Fresh, Shown(f, Known, Edited, Gone, Fresh))
                   Assert.Equal("FIXED " & u, Row(f, Edited).Cells("ct_VslRemarks").Value)
                   Assert.Equal(4500, CInt(Row(f, Fresh).Cells("ct_VslCapacity").Value))
                   Assert.Equal(D, CDate(Row(f, Fresh).Cells("ct_VslOpenDate").Value))
                   ' The "3" typed into the plus cell and the open date D typed earlier survive
                   ' the save and reload.
                   Assert.Equal(3, CInt(Row(f, Fresh).Cells("ct_VslOpenDatePlus").Value))
                   Assert.Equal(True, Db.Scalar("SELECT ct_vsldeleted FROM cm_vsldetails WHERE ct_vslname = @p0", Gone))
                   ' A second save with no edits reports that nothing changed.
                   Assert.Equal("Nothing Changed", Save(f))

                   ' With the database out of reach the error is shown and the editor opens with no suggestions.
                   PbConnectionString = PbConnectionString.Replace("charter123", "wrong")
                   Dim g = f.dgvVesselEntry
                   Assert.Single(Ui.Messages(Sub()
                                                 g.CurrentCell = Row(f, Fresh).Cells("ct_VslName")
                                                 g.BeginEdit(True)
                                             End Sub))
                   Assert.Empty(CType(g.EditingControl, TextBox).AutoCompleteCustomSource)
               End Sub)
    End Sub

    <Fact>
    Public Sub FindByPortCountryRegionCapacity_Reset_SaveWhatWasFound()
        Ui.Run(Sub()
                   Dim u = Db.Unique()
                   Dim P = "P" & u, Q = "Q" & u, S = "S" & u
                   Db.SignIn("charter1", "charter123")
                   Position(P, D, D, "Chennai", "India", "South Asia " & u, 5000)
                   Position(Q, D, D, "Colombo", "Sri Lanka", "South Asia " & u, 10000)
                   Position(S, D, D, "Colombo", "Sri Lanka", "Indian Ocean " & u, 7500)
                   Dim f = Open()
                   ' By date of e-mail (the grid is bound to the table), then by open date (to a view).
                   For Each ByOpenDate In {False, True}
                       f.optDOO.Checked = ByOpenDate
                       f.dtpDOE.Value = D
                       ' optCapacity is Ignore Capacity. Checking it first keeps any capacity
                       ' bounds still set from filtering.
                       f.optCapacity.Checked = True
                       Assert.Equal(P & "," & Q & "," & S, Shown(f, P, Q, S))

                       f.txtPort.Text = "Colombo"
                       f.cmdFind.PerformClick()
                       ' Port Colombo keeps Q and S. Adding the region "South Asia u" then leaves
                       ' only Q, so the filters combine.
                       Assert.Equal(Q & "," & S, Shown(f, P, Q, S))
                       f.txtRegion.Text = "South Asia " & u
                       f.cmdFind.PerformClick()
                       Assert.Equal(Q, Shown(f, P, Q, S))
                       f.txtPort.Text = ""
                       ' "india" in lower case finds P, whose country is India, so the country
                       ' match ignores case.
                       f.txtCountry.Text = "india"
                       f.cmdFind.PerformClick()
                       Assert.Equal(P, Shown(f, P, Q, S))

                       ' Capacity bounds are exclusive and count only with Ignore Capacity cleared.
                       f.txtCountry.Text = ""
                       ' The region filter matches part of the text. u alone is in both "South
                       ' Asia u" and "Indian Ocean u", so all three pass.
                       f.txtRegion.Text = u
                       f.txtCapacity.Text = "5000"
                       f.txtCapacity2.Text = "10000"
                       f.cmdFind.PerformClick()
                       Assert.Equal(P & "," & Q & "," & S, Shown(f, P, Q, S))
                       f.optCapacity.Checked = False
                       ' With the bounds 5000 and 10000 in force, P at 5000 and Q at 10000 sit on
                       ' the bounds and are left out, leaving S at 7500.
                       f.cmdFind.PerformClick()
                       Assert.Equal(S, Shown(f, P, Q, S))

                       ' Reset clears the filter fields and lists every position for the chosen
                       ' date again.
                       f.cmdReset.PerformClick()
                       Assert.Equal("", f.txtRegion.Text & f.txtPort.Text & f.txtCapacity.Text)
                       Assert.Equal(P & "," & Q & "," & S, Shown(f, P, Q, S))
                   Next

                   ' What Find shows can be edited and saved.
                   f.optDOE.Checked = True
                   f.txtPort.Text = "Colombo"
                   f.cmdFind.PerformClick()
                   Type(f, Row(f, Q), "ct_VslRemarks", "FIXED " & u)
                   Assert.Contains(" - Success.", Save(f))
                   Assert.Equal("FIXED " & u, Db.Scalar("SELECT ct_vslremarks FROM cm_vsldetails WHERE ct_vslname = @p0", Q))
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveRules_SameVesselAndMailDateAlreadyExists()
        Ui.Run(Sub()
                   Dim u = Db.Unique()
                   Dim V = "V" & u
                   Db.SignIn("charter1", "charter123")
                   Position(V, D, D, "Jeddah", "Saudi Arabia", "Red Sea", 6000)
                   Dim f = Open()
                   f.dtpDOE.Value = D

                   ' The same vessel and mail date is refused; another mail date is another position.
                   Type(f, NewRow(f), "ct_VslName", V)
                   Dim Later = NewRow(f)
                   Type(f, Later, "ct_VslName", V)
                   Type(f, Later, "ct_DOeMail", D.AddDays(1).ToString("dd/MMM/yyyy"))
                   ' The save raises two boxes: the refusal for the duplicate, then a summary of
                   ' failures and successes.
                   Assert.Equal({"Updated Failed. Data Already Exists", "0 - Failed." & vbCrLf & "0 - Success." & vbCrLf},
                                Ui.Messages(Sub() f.cmdsave.PerformClick()))
                   ' Only the seeded row has mail date D, and exactly one row has D+1. So the
                   ' refused row wrote nothing and the other was added.
                   Assert.Equal(1L, Db.Scalar("SELECT count(*) FROM cm_vsldetails WHERE ct_vslname = @p0 AND ct_doemail = @p1", V, D))
                   Assert.Equal(1L, Db.Scalar("SELECT count(*) FROM cm_vsldetails WHERE ct_vslname = @p0 AND ct_doemail = @p1", V, D.AddDays(1)))
               End Sub)
    End Sub
End Class
