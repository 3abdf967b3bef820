Imports System.IO

''' <summary>
''' The start, signing in and out through the sign-in window.
''' </summary>
Public Class LoginTests

    ''' <summary>Fills the sign-in window as a user does and presses Log In.</summary>
    Private Function SignIn(ByVal user As String, ByVal password As String, Optional ByVal admin As Boolean = True) As frmLogin
        ' Reset before each sign-in so that a true PbisClient afterwards comes from this sign-in
        ' alone.
        PbisClient = False
        Dim login As New frmLogin
        login.Show()
        login.ChkAdmin.Checked = admin
        login.txtLoginName.Text = user
        login.txtPassword.Text = password
        login.cmdLogin.PerformClick()
        ' Pumps pending window messages so that the forms opened by the click exist before the
        ' caller checks them.
        Ui.Pump()
        Return login
    End Function

    Private Function LoggedOut(ByVal LoginID As Integer) As Boolean
        ' A session counts as ended once its login-log row has a logout time; a DBNull means it is
        ' still open.
        Return Not IsDBNull(Db.Scalar("SELECT logouttime FROM mtloginlog WHERE loginid = @p0", LoginID))
    End Function

    Private Function ServiceLog() As String()
        ' The service log lives in the folder named by DRX_RUN, or /tmp/dranorix when that
        ' variable is unset; each line is one request.
        Return File.ReadAllLines(Path.Combine(If(Environment.GetEnvironmentVariable("DRX_RUN"), "/tmp/dranorix"), "PrivaNoService.log"))
    End Function

    <Fact>
    Public Sub StartShowsTheSignInWindow()
        Ui.Run(Sub()
                   Dim app As New Global.DranoRix.My.MyApplication
                   Dim inner = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                   ' The start reads the installation's IsRemote (true in App.config).
                   PbIsRemote = False
                   ' OnStartup is protected on the application base class, so reflection runs it
                   ' with an empty argument list.
                   app.GetType.GetMethod("OnStartup", inner).Invoke(app, {New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({}))})
                   Assert.True(PbIsRemote)
                   ' OnCreateMainForm assigns the protected MainForm property, which is read back
                   ' by reflection and must be the sign-in window.
                   app.GetType.GetMethod("OnCreateMainForm", inner).Invoke(app, Nothing)
                   Dim login = Assert.IsType(Of frmLogin)(app.GetType.GetProperty("MainForm", inner).GetValue(app))
                   login.Show()
                   Ui.Pump()
                   Assert.True(login.Visible)
                   Assert.True(login.txtLoginName.Visible And login.txtPassword.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub AgentSignsInToTheWorkspaceAndTheNameIsRemembered()
        Ui.Run(Sub()
                   Dim login = SignIn("agent1", "agent123")
                   Assert.Equal("Login Accepted.", login.lblFailure.Text)
                   Assert.NotNull(Ui.OpenForm(Of frmMain)())
                   Assert.False(login.Visible)
                   Assert.Equal("agent1", PbUserData.UserName)
                   ' Exactly one log row for this login has no logout time, meaning the session is
                   ' open.
                   Assert.Equal(1, Db.Scalar("SELECT count(*) FROM mtloginlog WHERE loginid = @p0 AND logouttime IS NULL", PbUserData.LoginID))

                   ' A new sign-in window opens with the last user name already filled in.
                   Dim nextStart As New frmLogin
                   nextStart.Show()
                   Assert.Equal("agent1", nextStart.txtLoginName.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EachRoleGetsItsWindow()
        Ui.Run(Sub()
                   ' A charter user gets the vessel window and not the main workspace.
                   SignIn("charter1", "charter123")
                   Assert.NotNull(Ui.OpenForm(Of frmctVessel)())
                   Assert.Null(Ui.OpenForm(Of frmMain)())
                   Ui.CloseAll()

                   ' Clients sign in with the admin box cleared.
                   SignIn("client1", "client123", admin:=False)
                   Assert.True(PbisClient)
                   Assert.NotNull(Ui.OpenForm(Of frmMain)())
                   Ui.CloseAll()

                   ' Staff who are neither managers nor clients have no workspace: the sign-in window stays.
                   Dim staff = "staff" & Db.Unique()
                   ' A user of category MT is created under a unique name, so it is neither a
                   ' manager nor a client.
                   Db.Scalar("INSERT INTO mtuser (mtusername, mtpassword, fullname, mtcategory) VALUES (@p0, 'staff123', 'Staff', 'MT') RETURNING mtuser_id", staff)
                   Dim login = SignIn(staff, "staff123")
                   Assert.True(login.Visible)
                   Assert.Null(Ui.OpenForm(Of frmMain)())
               End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordOrEmptyFieldIsRefused()
        Ui.Run(Sub()
                   Dim login = SignIn("agent1", "wrong")
                   Assert.Equal("Login Failed.", login.lblFailure.Text)
                   Assert.True(login.Visible)
                   Assert.Null(Ui.OpenForm(Of frmMain)())

                   login.txtLoginName.Text = "agent1"
                   login.txtPassword.Text = "   "
                   login.cmdLogin.PerformClick()
                   Assert.Equal("Empty User Name and/or Password.", login.lblFailure.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AlternateServerTakesTheNextSignIn()
        Ui.Run(Sub()
                   Dim login As New frmLogin
                   login.Show()
                   Dim said = Ui.Messages(Sub() login.UseAlternateServerToolStripMenuItem.PerformClick())
                   ' Finally turns the alternate server off even when an assert fails, so later
                   ' tests go to the usual server.
                   Try
                       Assert.Equal({"Alternate Server Selected!"}, said)
                       SignIn("charter1", "charter123")
                       Assert.NotNull(Ui.OpenForm(Of frmctVessel)())
                       ' The last logged request shows that the sign-in went to the second
                       ' service.
                       Assert.Equal("/PrivaNoService2.asmx GetLogin charter1", ServiceLog().Last())
                   Finally
                       PbAlternateServer = False
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub RequestLogoutClosesASessionLeftOpen_OnARemoteInstallationOnly()
        Ui.Run(Sub()
                   ' A session left open: signed in, and the program ended without signing out.
                   Assert.True(GetLogInfoFromWeb("remote1", "remote123", 100))
                   Dim LeftOpen = PbUserData.LoginID
                   Dim login As New frmLogin
                   login.Show()
                   login.txtLoginName.Text = "remote1"
                   login.txtPassword.Text = "remote123"

                   ' An office installation refuses it and sends nothing.
                   PbIsRemote = False
                   ' Counting log lines before the request lets the assert below prove that
                   ' nothing was sent.
                   Dim Sent = ServiceLog().Length
                   Assert.Equal({"Logout Request Only Available for Remote users!"},
                                Ui.Messages(Sub() login.RequestLogoutToolStripMenuItem.PerformClick()))
                   Assert.Equal(Sent, ServiceLog().Length)

                   ' A remote one, as App.config sets it.
                   PbIsRemote = True
                   login.txtPassword.Text = "wrong"
                   ' A wrong password is refused, and the open session stays open.
                   Assert.Equal({"Logging out failed. Contact Help Line!"}, Ui.Messages(Sub() login.RequestLogoutToolStripMenuItem.PerformClick()))
                   Assert.False(LoggedOut(LeftOpen))
                   login.txtPassword.Text = "remote123"
                   Assert.Equal({"Successfully Logged Out"}, Ui.Messages(Sub() login.RequestLogoutToolStripMenuItem.PerformClick()))
                   Assert.True(LoggedOut(LeftOpen))
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingAWorkspaceSignsOut()
        Ui.Run(Sub()
                   SignIn("client1", "client123", admin:=False)
                   ' Logging out of a client's workspace ends the session recorded for that
                   ' sign-in.
                   Ui.OpenForm(Of frmMain)().LogoutToolStripMenuItem.PerformClick()
                   Ui.Pump()
                   Assert.True(LoggedOut(PbUserData.LoginID))

                   ' The sign-in window shown after a client left starts as a fresh start does.
                   Dim login = Application.OpenForms.OfType(Of frmLogin).Last(Function(f) f.Visible)
                   Assert.True(login.ChkAdmin.Visible And login.ChkAdmin.Checked)
                   login.txtLoginName.Text = "agent1"
                   login.txtPassword.Text = "agent123"
                   login.cmdLogin.PerformClick()
                   Assert.Equal("Login Accepted.", login.lblFailure.Text)
                   Assert.True(Ui.OpenForm(Of frmMain)().Visible)

                   SignIn("charter1", "charter123")
                   ' Closing the charter window alone also ends the session.
                   Ui.OpenForm(Of frmctVessel)().Close()
                   Ui.Pump()
                   Assert.True(LoggedOut(PbUserData.LoginID))
                   Assert.Null(Ui.OpenForm(Of frmctVessel)())

                   ' Quit returns to the sign-in window.
                   Dim charter = SignIn("charter1", "charter123")
                   Ui.OpenForm(Of frmctVessel)().QuitToolStripMenuItem.PerformClick()
                   Ui.Pump()
                   Assert.Null(Ui.OpenForm(Of frmctVessel)())
                   ' Quit shows a sign-in window other than the one this sign-in used.
                   Assert.True(Application.OpenForms.OfType(Of frmLogin).Any(Function(f) f IsNot charter AndAlso f.Visible))
               End Sub)
    End Sub
End Class
