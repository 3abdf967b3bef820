Imports DranoRix.MTMAN

''' <summary>
''' The workspace of agents and clients: its menus open the entry forms and tools. Closing it signs
''' the user out and shows the sign-in window again.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' The check mark on the alternate-server item is set from PbAlternateServer, so the menu opens
    ''' showing the current choice. The user line shows the full name followed by the category in
    ''' square brackets.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateCaption(Me)
        UseAlternateServerToolStripMenuItem.Checked = PbAlternateServer
        lblUser.Text = PbUserData.FullName & " [" & PbUserData.Category & "]"
    End Sub

    ''' <summary>
    ''' One handler serves all seven customer menus. Each item's Tag carries the customer type
    ''' passed to ShowCustform, and the form always opens in Add mode. A new customer menu therefore
    ''' needs its Tag set and its Click added to this Handles list.
    ''' </summary>
    Private Sub CustomerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImporterToolStripMenuItem.Click,
            NotifiedPartyToolStripMenuItem.Click, MLOToolStripMenuItem.Click, ContainerAgentToolStripMenuItem.Click,
            ShipLineToolStripMenuItem.Click, TransporterToolStripMenuItem.Click, TerminalOperatorToolStripMenuItem.Click
        ShowCustform(CType(sender, ToolStripMenuItem).Tag, emConstants.ModeAdd)
    End Sub

    Private Sub VesselsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VesselsToolStripMenuItem.Click
        ' Each of these entry forms is opened in Add mode.
        ShowShipform(emConstants.ModeAdd)
    End Sub

    Private Sub IGMMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IGMMasterToolStripMenuItem.Click
        ShowIgmMasterform(emConstants.ModeAdd)
    End Sub

    Private Sub JsonMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JsonMasterToolStripMenuItem.Click
        ShowjsonMasterform(emConstants.ModeAdd)
    End Sub

    Private Sub CargoDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CargoDetailsToolStripMenuItem.Click
        ShowcargoDetailsform(emConstants.ModeAdd)
    End Sub

    Private Sub SelectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PortsIndiaToolStripMenuItem.Click,
            PortsWorldToolStripMenuItem.Click, CountriesToolStripMenuItem.Click, CodeListToolStripMenuItem.Click
        ' The list kind comes from the clicked item's Tag, in the same way as the customer menus.
        ShowSelectForm(CType(sender, ToolStripMenuItem).Tag)
    End Sub

    Private Sub CaptureScreenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CaptureScreenToolStripMenuItem.Click
        ' The folder is made before the capture is written into it. The name carries a 14-digit
        ' stamp from year to second, so two captures taken within the same second get the same
        ' name.
        CreateFolder(PbstartupPath)
        CaptureScreen(PbstartupPath & "\ScreenCapture" & Format(Now, "yyyyMMddHHmmss") & ".jpg")
    End Sub

    Private Sub UseAlternateServerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UseAlternateServerToolStripMenuItem.Click
        UseAlternateServer(sender)
    End Sub

    Private Sub DownloadUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownloadUpdateToolStripMenuItem.Click
        DownloadUpdate()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        ShowHelp()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ShowAbout()
    End Sub

    Private Sub LogoutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LogoutToolStripMenuItem.Click
        ' Logout only closes the window. The sign-out itself runs in FormClosing, so closing with
        ' the window's own button takes the same path.
        Me.Close()
    End Sub

    ''' <summary>
    ''' As CharterMan's Logout: when the server does not confirm the logout, Yes closes anyway and
    ''' No keeps the workspace open.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' frmCloseLogin(100) is tried first. Because of OrElse, the Yes/No question is asked only
        ' when that call returns False.
        If MTAppFunctions.frmCloseLogin(100) OrElse
           MessageBox.Show(Me, "Logout information not saved in the Server." & ControlChars.CrLf &
                           "Press Yes to Continue with Closing the Application or press No to retry again.",
                           "Logout Error:", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            ' A new sign-in window is shown before this one finishes closing.
            Dim f As New frmLogin
            f.Show()
        Else
            ' Answering No cancels the close, so the workspace stays open for another try.
            e.Cancel = True
        End If
    End Sub
End Class
