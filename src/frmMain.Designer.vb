<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomersMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MastersMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListsMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifiedPartyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MLOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContainerAgentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShipLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransporterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminalOperatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VesselsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IGMMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JsonMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CargoDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortsIndiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortsWorldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CountriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CodeListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaptureScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UseAlternateServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuToolStripMenuItem, Me.CustomersMenuToolStripMenuItem, Me.MastersMenuToolStripMenuItem, Me.ListsMenuToolStripMenuItem, Me.ToolsMenuToolStripMenuItem, Me.HelpMenuToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'FileMenuToolStripMenuItem
        '
        Me.FileMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogoutToolStripMenuItem})
        Me.FileMenuToolStripMenuItem.Name = "FileMenuToolStripMenuItem"
        Me.FileMenuToolStripMenuItem.Text = "&File"
        '
        'LogoutToolStripMenuItem
        '
        Me.LogoutToolStripMenuItem.Name = "LogoutToolStripMenuItem"
        Me.LogoutToolStripMenuItem.Text = "Logout"
        '
        'CustomersMenuToolStripMenuItem
        '
        Me.CustomersMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImporterToolStripMenuItem, Me.NotifiedPartyToolStripMenuItem, Me.MLOToolStripMenuItem, Me.ContainerAgentToolStripMenuItem, Me.ShipLineToolStripMenuItem, Me.TransporterToolStripMenuItem, Me.TerminalOperatorToolStripMenuItem})
        Me.CustomersMenuToolStripMenuItem.Name = "CustomersMenuToolStripMenuItem"
        Me.CustomersMenuToolStripMenuItem.Text = "&Customers"
        '
        'ImporterToolStripMenuItem
        '
        Me.ImporterToolStripMenuItem.Name = "ImporterToolStripMenuItem"
        Me.ImporterToolStripMenuItem.Tag = "IMPA"
        Me.ImporterToolStripMenuItem.Text = "Importer"
        '
        'NotifiedPartyToolStripMenuItem
        '
        Me.NotifiedPartyToolStripMenuItem.Name = "NotifiedPartyToolStripMenuItem"
        Me.NotifiedPartyToolStripMenuItem.Tag = "NOPY"
        Me.NotifiedPartyToolStripMenuItem.Text = "Notified Party"
        '
        'MLOToolStripMenuItem
        '
        Me.MLOToolStripMenuItem.Name = "MLOToolStripMenuItem"
        Me.MLOToolStripMenuItem.Tag = "TSMM"
        Me.MLOToolStripMenuItem.Text = "MLO"
        '
        'ContainerAgentToolStripMenuItem
        '
        Me.ContainerAgentToolStripMenuItem.Name = "ContainerAgentToolStripMenuItem"
        Me.ContainerAgentToolStripMenuItem.Tag = "CNGA"
        Me.ContainerAgentToolStripMenuItem.Text = "Container Agent"
        '
        'ShipLineToolStripMenuItem
        '
        Me.ShipLineToolStripMenuItem.Name = "ShipLineToolStripMenuItem"
        Me.ShipLineToolStripMenuItem.Tag = "TSMS"
        Me.ShipLineToolStripMenuItem.Text = "Ship Line"
        '
        'TransporterToolStripMenuItem
        '
        Me.TransporterToolStripMenuItem.Name = "TransporterToolStripMenuItem"
        Me.TransporterToolStripMenuItem.Tag = "TSMT"
        Me.TransporterToolStripMenuItem.Text = "Transporter"
        '
        'TerminalOperatorToolStripMenuItem
        '
        Me.TerminalOperatorToolStripMenuItem.Name = "TerminalOperatorToolStripMenuItem"
        Me.TerminalOperatorToolStripMenuItem.Tag = "TEOP"
        Me.TerminalOperatorToolStripMenuItem.Text = "Terminal Operator"
        '
        'MastersMenuToolStripMenuItem
        '
        Me.MastersMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VesselsToolStripMenuItem, Me.IGMMasterToolStripMenuItem, Me.JsonMasterToolStripMenuItem, Me.CargoDetailsToolStripMenuItem})
        Me.MastersMenuToolStripMenuItem.Name = "MastersMenuToolStripMenuItem"
        Me.MastersMenuToolStripMenuItem.Text = "&Masters"
        '
        'VesselsToolStripMenuItem
        '
        Me.VesselsToolStripMenuItem.Name = "VesselsToolStripMenuItem"
        Me.VesselsToolStripMenuItem.Text = "Vessels"
        '
        'IGMMasterToolStripMenuItem
        '
        Me.IGMMasterToolStripMenuItem.Name = "IGMMasterToolStripMenuItem"
        Me.IGMMasterToolStripMenuItem.Text = "IGM Master"
        '
        'JsonMasterToolStripMenuItem
        '
        Me.JsonMasterToolStripMenuItem.Name = "JsonMasterToolStripMenuItem"
        Me.JsonMasterToolStripMenuItem.Text = "Voyage Master (JSON)"
        '
        'CargoDetailsToolStripMenuItem
        '
        Me.CargoDetailsToolStripMenuItem.Name = "CargoDetailsToolStripMenuItem"
        Me.CargoDetailsToolStripMenuItem.Text = "Cargo Details"
        '
        'ListsMenuToolStripMenuItem
        '
        Me.ListsMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortsIndiaToolStripMenuItem, Me.PortsWorldToolStripMenuItem, Me.CountriesToolStripMenuItem, Me.CodeListToolStripMenuItem})
        Me.ListsMenuToolStripMenuItem.Name = "ListsMenuToolStripMenuItem"
        Me.ListsMenuToolStripMenuItem.Text = "&Lists"
        '
        'PortsIndiaToolStripMenuItem
        '
        Me.PortsIndiaToolStripMenuItem.Name = "PortsIndiaToolStripMenuItem"
        Me.PortsIndiaToolStripMenuItem.Tag = "IPORTLST"
        Me.PortsIndiaToolStripMenuItem.Text = "Ports (India)"
        '
        'PortsWorldToolStripMenuItem
        '
        Me.PortsWorldToolStripMenuItem.Name = "PortsWorldToolStripMenuItem"
        Me.PortsWorldToolStripMenuItem.Tag = "WPORTLST"
        Me.PortsWorldToolStripMenuItem.Text = "Ports (World)"
        '
        'CountriesToolStripMenuItem
        '
        Me.CountriesToolStripMenuItem.Name = "CountriesToolStripMenuItem"
        Me.CountriesToolStripMenuItem.Tag = "CNTRYLST"
        Me.CountriesToolStripMenuItem.Text = "Countries"
        '
        'CodeListToolStripMenuItem
        '
        Me.CodeListToolStripMenuItem.Name = "CodeListToolStripMenuItem"
        Me.CodeListToolStripMenuItem.Tag = "CDLST"
        Me.CodeListToolStripMenuItem.Text = "Code List"
        '
        'ToolsMenuToolStripMenuItem
        '
        Me.ToolsMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaptureScreenToolStripMenuItem, Me.UseAlternateServerToolStripMenuItem, Me.DownloadUpdateToolStripMenuItem})
        Me.ToolsMenuToolStripMenuItem.Name = "ToolsMenuToolStripMenuItem"
        Me.ToolsMenuToolStripMenuItem.Text = "&Tools"
        '
        'CaptureScreenToolStripMenuItem
        '
        Me.CaptureScreenToolStripMenuItem.Name = "CaptureScreenToolStripMenuItem"
        Me.CaptureScreenToolStripMenuItem.Text = "Capture Screen"
        '
        'UseAlternateServerToolStripMenuItem
        '
        Me.UseAlternateServerToolStripMenuItem.Name = "UseAlternateServerToolStripMenuItem"
        Me.UseAlternateServerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.UseAlternateServerToolStripMenuItem.Text = "Use Alternate Server"
        '
        'DownloadUpdateToolStripMenuItem
        '
        Me.DownloadUpdateToolStripMenuItem.Name = "DownloadUpdateToolStripMenuItem"
        Me.DownloadUpdateToolStripMenuItem.Text = "Download Update"
        '
        'HelpMenuToolStripMenuItem
        '
        Me.HelpMenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpMenuToolStripMenuItem.Name = "HelpMenuToolStripMenuItem"
        Me.HelpMenuToolStripMenuItem.Text = "&Help"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'lblUser
        '
        Me.lblUser.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(784, 20)
        Me.lblUser.TabIndex = 1
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomersMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MastersMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListsMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImporterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifiedPartyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MLOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContainerAgentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShipLineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransporterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerminalOperatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VesselsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IGMMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JsonMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CargoDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortsIndiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortsWorldToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CountriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodeListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaptureScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UseAlternateServerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblUser As System.Windows.Forms.Label
End Class
