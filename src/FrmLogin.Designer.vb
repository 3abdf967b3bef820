<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdLogin As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents ImgTantras As System.Windows.Forms.PictureBox
    Friend WithEvents txtLoginName As System.Windows.Forms.TextBox
    Friend WithEvents lblFailure As System.Windows.Forms.TextBox
    Friend WithEvents ChkAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents MainStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents lblCopy As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LoginToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UseAlternateServerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DownloadMTMANUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RequestLogoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkLogon As System.Windows.Forms.CheckBox
    Friend WithEvents LogErr As System.Windows.Forms.ErrorProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLoginName = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdLogin = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.lblFailure = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LoginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RequestLogoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.UseAlternateServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DownloadMTMANUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChkAdmin = New System.Windows.Forms.CheckBox()
        Me.LogErr = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MainStatus = New System.Windows.Forms.StatusStrip()
        Me.lblCopy = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ImgTantras = New System.Windows.Forms.PictureBox()
        Me.ChkLogon = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.LogErr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainStatus.SuspendLayout()
        CType(Me.ImgTantras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(136, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "&User Name"
        '
        'txtLoginName
        '
        Me.txtLoginName.Location = New System.Drawing.Point(136, 24)
        Me.txtLoginName.MaxLength = 20
        Me.txtLoginName.Name = "txtLoginName"
        Me.txtLoginName.Size = New System.Drawing.Size(160, 20)
        Me.txtLoginName.TabIndex = 1
        Me.txtLoginName.Tag = "User Name"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(136, 62)
        Me.txtPassword.MaxLength = 20
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(160, 20)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.Tag = "Password"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(136, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "&Password"
        '
        'cmdLogin
        '
        Me.cmdLogin.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdLogin.Location = New System.Drawing.Point(224, 147)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(72, 24)
        Me.cmdLogin.TabIndex = 4
        Me.cmdLogin.Text = "&Log In"
        Me.cmdLogin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdLogin.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'cmdExit
        '
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExit.Location = New System.Drawing.Point(136, 147)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(72, 24)
        Me.cmdExit.TabIndex = 5
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'lblFailure
        '
        Me.lblFailure.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblFailure.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lblFailure.Location = New System.Drawing.Point(136, 90)
        Me.lblFailure.Multiline = True
        Me.lblFailure.Name = "lblFailure"
        Me.lblFailure.ReadOnly = True
        Me.lblFailure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFailure.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblFailure.Size = New System.Drawing.Size(160, 32)
        Me.lblFailure.TabIndex = 6
        Me.lblFailure.Text = "Enter Login Information"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoginToolStripMenuItem, Me.RequestLogoutToolStripMenuItem, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem, Me.ToolStripSeparator1, Me.UseAlternateServerToolStripMenuItem, Me.ToolStripSeparator2, Me.DownloadMTMANUpdateToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(229, 154)
        '
        'LoginToolStripMenuItem
        '
        Me.LoginToolStripMenuItem.Name = "LoginToolStripMenuItem"
        Me.LoginToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.LoginToolStripMenuItem.Text = "Login"
        '
        'RequestLogoutToolStripMenuItem
        '
        Me.RequestLogoutToolStripMenuItem.Name = "RequestLogoutToolStripMenuItem"
        Me.RequestLogoutToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.RequestLogoutToolStripMenuItem.Text = "Request Logout"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(225, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(225, 6)
        '
        'UseAlternateServerToolStripMenuItem
        '
        Me.UseAlternateServerToolStripMenuItem.CheckOnClick = True
        Me.UseAlternateServerToolStripMenuItem.Name = "UseAlternateServerToolStripMenuItem"
        Me.UseAlternateServerToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.UseAlternateServerToolStripMenuItem.Text = "Use Alternate Server"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(225, 6)
        '
        'DownloadMTMANUpdateToolStripMenuItem
        '
        Me.DownloadMTMANUpdateToolStripMenuItem.Name = "DownloadMTMANUpdateToolStripMenuItem"
        Me.DownloadMTMANUpdateToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.DownloadMTMANUpdateToolStripMenuItem.Text = "Download MTMAN® Update"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ChkAdmin
        '
        Me.ChkAdmin.Checked = True
        Me.ChkAdmin.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAdmin.Enabled = False
        Me.ChkAdmin.FlatAppearance.CheckedBackColor = System.Drawing.Color.Yellow
        Me.ChkAdmin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkAdmin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkAdmin.Location = New System.Drawing.Point(224, 1)
        Me.ChkAdmin.Name = "ChkAdmin"
        Me.ChkAdmin.Size = New System.Drawing.Size(72, 21)
        Me.ChkAdmin.TabIndex = 8
        Me.ChkAdmin.Text = "&Admin"
        '
        'LogErr
        '
        Me.LogErr.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.LogErr.ContainerControl = Me
        '
        'MainStatus
        '
        Me.MainStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCopy})
        Me.MainStatus.Location = New System.Drawing.Point(0, 173)
        Me.MainStatus.Name = "MainStatus"
        Me.MainStatus.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MainStatus.Size = New System.Drawing.Size(312, 24)
        Me.MainStatus.SizingGrip = False
        Me.MainStatus.TabIndex = 16
        Me.MainStatus.Text = "StatusStrip1"
        '
        'lblCopy
        '
        Me.lblCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblCopy.IsLink = True
        Me.lblCopy.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lblCopy.LinkColor = System.Drawing.SystemColors.ControlText
        Me.lblCopy.Name = "lblCopy"
        Me.lblCopy.Padding = New System.Windows.Forms.Padding(2)
        Me.lblCopy.Size = New System.Drawing.Size(297, 19)
        Me.lblCopy.Spring = True
        Me.lblCopy.Text = "(C) Contoso Systems"
        Me.lblCopy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImgTantras
        '
        Me.ImgTantras.BackgroundImage = Global.DranoRix.My.Resources.Resources.logo
        Me.ImgTantras.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgTantras.ErrorImage = Nothing
        Me.ImgTantras.Location = New System.Drawing.Point(8, 8)
        Me.ImgTantras.Name = "ImgTantras"
        Me.ImgTantras.Size = New System.Drawing.Size(114, 154)
        Me.ImgTantras.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImgTantras.TabIndex = 11
        Me.ImgTantras.TabStop = False
        '
        'ChkLogon
        '
        Me.ChkLogon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkLogon.Location = New System.Drawing.Point(128, 112)
        Me.ChkLogon.Name = "ChkLogon"
        Me.ChkLogon.Size = New System.Drawing.Size(160, 19)
        Me.ChkLogon.TabIndex = 7
        Me.ChkLogon.Text = "Login for the &Day"
        Me.ChkLogon.Visible = False
        '
        'frmLogin
        '
        Me.AcceptButton = Me.cmdLogin
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(312, 197)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ControlBox = False
        Me.Controls.Add(Me.ChkLogon)
        Me.Controls.Add(Me.txtLoginName)
        Me.Controls.Add(Me.MainStatus)
        Me.Controls.Add(Me.lblFailure)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.ImgTantras)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdLogin)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ChkAdmin)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DranoRix"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.LogErr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainStatus.ResumeLayout(False)
        Me.MainStatus.PerformLayout()
        CType(Me.ImgTantras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
