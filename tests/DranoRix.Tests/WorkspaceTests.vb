Imports System.IO

''' <summary>
''' The workspace's menus, About and screen capture, and what the lists rest on: the
''' branch list through FillList, the offline port list and the typed data set of Form 3.
''' </summary>
Public Class WorkspaceTests

    ''' <summary>Runs the action and closes the dialog of type T it opens; returns that dialog.</summary>
    Private Shared Function CloseDialog(Of T As Form)(ByVal action As Action) As T
        Dim shown As T = Nothing
        ' The timer ticks every 50 ms while the action runs, so a modal dialog the action opens is
        ' found and closed, letting the action return.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    ' Each tick takes the first open form of type T; until the
                                    ' dialog appears, shown stays Nothing, and that is what gets
                                    ' returned if it never opens.
                                    shown = Application.OpenForms.OfType(Of T).FirstOrDefault()
                                    If shown IsNot Nothing Then shown.Close()
                                End Sub
        closer.Start()
        action()
        ' Disposing after the action returns stops further ticks from touching other forms.
        closer.Dispose()
        Return shown
    End Function

    <Fact>
    Public Sub MenusOpenTheFormsAndTools()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim main As New frmMain
                   main.Show()
                   ' These five items open forms without blocking, so the test clicks them all
                   ' first and then finds each form among the open ones.
                   For Each item In {main.ImporterToolStripMenuItem, main.VesselsToolStripMenuItem, main.IGMMasterToolStripMenuItem,
                                     main.JsonMasterToolStripMenuItem, main.CargoDetailsToolStripMenuItem}
                       item.PerformClick()
                   Next
                   Assert.StartsWith("Customers [IMPA]", Ui.OpenForm(Of frmCustomer)().Text)
                   Assert.NotNull(Ui.OpenForm(Of frmVessel)())
                   Assert.NotNull(Ui.OpenForm(Of frmigmMaster)())
                   Assert.NotNull(Ui.OpenForm(Of frmjsonMaster)())
                   Assert.NotNull(Ui.OpenForm(Of frmcargoDetails)())
                   ' Ports World opens frmSelect as a dialog, so the click goes through
                   ' CloseDialog instead.
                   Assert.NotNull(CloseDialog(Of frmSelect)(Sub() main.PortsWorldToolStripMenuItem.PerformClick()))

                   Dim about = CloseDialog(Of frmAbout)(Sub() main.AboutToolStripMenuItem.PerformClick())
                   Assert.Equal("Version " & ProductInfo.AppVersion, about.lblVersion.Text)

                   Dim said = Ui.Messages(Sub() main.CaptureScreenToolStripMenuItem.PerformClick())
                   ' The single message ends with the saved file's path, which begins at
                   ' PbstartupPath, so the text before it is cut off.
                   Dim shot = said.Single().Substring(said.Single().IndexOf(PbstartupPath))
                   ' The first two bytes FF D8 are the JPEG start-of-image marker, showing that
                   ' the capture was saved as a JPEG.
                   Assert.Equal({&HFF, &HD8}, File.ReadAllBytes(shot).Take(2).Select(Function(b) CInt(b)))

                   Assert.Equal({"Alternate Server Selected!"}, Ui.Messages(Sub() main.UseAlternateServerToolStripMenuItem.PerformClick()))
                   Assert.True(main.UseAlternateServerToolStripMenuItem.Checked)
                   ' A second click unchecks the alternate server again.
                   main.UseAlternateServerToolStripMenuItem.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub BranchListFollowsTheCategory()
        Ui.Run(Sub()
                   Db.SignIn("agent1", "agent123")
                   Dim cbo As New ComboBox
                   ' For agent1 the list holds "-ALL-" at ID 0, followed by the three branches at
                   ' IDs 1 to 3.
                   UpdateBranchList(cbo, "-ALL-")
                   Dim items = cbo.Items.Cast(Of ListItem).ToList()
                   Assert.Equal({"-ALL-", "Chennai", "Tuticorin", "Cochin"}, items.Select(Function(i) i.Value))
                   Assert.Equal({0, 1, 2, 3}, items.Select(Function(i) i.ID))

                   ' With category CL1 the same call keeps only the "-ALL-" entry.
                   PbUserData.Category = "CL1"
                   UpdateBranchList(cbo, "-ALL-")
                   Assert.Equal({"-ALL-"}, cbo.Items.Cast(Of ListItem).Select(Function(i) i.Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub PortListsComeFromTheOfflineFiles()
        ' The port lists come from offline files, so this test needs no sign-in or UI thread.
        Dim india = GetPortList(emConstants.PortListIndia)
        Dim world = GetPortList(emConstants.PortListWorld)
        Assert.Contains("INNSA1", india.AsEnumerable().Select(Function(r) r("TSCODE").ToString))
        Assert.Contains("Rotterdam", world.AsEnumerable().Select(Function(r) r("TSName").ToString))
        ' An Indian code missing from the world list shows that the two files are read separately.
        Assert.DoesNotContain("INNSA1", world.AsEnumerable().Select(Function(r) r("TSCODE").ToString))
    End Sub
End Class
