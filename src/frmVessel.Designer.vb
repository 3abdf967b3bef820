<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVessel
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
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.optSearchName = New System.Windows.Forms.RadioButton()
        Me.optSearchIMO = New System.Windows.Forms.RadioButton()
        Me.optSearchCallSign = New System.Windows.Forms.RadioButton()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdModify = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.dgvVessel = New System.Windows.Forms.DataGridView()
        Me.grpVessel = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIMOCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCallSign = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtVesselName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFlag = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtYBLT = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtClass = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtGRT = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNRT = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDWT = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtOwnerName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtOwnerEmail = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTelNo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtMasterName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtMasterNationality = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtMasterEmail = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtMasterContact = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCargoDesc = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtSpeed = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtPortofOrigin = New System.Windows.Forms.TextBox()
        Me.cmdPortofOrigin = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtPortofArrival = New System.Windows.Forms.TextBox()
        Me.cmdPortofArrival = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtLastPortCalled = New System.Windows.Forms.TextBox()
        Me.cmdLastPortCalled = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtPortCalledSNo12 = New System.Windows.Forms.TextBox()
        Me.cmdPortCalledSNo12 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtPortCalledSNo13 = New System.Windows.Forms.TextBox()
        Me.cmdPortCalledSNo13 = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtNextPortCalled = New System.Windows.Forms.TextBox()
        Me.cmdNextPortCalled = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtPortDraft = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtHSDraft = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtECAP = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtRFPT = New System.Windows.Forms.TextBox()
        Me.ErrProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.dgvVessel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVessel.SuspendLayout()
        CType(Me.ErrProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.Location = New System.Drawing.Point(12, 12)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(44, 13)
        Me.lblSearch.TabIndex = 0
        Me.lblSearch.Text = "Search:"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(62, 8)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(200, 20)
        Me.txtSearch.TabIndex = 1
        '
        'optSearchName
        '
        Me.optSearchName.AutoSize = True
        Me.optSearchName.Checked = True
        Me.optSearchName.Location = New System.Drawing.Point(272, 9)
        Me.optSearchName.Name = "optSearchName"
        Me.optSearchName.Size = New System.Drawing.Size(53, 17)
        Me.optSearchName.TabIndex = 2
        Me.optSearchName.TabStop = True
        Me.optSearchName.Text = "Name"
        Me.optSearchName.UseVisualStyleBackColor = True
        '
        'optSearchIMO
        '
        Me.optSearchIMO.AutoSize = True
        Me.optSearchIMO.Location = New System.Drawing.Point(335, 9)
        Me.optSearchIMO.Name = "optSearchIMO"
        Me.optSearchIMO.Size = New System.Drawing.Size(72, 17)
        Me.optSearchIMO.TabIndex = 3
        Me.optSearchIMO.Text = "IMO Code"
        Me.optSearchIMO.UseVisualStyleBackColor = True
        '
        'optSearchCallSign
        '
        Me.optSearchCallSign.AutoSize = True
        Me.optSearchCallSign.Location = New System.Drawing.Point(417, 9)
        Me.optSearchCallSign.Name = "optSearchCallSign"
        Me.optSearchCallSign.Size = New System.Drawing.Size(66, 17)
        Me.optSearchCallSign.TabIndex = 4
        Me.optSearchCallSign.Text = "Call Sign"
        Me.optSearchCallSign.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(520, 7)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 5
        Me.cmdNew.Text = "&New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdModify
        '
        Me.cmdModify.Location = New System.Drawing.Point(601, 7)
        Me.cmdModify.Name = "cmdModify"
        Me.cmdModify.Size = New System.Drawing.Size(75, 23)
        Me.cmdModify.TabIndex = 6
        Me.cmdModify.Text = "&Modify"
        Me.cmdModify.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(682, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(763, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMode.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblMode.Location = New System.Drawing.Point(856, 12)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(0, 13)
        Me.lblMode.TabIndex = 9
        '
        'dgvVessel
        '
        Me.dgvVessel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvVessel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVessel.Location = New System.Drawing.Point(12, 38)
        Me.dgvVessel.Name = "dgvVessel"
        Me.dgvVessel.Size = New System.Drawing.Size(1056, 250)
        Me.dgvVessel.TabIndex = 10
        '
        'grpVessel
        '
        Me.grpVessel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpVessel.Controls.Add(Me.Label1)
        Me.grpVessel.Controls.Add(Me.txtIMOCode)
        Me.grpVessel.Controls.Add(Me.Label2)
        Me.grpVessel.Controls.Add(Me.txtCallSign)
        Me.grpVessel.Controls.Add(Me.Label3)
        Me.grpVessel.Controls.Add(Me.txtVesselName)
        Me.grpVessel.Controls.Add(Me.Label4)
        Me.grpVessel.Controls.Add(Me.txtFlag)
        Me.grpVessel.Controls.Add(Me.Label5)
        Me.grpVessel.Controls.Add(Me.txtYBLT)
        Me.grpVessel.Controls.Add(Me.Label6)
        Me.grpVessel.Controls.Add(Me.txtClass)
        Me.grpVessel.Controls.Add(Me.Label7)
        Me.grpVessel.Controls.Add(Me.txtType)
        Me.grpVessel.Controls.Add(Me.Label8)
        Me.grpVessel.Controls.Add(Me.txtGRT)
        Me.grpVessel.Controls.Add(Me.Label9)
        Me.grpVessel.Controls.Add(Me.txtNRT)
        Me.grpVessel.Controls.Add(Me.Label10)
        Me.grpVessel.Controls.Add(Me.txtDWT)
        Me.grpVessel.Controls.Add(Me.Label11)
        Me.grpVessel.Controls.Add(Me.txtOwnerName)
        Me.grpVessel.Controls.Add(Me.Label12)
        Me.grpVessel.Controls.Add(Me.txtOwnerEmail)
        Me.grpVessel.Controls.Add(Me.Label13)
        Me.grpVessel.Controls.Add(Me.txtMobile)
        Me.grpVessel.Controls.Add(Me.Label14)
        Me.grpVessel.Controls.Add(Me.txtTelNo)
        Me.grpVessel.Controls.Add(Me.Label15)
        Me.grpVessel.Controls.Add(Me.txtMasterName)
        Me.grpVessel.Controls.Add(Me.Label16)
        Me.grpVessel.Controls.Add(Me.txtMasterNationality)
        Me.grpVessel.Controls.Add(Me.Label17)
        Me.grpVessel.Controls.Add(Me.txtMasterEmail)
        Me.grpVessel.Controls.Add(Me.Label18)
        Me.grpVessel.Controls.Add(Me.txtMasterContact)
        Me.grpVessel.Controls.Add(Me.Label19)
        Me.grpVessel.Controls.Add(Me.txtCargoDesc)
        Me.grpVessel.Controls.Add(Me.Label20)
        Me.grpVessel.Controls.Add(Me.txtSpeed)
        Me.grpVessel.Controls.Add(Me.Label21)
        Me.grpVessel.Controls.Add(Me.txtPortofOrigin)
        Me.grpVessel.Controls.Add(Me.cmdPortofOrigin)
        Me.grpVessel.Controls.Add(Me.Label22)
        Me.grpVessel.Controls.Add(Me.txtPortofArrival)
        Me.grpVessel.Controls.Add(Me.cmdPortofArrival)
        Me.grpVessel.Controls.Add(Me.Label23)
        Me.grpVessel.Controls.Add(Me.txtLastPortCalled)
        Me.grpVessel.Controls.Add(Me.cmdLastPortCalled)
        Me.grpVessel.Controls.Add(Me.Label24)
        Me.grpVessel.Controls.Add(Me.txtPortCalledSNo12)
        Me.grpVessel.Controls.Add(Me.cmdPortCalledSNo12)
        Me.grpVessel.Controls.Add(Me.Label25)
        Me.grpVessel.Controls.Add(Me.txtPortCalledSNo13)
        Me.grpVessel.Controls.Add(Me.cmdPortCalledSNo13)
        Me.grpVessel.Controls.Add(Me.Label26)
        Me.grpVessel.Controls.Add(Me.txtNextPortCalled)
        Me.grpVessel.Controls.Add(Me.cmdNextPortCalled)
        Me.grpVessel.Controls.Add(Me.Label27)
        Me.grpVessel.Controls.Add(Me.txtPortDraft)
        Me.grpVessel.Controls.Add(Me.Label28)
        Me.grpVessel.Controls.Add(Me.txtHSDraft)
        Me.grpVessel.Controls.Add(Me.Label29)
        Me.grpVessel.Controls.Add(Me.txtECAP)
        Me.grpVessel.Controls.Add(Me.Label30)
        Me.grpVessel.Controls.Add(Me.txtRFPT)
        Me.grpVessel.Location = New System.Drawing.Point(12, 296)
        Me.grpVessel.Name = "grpVessel"
        Me.grpVessel.Size = New System.Drawing.Size(1056, 300)
        Me.grpVessel.TabIndex = 11
        Me.grpVessel.TabStop = False
        Me.grpVessel.Text = "Vessel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "IMO Code:"
        '
        'txtIMOCode
        '
        Me.txtIMOCode.Location = New System.Drawing.Point(120, 20)
        Me.txtIMOCode.Name = "txtIMOCode"
        Me.txtIMOCode.Size = New System.Drawing.Size(210, 20)
        Me.txtIMOCode.TabIndex = 13
        Me.txtIMOCode.Tag = "IMO Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Call Sign:"
        '
        'txtCallSign
        '
        Me.txtCallSign.Location = New System.Drawing.Point(120, 47)
        Me.txtCallSign.Name = "txtCallSign"
        Me.txtCallSign.Size = New System.Drawing.Size(210, 20)
        Me.txtCallSign.TabIndex = 15
        Me.txtCallSign.Tag = "Call Sign"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Vessel Name:"
        '
        'txtVesselName
        '
        Me.txtVesselName.Location = New System.Drawing.Point(120, 74)
        Me.txtVesselName.Name = "txtVesselName"
        Me.txtVesselName.Size = New System.Drawing.Size(210, 20)
        Me.txtVesselName.TabIndex = 17
        Me.txtVesselName.Tag = "Vessel Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Flag:"
        '
        'txtFlag
        '
        Me.txtFlag.Location = New System.Drawing.Point(120, 101)
        Me.txtFlag.Name = "txtFlag"
        Me.txtFlag.Size = New System.Drawing.Size(210, 20)
        Me.txtFlag.TabIndex = 19
        Me.txtFlag.Tag = "Flag"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Year Built:"
        '
        'txtYBLT
        '
        Me.txtYBLT.Location = New System.Drawing.Point(120, 128)
        Me.txtYBLT.Name = "txtYBLT"
        Me.txtYBLT.Size = New System.Drawing.Size(210, 20)
        Me.txtYBLT.TabIndex = 21
        Me.txtYBLT.Tag = "Year Built"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Class:"
        '
        'txtClass
        '
        Me.txtClass.Location = New System.Drawing.Point(120, 155)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(210, 20)
        Me.txtClass.TabIndex = 23
        Me.txtClass.Tag = "Class"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Type:"
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(120, 182)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(210, 20)
        Me.txtType.TabIndex = 25
        Me.txtType.Tag = "Type"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 13)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "GRT:"
        '
        'txtGRT
        '
        Me.txtGRT.Location = New System.Drawing.Point(120, 209)
        Me.txtGRT.Name = "txtGRT"
        Me.txtGRT.Size = New System.Drawing.Size(210, 20)
        Me.txtGRT.TabIndex = 27
        Me.txtGRT.Tag = "GRT"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 239)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 13)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "NRT:"
        '
        'txtNRT
        '
        Me.txtNRT.Location = New System.Drawing.Point(120, 236)
        Me.txtNRT.Name = "txtNRT"
        Me.txtNRT.Size = New System.Drawing.Size(210, 20)
        Me.txtNRT.TabIndex = 29
        Me.txtNRT.Tag = "NRT"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 266)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 13)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "DWT:"
        '
        'txtDWT
        '
        Me.txtDWT.Location = New System.Drawing.Point(120, 263)
        Me.txtDWT.Name = "txtDWT"
        Me.txtDWT.Size = New System.Drawing.Size(210, 20)
        Me.txtDWT.TabIndex = 31
        Me.txtDWT.Tag = "DWT"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(360, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Owner Name:"
        '
        'txtOwnerName
        '
        Me.txtOwnerName.Location = New System.Drawing.Point(472, 20)
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.Size = New System.Drawing.Size(210, 20)
        Me.txtOwnerName.TabIndex = 33
        Me.txtOwnerName.Tag = "Owner Name"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(360, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Owner E-mail:"
        '
        'txtOwnerEmail
        '
        Me.txtOwnerEmail.Location = New System.Drawing.Point(472, 47)
        Me.txtOwnerEmail.Name = "txtOwnerEmail"
        Me.txtOwnerEmail.Size = New System.Drawing.Size(210, 20)
        Me.txtOwnerEmail.TabIndex = 35
        Me.txtOwnerEmail.Tag = "Owner E-mail"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(360, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Mobile:"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(472, 74)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(210, 20)
        Me.txtMobile.TabIndex = 37
        Me.txtMobile.Tag = "Mobile"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(360, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Tel No:"
        '
        'txtTelNo
        '
        Me.txtTelNo.Location = New System.Drawing.Point(472, 101)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Size = New System.Drawing.Size(210, 20)
        Me.txtTelNo.TabIndex = 39
        Me.txtTelNo.Tag = "Tel No"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(360, 131)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 13)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Master Name:"
        '
        'txtMasterName
        '
        Me.txtMasterName.Location = New System.Drawing.Point(472, 128)
        Me.txtMasterName.Name = "txtMasterName"
        Me.txtMasterName.Size = New System.Drawing.Size(210, 20)
        Me.txtMasterName.TabIndex = 41
        Me.txtMasterName.Tag = "Master Name"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(360, 158)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 13)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Master Nationality:"
        '
        'txtMasterNationality
        '
        Me.txtMasterNationality.Location = New System.Drawing.Point(472, 155)
        Me.txtMasterNationality.Name = "txtMasterNationality"
        Me.txtMasterNationality.Size = New System.Drawing.Size(210, 20)
        Me.txtMasterNationality.TabIndex = 43
        Me.txtMasterNationality.Tag = "Master Nationality"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(360, 185)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(78, 13)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "Master E-mail:"
        '
        'txtMasterEmail
        '
        Me.txtMasterEmail.Location = New System.Drawing.Point(472, 182)
        Me.txtMasterEmail.Name = "txtMasterEmail"
        Me.txtMasterEmail.Size = New System.Drawing.Size(210, 20)
        Me.txtMasterEmail.TabIndex = 45
        Me.txtMasterEmail.Tag = "Master E-mail"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(360, 212)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(84, 13)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "Master Contact:"
        '
        'txtMasterContact
        '
        Me.txtMasterContact.Location = New System.Drawing.Point(472, 209)
        Me.txtMasterContact.Name = "txtMasterContact"
        Me.txtMasterContact.Size = New System.Drawing.Size(210, 20)
        Me.txtMasterContact.TabIndex = 47
        Me.txtMasterContact.Tag = "Master Contact"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(360, 239)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 48
        Me.Label19.Text = "Cargo Desc:"
        '
        'txtCargoDesc
        '
        Me.txtCargoDesc.Location = New System.Drawing.Point(472, 236)
        Me.txtCargoDesc.Name = "txtCargoDesc"
        Me.txtCargoDesc.Size = New System.Drawing.Size(210, 20)
        Me.txtCargoDesc.TabIndex = 49
        Me.txtCargoDesc.Tag = "Cargo Desc"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(360, 266)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(30, 13)
        Me.Label20.TabIndex = 50
        Me.Label20.Text = "Speed:"
        '
        'txtSpeed
        '
        Me.txtSpeed.Location = New System.Drawing.Point(472, 263)
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.Size = New System.Drawing.Size(210, 20)
        Me.txtSpeed.TabIndex = 51
        Me.txtSpeed.Tag = "Speed"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(712, 23)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(84, 13)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "Port of Origin:"
        '
        'txtPortofOrigin
        '
        Me.txtPortofOrigin.Location = New System.Drawing.Point(824, 20)
        Me.txtPortofOrigin.Name = "txtPortofOrigin"
        Me.txtPortofOrigin.Size = New System.Drawing.Size(180, 20)
        Me.txtPortofOrigin.TabIndex = 53
        Me.txtPortofOrigin.Tag = "Port of Origin"
        '
        'cmdPortofOrigin
        '
        Me.cmdPortofOrigin.Location = New System.Drawing.Point(1008, 19)
        Me.cmdPortofOrigin.Name = "cmdPortofOrigin"
        Me.cmdPortofOrigin.Size = New System.Drawing.Size(26, 22)
        Me.cmdPortofOrigin.TabIndex = 54
        Me.cmdPortofOrigin.Text = "..."
        Me.cmdPortofOrigin.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(712, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(90, 13)
        Me.Label22.TabIndex = 55
        Me.Label22.Text = "Port of Arrival:"
        '
        'txtPortofArrival
        '
        Me.txtPortofArrival.Location = New System.Drawing.Point(824, 47)
        Me.txtPortofArrival.Name = "txtPortofArrival"
        Me.txtPortofArrival.Size = New System.Drawing.Size(180, 20)
        Me.txtPortofArrival.TabIndex = 56
        Me.txtPortofArrival.Tag = "Port of Arrival"
        '
        'cmdPortofArrival
        '
        Me.cmdPortofArrival.Location = New System.Drawing.Point(1008, 46)
        Me.cmdPortofArrival.Name = "cmdPortofArrival"
        Me.cmdPortofArrival.Size = New System.Drawing.Size(26, 22)
        Me.cmdPortofArrival.TabIndex = 57
        Me.cmdPortofArrival.Text = "..."
        Me.cmdPortofArrival.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(712, 77)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 13)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = "Last Port Called:"
        '
        'txtLastPortCalled
        '
        Me.txtLastPortCalled.Location = New System.Drawing.Point(824, 74)
        Me.txtLastPortCalled.Name = "txtLastPortCalled"
        Me.txtLastPortCalled.Size = New System.Drawing.Size(180, 20)
        Me.txtLastPortCalled.TabIndex = 59
        Me.txtLastPortCalled.Tag = "Last Port Called"
        '
        'cmdLastPortCalled
        '
        Me.cmdLastPortCalled.Location = New System.Drawing.Point(1008, 73)
        Me.cmdLastPortCalled.Name = "cmdLastPortCalled"
        Me.cmdLastPortCalled.Size = New System.Drawing.Size(26, 22)
        Me.cmdLastPortCalled.TabIndex = 60
        Me.cmdLastPortCalled.Text = "..."
        Me.cmdLastPortCalled.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(712, 104)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(108, 13)
        Me.Label24.TabIndex = 61
        Me.Label24.Text = "Port Called SNo 12:"
        '
        'txtPortCalledSNo12
        '
        Me.txtPortCalledSNo12.Location = New System.Drawing.Point(824, 101)
        Me.txtPortCalledSNo12.Name = "txtPortCalledSNo12"
        Me.txtPortCalledSNo12.Size = New System.Drawing.Size(180, 20)
        Me.txtPortCalledSNo12.TabIndex = 62
        Me.txtPortCalledSNo12.Tag = "Port Called SNo 12"
        '
        'cmdPortCalledSNo12
        '
        Me.cmdPortCalledSNo12.Location = New System.Drawing.Point(1008, 100)
        Me.cmdPortCalledSNo12.Name = "cmdPortCalledSNo12"
        Me.cmdPortCalledSNo12.Size = New System.Drawing.Size(26, 22)
        Me.cmdPortCalledSNo12.TabIndex = 63
        Me.cmdPortCalledSNo12.Text = "..."
        Me.cmdPortCalledSNo12.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(712, 131)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(108, 13)
        Me.Label25.TabIndex = 64
        Me.Label25.Text = "Port Called SNo 13:"
        '
        'txtPortCalledSNo13
        '
        Me.txtPortCalledSNo13.Location = New System.Drawing.Point(824, 128)
        Me.txtPortCalledSNo13.Name = "txtPortCalledSNo13"
        Me.txtPortCalledSNo13.Size = New System.Drawing.Size(180, 20)
        Me.txtPortCalledSNo13.TabIndex = 65
        Me.txtPortCalledSNo13.Tag = "Port Called SNo 13"
        '
        'cmdPortCalledSNo13
        '
        Me.cmdPortCalledSNo13.Location = New System.Drawing.Point(1008, 127)
        Me.cmdPortCalledSNo13.Name = "cmdPortCalledSNo13"
        Me.cmdPortCalledSNo13.Size = New System.Drawing.Size(26, 22)
        Me.cmdPortCalledSNo13.TabIndex = 66
        Me.cmdPortCalledSNo13.Text = "..."
        Me.cmdPortCalledSNo13.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(712, 158)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 13)
        Me.Label26.TabIndex = 67
        Me.Label26.Text = "Next Port Called:"
        '
        'txtNextPortCalled
        '
        Me.txtNextPortCalled.Location = New System.Drawing.Point(824, 155)
        Me.txtNextPortCalled.Name = "txtNextPortCalled"
        Me.txtNextPortCalled.Size = New System.Drawing.Size(180, 20)
        Me.txtNextPortCalled.TabIndex = 68
        Me.txtNextPortCalled.Tag = "Next Port Called"
        '
        'cmdNextPortCalled
        '
        Me.cmdNextPortCalled.Location = New System.Drawing.Point(1008, 154)
        Me.cmdNextPortCalled.Name = "cmdNextPortCalled"
        Me.cmdNextPortCalled.Size = New System.Drawing.Size(26, 22)
        Me.cmdNextPortCalled.TabIndex = 69
        Me.cmdNextPortCalled.Text = "..."
        Me.cmdNextPortCalled.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(712, 185)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 13)
        Me.Label27.TabIndex = 70
        Me.Label27.Text = "Port Draft:"
        '
        'txtPortDraft
        '
        Me.txtPortDraft.Location = New System.Drawing.Point(824, 182)
        Me.txtPortDraft.Name = "txtPortDraft"
        Me.txtPortDraft.Size = New System.Drawing.Size(210, 20)
        Me.txtPortDraft.TabIndex = 71
        Me.txtPortDraft.Tag = "Port Draft"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(712, 212)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 13)
        Me.Label28.TabIndex = 72
        Me.Label28.Text = "HS Draft:"
        '
        'txtHSDraft
        '
        Me.txtHSDraft.Location = New System.Drawing.Point(824, 209)
        Me.txtHSDraft.Name = "txtHSDraft"
        Me.txtHSDraft.Size = New System.Drawing.Size(210, 20)
        Me.txtHSDraft.TabIndex = 73
        Me.txtHSDraft.Tag = "HS Draft"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(712, 239)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(24, 13)
        Me.Label29.TabIndex = 74
        Me.Label29.Text = "ECAP:"
        '
        'txtECAP
        '
        Me.txtECAP.Location = New System.Drawing.Point(824, 236)
        Me.txtECAP.Name = "txtECAP"
        Me.txtECAP.Size = New System.Drawing.Size(210, 20)
        Me.txtECAP.TabIndex = 75
        Me.txtECAP.Tag = "ECAP"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(712, 266)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(24, 13)
        Me.Label30.TabIndex = 76
        Me.Label30.Text = "RFPT:"
        '
        'txtRFPT
        '
        Me.txtRFPT.Location = New System.Drawing.Point(824, 263)
        Me.txtRFPT.Name = "txtRFPT"
        Me.txtRFPT.Size = New System.Drawing.Size(210, 20)
        Me.txtRFPT.TabIndex = 77
        Me.txtRFPT.Tag = "RFPT"
        '
        'ErrProvider1
        '
        Me.ErrProvider1.ContainerControl = Me
        '
        'frmVessel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1080, 608)
        Me.Controls.Add(Me.grpVessel)
        Me.Controls.Add(Me.dgvVessel)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdModify)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.optSearchCallSign)
        Me.Controls.Add(Me.optSearchIMO)
        Me.Controls.Add(Me.optSearchName)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lblSearch)
        Me.Name = "frmVessel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vessels"
        CType(Me.dgvVessel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVessel.ResumeLayout(False)
        Me.grpVessel.PerformLayout()
        CType(Me.ErrProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents optSearchName As System.Windows.Forms.RadioButton
    Friend WithEvents optSearchIMO As System.Windows.Forms.RadioButton
    Friend WithEvents optSearchCallSign As System.Windows.Forms.RadioButton
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdModify As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents dgvVessel As System.Windows.Forms.DataGridView
    Friend WithEvents grpVessel As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIMOCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCallSign As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtVesselName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFlag As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtYBLT As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtClass As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtGRT As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNRT As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDWT As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTelNo As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtMasterName As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMasterNationality As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtMasterEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtMasterContact As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCargoDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtSpeed As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPortofOrigin As System.Windows.Forms.TextBox
    Friend WithEvents cmdPortofOrigin As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtPortofArrival As System.Windows.Forms.TextBox
    Friend WithEvents cmdPortofArrival As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtLastPortCalled As System.Windows.Forms.TextBox
    Friend WithEvents cmdLastPortCalled As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtPortCalledSNo12 As System.Windows.Forms.TextBox
    Friend WithEvents cmdPortCalledSNo12 As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtPortCalledSNo13 As System.Windows.Forms.TextBox
    Friend WithEvents cmdPortCalledSNo13 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtNextPortCalled As System.Windows.Forms.TextBox
    Friend WithEvents cmdNextPortCalled As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtPortDraft As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtHSDraft As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtECAP As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtRFPT As System.Windows.Forms.TextBox
    Friend WithEvents ErrProvider1 As System.Windows.Forms.ErrorProvider
End Class
