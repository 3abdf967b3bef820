<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmigmMaster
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
        Me.lblAgentPort = New System.Windows.Forms.Label()
        Me.cboAgentPort = New System.Windows.Forms.ComboBox()
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.optVesselName = New System.Windows.Forms.RadioButton()
        Me.optVoyageNo = New System.Windows.Forms.RadioButton()
        Me.optIMOCode = New System.Windows.Forms.RadioButton()
        Me.dgvVoyage = New System.Windows.Forms.DataGridView()
        Me.lblJobNo = New System.Windows.Forms.Label()
        Me.txtJobNo = New System.Windows.Forms.TextBox()
        Me.lblJobDate = New System.Windows.Forms.Label()
        Me.dtpJobDate = New System.Windows.Forms.DateTimePicker()
        Me.lblCustCode = New System.Windows.Forms.Label()
        Me.txtCustCode = New System.Windows.Forms.TextBox()
        Me.lblIGMNo = New System.Windows.Forms.Label()
        Me.txtIGMNo = New System.Windows.Forms.TextBox()
        Me.lblIGMDate = New System.Windows.Forms.Label()
        Me.dtpIGMDate = New System.Windows.Forms.DateTimePicker()
        Me.lblIMOVesselCode = New System.Windows.Forms.Label()
        Me.txtIMOVesselCode = New System.Windows.Forms.TextBox()
        Me.lblVesselCode = New System.Windows.Forms.Label()
        Me.txtVesselCode = New System.Windows.Forms.TextBox()
        Me.lblVoyageNo = New System.Windows.Forms.Label()
        Me.txtVoyageNo = New System.Windows.Forms.TextBox()
        Me.lblShipLineCode = New System.Windows.Forms.Label()
        Me.txtShipLineCode = New System.Windows.Forms.TextBox()
        Me.lblShipAgentCode = New System.Windows.Forms.Label()
        Me.txtShipAgentCode = New System.Windows.Forms.TextBox()
        Me.lblMasterName = New System.Windows.Forms.Label()
        Me.txtMasterName = New System.Windows.Forms.TextBox()
        Me.lblPortOfArrival = New System.Windows.Forms.Label()
        Me.txtPortOfArrival = New System.Windows.Forms.TextBox()
        Me.cmdPortOfArrival = New System.Windows.Forms.Button()
        Me.lblPortOfOrigin = New System.Windows.Forms.Label()
        Me.txtPortOfOrigin = New System.Windows.Forms.TextBox()
        Me.cmdPortOfOrigin = New System.Windows.Forms.Button()
        Me.lblLastPortCalled = New System.Windows.Forms.Label()
        Me.txtLastPortCalled = New System.Windows.Forms.TextBox()
        Me.cmdLastPortCalled = New System.Windows.Forms.Button()
        Me.lblPortCalledSNo12 = New System.Windows.Forms.Label()
        Me.txtPortCalledSNo12 = New System.Windows.Forms.TextBox()
        Me.cmdPortCalledSNo12 = New System.Windows.Forms.Button()
        Me.lblPortCalledSNo13 = New System.Windows.Forms.Label()
        Me.txtPortCalledSNo13 = New System.Windows.Forms.TextBox()
        Me.cmdPortCalledSNo13 = New System.Windows.Forms.Button()
        Me.lblVesselType = New System.Windows.Forms.Label()
        Me.cboVesselType = New System.Windows.Forms.ComboBox()
        Me.lblTotalNoLines = New System.Windows.Forms.Label()
        Me.txtTotalNoLines = New System.Windows.Forms.TextBox()
        Me.lblCargoDesc = New System.Windows.Forms.Label()
        Me.txtCargoDesc = New System.Windows.Forms.TextBox()
        Me.lblExpArrDate = New System.Windows.Forms.Label()
        Me.dtpExpArrDate = New System.Windows.Forms.DateTimePicker()
        Me.lblLightHouseDues = New System.Windows.Forms.Label()
        Me.txtLightHouseDues = New System.Windows.Forms.TextBox()
        Me.lblTerminalOCode = New System.Windows.Forms.Label()
        Me.txtTerminalOCode = New System.Windows.Forms.TextBox()
        Me.lblSBCargo = New System.Windows.Forms.Label()
        Me.cboSBCargo = New System.Windows.Forms.ComboBox()
        Me.lblShipStoreDecl = New System.Windows.Forms.Label()
        Me.cboShipStoreDecl = New System.Windows.Forms.ComboBox()
        Me.lblCrewListDecl = New System.Windows.Forms.Label()
        Me.cboCrewListDecl = New System.Windows.Forms.ComboBox()
        Me.lblPassengerList = New System.Windows.Forms.Label()
        Me.cboPassengerList = New System.Windows.Forms.ComboBox()
        Me.lblCrewEffectDecl = New System.Windows.Forms.Label()
        Me.cboCrewEffectDecl = New System.Windows.Forms.ComboBox()
        Me.lblMaritimeDecl = New System.Windows.Forms.Label()
        Me.cboMaritimeDecl = New System.Windows.Forms.ComboBox()
        Me.lblCargoDecl = New System.Windows.Forms.Label()
        Me.cboCargoDecl = New System.Windows.Forms.ComboBox()
        Me.lblIceGateID = New System.Windows.Forms.Label()
        Me.txtIceGateID = New System.Windows.Forms.TextBox()
        Me.chkMultiVoyage = New System.Windows.Forms.CheckBox()
        Me.grpVoyage = New System.Windows.Forms.GroupBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdModify = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdFlatFile = New System.Windows.Forms.Button()
        Me.chkTestIGM = New System.Windows.Forms.CheckBox()
        Me.cmdForm3 = New System.Windows.Forms.Button()
        Me.cmdCheckList = New System.Windows.Forms.Button()
        Me.cmdExcel = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        CType(Me.dgvVoyage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpVoyage.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAgentPort
        '
        Me.lblAgentPort.AutoSize = True
        Me.lblAgentPort.Location = New System.Drawing.Point(8, 11)
        Me.lblAgentPort.Name = "lblAgentPort"
        Me.lblAgentPort.Size = New System.Drawing.Size(60, 13)
        Me.lblAgentPort.TabIndex = 1
        Me.lblAgentPort.Text = "Agent Port"
        '
        'cboAgentPort
        '
        Me.cboAgentPort.FormattingEnabled = True
        Me.cboAgentPort.Location = New System.Drawing.Point(74, 8)
        Me.cboAgentPort.Name = "cboAgentPort"
        Me.cboAgentPort.Size = New System.Drawing.Size(170, 21)
        Me.cboAgentPort.TabIndex = 2
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.Location = New System.Drawing.Point(262, 11)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(41, 13)
        Me.lblSearch.TabIndex = 3
        Me.lblSearch.Text = "Search"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(309, 8)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(160, 20)
        Me.txtSearch.TabIndex = 4
        '
        'optVesselName
        '
        Me.optVesselName.AutoSize = True
        Me.optVesselName.Checked = True
        Me.optVesselName.Location = New System.Drawing.Point(480, 9)
        Me.optVesselName.Name = "optVesselName"
        Me.optVesselName.Size = New System.Drawing.Size(84, 17)
        Me.optVesselName.TabIndex = 5
        Me.optVesselName.TabStop = True
        Me.optVesselName.Text = "Vessel Name"
        Me.optVesselName.UseVisualStyleBackColor = True
        '
        'optVoyageNo
        '
        Me.optVoyageNo.AutoSize = True
        Me.optVoyageNo.Location = New System.Drawing.Point(574, 9)
        Me.optVoyageNo.Name = "optVoyageNo"
        Me.optVoyageNo.Size = New System.Drawing.Size(77, 17)
        Me.optVoyageNo.TabIndex = 6
        Me.optVoyageNo.Text = "Voyage No"
        Me.optVoyageNo.UseVisualStyleBackColor = True
        '
        'optIMOCode
        '
        Me.optIMOCode.AutoSize = True
        Me.optIMOCode.Location = New System.Drawing.Point(660, 9)
        Me.optIMOCode.Name = "optIMOCode"
        Me.optIMOCode.Size = New System.Drawing.Size(72, 17)
        Me.optIMOCode.TabIndex = 7
        Me.optIMOCode.Text = "IMO Code"
        Me.optIMOCode.UseVisualStyleBackColor = True
        '
        'dgvVoyage
        '
        Me.dgvVoyage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvVoyage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVoyage.Location = New System.Drawing.Point(8, 36)
        Me.dgvVoyage.Name = "dgvVoyage"
        Me.dgvVoyage.Size = New System.Drawing.Size(1064, 250)
        Me.dgvVoyage.TabIndex = 8
        '
        'lblJobNo
        '
        Me.lblJobNo.AutoSize = True
        Me.lblJobNo.Location = New System.Drawing.Point(10, 23)
        Me.lblJobNo.Name = "lblJobNo"
        Me.lblJobNo.Size = New System.Drawing.Size(90, 13)
        Me.lblJobNo.TabIndex = 9
        Me.lblJobNo.Text = "Job No"
        '
        'txtJobNo
        '
        Me.txtJobNo.Location = New System.Drawing.Point(115, 20)
        Me.txtJobNo.Name = "txtJobNo"
        Me.txtJobNo.Size = New System.Drawing.Size(190, 20)
        Me.txtJobNo.TabIndex = 10
        '
        'lblJobDate
        '
        Me.lblJobDate.AutoSize = True
        Me.lblJobDate.Location = New System.Drawing.Point(10, 49)
        Me.lblJobDate.Name = "lblJobDate"
        Me.lblJobDate.Size = New System.Drawing.Size(90, 13)
        Me.lblJobDate.TabIndex = 11
        Me.lblJobDate.Text = "Job Date"
        '
        'dtpJobDate
        '
        Me.dtpJobDate.Location = New System.Drawing.Point(115, 46)
        Me.dtpJobDate.Name = "dtpJobDate"
        Me.dtpJobDate.Size = New System.Drawing.Size(190, 20)
        Me.dtpJobDate.TabIndex = 12
        '
        'lblCustCode
        '
        Me.lblCustCode.AutoSize = True
        Me.lblCustCode.Location = New System.Drawing.Point(10, 75)
        Me.lblCustCode.Name = "lblCustCode"
        Me.lblCustCode.Size = New System.Drawing.Size(90, 13)
        Me.lblCustCode.TabIndex = 13
        Me.lblCustCode.Text = "Customer"
        '
        'txtCustCode
        '
        Me.txtCustCode.Location = New System.Drawing.Point(115, 72)
        Me.txtCustCode.Name = "txtCustCode"
        Me.txtCustCode.Size = New System.Drawing.Size(190, 20)
        Me.txtCustCode.TabIndex = 14
        '
        'lblIGMNo
        '
        Me.lblIGMNo.AutoSize = True
        Me.lblIGMNo.Location = New System.Drawing.Point(10, 101)
        Me.lblIGMNo.Name = "lblIGMNo"
        Me.lblIGMNo.Size = New System.Drawing.Size(90, 13)
        Me.lblIGMNo.TabIndex = 15
        Me.lblIGMNo.Text = "IGM No"
        '
        'txtIGMNo
        '
        Me.txtIGMNo.Location = New System.Drawing.Point(115, 98)
        Me.txtIGMNo.Name = "txtIGMNo"
        Me.txtIGMNo.Size = New System.Drawing.Size(190, 20)
        Me.txtIGMNo.TabIndex = 16
        '
        'lblIGMDate
        '
        Me.lblIGMDate.AutoSize = True
        Me.lblIGMDate.Location = New System.Drawing.Point(10, 127)
        Me.lblIGMDate.Name = "lblIGMDate"
        Me.lblIGMDate.Size = New System.Drawing.Size(90, 13)
        Me.lblIGMDate.TabIndex = 17
        Me.lblIGMDate.Text = "IGM Date"
        '
        'dtpIGMDate
        '
        Me.dtpIGMDate.Location = New System.Drawing.Point(115, 124)
        Me.dtpIGMDate.Name = "dtpIGMDate"
        Me.dtpIGMDate.Size = New System.Drawing.Size(190, 20)
        Me.dtpIGMDate.TabIndex = 18
        '
        'lblIMOVesselCode
        '
        Me.lblIMOVesselCode.AutoSize = True
        Me.lblIMOVesselCode.Location = New System.Drawing.Point(10, 153)
        Me.lblIMOVesselCode.Name = "lblIMOVesselCode"
        Me.lblIMOVesselCode.Size = New System.Drawing.Size(90, 13)
        Me.lblIMOVesselCode.TabIndex = 19
        Me.lblIMOVesselCode.Text = "IMO Code"
        '
        'txtIMOVesselCode
        '
        Me.txtIMOVesselCode.Location = New System.Drawing.Point(115, 150)
        Me.txtIMOVesselCode.Name = "txtIMOVesselCode"
        Me.txtIMOVesselCode.Size = New System.Drawing.Size(190, 20)
        Me.txtIMOVesselCode.TabIndex = 20
        '
        'lblVesselCode
        '
        Me.lblVesselCode.AutoSize = True
        Me.lblVesselCode.Location = New System.Drawing.Point(10, 179)
        Me.lblVesselCode.Name = "lblVesselCode"
        Me.lblVesselCode.Size = New System.Drawing.Size(90, 13)
        Me.lblVesselCode.TabIndex = 21
        Me.lblVesselCode.Text = "Call Sign"
        '
        'txtVesselCode
        '
        Me.txtVesselCode.Location = New System.Drawing.Point(115, 176)
        Me.txtVesselCode.Name = "txtVesselCode"
        Me.txtVesselCode.Size = New System.Drawing.Size(190, 20)
        Me.txtVesselCode.TabIndex = 22
        '
        'lblVoyageNo
        '
        Me.lblVoyageNo.AutoSize = True
        Me.lblVoyageNo.Location = New System.Drawing.Point(10, 205)
        Me.lblVoyageNo.Name = "lblVoyageNo"
        Me.lblVoyageNo.Size = New System.Drawing.Size(90, 13)
        Me.lblVoyageNo.TabIndex = 23
        Me.lblVoyageNo.Text = "Voyage No"
        '
        'txtVoyageNo
        '
        Me.txtVoyageNo.Location = New System.Drawing.Point(115, 202)
        Me.txtVoyageNo.Name = "txtVoyageNo"
        Me.txtVoyageNo.Size = New System.Drawing.Size(190, 20)
        Me.txtVoyageNo.TabIndex = 24
        '
        'lblShipLineCode
        '
        Me.lblShipLineCode.AutoSize = True
        Me.lblShipLineCode.Location = New System.Drawing.Point(10, 231)
        Me.lblShipLineCode.Name = "lblShipLineCode"
        Me.lblShipLineCode.Size = New System.Drawing.Size(90, 13)
        Me.lblShipLineCode.TabIndex = 25
        Me.lblShipLineCode.Text = "Ship Line Code"
        '
        'txtShipLineCode
        '
        Me.txtShipLineCode.Location = New System.Drawing.Point(115, 228)
        Me.txtShipLineCode.Name = "txtShipLineCode"
        Me.txtShipLineCode.Size = New System.Drawing.Size(190, 20)
        Me.txtShipLineCode.TabIndex = 26
        '
        'lblShipAgentCode
        '
        Me.lblShipAgentCode.AutoSize = True
        Me.lblShipAgentCode.Location = New System.Drawing.Point(10, 257)
        Me.lblShipAgentCode.Name = "lblShipAgentCode"
        Me.lblShipAgentCode.Size = New System.Drawing.Size(90, 13)
        Me.lblShipAgentCode.TabIndex = 27
        Me.lblShipAgentCode.Text = "Ship Agent Code"
        '
        'txtShipAgentCode
        '
        Me.txtShipAgentCode.Location = New System.Drawing.Point(115, 254)
        Me.txtShipAgentCode.Name = "txtShipAgentCode"
        Me.txtShipAgentCode.Size = New System.Drawing.Size(190, 20)
        Me.txtShipAgentCode.TabIndex = 28
        '
        'lblMasterName
        '
        Me.lblMasterName.AutoSize = True
        Me.lblMasterName.Location = New System.Drawing.Point(10, 283)
        Me.lblMasterName.Name = "lblMasterName"
        Me.lblMasterName.Size = New System.Drawing.Size(90, 13)
        Me.lblMasterName.TabIndex = 29
        Me.lblMasterName.Text = "Master Name"
        '
        'txtMasterName
        '
        Me.txtMasterName.Location = New System.Drawing.Point(115, 280)
        Me.txtMasterName.Name = "txtMasterName"
        Me.txtMasterName.Size = New System.Drawing.Size(190, 20)
        Me.txtMasterName.TabIndex = 30
        '
        'lblPortOfArrival
        '
        Me.lblPortOfArrival.AutoSize = True
        Me.lblPortOfArrival.Location = New System.Drawing.Point(360, 23)
        Me.lblPortOfArrival.Name = "lblPortOfArrival"
        Me.lblPortOfArrival.Size = New System.Drawing.Size(90, 13)
        Me.lblPortOfArrival.TabIndex = 31
        Me.lblPortOfArrival.Text = "Port of Arrival"
        '
        'txtPortOfArrival
        '
        Me.txtPortOfArrival.Location = New System.Drawing.Point(465, 20)
        Me.txtPortOfArrival.Name = "txtPortOfArrival"
        Me.txtPortOfArrival.Size = New System.Drawing.Size(160, 20)
        Me.txtPortOfArrival.TabIndex = 32
        '
        'cmdPortOfArrival
        '
        Me.cmdPortOfArrival.Location = New System.Drawing.Point(627, 19)
        Me.cmdPortOfArrival.Name = "cmdPortOfArrival"
        Me.cmdPortOfArrival.Size = New System.Drawing.Size(28, 22)
        Me.cmdPortOfArrival.TabIndex = 33
        Me.cmdPortOfArrival.Text = "..."
        Me.cmdPortOfArrival.UseVisualStyleBackColor = True
        '
        'lblPortOfOrigin
        '
        Me.lblPortOfOrigin.AutoSize = True
        Me.lblPortOfOrigin.Location = New System.Drawing.Point(360, 49)
        Me.lblPortOfOrigin.Name = "lblPortOfOrigin"
        Me.lblPortOfOrigin.Size = New System.Drawing.Size(90, 13)
        Me.lblPortOfOrigin.TabIndex = 34
        Me.lblPortOfOrigin.Text = "Port of Origin"
        '
        'txtPortOfOrigin
        '
        Me.txtPortOfOrigin.Location = New System.Drawing.Point(465, 46)
        Me.txtPortOfOrigin.Name = "txtPortOfOrigin"
        Me.txtPortOfOrigin.Size = New System.Drawing.Size(160, 20)
        Me.txtPortOfOrigin.TabIndex = 35
        '
        'cmdPortOfOrigin
        '
        Me.cmdPortOfOrigin.Location = New System.Drawing.Point(627, 45)
        Me.cmdPortOfOrigin.Name = "cmdPortOfOrigin"
        Me.cmdPortOfOrigin.Size = New System.Drawing.Size(28, 22)
        Me.cmdPortOfOrigin.TabIndex = 36
        Me.cmdPortOfOrigin.Text = "..."
        Me.cmdPortOfOrigin.UseVisualStyleBackColor = True
        '
        'lblLastPortCalled
        '
        Me.lblLastPortCalled.AutoSize = True
        Me.lblLastPortCalled.Location = New System.Drawing.Point(360, 75)
        Me.lblLastPortCalled.Name = "lblLastPortCalled"
        Me.lblLastPortCalled.Size = New System.Drawing.Size(90, 13)
        Me.lblLastPortCalled.TabIndex = 37
        Me.lblLastPortCalled.Text = "Last Port Called"
        '
        'txtLastPortCalled
        '
        Me.txtLastPortCalled.Location = New System.Drawing.Point(465, 72)
        Me.txtLastPortCalled.Name = "txtLastPortCalled"
        Me.txtLastPortCalled.Size = New System.Drawing.Size(160, 20)
        Me.txtLastPortCalled.TabIndex = 38
        '
        'cmdLastPortCalled
        '
        Me.cmdLastPortCalled.Location = New System.Drawing.Point(627, 71)
        Me.cmdLastPortCalled.Name = "cmdLastPortCalled"
        Me.cmdLastPortCalled.Size = New System.Drawing.Size(28, 22)
        Me.cmdLastPortCalled.TabIndex = 39
        Me.cmdLastPortCalled.Text = "..."
        Me.cmdLastPortCalled.UseVisualStyleBackColor = True
        '
        'lblPortCalledSNo12
        '
        Me.lblPortCalledSNo12.AutoSize = True
        Me.lblPortCalledSNo12.Location = New System.Drawing.Point(360, 101)
        Me.lblPortCalledSNo12.Name = "lblPortCalledSNo12"
        Me.lblPortCalledSNo12.Size = New System.Drawing.Size(90, 13)
        Me.lblPortCalledSNo12.TabIndex = 40
        Me.lblPortCalledSNo12.Text = "Port Called 12"
        '
        'txtPortCalledSNo12
        '
        Me.txtPortCalledSNo12.Location = New System.Drawing.Point(465, 98)
        Me.txtPortCalledSNo12.Name = "txtPortCalledSNo12"
        Me.txtPortCalledSNo12.Size = New System.Drawing.Size(160, 20)
        Me.txtPortCalledSNo12.TabIndex = 41
        '
        'cmdPortCalledSNo12
        '
        Me.cmdPortCalledSNo12.Location = New System.Drawing.Point(627, 97)
        Me.cmdPortCalledSNo12.Name = "cmdPortCalledSNo12"
        Me.cmdPortCalledSNo12.Size = New System.Drawing.Size(28, 22)
        Me.cmdPortCalledSNo12.TabIndex = 42
        Me.cmdPortCalledSNo12.Text = "..."
        Me.cmdPortCalledSNo12.UseVisualStyleBackColor = True
        '
        'lblPortCalledSNo13
        '
        Me.lblPortCalledSNo13.AutoSize = True
        Me.lblPortCalledSNo13.Location = New System.Drawing.Point(360, 127)
        Me.lblPortCalledSNo13.Name = "lblPortCalledSNo13"
        Me.lblPortCalledSNo13.Size = New System.Drawing.Size(90, 13)
        Me.lblPortCalledSNo13.TabIndex = 43
        Me.lblPortCalledSNo13.Text = "Port Called 13"
        '
        'txtPortCalledSNo13
        '
        Me.txtPortCalledSNo13.Location = New System.Drawing.Point(465, 124)
        Me.txtPortCalledSNo13.Name = "txtPortCalledSNo13"
        Me.txtPortCalledSNo13.Size = New System.Drawing.Size(160, 20)
        Me.txtPortCalledSNo13.TabIndex = 44
        '
        'cmdPortCalledSNo13
        '
        Me.cmdPortCalledSNo13.Location = New System.Drawing.Point(627, 123)
        Me.cmdPortCalledSNo13.Name = "cmdPortCalledSNo13"
        Me.cmdPortCalledSNo13.Size = New System.Drawing.Size(28, 22)
        Me.cmdPortCalledSNo13.TabIndex = 45
        Me.cmdPortCalledSNo13.Text = "..."
        Me.cmdPortCalledSNo13.UseVisualStyleBackColor = True
        '
        'lblVesselType
        '
        Me.lblVesselType.AutoSize = True
        Me.lblVesselType.Location = New System.Drawing.Point(360, 153)
        Me.lblVesselType.Name = "lblVesselType"
        Me.lblVesselType.Size = New System.Drawing.Size(90, 13)
        Me.lblVesselType.TabIndex = 46
        Me.lblVesselType.Text = "Vessel Type"
        '
        'cboVesselType
        '
        Me.cboVesselType.FormattingEnabled = True
        Me.cboVesselType.Location = New System.Drawing.Point(465, 150)
        Me.cboVesselType.Name = "cboVesselType"
        Me.cboVesselType.Size = New System.Drawing.Size(190, 21)
        Me.cboVesselType.TabIndex = 47
        '
        'lblTotalNoLines
        '
        Me.lblTotalNoLines.AutoSize = True
        Me.lblTotalNoLines.Location = New System.Drawing.Point(360, 179)
        Me.lblTotalNoLines.Name = "lblTotalNoLines"
        Me.lblTotalNoLines.Size = New System.Drawing.Size(90, 13)
        Me.lblTotalNoLines.TabIndex = 48
        Me.lblTotalNoLines.Text = "Total Lines"
        '
        'txtTotalNoLines
        '
        Me.txtTotalNoLines.Location = New System.Drawing.Point(465, 176)
        Me.txtTotalNoLines.Name = "txtTotalNoLines"
        Me.txtTotalNoLines.Size = New System.Drawing.Size(190, 20)
        Me.txtTotalNoLines.TabIndex = 49
        '
        'lblCargoDesc
        '
        Me.lblCargoDesc.AutoSize = True
        Me.lblCargoDesc.Location = New System.Drawing.Point(360, 205)
        Me.lblCargoDesc.Name = "lblCargoDesc"
        Me.lblCargoDesc.Size = New System.Drawing.Size(90, 13)
        Me.lblCargoDesc.TabIndex = 50
        Me.lblCargoDesc.Text = "Cargo Desc"
        '
        'txtCargoDesc
        '
        Me.txtCargoDesc.Location = New System.Drawing.Point(465, 202)
        Me.txtCargoDesc.Name = "txtCargoDesc"
        Me.txtCargoDesc.Size = New System.Drawing.Size(190, 20)
        Me.txtCargoDesc.TabIndex = 51
        '
        'lblExpArrDate
        '
        Me.lblExpArrDate.AutoSize = True
        Me.lblExpArrDate.Location = New System.Drawing.Point(360, 231)
        Me.lblExpArrDate.Name = "lblExpArrDate"
        Me.lblExpArrDate.Size = New System.Drawing.Size(90, 13)
        Me.lblExpArrDate.TabIndex = 52
        Me.lblExpArrDate.Text = "Exp. Arrival"
        '
        'dtpExpArrDate
        '
        Me.dtpExpArrDate.Location = New System.Drawing.Point(465, 228)
        Me.dtpExpArrDate.Name = "dtpExpArrDate"
        Me.dtpExpArrDate.Size = New System.Drawing.Size(190, 20)
        Me.dtpExpArrDate.TabIndex = 53
        '
        'lblLightHouseDues
        '
        Me.lblLightHouseDues.AutoSize = True
        Me.lblLightHouseDues.Location = New System.Drawing.Point(360, 257)
        Me.lblLightHouseDues.Name = "lblLightHouseDues"
        Me.lblLightHouseDues.Size = New System.Drawing.Size(90, 13)
        Me.lblLightHouseDues.TabIndex = 54
        Me.lblLightHouseDues.Text = "Light House Dues"
        '
        'txtLightHouseDues
        '
        Me.txtLightHouseDues.Location = New System.Drawing.Point(465, 254)
        Me.txtLightHouseDues.Name = "txtLightHouseDues"
        Me.txtLightHouseDues.Size = New System.Drawing.Size(190, 20)
        Me.txtLightHouseDues.TabIndex = 55
        '
        'lblTerminalOCode
        '
        Me.lblTerminalOCode.AutoSize = True
        Me.lblTerminalOCode.Location = New System.Drawing.Point(360, 283)
        Me.lblTerminalOCode.Name = "lblTerminalOCode"
        Me.lblTerminalOCode.Size = New System.Drawing.Size(90, 13)
        Me.lblTerminalOCode.TabIndex = 56
        Me.lblTerminalOCode.Text = "Terminal Operator"
        '
        'txtTerminalOCode
        '
        Me.txtTerminalOCode.Location = New System.Drawing.Point(465, 280)
        Me.txtTerminalOCode.Name = "txtTerminalOCode"
        Me.txtTerminalOCode.Size = New System.Drawing.Size(190, 20)
        Me.txtTerminalOCode.TabIndex = 57
        '
        'lblSBCargo
        '
        Me.lblSBCargo.AutoSize = True
        Me.lblSBCargo.Location = New System.Drawing.Point(710, 23)
        Me.lblSBCargo.Name = "lblSBCargo"
        Me.lblSBCargo.Size = New System.Drawing.Size(90, 13)
        Me.lblSBCargo.TabIndex = 58
        Me.lblSBCargo.Text = "Same Bottom Cargo"
        '
        'cboSBCargo
        '
        Me.cboSBCargo.FormattingEnabled = True
        Me.cboSBCargo.Location = New System.Drawing.Point(815, 20)
        Me.cboSBCargo.Name = "cboSBCargo"
        Me.cboSBCargo.Size = New System.Drawing.Size(190, 21)
        Me.cboSBCargo.TabIndex = 59
        '
        'lblShipStoreDecl
        '
        Me.lblShipStoreDecl.AutoSize = True
        Me.lblShipStoreDecl.Location = New System.Drawing.Point(710, 49)
        Me.lblShipStoreDecl.Name = "lblShipStoreDecl"
        Me.lblShipStoreDecl.Size = New System.Drawing.Size(90, 13)
        Me.lblShipStoreDecl.TabIndex = 60
        Me.lblShipStoreDecl.Text = "Ship Stores Decl"
        '
        'cboShipStoreDecl
        '
        Me.cboShipStoreDecl.FormattingEnabled = True
        Me.cboShipStoreDecl.Location = New System.Drawing.Point(815, 46)
        Me.cboShipStoreDecl.Name = "cboShipStoreDecl"
        Me.cboShipStoreDecl.Size = New System.Drawing.Size(190, 21)
        Me.cboShipStoreDecl.TabIndex = 61
        '
        'lblCrewListDecl
        '
        Me.lblCrewListDecl.AutoSize = True
        Me.lblCrewListDecl.Location = New System.Drawing.Point(710, 75)
        Me.lblCrewListDecl.Name = "lblCrewListDecl"
        Me.lblCrewListDecl.Size = New System.Drawing.Size(90, 13)
        Me.lblCrewListDecl.TabIndex = 62
        Me.lblCrewListDecl.Text = "Crew List Decl"
        '
        'cboCrewListDecl
        '
        Me.cboCrewListDecl.FormattingEnabled = True
        Me.cboCrewListDecl.Location = New System.Drawing.Point(815, 72)
        Me.cboCrewListDecl.Name = "cboCrewListDecl"
        Me.cboCrewListDecl.Size = New System.Drawing.Size(190, 21)
        Me.cboCrewListDecl.TabIndex = 63
        '
        'lblPassengerList
        '
        Me.lblPassengerList.AutoSize = True
        Me.lblPassengerList.Location = New System.Drawing.Point(710, 101)
        Me.lblPassengerList.Name = "lblPassengerList"
        Me.lblPassengerList.Size = New System.Drawing.Size(90, 13)
        Me.lblPassengerList.TabIndex = 64
        Me.lblPassengerList.Text = "Passenger List"
        '
        'cboPassengerList
        '
        Me.cboPassengerList.FormattingEnabled = True
        Me.cboPassengerList.Location = New System.Drawing.Point(815, 98)
        Me.cboPassengerList.Name = "cboPassengerList"
        Me.cboPassengerList.Size = New System.Drawing.Size(190, 21)
        Me.cboPassengerList.TabIndex = 65
        '
        'lblCrewEffectDecl
        '
        Me.lblCrewEffectDecl.AutoSize = True
        Me.lblCrewEffectDecl.Location = New System.Drawing.Point(710, 127)
        Me.lblCrewEffectDecl.Name = "lblCrewEffectDecl"
        Me.lblCrewEffectDecl.Size = New System.Drawing.Size(90, 13)
        Me.lblCrewEffectDecl.TabIndex = 66
        Me.lblCrewEffectDecl.Text = "Crew Effects Decl"
        '
        'cboCrewEffectDecl
        '
        Me.cboCrewEffectDecl.FormattingEnabled = True
        Me.cboCrewEffectDecl.Location = New System.Drawing.Point(815, 124)
        Me.cboCrewEffectDecl.Name = "cboCrewEffectDecl"
        Me.cboCrewEffectDecl.Size = New System.Drawing.Size(190, 21)
        Me.cboCrewEffectDecl.TabIndex = 67
        '
        'lblMaritimeDecl
        '
        Me.lblMaritimeDecl.AutoSize = True
        Me.lblMaritimeDecl.Location = New System.Drawing.Point(710, 153)
        Me.lblMaritimeDecl.Name = "lblMaritimeDecl"
        Me.lblMaritimeDecl.Size = New System.Drawing.Size(90, 13)
        Me.lblMaritimeDecl.TabIndex = 68
        Me.lblMaritimeDecl.Text = "Maritime Decl"
        '
        'cboMaritimeDecl
        '
        Me.cboMaritimeDecl.FormattingEnabled = True
        Me.cboMaritimeDecl.Location = New System.Drawing.Point(815, 150)
        Me.cboMaritimeDecl.Name = "cboMaritimeDecl"
        Me.cboMaritimeDecl.Size = New System.Drawing.Size(190, 21)
        Me.cboMaritimeDecl.TabIndex = 69
        '
        'lblCargoDecl
        '
        Me.lblCargoDecl.AutoSize = True
        Me.lblCargoDecl.Location = New System.Drawing.Point(710, 179)
        Me.lblCargoDecl.Name = "lblCargoDecl"
        Me.lblCargoDecl.Size = New System.Drawing.Size(90, 13)
        Me.lblCargoDecl.TabIndex = 70
        Me.lblCargoDecl.Text = "Cargo Decl"
        '
        'cboCargoDecl
        '
        Me.cboCargoDecl.FormattingEnabled = True
        Me.cboCargoDecl.Location = New System.Drawing.Point(815, 176)
        Me.cboCargoDecl.Name = "cboCargoDecl"
        Me.cboCargoDecl.Size = New System.Drawing.Size(190, 21)
        Me.cboCargoDecl.TabIndex = 71
        '
        'lblIceGateID
        '
        Me.lblIceGateID.AutoSize = True
        Me.lblIceGateID.Location = New System.Drawing.Point(710, 205)
        Me.lblIceGateID.Name = "lblIceGateID"
        Me.lblIceGateID.Size = New System.Drawing.Size(90, 13)
        Me.lblIceGateID.TabIndex = 72
        Me.lblIceGateID.Text = "ICEGATE ID"
        '
        'txtIceGateID
        '
        Me.txtIceGateID.Location = New System.Drawing.Point(815, 202)
        Me.txtIceGateID.Name = "txtIceGateID"
        Me.txtIceGateID.Size = New System.Drawing.Size(190, 20)
        Me.txtIceGateID.TabIndex = 73
        '
        'chkMultiVoyage
        '
        Me.chkMultiVoyage.AutoSize = True
        Me.chkMultiVoyage.Location = New System.Drawing.Point(815, 228)
        Me.chkMultiVoyage.Name = "chkMultiVoyage"
        Me.chkMultiVoyage.Size = New System.Drawing.Size(86, 17)
        Me.chkMultiVoyage.TabIndex = 74
        Me.chkMultiVoyage.Text = "Multi Voyage"
        Me.chkMultiVoyage.UseVisualStyleBackColor = True
        '
        'grpVoyage
        '
        Me.grpVoyage.Controls.Add(Me.lblJobNo)
        Me.grpVoyage.Controls.Add(Me.txtJobNo)
        Me.grpVoyage.Controls.Add(Me.lblJobDate)
        Me.grpVoyage.Controls.Add(Me.dtpJobDate)
        Me.grpVoyage.Controls.Add(Me.lblCustCode)
        Me.grpVoyage.Controls.Add(Me.txtCustCode)
        Me.grpVoyage.Controls.Add(Me.lblIGMNo)
        Me.grpVoyage.Controls.Add(Me.txtIGMNo)
        Me.grpVoyage.Controls.Add(Me.lblIGMDate)
        Me.grpVoyage.Controls.Add(Me.dtpIGMDate)
        Me.grpVoyage.Controls.Add(Me.lblIMOVesselCode)
        Me.grpVoyage.Controls.Add(Me.txtIMOVesselCode)
        Me.grpVoyage.Controls.Add(Me.lblVesselCode)
        Me.grpVoyage.Controls.Add(Me.txtVesselCode)
        Me.grpVoyage.Controls.Add(Me.lblVoyageNo)
        Me.grpVoyage.Controls.Add(Me.txtVoyageNo)
        Me.grpVoyage.Controls.Add(Me.lblShipLineCode)
        Me.grpVoyage.Controls.Add(Me.txtShipLineCode)
        Me.grpVoyage.Controls.Add(Me.lblShipAgentCode)
        Me.grpVoyage.Controls.Add(Me.txtShipAgentCode)
        Me.grpVoyage.Controls.Add(Me.lblMasterName)
        Me.grpVoyage.Controls.Add(Me.txtMasterName)
        Me.grpVoyage.Controls.Add(Me.lblPortOfArrival)
        Me.grpVoyage.Controls.Add(Me.cmdPortOfArrival)
        Me.grpVoyage.Controls.Add(Me.txtPortOfArrival)
        Me.grpVoyage.Controls.Add(Me.lblPortOfOrigin)
        Me.grpVoyage.Controls.Add(Me.cmdPortOfOrigin)
        Me.grpVoyage.Controls.Add(Me.txtPortOfOrigin)
        Me.grpVoyage.Controls.Add(Me.lblLastPortCalled)
        Me.grpVoyage.Controls.Add(Me.cmdLastPortCalled)
        Me.grpVoyage.Controls.Add(Me.txtLastPortCalled)
        Me.grpVoyage.Controls.Add(Me.lblPortCalledSNo12)
        Me.grpVoyage.Controls.Add(Me.cmdPortCalledSNo12)
        Me.grpVoyage.Controls.Add(Me.txtPortCalledSNo12)
        Me.grpVoyage.Controls.Add(Me.lblPortCalledSNo13)
        Me.grpVoyage.Controls.Add(Me.cmdPortCalledSNo13)
        Me.grpVoyage.Controls.Add(Me.txtPortCalledSNo13)
        Me.grpVoyage.Controls.Add(Me.lblVesselType)
        Me.grpVoyage.Controls.Add(Me.cboVesselType)
        Me.grpVoyage.Controls.Add(Me.lblTotalNoLines)
        Me.grpVoyage.Controls.Add(Me.txtTotalNoLines)
        Me.grpVoyage.Controls.Add(Me.lblCargoDesc)
        Me.grpVoyage.Controls.Add(Me.txtCargoDesc)
        Me.grpVoyage.Controls.Add(Me.lblExpArrDate)
        Me.grpVoyage.Controls.Add(Me.dtpExpArrDate)
        Me.grpVoyage.Controls.Add(Me.lblLightHouseDues)
        Me.grpVoyage.Controls.Add(Me.txtLightHouseDues)
        Me.grpVoyage.Controls.Add(Me.lblTerminalOCode)
        Me.grpVoyage.Controls.Add(Me.txtTerminalOCode)
        Me.grpVoyage.Controls.Add(Me.lblSBCargo)
        Me.grpVoyage.Controls.Add(Me.cboSBCargo)
        Me.grpVoyage.Controls.Add(Me.lblShipStoreDecl)
        Me.grpVoyage.Controls.Add(Me.cboShipStoreDecl)
        Me.grpVoyage.Controls.Add(Me.lblCrewListDecl)
        Me.grpVoyage.Controls.Add(Me.cboCrewListDecl)
        Me.grpVoyage.Controls.Add(Me.lblPassengerList)
        Me.grpVoyage.Controls.Add(Me.cboPassengerList)
        Me.grpVoyage.Controls.Add(Me.lblCrewEffectDecl)
        Me.grpVoyage.Controls.Add(Me.cboCrewEffectDecl)
        Me.grpVoyage.Controls.Add(Me.lblMaritimeDecl)
        Me.grpVoyage.Controls.Add(Me.cboMaritimeDecl)
        Me.grpVoyage.Controls.Add(Me.lblCargoDecl)
        Me.grpVoyage.Controls.Add(Me.cboCargoDecl)
        Me.grpVoyage.Controls.Add(Me.lblIceGateID)
        Me.grpVoyage.Controls.Add(Me.txtIceGateID)
        Me.grpVoyage.Controls.Add(Me.chkMultiVoyage)
        Me.grpVoyage.Location = New System.Drawing.Point(8, 292)
        Me.grpVoyage.Name = "grpVoyage"
        Me.grpVoyage.Size = New System.Drawing.Size(1064, 316)
        Me.grpVoyage.TabIndex = 75
        Me.grpVoyage.TabStop = False
        Me.grpVoyage.Text = "Voyage Details"
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(8, 618)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(100, 23)
        Me.cmdNew.TabIndex = 76
        Me.cmdNew.Text = "&New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdModify
        '
        Me.cmdModify.Location = New System.Drawing.Point(116, 618)
        Me.cmdModify.Name = "cmdModify"
        Me.cmdModify.Size = New System.Drawing.Size(100, 23)
        Me.cmdModify.TabIndex = 77
        Me.cmdModify.Text = "&Modify"
        Me.cmdModify.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(224, 618)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(100, 23)
        Me.cmdSave.TabIndex = 78
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdFlatFile
        '
        Me.cmdFlatFile.Location = New System.Drawing.Point(332, 618)
        Me.cmdFlatFile.Name = "cmdFlatFile"
        Me.cmdFlatFile.Size = New System.Drawing.Size(100, 23)
        Me.cmdFlatFile.TabIndex = 79
        Me.cmdFlatFile.Text = "IGM &Flat File"
        Me.cmdFlatFile.UseVisualStyleBackColor = True
        '
        'chkTestIGM
        '
        Me.chkTestIGM.AutoSize = True
        Me.chkTestIGM.Location = New System.Drawing.Point(440, 622)
        Me.chkTestIGM.Name = "chkTestIGM"
        Me.chkTestIGM.Size = New System.Drawing.Size(70, 17)
        Me.chkTestIGM.TabIndex = 80
        Me.chkTestIGM.Text = "Test IGM"
        Me.chkTestIGM.UseVisualStyleBackColor = True
        '
        'cmdForm3
        '
        Me.cmdForm3.Location = New System.Drawing.Point(520, 618)
        Me.cmdForm3.Name = "cmdForm3"
        Me.cmdForm3.Size = New System.Drawing.Size(100, 23)
        Me.cmdForm3.TabIndex = 81
        Me.cmdForm3.Text = "Form &3"
        Me.cmdForm3.UseVisualStyleBackColor = True
        '
        'cmdCheckList
        '
        Me.cmdCheckList.Location = New System.Drawing.Point(628, 618)
        Me.cmdCheckList.Name = "cmdCheckList"
        Me.cmdCheckList.Size = New System.Drawing.Size(100, 23)
        Me.cmdCheckList.TabIndex = 82
        Me.cmdCheckList.Text = "IGM &Check List"
        Me.cmdCheckList.UseVisualStyleBackColor = True
        '
        'cmdExcel
        '
        Me.cmdExcel.Location = New System.Drawing.Point(736, 618)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(100, 23)
        Me.cmdExcel.TabIndex = 83
        Me.cmdExcel.Text = "Export to &Excel"
        Me.cmdExcel.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(844, 618)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(100, 23)
        Me.cmdClose.TabIndex = 84
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmigmMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1080, 650)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.cmdCheckList)
        Me.Controls.Add(Me.cmdForm3)
        Me.Controls.Add(Me.chkTestIGM)
        Me.Controls.Add(Me.cmdFlatFile)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdModify)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.grpVoyage)
        Me.Controls.Add(Me.dgvVoyage)
        Me.Controls.Add(Me.optIMOCode)
        Me.Controls.Add(Me.optVoyageNo)
        Me.Controls.Add(Me.optVesselName)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.cboAgentPort)
        Me.Controls.Add(Me.lblAgentPort)
        Me.Name = "frmigmMaster"
        Me.Text = "IGM Master"
        CType(Me.dgvVoyage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpVoyage.ResumeLayout(False)
        Me.grpVoyage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAgentPort As Label
    Friend WithEvents cboAgentPort As ComboBox
    Friend WithEvents lblSearch As Label
    Friend WithEvents txtSearch As TextBox
    Friend WithEvents optVesselName As RadioButton
    Friend WithEvents optVoyageNo As RadioButton
    Friend WithEvents optIMOCode As RadioButton
    Friend WithEvents dgvVoyage As DataGridView
    Friend WithEvents lblJobNo As Label
    Friend WithEvents txtJobNo As TextBox
    Friend WithEvents lblJobDate As Label
    Friend WithEvents dtpJobDate As DateTimePicker
    Friend WithEvents lblCustCode As Label
    Friend WithEvents txtCustCode As TextBox
    Friend WithEvents lblIGMNo As Label
    Friend WithEvents txtIGMNo As TextBox
    Friend WithEvents lblIGMDate As Label
    Friend WithEvents dtpIGMDate As DateTimePicker
    Friend WithEvents lblIMOVesselCode As Label
    Friend WithEvents txtIMOVesselCode As TextBox
    Friend WithEvents lblVesselCode As Label
    Friend WithEvents txtVesselCode As TextBox
    Friend WithEvents lblVoyageNo As Label
    Friend WithEvents txtVoyageNo As TextBox
    Friend WithEvents lblShipLineCode As Label
    Friend WithEvents txtShipLineCode As TextBox
    Friend WithEvents lblShipAgentCode As Label
    Friend WithEvents txtShipAgentCode As TextBox
    Friend WithEvents lblMasterName As Label
    Friend WithEvents txtMasterName As TextBox
    Friend WithEvents lblPortOfArrival As Label
    Friend WithEvents txtPortOfArrival As TextBox
    Friend WithEvents cmdPortOfArrival As Button
    Friend WithEvents lblPortOfOrigin As Label
    Friend WithEvents txtPortOfOrigin As TextBox
    Friend WithEvents cmdPortOfOrigin As Button
    Friend WithEvents lblLastPortCalled As Label
    Friend WithEvents txtLastPortCalled As TextBox
    Friend WithEvents cmdLastPortCalled As Button
    Friend WithEvents lblPortCalledSNo12 As Label
    Friend WithEvents txtPortCalledSNo12 As TextBox
    Friend WithEvents cmdPortCalledSNo12 As Button
    Friend WithEvents lblPortCalledSNo13 As Label
    Friend WithEvents txtPortCalledSNo13 As TextBox
    Friend WithEvents cmdPortCalledSNo13 As Button
    Friend WithEvents lblVesselType As Label
    Friend WithEvents cboVesselType As ComboBox
    Friend WithEvents lblTotalNoLines As Label
    Friend WithEvents txtTotalNoLines As TextBox
    Friend WithEvents lblCargoDesc As Label
    Friend WithEvents txtCargoDesc As TextBox
    Friend WithEvents lblExpArrDate As Label
    Friend WithEvents dtpExpArrDate As DateTimePicker
    Friend WithEvents lblLightHouseDues As Label
    Friend WithEvents txtLightHouseDues As TextBox
    Friend WithEvents lblTerminalOCode As Label
    Friend WithEvents txtTerminalOCode As TextBox
    Friend WithEvents lblSBCargo As Label
    Friend WithEvents cboSBCargo As ComboBox
    Friend WithEvents lblShipStoreDecl As Label
    Friend WithEvents cboShipStoreDecl As ComboBox
    Friend WithEvents lblCrewListDecl As Label
    Friend WithEvents cboCrewListDecl As ComboBox
    Friend WithEvents lblPassengerList As Label
    Friend WithEvents cboPassengerList As ComboBox
    Friend WithEvents lblCrewEffectDecl As Label
    Friend WithEvents cboCrewEffectDecl As ComboBox
    Friend WithEvents lblMaritimeDecl As Label
    Friend WithEvents cboMaritimeDecl As ComboBox
    Friend WithEvents lblCargoDecl As Label
    Friend WithEvents cboCargoDecl As ComboBox
    Friend WithEvents lblIceGateID As Label
    Friend WithEvents txtIceGateID As TextBox
    Friend WithEvents chkMultiVoyage As CheckBox
    Friend WithEvents grpVoyage As GroupBox
    Friend WithEvents cmdNew As Button
    Friend WithEvents cmdModify As Button
    Friend WithEvents cmdSave As Button
    Friend WithEvents cmdFlatFile As Button
    Friend WithEvents chkTestIGM As CheckBox
    Friend WithEvents cmdForm3 As Button
    Friend WithEvents cmdCheckList As Button
    Friend WithEvents cmdExcel As Button
    Friend WithEvents cmdClose As Button
    Friend WithEvents dlgSave As SaveFileDialog
End Class
