<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmctVessel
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optCapacity = New System.Windows.Forms.CheckBox()
        Me.txtCapacity2 = New System.Windows.Forms.TextBox()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCapacity = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCountry = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRegion = New System.Windows.Forms.TextBox()
        Me.cmdFind = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optDOO = New System.Windows.Forms.RadioButton()
        Me.optDOE = New System.Windows.Forms.RadioButton()
        Me.grpLoad = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdsave = New System.Windows.Forms.Button()
        Me.cmdLoad = New System.Windows.Forms.Button()
        Me.dtpDOE2 = New System.Windows.Forms.DateTimePicker()
        Me.dtpDOE = New System.Windows.Forms.DateTimePicker()
        Me.cmdD2Minus = New System.Windows.Forms.Button()
        Me.cboUdDateMode = New System.Windows.Forms.ComboBox()
        Me.cmdD2Plus = New System.Windows.Forms.Button()
        Me.dgvVesselEntry = New System.Windows.Forms.DataGridView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblinfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblhelp = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErrProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpLoad.SuspendLayout()
        CType(Me.dgvVesselEntry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.ErrProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(919, 493)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.SplitContainer2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(911, 467)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "CHARTER DETAILS"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.grpLoad)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.dgvVesselEntry)
        Me.SplitContainer2.Size = New System.Drawing.Size(905, 461)
        Me.SplitContainer2.SplitterDistance = 185
        Me.SplitContainer2.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optCapacity)
        Me.GroupBox2.Controls.Add(Me.txtCapacity2)
        Me.GroupBox2.Controls.Add(Me.cmdReset)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtCapacity)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtCountry)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtRegion)
        Me.GroupBox2.Controls.Add(Me.cmdFind)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtPort)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 231)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(176, 227)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search"
        '
        'optCapacity
        '
        Me.optCapacity.AutoSize = True
        Me.optCapacity.Checked = True
        Me.optCapacity.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optCapacity.Location = New System.Drawing.Point(7, 175)
        Me.optCapacity.Name = "optCapacity"
        Me.optCapacity.Size = New System.Drawing.Size(100, 17)
        Me.optCapacity.TabIndex = 11
        Me.optCapacity.Text = "Ignore Capacity"
        Me.optCapacity.UseVisualStyleBackColor = True
        '
        'txtCapacity2
        '
        Me.txtCapacity2.Location = New System.Drawing.Point(85, 149)
        Me.txtCapacity2.MaxLength = 10
        Me.txtCapacity2.Name = "txtCapacity2"
        Me.txtCapacity2.Size = New System.Drawing.Size(82, 20)
        Me.txtCapacity2.TabIndex = 10
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(4, 198)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(75, 23)
        Me.cmdReset.TabIndex = 9
        Me.cmdReset.Text = "&Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "&Capacity"
        '
        'txtCapacity
        '
        Me.txtCapacity.Location = New System.Drawing.Point(4, 149)
        Me.txtCapacity.MaxLength = 10
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.Size = New System.Drawing.Size(75, 20)
        Me.txtCapacity.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "&Country"
        '
        'txtCountry
        '
        Me.txtCountry.Location = New System.Drawing.Point(4, 71)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(163, 20)
        Me.txtCountry.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "&Region"
        '
        'txtRegion
        '
        Me.txtRegion.Location = New System.Drawing.Point(4, 32)
        Me.txtRegion.Name = "txtRegion"
        Me.txtRegion.Size = New System.Drawing.Size(163, 20)
        Me.txtRegion.TabIndex = 3
        '
        'cmdFind
        '
        Me.cmdFind.Location = New System.Drawing.Point(93, 198)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(74, 23)
        Me.cmdFind.TabIndex = 2
        Me.cmdFind.Text = "&Find"
        Me.cmdFind.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "&Port"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(4, 110)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(163, 20)
        Me.txtPort.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optDOO)
        Me.GroupBox1.Controls.Add(Me.optDOE)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 153)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(176, 72)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Date Mode"
        '
        'optDOO
        '
        Me.optDOO.AutoSize = True
        Me.optDOO.Location = New System.Drawing.Point(7, 44)
        Me.optDOO.Name = "optDOO"
        Me.optDOO.Size = New System.Drawing.Size(77, 17)
        Me.optDOO.TabIndex = 1
        Me.optDOO.Text = "&Open Date"
        Me.optDOO.UseVisualStyleBackColor = True
        '
        'optDOE
        '
        Me.optDOE.AutoSize = True
        Me.optDOE.Checked = True
        Me.optDOE.Location = New System.Drawing.Point(7, 20)
        Me.optDOE.Name = "optDOE"
        Me.optDOE.Size = New System.Drawing.Size(88, 17)
        Me.optDOE.TabIndex = 0
        Me.optDOE.TabStop = True
        Me.optDOE.Text = "Date of &Email"
        Me.optDOE.UseVisualStyleBackColor = True
        '
        'grpLoad
        '
        Me.grpLoad.Controls.Add(Me.Label2)
        Me.grpLoad.Controls.Add(Me.cmdsave)
        Me.grpLoad.Controls.Add(Me.cmdLoad)
        Me.grpLoad.Controls.Add(Me.dtpDOE2)
        Me.grpLoad.Controls.Add(Me.dtpDOE)
        Me.grpLoad.Controls.Add(Me.cmdD2Minus)
        Me.grpLoad.Controls.Add(Me.cboUdDateMode)
        Me.grpLoad.Controls.Add(Me.cmdD2Plus)
        Me.grpLoad.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpLoad.Location = New System.Drawing.Point(0, 0)
        Me.grpLoad.Name = "grpLoad"
        Me.grpLoad.Size = New System.Drawing.Size(185, 147)
        Me.grpLoad.TabIndex = 13
        Me.grpLoad.TabStop = False
        Me.grpLoad.Text = "Entry"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(2, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "&Date Of Email"
        '
        'cmdsave
        '
        Me.cmdsave.Location = New System.Drawing.Point(82, 113)
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.Size = New System.Drawing.Size(71, 24)
        Me.cmdsave.TabIndex = 1
        Me.cmdsave.Text = "&Save"
        Me.cmdsave.UseVisualStyleBackColor = True
        '
        'cmdLoad
        '
        Me.cmdLoad.Location = New System.Drawing.Point(6, 111)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(70, 26)
        Me.cmdLoad.TabIndex = 2
        Me.cmdLoad.Text = "&Load"
        Me.cmdLoad.UseVisualStyleBackColor = True
        '
        'dtpDOE2
        '
        Me.dtpDOE2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDOE2.Location = New System.Drawing.Point(33, 85)
        Me.dtpDOE2.Name = "dtpDOE2"
        Me.dtpDOE2.Size = New System.Drawing.Size(93, 20)
        Me.dtpDOE2.TabIndex = 12
        '
        'dtpDOE
        '
        Me.dtpDOE.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDOE.Location = New System.Drawing.Point(33, 32)
        Me.dtpDOE.Name = "dtpDOE"
        Me.dtpDOE.Size = New System.Drawing.Size(93, 20)
        Me.dtpDOE.TabIndex = 0
        '
        'cmdD2Minus
        '
        Me.cmdD2Minus.Image = My.Resources.Resources.move_left
        Me.cmdD2Minus.Location = New System.Drawing.Point(5, 31)
        Me.cmdD2Minus.Name = "cmdD2Minus"
        Me.cmdD2Minus.Size = New System.Drawing.Size(21, 23)
        Me.cmdD2Minus.TabIndex = 9
        Me.cmdD2Minus.UseVisualStyleBackColor = True
        '
        'cboUdDateMode
        '
        Me.cboUdDateMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUdDateMode.FormattingEnabled = True
        Me.cboUdDateMode.Location = New System.Drawing.Point(33, 58)
        Me.cboUdDateMode.Name = "cboUdDateMode"
        Me.cboUdDateMode.Size = New System.Drawing.Size(90, 21)
        Me.cboUdDateMode.TabIndex = 11
        '
        'cmdD2Plus
        '
        Me.cmdD2Plus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdD2Plus.Image = My.Resources.Resources.move_right
        Me.cmdD2Plus.Location = New System.Drawing.Point(132, 31)
        Me.cmdD2Plus.Name = "cmdD2Plus"
        Me.cmdD2Plus.Size = New System.Drawing.Size(21, 23)
        Me.cmdD2Plus.TabIndex = 10
        Me.cmdD2Plus.UseVisualStyleBackColor = True
        '
        'dgvVesselEntry
        '
        Me.dgvVesselEntry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVesselEntry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvVesselEntry.Location = New System.Drawing.Point(0, 0)
        Me.dgvVesselEntry.Name = "dgvVesselEntry"
        Me.dgvVesselEntry.Size = New System.Drawing.Size(716, 461)
        Me.dgvVesselEntry.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblinfo, Me.lblhelp})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 0)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(919, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblinfo
        '
        Me.lblinfo.Name = "lblinfo"
        Me.lblinfo.Size = New System.Drawing.Size(783, 17)
        Me.lblinfo.Spring = True
        Me.lblinfo.Text = "ToolStripStatusLabel1"
        '
        'lblhelp
        '
        Me.lblhelp.Name = "lblhelp"
        Me.lblhelp.Size = New System.Drawing.Size(121, 17)
        Me.lblhelp.Text = "ToolStripStatusLabel2"
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.BottomToolStripPanel
        '
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.StatusStrip1)
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.AutoScroll = True
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.TabControl1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(919, 493)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(919, 515)
        Me.ToolStripContainer1.TabIndex = 1
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        Me.ToolStripContainer1.TopToolStripPanelVisible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(919, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadToolStripMenuItem, Me.SaveToolStripMenuItem, Me.QuitToolStripMenuItem, Me.ToolStripSeparator1, Me.DateToolStripMenuItem, Me.DateToolStripMenuItem1})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(46, 20)
        Me.ToolStripMenuItem1.Text = "Main"
        '
        'LoadToolStripMenuItem
        '
        Me.LoadToolStripMenuItem.Name = "LoadToolStripMenuItem"
        Me.LoadToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LoadToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.LoadToolStripMenuItem.Text = "&Load"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'QuitToolStripMenuItem
        '
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.QuitToolStripMenuItem.Text = "&Quit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(168, 6)
        '
        'DateToolStripMenuItem
        '
        Me.DateToolStripMenuItem.Name = "DateToolStripMenuItem"
        Me.DateToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.RButton Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Space Or System.Windows.Forms.Keys.LButton), System.Windows.Forms.Keys)
        Me.DateToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.DateToolStripMenuItem.Text = "Date +"
        '
        'DateToolStripMenuItem1
        '
        Me.DateToolStripMenuItem1.Name = "DateToolStripMenuItem1"
        Me.DateToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.MButton Or System.Windows.Forms.Keys.Space Or System.Windows.Forms.Keys.LButton), System.Windows.Forms.Keys)
        Me.DateToolStripMenuItem1.Size = New System.Drawing.Size(171, 22)
        Me.DateToolStripMenuItem1.Text = "Date -"
        '
        'ErrProvider1
        '
        Me.ErrProvider1.ContainerControl = Me
        '
        'frmctVessel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(919, 539)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmctVessel"
        Me.Text = "Vessel Details "
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpLoad.ResumeLayout(False)
        Me.grpLoad.PerformLayout()
        CType(Me.dgvVesselEntry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.ErrProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents dtpDOE As DateTimePicker
    Friend WithEvents cmdsave As Button
    Friend WithEvents dgvVesselEntry As DataGridView
    Friend WithEvents cmdLoad As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblinfo As ToolStripStatusLabel
    Friend WithEvents lblhelp As ToolStripStatusLabel
    Friend WithEvents ToolStripContainer1 As ToolStripContainer
    Friend WithEvents Label2 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents LoadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cmdD2Minus As Button
    Friend WithEvents cmdD2Plus As Button
    Friend WithEvents cboUdDateMode As ComboBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents DateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents dtpDOE2 As DateTimePicker
    Friend WithEvents grpLoad As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents optDOO As RadioButton
    Friend WithEvents optDOE As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtPort As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtRegion As TextBox
    Friend WithEvents cmdFind As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txtCapacity As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtCountry As TextBox
    Friend WithEvents cmdReset As Button
    Friend WithEvents txtCapacity2 As TextBox
    Friend WithEvents optCapacity As CheckBox
    Friend WithEvents ErrProvider1 As ErrorProvider
End Class
