' A login form that checks the entered user name and password with the server and, on success,
' opens a workspace form. Which form opens depends on the admin checkbox and the shared flags
' PbUserData.isManager, PbIsChartering and PbisClient. On load it pre-fills the user name and
' adjusts the checkboxes for client installations. Menu items pass work to shared helpers for the
' alternate server, update download and help. A remote logout request goes through AutoLogout,
' which picks one of two SOAP clients according to PbAlternateServer.
Imports System.ComponentModel
Imports DranoRix.MTMAN

Public Class frmLogin

    Public Sub New()
        InitializeComponent()
        ' Mono sized the window when its Text was still empty (no title bar counted); setting the
        ' client size again now counts it, as Windows does when it creates the window.
        ClientSize = ClientSize
    End Sub

    ''' <summary>
    ''' Handles both the button and the menu item. The empty-field check runs before the Try, so an
    ''' empty field leaves the password untouched because the Finally block that clears it is never
    ''' reached.
    ''' </summary>
    Private Sub cmdLogin_Click(sender As Object, e As EventArgs) Handles cmdLogin.Click, LoginToolStripMenuItem.Click
        Dim sUserName As String
        Dim sPassword As String
        Dim lm As Short
        Dim lFrmStatus As New frmStatus

        sUserName = txtLoginName.Text.Trim
        sPassword = txtPassword.Text.Trim

        If (sUserName = "") Or (sPassword = "") Then
            lblFailure.Text = "Empty User Name and/or Password."
            Exit Sub
        End If

        Dim lopframe As Form = Nothing

        Try
            Cursor.Current = Cursors.AppStarting
            lFrmStatus.Show("Connecting to DranoRix Network...")

            lblFailure.Text = "Please Wait. Logging into DranoRix Network."
            lblFailure.Refresh()
            ' The login mode is 101 when ChkLogon is ticked and 100 otherwise. It is passed
            ' straight to GetLogInfoFromWeb.
            If ChkLogon.Checked = True Then
                lm = 101
            Else
                lm = 100
            End If

            Refresh()

            If GetLogInfoFromWeb(sUserName, sPassword, lm) = True Then
                lblFailure.Text = "Login Accepted."
                lblFailure.Refresh()

                lFrmStatus.Text = "Welcome to DranoRix MIS!"

                lFrmStatus.Show("Login Success! Please Wait While Loading....")
                ' The name is saved only after an accepted login, and frmLogin_Load fills the name
                ' box from it first next time.
                My.Settings.LastUserName = sUserName.Trim
                My.Settings.Save()

                ' With admin ticked and a manager account, the choice is frmctVessel when
                ' chartering and frmMain otherwise. Failing that, a client installation gets
                ' frmMain. For example, admin unticked on a non-client installation leaves
                ' lopframe empty, and the throw below puts "No workspace is available for this
                ' account." in the failure label.
                If ChkAdmin.Checked = True And PbUserData.isManager = True Then
                    If PbIsChartering Then
                        lopframe = New frmctVessel
                    Else
                        lopframe = New frmMain
                    End If
                ElseIf PbisClient = True Then
                    lopframe = New frmMain
                End If

                If lopframe Is Nothing Then
                    Throw New InvalidOperationException("No workspace is available for this account.")
                End If

                ' The login form is hidden, not closed, so its instance stays alive while the
                ' workspace form runs.
                Me.Hide()
                lFrmStatus.Close()
                lFrmStatus.Dispose()

                lopframe.Show()
            Else
                lFrmStatus.Show("Login Failed. Disconnecting...")
                lFrmStatus.Close()
                lFrmStatus.Dispose()

                lblFailure.Text = "Login Failed."
                txtPassword.Focus()
            End If

        Catch myExp As Exception
            ' Any exception in the Try, including a rejected workspace choice, ends here. The
            ' status window is closed and the exception message is shown in the failure label.
            lFrmStatus.Show("Login Failed. Disconnecting...")
            lFrmStatus.Close()
            lFrmStatus.Dispose()
            MsgBox("Login Failed!", vbCritical, "Login Error!")
            lblFailure.Text = "Login Failed. Reason: " & myExp.Message
            lblFailure.Refresh()
        Finally
            ' Runs on every path that entered the Try, so the password is cleared after success,
            ' rejection or exception.
            txtPassword.Text = ""
            txtPassword.Focus()
        End Try

    End Sub
    Private Sub LLblCopy_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click, ExitToolStripMenuItem.Click
        Try

            ' Kill ends the process at once. Application.Exit is reached only if disposing or
            ' killing throws, since the empty Catch swallows it.
            Me.Dispose()
            Process.GetCurrentProcess().Kill()
        Catch
        End Try

        Application.Exit()
    End Sub

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblCopy.Text = "© 2022 Contoso Systems. All rights reserved."
        UpdateCaption(Me)

        UseAlternateServerToolStripMenuItem.Checked = PbAlternateServer

        CreateTempFolder()
        ' On client installations the admin box is forced unchecked as well as hidden.
        ' cmdLogin_Click can then only pick a workspace through its PbisClient branch.
        If PbisClient = True Then
            ChkAdmin.Visible = False
            ChkAdmin.Enabled = False
            ChkAdmin.CheckState = CheckState.Unchecked
            ChkLogon.Visible = False
        End If

        ' The name box is pre-filled from the saved last user name, then PbUserData.UserName, then
        ' the Windows account name. Focus goes to the password whenever one of these is found.
        If Len(chkNull(My.Settings.LastUserName.ToString)) <> 0 Then
            txtLoginName.Text = My.Settings.LastUserName.ToString
            txtPassword.Focus()
            Refresh()

        ElseIf Len(PbUserData.UserName) <> 0 Then
            txtLoginName.Text = PbUserData.UserName
            txtPassword.Focus()
            Refresh()

        ElseIf Len(Environment.UserName) <> 0 Then
            txtLoginName.Text = Environment.UserName
            txtPassword.Focus()
            txtPassword.Refresh()
        Else
            txtLoginName.Focus()
            Refresh()
        End If
    End Sub


    Private Sub txtLoginName_Enter(sender As Object, e As EventArgs) Handles txtLoginName.Enter, txtPassword.Enter
        txtBoxEnter(sender)
    End Sub

    Private Sub txtLoginName_Leave(sender As Object, e As EventArgs) Handles txtLoginName.Leave, txtPassword.Leave
        txtBoxLeave(sender)
    End Sub
    Private Sub txtLoginName_Validating(sender As Object, e As CancelEventArgs) Handles txtLoginName.Validating
        txtBoxValidating(sender, LogErr, e, 6)
    End Sub

    Private Sub frmLogin_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' Runs on each activation. When another instance exists, the first other process with
            ' the same name is brought forward and this instance exits. Any failure is ignored.
            If PrevInstance() = True Then
                MsgBox("The application is already running! Changing to the previously opened instance!", vbInformation, "DranoRix® 2.21")
                For Each p As Process In Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
                    If p.Id <> Process.GetCurrentProcess.Id Then
                        AppActivate(p.Id)
                        Exit For
                    End If
                Next
                Application.Exit()
            End If
        Catch
        End Try
    End Sub

    Private Sub lblCopy_Click(sender As Object, e As EventArgs) Handles lblCopy.Click
        Try
            ' Marks the link visited and opens the site with the system's default handler. A
            ' failure to launch is ignored.
            lblCopy.LinkVisited = True
            System.Diagnostics.Process.Start("http://www.contoso-systems.example")
        Catch
        End Try
    End Sub

    Private Sub AlternateServerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UseAlternateServerToolStripMenuItem.Click
        UseAlternateServer(sender)
    End Sub

    Private Sub DownloadMTMANUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownloadMTMANUpdateToolStripMenuItem.Click
        DownloadUpdate()
    End Sub
    ''' <summary>
    ''' Asks the server to end the session for this machine name. It needs both fields filled and is
    ''' refused on an office installation (PbIsRemote, from App.config's IsRemote).
    ''' </summary>
    Private Sub RequestLogoutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RequestLogoutToolStripMenuItem.Click
        If PbIsRemote = False Then
            MsgBox("Logout Request Only Available for Remote users!", vbOKOnly Or vbInformation, "Info: DranoRix® 2.21")
            Exit Sub
        End If

        Dim sUserName = txtLoginName.Text.Trim
        Dim sPassword = txtPassword.Text.Trim

        ' The server ends the session identified by this machine name together with the
        ' credentials.
        Dim sCompName As String = System.Environment.MachineName.Trim

        If sUserName = "" Or sPassword = "" Then
            lblFailure.Text = "Empty User Name and/or Password."
            MsgBox("Empty User Name and/or Password.", vbOKOnly Or vbInformation, "Info: DranoRix® 2.21")
            Exit Sub
        End If

        ' Mode 100 is passed as the login mode, the same value cmdLogin_Click uses when ChkLogon
        ' is unticked.
        Dim logresult As Boolean = AutoLogout(sUserName, sPassword, sCompName, 100)

        If logresult = True Then
            MsgBox("Successfully Logged Out", vbOKOnly Or vbInformation, "Info: DranoRix® 2.21")
        Else
            MsgBox("Logging out failed. Contact Help Line!", vbOKOnly Or vbInformation, "Info: DranoRix® 2.21")
        End If
    End Sub

    ''' <summary>
    ''' Returns False on an office installation, for any exception (after a message box), and for any
    ''' reply whose DataSetName is not "LOGINSUCCESS".
    ''' </summary>
    Function AutoLogout(ByVal username As String, ByVal password As String, ByVal stationname As String, ByVal Logmode As Integer) As Boolean
        Dim ResultData As DataSet
        Dim lfrmstatus As New frmStatus
        Dim empireServer As Object = Nothing
        Try
            ' An office installation returns before any status window or server call. The Finally
            ' block still disposes the status window.
            If PbIsRemote = False Then
                Return False
            End If

            lfrmstatus.Show("Connecting to Central Server...")

            ' The variable is typed Object, so the calls below are late bound and work the same on
            ' either generated client type.
            If PbAlternateServer = False Then
                empireServer = New VelmeFen.PrivaNoServiceSoapClient
            Else
                empireServer = New VelmeFen2.PrivaNoServiceSoapClient
            End If

            lfrmstatus.Show("Retrieving Details from the Server...")

            ' Client installations call GetLoginchk with a trimmed user name. Others call GetLogin
            ' with the name as given and one more argument. RequestLogoutToolStripMenuItem_Click
            ' already trims it anyway.
            If PbisClient = True Then
                ResultData = empireServer.GetLoginchk(username.Trim, password, stationname, Logmode, 103, 100)
            Else

                ResultData = empireServer.GetLogin(username, password, stationname, Logmode, 103, 100, 220729)
            End If

            ' The client is closed before the result is read. On an exception it is aborted
            ' instead.
            empireServer.close()
            lfrmstatus.Close()
            ' Success depends only on the DataSetName. A reply with any other name gives False
            ' with no message, while a missing reply throws and ends in the Catch with a message
            ' box.
            If ResultData.DataSetName = "LOGINSUCCESS" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            If empireServer IsNot Nothing Then
                empireServer.Abort()
            End If
            MsgBox("Server/Connection Failed or Server Not responding." & vbNewLine & vbNewLine &
                   "Tip:" & vbTab & "Please Use Alternate Server (CTRL+F8) or Contact the HelpDesk.", vbOKOnly Or vbExclamation, "Server/Connection Problem:")
            Return False
        Finally
            ' The status window is disposed on every path, including the early office-installation return.
            lfrmstatus.Dispose()
        End Try

    End Function

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        ' Help is handled entirely by the shared ShowHelp helper.
        ShowHelp()
    End Sub
End Class
