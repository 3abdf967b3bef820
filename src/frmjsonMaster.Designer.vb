<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmjsonMaster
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
        Me.grpAgent = New System.Windows.Forms.GroupBox()
        Me.lblAgentPort = New System.Windows.Forms.Label()
        Me.cboAgentPort = New System.Windows.Forms.ComboBox()
        Me.cmdLoad = New System.Windows.Forms.Button()
        Me.chkGenJSON = New System.Windows.Forms.CheckBox()
        Me.dgvVoyage = New System.Windows.Forms.DataGridView()
        Me.grpDetails = New System.Windows.Forms.GroupBox()
        Me.lblJobNo = New System.Windows.Forms.Label()
        Me.txtJobNo = New System.Windows.Forms.TextBox()
        Me.lblJobDate = New System.Windows.Forms.Label()
        Me.dtpJobDate = New System.Windows.Forms.DateTimePicker()
        Me.lblIGMNo = New System.Windows.Forms.Label()
        Me.txtIGMNo = New System.Windows.Forms.TextBox()
        Me.lblIGMDate = New System.Windows.Forms.Label()
        Me.dtpIGMDate = New System.Windows.Forms.DateTimePicker()
        Me.lblCustCode = New System.Windows.Forms.Label()
        Me.txtCustCode = New System.Windows.Forms.TextBox()
        Me.lblIceGateID = New System.Windows.Forms.Label()
        Me.txtIceGateID = New System.Windows.Forms.TextBox()
        Me.lblVoyageNo = New System.Windows.Forms.Label()
        Me.txtVoyageNo = New System.Windows.Forms.TextBox()
        Me.lblVesselType = New System.Windows.Forms.Label()
        Me.cboVesselType = New System.Windows.Forms.ComboBox()
        Me.lblTotalNoLines = New System.Windows.Forms.Label()
        Me.txtTotalNoLines = New System.Windows.Forms.TextBox()
        Me.lblIMOVesselCode = New System.Windows.Forms.Label()
        Me.txtIMOVesselCode = New System.Windows.Forms.TextBox()
        Me.lblVesselCode = New System.Windows.Forms.Label()
        Me.txtVesselCode = New System.Windows.Forms.TextBox()
        Me.lblMasterName = New System.Windows.Forms.Label()
        Me.txtMasterName = New System.Windows.Forms.TextBox()
        Me.lblShipLineCode = New System.Windows.Forms.Label()
        Me.txtShipLineCode = New System.Windows.Forms.TextBox()
        Me.lblShipAgentCode = New System.Windows.Forms.Label()
        Me.txtShipAgentCode = New System.Windows.Forms.TextBox()
        Me.lblTerminalOCode = New System.Windows.Forms.Label()
        Me.txtTerminalOCode = New System.Windows.Forms.TextBox()
        Me.lblLightHouseDues = New System.Windows.Forms.Label()
        Me.txtLightHouseDues = New System.Windows.Forms.TextBox()
        Me.lblCargoDesc = New System.Windows.Forms.Label()
        Me.txtCargoDesc = New System.Windows.Forms.TextBox()
        Me.lblExpArrDate = New System.Windows.Forms.Label()
        Me.dtpExpArrDate = New System.Windows.Forms.DateTimePicker()
        Me.lblPortOfArrival = New System.Windows.Forms.Label()
        Me.txtPortOfArrival = New System.Windows.Forms.TextBox()
        Me.lblPortOfOrigin = New System.Windows.Forms.Label()
        Me.txtPortOfOrigin = New System.Windows.Forms.TextBox()
        Me.lblLastPortCalled = New System.Windows.Forms.Label()
        Me.txtLastPortCalled = New System.Windows.Forms.TextBox()
        Me.lblPortCalledSNo12 = New System.Windows.Forms.Label()
        Me.txtPortCalledSNo12 = New System.Windows.Forms.TextBox()
        Me.lblPortCalledSNo13 = New System.Windows.Forms.Label()
        Me.txtPortCalledSNo13 = New System.Windows.Forms.TextBox()
        Me.lblMessageType = New System.Windows.Forms.Label()
        Me.cboMessageType = New System.Windows.Forms.ComboBox()
        Me.lblVesselTypMvmt = New System.Windows.Forms.Label()
        Me.cboVesselTypMvmt = New System.Windows.Forms.ComboBox()
        Me.lblPurposeOfCall = New System.Windows.Forms.Label()
        Me.txtPurposeOfCall = New System.Windows.Forms.TextBox()
        Me.cmdPurposeOfCall = New System.Windows.Forms.Button()
        Me.lblShipType = New System.Windows.Forms.Label()
        Me.txtShipType = New System.Windows.Forms.TextBox()
        Me.cmdShipType = New System.Windows.Forms.Button()
        Me.chkSBCargo = New System.Windows.Forms.CheckBox()
        Me.chkShipStoreDecl = New System.Windows.Forms.CheckBox()
        Me.chkCrewListDecl = New System.Windows.Forms.CheckBox()
        Me.chkPassengerList = New System.Windows.Forms.CheckBox()
        Me.chkCrewEffectDecl = New System.Windows.Forms.CheckBox()
        Me.chkMaritimeDecl = New System.Windows.Forms.CheckBox()
        Me.chkCargoDecl = New System.Windows.Forms.CheckBox()
        Me.chkMultiVoyage = New System.Windows.Forms.CheckBox()
        Me.lblJsonFile = New System.Windows.Forms.Label()
        Me.txtJsonFile = New System.Windows.Forms.TextBox()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdWriteJson = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.ErrProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.sfdJson = New System.Windows.Forms.SaveFileDialog()
        Me.grpAgent.SuspendLayout()
        Me.grpDetails.SuspendLayout()
        CType(Me.dgvVoyage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAgent
        '
        Me.grpAgent.Controls.Add(Me.lblAgentPort)
        Me.grpAgent.Controls.Add(Me.cboAgentPort)
        Me.grpAgent.Controls.Add(Me.cmdLoad)
        Me.grpAgent.Controls.Add(Me.chkGenJSON)
        Me.grpAgent.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpAgent.Location = New System.Drawing.Point(0, 0)
        Me.grpAgent.Name = "grpAgent"
        Me.grpAgent.Size = New System.Drawing.Size(984, 48)
        Me.grpAgent.TabIndex = 0
        Me.grpAgent.TabStop = False
        Me.grpAgent.Text = ""
        '
        'lblAgentPort
        '
        Me.lblAgentPort.AutoSize = True
        Me.lblAgentPort.Location = New System.Drawing.Point(10, 20)
        Me.lblAgentPort.Name = "lblAgentPort"
        Me.lblAgentPort.Size = New System.Drawing.Size(60, 13)
        Me.lblAgentPort.TabIndex = 0
        Me.lblAgentPort.Text = "Agent Port"
        '
        'cboAgentPort
        '
        Me.cboAgentPort.FormattingEnabled = True
        Me.cboAgentPort.Location = New System.Drawing.Point(80, 16)
        Me.cboAgentPort.Name = "cboAgentPort"
        Me.cboAgentPort.Size = New System.Drawing.Size(200, 21)
        Me.cboAgentPort.TabIndex = 1
        '
        'cmdLoad
        '
        Me.cmdLoad.Location = New System.Drawing.Point(290, 15)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(75, 23)
        Me.cmdLoad.TabIndex = 2
        Me.cmdLoad.Text = "&Load"
        Me.cmdLoad.UseVisualStyleBackColor = True
        '
        'chkGenJSON
        '
        Me.chkGenJSON.AutoSize = True
        Me.chkGenJSON.Location = New System.Drawing.Point(390, 19)
        Me.chkGenJSON.Name = "chkGenJSON"
        Me.chkGenJSON.Size = New System.Drawing.Size(120, 17)
        Me.chkGenJSON.TabIndex = 3
        Me.chkGenJSON.Text = "Generate JSON File"
        Me.chkGenJSON.UseVisualStyleBackColor = True
        '
        'dgvVoyage
        '
        Me.dgvVoyage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvVoyage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVoyage.Location = New System.Drawing.Point(0, 50)
        Me.dgvVoyage.Name = "dgvVoyage"
        Me.dgvVoyage.Size = New System.Drawing.Size(984, 250)
        Me.dgvVoyage.TabIndex = 1
        '
        'grpDetails
        '
        Me.grpDetails.Controls.Add(Me.lblJobNo)
        Me.grpDetails.Controls.Add(Me.txtJobNo)
        Me.grpDetails.Controls.Add(Me.lblJobDate)
        Me.grpDetails.Controls.Add(Me.dtpJobDate)
        Me.grpDetails.Controls.Add(Me.lblIGMNo)
        Me.grpDetails.Controls.Add(Me.txtIGMNo)
        Me.grpDetails.Controls.Add(Me.lblIGMDate)
        Me.grpDetails.Controls.Add(Me.dtpIGMDate)
        Me.grpDetails.Controls.Add(Me.lblCustCode)
        Me.grpDetails.Controls.Add(Me.txtCustCode)
        Me.grpDetails.Controls.Add(Me.lblIceGateID)
        Me.grpDetails.Controls.Add(Me.txtIceGateID)
        Me.grpDetails.Controls.Add(Me.lblVoyageNo)
        Me.grpDetails.Controls.Add(Me.txtVoyageNo)
        Me.grpDetails.Controls.Add(Me.lblVesselType)
        Me.grpDetails.Controls.Add(Me.cboVesselType)
        Me.grpDetails.Controls.Add(Me.lblTotalNoLines)
        Me.grpDetails.Controls.Add(Me.txtTotalNoLines)
        Me.grpDetails.Controls.Add(Me.lblIMOVesselCode)
        Me.grpDetails.Controls.Add(Me.txtIMOVesselCode)
        Me.grpDetails.Controls.Add(Me.lblVesselCode)
        Me.grpDetails.Controls.Add(Me.txtVesselCode)
        Me.grpDetails.Controls.Add(Me.lblMasterName)
        Me.grpDetails.Controls.Add(Me.txtMasterName)
        Me.grpDetails.Controls.Add(Me.lblShipLineCode)
        Me.grpDetails.Controls.Add(Me.txtShipLineCode)
        Me.grpDetails.Controls.Add(Me.lblShipAgentCode)
        Me.grpDetails.Controls.Add(Me.txtShipAgentCode)
        Me.grpDetails.Controls.Add(Me.lblTerminalOCode)
        Me.grpDetails.Controls.Add(Me.txtTerminalOCode)
        Me.grpDetails.Controls.Add(Me.lblLightHouseDues)
        Me.grpDetails.Controls.Add(Me.txtLightHouseDues)
        Me.grpDetails.Controls.Add(Me.lblCargoDesc)
        Me.grpDetails.Controls.Add(Me.txtCargoDesc)
        Me.grpDetails.Controls.Add(Me.lblExpArrDate)
        Me.grpDetails.Controls.Add(Me.dtpExpArrDate)
        Me.grpDetails.Controls.Add(Me.lblPortOfArrival)
        Me.grpDetails.Controls.Add(Me.txtPortOfArrival)
        Me.grpDetails.Controls.Add(Me.lblPortOfOrigin)
        Me.grpDetails.Controls.Add(Me.txtPortOfOrigin)
        Me.grpDetails.Controls.Add(Me.lblLastPortCalled)
        Me.grpDetails.Controls.Add(Me.txtLastPortCalled)
        Me.grpDetails.Controls.Add(Me.lblPortCalledSNo12)
        Me.grpDetails.Controls.Add(Me.txtPortCalledSNo12)
        Me.grpDetails.Controls.Add(Me.lblPortCalledSNo13)
        Me.grpDetails.Controls.Add(Me.txtPortCalledSNo13)
        Me.grpDetails.Controls.Add(Me.lblMessageType)
        Me.grpDetails.Controls.Add(Me.cboMessageType)
        Me.grpDetails.Controls.Add(Me.lblVesselTypMvmt)
        Me.grpDetails.Controls.Add(Me.cboVesselTypMvmt)
        Me.grpDetails.Controls.Add(Me.lblPurposeOfCall)
        Me.grpDetails.Controls.Add(Me.txtPurposeOfCall)
        Me.grpDetails.Controls.Add(Me.cmdPurposeOfCall)
        Me.grpDetails.Controls.Add(Me.lblShipType)
        Me.grpDetails.Controls.Add(Me.txtShipType)
        Me.grpDetails.Controls.Add(Me.cmdShipType)
        Me.grpDetails.Controls.Add(Me.chkSBCargo)
        Me.grpDetails.Controls.Add(Me.chkShipStoreDecl)
        Me.grpDetails.Controls.Add(Me.chkCrewListDecl)
        Me.grpDetails.Controls.Add(Me.chkPassengerList)
        Me.grpDetails.Controls.Add(Me.chkCrewEffectDecl)
        Me.grpDetails.Controls.Add(Me.chkMaritimeDecl)
        Me.grpDetails.Controls.Add(Me.chkCargoDecl)
        Me.grpDetails.Controls.Add(Me.chkMultiVoyage)
        Me.grpDetails.Controls.Add(Me.lblJsonFile)
        Me.grpDetails.Controls.Add(Me.txtJsonFile)
        Me.grpDetails.Controls.Add(Me.cmdBrowse)
        Me.grpDetails.Controls.Add(Me.cmdNew)
        Me.grpDetails.Controls.Add(Me.cmdSave)
        Me.grpDetails.Controls.Add(Me.cmdWriteJson)
        Me.grpDetails.Controls.Add(Me.cmdClose)
        Me.grpDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDetails.Location = New System.Drawing.Point(0, 302)
        Me.grpDetails.Name = "grpDetails"
        Me.grpDetails.Size = New System.Drawing.Size(984, 330)
        Me.grpDetails.TabIndex = 2
        Me.grpDetails.TabStop = False
        Me.grpDetails.Text = "Voyage Details"
        '
        'lblJobNo
        '
        Me.lblJobNo.AutoSize = True
        Me.lblJobNo.Location = New System.Drawing.Point(10, 24)
        Me.lblJobNo.Name = "lblJobNo"
        Me.lblJobNo.Size = New System.Drawing.Size(95, 13)
        Me.lblJobNo.TabIndex = 0
        Me.lblJobNo.Text = "Job No"
        '
        'txtJobNo
        '
        Me.txtJobNo.Location = New System.Drawing.Point(115, 20)
        Me.txtJobNo.Name = "txtJobNo"
        Me.txtJobNo.Size = New System.Drawing.Size(130, 20)
        Me.txtJobNo.TabIndex = 1
        Me.txtJobNo.Tag = "Job No"
        '
        'lblJobDate
        '
        Me.lblJobDate.AutoSize = True
        Me.lblJobDate.Location = New System.Drawing.Point(10, 50)
        Me.lblJobDate.Name = "lblJobDate"
        Me.lblJobDate.Size = New System.Drawing.Size(95, 13)
        Me.lblJobDate.TabIndex = 2
        Me.lblJobDate.Text = "Job Date"
        '
        'dtpJobDate
        '
        Me.dtpJobDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpJobDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJobDate.Location = New System.Drawing.Point(115, 46)
        Me.dtpJobDate.Name = "dtpJobDate"
        Me.dtpJobDate.Size = New System.Drawing.Size(130, 20)
        Me.dtpJobDate.TabIndex = 3
        '
        'lblIGMNo
        '
        Me.lblIGMNo.AutoSize = True
        Me.lblIGMNo.Location = New System.Drawing.Point(10, 76)
        Me.lblIGMNo.Name = "lblIGMNo"
        Me.lblIGMNo.Size = New System.Drawing.Size(95, 13)
        Me.lblIGMNo.TabIndex = 4
        Me.lblIGMNo.Text = "IGM No"
        '
        'txtIGMNo
        '
        Me.txtIGMNo.Location = New System.Drawing.Point(115, 72)
        Me.txtIGMNo.Name = "txtIGMNo"
        Me.txtIGMNo.Size = New System.Drawing.Size(130, 20)
        Me.txtIGMNo.TabIndex = 5
        Me.txtIGMNo.Tag = "IGM No"
        '
        'lblIGMDate
        '
        Me.lblIGMDate.AutoSize = True
        Me.lblIGMDate.Location = New System.Drawing.Point(10, 102)
        Me.lblIGMDate.Name = "lblIGMDate"
        Me.lblIGMDate.Size = New System.Drawing.Size(95, 13)
        Me.lblIGMDate.TabIndex = 6
        Me.lblIGMDate.Text = "IGM Date"
        '
        'dtpIGMDate
        '
        Me.dtpIGMDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpIGMDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpIGMDate.Location = New System.Drawing.Point(115, 98)
        Me.dtpIGMDate.Name = "dtpIGMDate"
        Me.dtpIGMDate.Size = New System.Drawing.Size(130, 20)
        Me.dtpIGMDate.TabIndex = 7
        '
        'lblCustCode
        '
        Me.lblCustCode.AutoSize = True
        Me.lblCustCode.Location = New System.Drawing.Point(10, 128)
        Me.lblCustCode.Name = "lblCustCode"
        Me.lblCustCode.Size = New System.Drawing.Size(95, 13)
        Me.lblCustCode.TabIndex = 8
        Me.lblCustCode.Text = "Custom House Code"
        '
        'txtCustCode
        '
        Me.txtCustCode.Location = New System.Drawing.Point(115, 124)
        Me.txtCustCode.Name = "txtCustCode"
        Me.txtCustCode.Size = New System.Drawing.Size(130, 20)
        Me.txtCustCode.TabIndex = 9
        Me.txtCustCode.Tag = "Custom House Code"
        '
        'lblIceGateID
        '
        Me.lblIceGateID.AutoSize = True
        Me.lblIceGateID.Location = New System.Drawing.Point(10, 154)
        Me.lblIceGateID.Name = "lblIceGateID"
        Me.lblIceGateID.Size = New System.Drawing.Size(95, 13)
        Me.lblIceGateID.TabIndex = 10
        Me.lblIceGateID.Text = "IceGate ID"
        '
        'txtIceGateID
        '
        Me.txtIceGateID.Location = New System.Drawing.Point(115, 150)
        Me.txtIceGateID.Name = "txtIceGateID"
        Me.txtIceGateID.Size = New System.Drawing.Size(130, 20)
        Me.txtIceGateID.TabIndex = 11
        Me.txtIceGateID.Tag = "IceGate ID"
        '
        'lblVoyageNo
        '
        Me.lblVoyageNo.AutoSize = True
        Me.lblVoyageNo.Location = New System.Drawing.Point(10, 180)
        Me.lblVoyageNo.Name = "lblVoyageNo"
        Me.lblVoyageNo.Size = New System.Drawing.Size(95, 13)
        Me.lblVoyageNo.TabIndex = 12
        Me.lblVoyageNo.Text = "Voyage No"
        '
        'txtVoyageNo
        '
        Me.txtVoyageNo.Location = New System.Drawing.Point(115, 176)
        Me.txtVoyageNo.Name = "txtVoyageNo"
        Me.txtVoyageNo.Size = New System.Drawing.Size(130, 20)
        Me.txtVoyageNo.TabIndex = 13
        Me.txtVoyageNo.Tag = "Voyage No"
        '
        'lblVesselType
        '
        Me.lblVesselType.AutoSize = True
        Me.lblVesselType.Location = New System.Drawing.Point(10, 206)
        Me.lblVesselType.Name = "lblVesselType"
        Me.lblVesselType.Size = New System.Drawing.Size(95, 13)
        Me.lblVesselType.TabIndex = 14
        Me.lblVesselType.Text = "Vessel Type"
        '
        'cboVesselType
        '
        Me.cboVesselType.FormattingEnabled = True
        Me.cboVesselType.Location = New System.Drawing.Point(115, 202)
        Me.cboVesselType.Name = "cboVesselType"
        Me.cboVesselType.Size = New System.Drawing.Size(130, 21)
        Me.cboVesselType.TabIndex = 15
        '
        'lblTotalNoLines
        '
        Me.lblTotalNoLines.AutoSize = True
        Me.lblTotalNoLines.Location = New System.Drawing.Point(10, 232)
        Me.lblTotalNoLines.Name = "lblTotalNoLines"
        Me.lblTotalNoLines.Size = New System.Drawing.Size(95, 13)
        Me.lblTotalNoLines.TabIndex = 16
        Me.lblTotalNoLines.Text = "Total Lines"
        '
        'txtTotalNoLines
        '
        Me.txtTotalNoLines.Location = New System.Drawing.Point(115, 228)
        Me.txtTotalNoLines.Name = "txtTotalNoLines"
        Me.txtTotalNoLines.Size = New System.Drawing.Size(130, 20)
        Me.txtTotalNoLines.TabIndex = 17
        Me.txtTotalNoLines.Tag = "Total Lines"
        '
        'lblIMOVesselCode
        '
        Me.lblIMOVesselCode.AutoSize = True
        Me.lblIMOVesselCode.Location = New System.Drawing.Point(255, 24)
        Me.lblIMOVesselCode.Name = "lblIMOVesselCode"
        Me.lblIMOVesselCode.Size = New System.Drawing.Size(95, 13)
        Me.lblIMOVesselCode.TabIndex = 18
        Me.lblIMOVesselCode.Text = "IMO Code"
        '
        'txtIMOVesselCode
        '
        Me.txtIMOVesselCode.Location = New System.Drawing.Point(360, 20)
        Me.txtIMOVesselCode.Name = "txtIMOVesselCode"
        Me.txtIMOVesselCode.Size = New System.Drawing.Size(130, 20)
        Me.txtIMOVesselCode.TabIndex = 19
        Me.txtIMOVesselCode.Tag = "IMO Code"
        '
        'lblVesselCode
        '
        Me.lblVesselCode.AutoSize = True
        Me.lblVesselCode.Location = New System.Drawing.Point(255, 50)
        Me.lblVesselCode.Name = "lblVesselCode"
        Me.lblVesselCode.Size = New System.Drawing.Size(95, 13)
        Me.lblVesselCode.TabIndex = 20
        Me.lblVesselCode.Text = "Call Sign"
        '
        'txtVesselCode
        '
        Me.txtVesselCode.Location = New System.Drawing.Point(360, 46)
        Me.txtVesselCode.Name = "txtVesselCode"
        Me.txtVesselCode.Size = New System.Drawing.Size(130, 20)
        Me.txtVesselCode.TabIndex = 21
        Me.txtVesselCode.Tag = "Call Sign"
        '
        'lblMasterName
        '
        Me.lblMasterName.AutoSize = True
        Me.lblMasterName.Location = New System.Drawing.Point(255, 76)
        Me.lblMasterName.Name = "lblMasterName"
        Me.lblMasterName.Size = New System.Drawing.Size(95, 13)
        Me.lblMasterName.TabIndex = 22
        Me.lblMasterName.Text = "Master Name"
        '
        'txtMasterName
        '
        Me.txtMasterName.Location = New System.Drawing.Point(360, 72)
        Me.txtMasterName.Name = "txtMasterName"
        Me.txtMasterName.Size = New System.Drawing.Size(130, 20)
        Me.txtMasterName.TabIndex = 23
        Me.txtMasterName.Tag = "Master Name"
        '
        'lblShipLineCode
        '
        Me.lblShipLineCode.AutoSize = True
        Me.lblShipLineCode.Location = New System.Drawing.Point(255, 102)
        Me.lblShipLineCode.Name = "lblShipLineCode"
        Me.lblShipLineCode.Size = New System.Drawing.Size(95, 13)
        Me.lblShipLineCode.TabIndex = 24
        Me.lblShipLineCode.Text = "Ship Line Code"
        '
        'txtShipLineCode
        '
        Me.txtShipLineCode.Location = New System.Drawing.Point(360, 98)
        Me.txtShipLineCode.Name = "txtShipLineCode"
        Me.txtShipLineCode.Size = New System.Drawing.Size(130, 20)
        Me.txtShipLineCode.TabIndex = 25
        Me.txtShipLineCode.Tag = "Ship Line Code"
        '
        'lblShipAgentCode
        '
        Me.lblShipAgentCode.AutoSize = True
        Me.lblShipAgentCode.Location = New System.Drawing.Point(255, 128)
        Me.lblShipAgentCode.Name = "lblShipAgentCode"
        Me.lblShipAgentCode.Size = New System.Drawing.Size(95, 13)
        Me.lblShipAgentCode.TabIndex = 26
        Me.lblShipAgentCode.Text = "Ship Agent Code"
        '
        'txtShipAgentCode
        '
        Me.txtShipAgentCode.Location = New System.Drawing.Point(360, 124)
        Me.txtShipAgentCode.Name = "txtShipAgentCode"
        Me.txtShipAgentCode.Size = New System.Drawing.Size(130, 20)
        Me.txtShipAgentCode.TabIndex = 27
        Me.txtShipAgentCode.Tag = "Ship Agent Code"
        '
        'lblTerminalOCode
        '
        Me.lblTerminalOCode.AutoSize = True
        Me.lblTerminalOCode.Location = New System.Drawing.Point(255, 154)
        Me.lblTerminalOCode.Name = "lblTerminalOCode"
        Me.lblTerminalOCode.Size = New System.Drawing.Size(95, 13)
        Me.lblTerminalOCode.TabIndex = 28
        Me.lblTerminalOCode.Text = "Terminal Op. Code"
        '
        'txtTerminalOCode
        '
        Me.txtTerminalOCode.Location = New System.Drawing.Point(360, 150)
        Me.txtTerminalOCode.Name = "txtTerminalOCode"
        Me.txtTerminalOCode.Size = New System.Drawing.Size(130, 20)
        Me.txtTerminalOCode.TabIndex = 29
        Me.txtTerminalOCode.Tag = "Terminal Op. Code"
        '
        'lblLightHouseDues
        '
        Me.lblLightHouseDues.AutoSize = True
        Me.lblLightHouseDues.Location = New System.Drawing.Point(255, 180)
        Me.lblLightHouseDues.Name = "lblLightHouseDues"
        Me.lblLightHouseDues.Size = New System.Drawing.Size(95, 13)
        Me.lblLightHouseDues.TabIndex = 30
        Me.lblLightHouseDues.Text = "LightHouse Dues"
        '
        'txtLightHouseDues
        '
        Me.txtLightHouseDues.Location = New System.Drawing.Point(360, 176)
        Me.txtLightHouseDues.Name = "txtLightHouseDues"
        Me.txtLightHouseDues.Size = New System.Drawing.Size(130, 20)
        Me.txtLightHouseDues.TabIndex = 31
        Me.txtLightHouseDues.Tag = "LightHouse Dues"
        '
        'lblCargoDesc
        '
        Me.lblCargoDesc.AutoSize = True
        Me.lblCargoDesc.Location = New System.Drawing.Point(255, 206)
        Me.lblCargoDesc.Name = "lblCargoDesc"
        Me.lblCargoDesc.Size = New System.Drawing.Size(95, 13)
        Me.lblCargoDesc.TabIndex = 32
        Me.lblCargoDesc.Text = "Cargo Desc"
        '
        'txtCargoDesc
        '
        Me.txtCargoDesc.Location = New System.Drawing.Point(360, 202)
        Me.txtCargoDesc.Name = "txtCargoDesc"
        Me.txtCargoDesc.Size = New System.Drawing.Size(130, 20)
        Me.txtCargoDesc.TabIndex = 33
        Me.txtCargoDesc.Tag = "Cargo Desc"
        '
        'lblExpArrDate
        '
        Me.lblExpArrDate.AutoSize = True
        Me.lblExpArrDate.Location = New System.Drawing.Point(255, 232)
        Me.lblExpArrDate.Name = "lblExpArrDate"
        Me.lblExpArrDate.Size = New System.Drawing.Size(95, 13)
        Me.lblExpArrDate.TabIndex = 34
        Me.lblExpArrDate.Text = "Exp. Arrival"
        '
        'dtpExpArrDate
        '
        Me.dtpExpArrDate.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.dtpExpArrDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExpArrDate.Location = New System.Drawing.Point(360, 228)
        Me.dtpExpArrDate.Name = "dtpExpArrDate"
        Me.dtpExpArrDate.Size = New System.Drawing.Size(130, 20)
        Me.dtpExpArrDate.TabIndex = 35
        '
        'lblPortOfArrival
        '
        Me.lblPortOfArrival.AutoSize = True
        Me.lblPortOfArrival.Location = New System.Drawing.Point(500, 24)
        Me.lblPortOfArrival.Name = "lblPortOfArrival"
        Me.lblPortOfArrival.Size = New System.Drawing.Size(95, 13)
        Me.lblPortOfArrival.TabIndex = 36
        Me.lblPortOfArrival.Text = "Port Of Arrival"
        '
        'txtPortOfArrival
        '
        Me.txtPortOfArrival.Location = New System.Drawing.Point(605, 20)
        Me.txtPortOfArrival.Name = "txtPortOfArrival"
        Me.txtPortOfArrival.Size = New System.Drawing.Size(130, 20)
        Me.txtPortOfArrival.TabIndex = 37
        Me.txtPortOfArrival.Tag = "Port Of Arrival"
        '
        'lblPortOfOrigin
        '
        Me.lblPortOfOrigin.AutoSize = True
        Me.lblPortOfOrigin.Location = New System.Drawing.Point(500, 50)
        Me.lblPortOfOrigin.Name = "lblPortOfOrigin"
        Me.lblPortOfOrigin.Size = New System.Drawing.Size(95, 13)
        Me.lblPortOfOrigin.TabIndex = 38
        Me.lblPortOfOrigin.Text = "Port Of Origin"
        '
        'txtPortOfOrigin
        '
        Me.txtPortOfOrigin.Location = New System.Drawing.Point(605, 46)
        Me.txtPortOfOrigin.Name = "txtPortOfOrigin"
        Me.txtPortOfOrigin.Size = New System.Drawing.Size(130, 20)
        Me.txtPortOfOrigin.TabIndex = 39
        Me.txtPortOfOrigin.Tag = "Port Of Origin"
        '
        'lblLastPortCalled
        '
        Me.lblLastPortCalled.AutoSize = True
        Me.lblLastPortCalled.Location = New System.Drawing.Point(500, 76)
        Me.lblLastPortCalled.Name = "lblLastPortCalled"
        Me.lblLastPortCalled.Size = New System.Drawing.Size(95, 13)
        Me.lblLastPortCalled.TabIndex = 40
        Me.lblLastPortCalled.Text = "Last Port Called"
        '
        'txtLastPortCalled
        '
        Me.txtLastPortCalled.Location = New System.Drawing.Point(605, 72)
        Me.txtLastPortCalled.Name = "txtLastPortCalled"
        Me.txtLastPortCalled.Size = New System.Drawing.Size(130, 20)
        Me.txtLastPortCalled.TabIndex = 41
        Me.txtLastPortCalled.Tag = "Last Port Called"
        '
        'lblPortCalledSNo12
        '
        Me.lblPortCalledSNo12.AutoSize = True
        Me.lblPortCalledSNo12.Location = New System.Drawing.Point(500, 102)
        Me.lblPortCalledSNo12.Name = "lblPortCalledSNo12"
        Me.lblPortCalledSNo12.Size = New System.Drawing.Size(95, 13)
        Me.lblPortCalledSNo12.TabIndex = 42
        Me.lblPortCalledSNo12.Text = "Port Called SNo 12"
        '
        'txtPortCalledSNo12
        '
        Me.txtPortCalledSNo12.Location = New System.Drawing.Point(605, 98)
        Me.txtPortCalledSNo12.Name = "txtPortCalledSNo12"
        Me.txtPortCalledSNo12.Size = New System.Drawing.Size(130, 20)
        Me.txtPortCalledSNo12.TabIndex = 43
        Me.txtPortCalledSNo12.Tag = "Port Called SNo 12"
        '
        'lblPortCalledSNo13
        '
        Me.lblPortCalledSNo13.AutoSize = True
        Me.lblPortCalledSNo13.Location = New System.Drawing.Point(500, 128)
        Me.lblPortCalledSNo13.Name = "lblPortCalledSNo13"
        Me.lblPortCalledSNo13.Size = New System.Drawing.Size(95, 13)
        Me.lblPortCalledSNo13.TabIndex = 44
        Me.lblPortCalledSNo13.Text = "Port Called SNo 13"
        '
        'txtPortCalledSNo13
        '
        Me.txtPortCalledSNo13.Location = New System.Drawing.Point(605, 124)
        Me.txtPortCalledSNo13.Name = "txtPortCalledSNo13"
        Me.txtPortCalledSNo13.Size = New System.Drawing.Size(130, 20)
        Me.txtPortCalledSNo13.TabIndex = 45
        Me.txtPortCalledSNo13.Tag = "Port Called SNo 13"
        '
        'lblMessageType
        '
        Me.lblMessageType.AutoSize = True
        Me.lblMessageType.Location = New System.Drawing.Point(500, 154)
        Me.lblMessageType.Name = "lblMessageType"
        Me.lblMessageType.Size = New System.Drawing.Size(95, 13)
        Me.lblMessageType.TabIndex = 46
        Me.lblMessageType.Text = "Message Type"
        '
        'cboMessageType
        '
        Me.cboMessageType.FormattingEnabled = True
        Me.cboMessageType.Location = New System.Drawing.Point(605, 150)
        Me.cboMessageType.Name = "cboMessageType"
        Me.cboMessageType.Size = New System.Drawing.Size(130, 21)
        Me.cboMessageType.TabIndex = 47
        '
        'lblVesselTypMvmt
        '
        Me.lblVesselTypMvmt.AutoSize = True
        Me.lblVesselTypMvmt.Location = New System.Drawing.Point(500, 180)
        Me.lblVesselTypMvmt.Name = "lblVesselTypMvmt"
        Me.lblVesselTypMvmt.Size = New System.Drawing.Size(95, 13)
        Me.lblVesselTypMvmt.TabIndex = 48
        Me.lblVesselTypMvmt.Text = "Vessel Movement"
        '
        'cboVesselTypMvmt
        '
        Me.cboVesselTypMvmt.FormattingEnabled = True
        Me.cboVesselTypMvmt.Location = New System.Drawing.Point(605, 176)
        Me.cboVesselTypMvmt.Name = "cboVesselTypMvmt"
        Me.cboVesselTypMvmt.Size = New System.Drawing.Size(130, 21)
        Me.cboVesselTypMvmt.TabIndex = 49
        '
        'lblPurposeOfCall
        '
        Me.lblPurposeOfCall.AutoSize = True
        Me.lblPurposeOfCall.Location = New System.Drawing.Point(500, 206)
        Me.lblPurposeOfCall.Name = "lblPurposeOfCall"
        Me.lblPurposeOfCall.Size = New System.Drawing.Size(95, 13)
        Me.lblPurposeOfCall.TabIndex = 50
        Me.lblPurposeOfCall.Text = "Purpose Of Call"
        '
        'txtPurposeOfCall
        '
        Me.txtPurposeOfCall.Location = New System.Drawing.Point(605, 202)
        Me.txtPurposeOfCall.Name = "txtPurposeOfCall"
        Me.txtPurposeOfCall.Size = New System.Drawing.Size(100, 20)
        Me.txtPurposeOfCall.TabIndex = 51
        Me.txtPurposeOfCall.Tag = "Purpose Of Call"
        '
        'cmdPurposeOfCall
        '
        Me.cmdPurposeOfCall.Location = New System.Drawing.Point(709, 201)
        Me.cmdPurposeOfCall.Name = "cmdPurposeOfCall"
        Me.cmdPurposeOfCall.Size = New System.Drawing.Size(26, 22)
        Me.cmdPurposeOfCall.TabIndex = 52
        Me.cmdPurposeOfCall.Text = "..."
        Me.cmdPurposeOfCall.UseVisualStyleBackColor = True
        '
        'lblShipType
        '
        Me.lblShipType.AutoSize = True
        Me.lblShipType.Location = New System.Drawing.Point(500, 232)
        Me.lblShipType.Name = "lblShipType"
        Me.lblShipType.Size = New System.Drawing.Size(95, 13)
        Me.lblShipType.TabIndex = 53
        Me.lblShipType.Text = "Ship Type"
        '
        'txtShipType
        '
        Me.txtShipType.Location = New System.Drawing.Point(605, 228)
        Me.txtShipType.Name = "txtShipType"
        Me.txtShipType.Size = New System.Drawing.Size(100, 20)
        Me.txtShipType.TabIndex = 54
        Me.txtShipType.Tag = "Ship Type"
        '
        'cmdShipType
        '
        Me.cmdShipType.Location = New System.Drawing.Point(709, 227)
        Me.cmdShipType.Name = "cmdShipType"
        Me.cmdShipType.Size = New System.Drawing.Size(26, 22)
        Me.cmdShipType.TabIndex = 55
        Me.cmdShipType.Text = "..."
        Me.cmdShipType.UseVisualStyleBackColor = True
        '
        'chkSBCargo
        '
        Me.chkSBCargo.AutoSize = True
        Me.chkSBCargo.Location = New System.Drawing.Point(745, 22)
        Me.chkSBCargo.Name = "chkSBCargo"
        Me.chkSBCargo.Size = New System.Drawing.Size(120, 17)
        Me.chkSBCargo.TabIndex = 56
        Me.chkSBCargo.Text = "Same Bottom Cargo"
        Me.chkSBCargo.UseVisualStyleBackColor = True
        '
        'chkShipStoreDecl
        '
        Me.chkShipStoreDecl.AutoSize = True
        Me.chkShipStoreDecl.Location = New System.Drawing.Point(745, 48)
        Me.chkShipStoreDecl.Name = "chkShipStoreDecl"
        Me.chkShipStoreDecl.Size = New System.Drawing.Size(120, 17)
        Me.chkShipStoreDecl.TabIndex = 57
        Me.chkShipStoreDecl.Text = "Ship Store Decl"
        Me.chkShipStoreDecl.UseVisualStyleBackColor = True
        '
        'chkCrewListDecl
        '
        Me.chkCrewListDecl.AutoSize = True
        Me.chkCrewListDecl.Location = New System.Drawing.Point(745, 74)
        Me.chkCrewListDecl.Name = "chkCrewListDecl"
        Me.chkCrewListDecl.Size = New System.Drawing.Size(120, 17)
        Me.chkCrewListDecl.TabIndex = 58
        Me.chkCrewListDecl.Text = "Crew List Decl"
        Me.chkCrewListDecl.UseVisualStyleBackColor = True
        '
        'chkPassengerList
        '
        Me.chkPassengerList.AutoSize = True
        Me.chkPassengerList.Location = New System.Drawing.Point(745, 100)
        Me.chkPassengerList.Name = "chkPassengerList"
        Me.chkPassengerList.Size = New System.Drawing.Size(120, 17)
        Me.chkPassengerList.TabIndex = 59
        Me.chkPassengerList.Text = "Passenger List"
        Me.chkPassengerList.UseVisualStyleBackColor = True
        '
        'chkCrewEffectDecl
        '
        Me.chkCrewEffectDecl.AutoSize = True
        Me.chkCrewEffectDecl.Location = New System.Drawing.Point(745, 126)
        Me.chkCrewEffectDecl.Name = "chkCrewEffectDecl"
        Me.chkCrewEffectDecl.Size = New System.Drawing.Size(120, 17)
        Me.chkCrewEffectDecl.TabIndex = 60
        Me.chkCrewEffectDecl.Text = "Crew Effect Decl"
        Me.chkCrewEffectDecl.UseVisualStyleBackColor = True
        '
        'chkMaritimeDecl
        '
        Me.chkMaritimeDecl.AutoSize = True
        Me.chkMaritimeDecl.Location = New System.Drawing.Point(745, 152)
        Me.chkMaritimeDecl.Name = "chkMaritimeDecl"
        Me.chkMaritimeDecl.Size = New System.Drawing.Size(120, 17)
        Me.chkMaritimeDecl.TabIndex = 61
        Me.chkMaritimeDecl.Text = "Maritime Decl"
        Me.chkMaritimeDecl.UseVisualStyleBackColor = True
        '
        'chkCargoDecl
        '
        Me.chkCargoDecl.AutoSize = True
        Me.chkCargoDecl.Location = New System.Drawing.Point(745, 178)
        Me.chkCargoDecl.Name = "chkCargoDecl"
        Me.chkCargoDecl.Size = New System.Drawing.Size(120, 17)
        Me.chkCargoDecl.TabIndex = 62
        Me.chkCargoDecl.Text = "Cargo Decl"
        Me.chkCargoDecl.UseVisualStyleBackColor = True
        '
        'chkMultiVoyage
        '
        Me.chkMultiVoyage.AutoSize = True
        Me.chkMultiVoyage.Location = New System.Drawing.Point(745, 204)
        Me.chkMultiVoyage.Name = "chkMultiVoyage"
        Me.chkMultiVoyage.Size = New System.Drawing.Size(120, 17)
        Me.chkMultiVoyage.TabIndex = 63
        Me.chkMultiVoyage.Text = "Multi Voyage"
        Me.chkMultiVoyage.UseVisualStyleBackColor = True
        '
        'lblJsonFile
        '
        Me.lblJsonFile.AutoSize = True
        Me.lblJsonFile.Location = New System.Drawing.Point(10, 266)
        Me.lblJsonFile.Name = "lblJsonFile"
        Me.lblJsonFile.Size = New System.Drawing.Size(95, 13)
        Me.lblJsonFile.TabIndex = 64
        Me.lblJsonFile.Text = "JSON File"
        '
        'txtJsonFile
        '
        Me.txtJsonFile.Location = New System.Drawing.Point(115, 262)
        Me.txtJsonFile.Name = "txtJsonFile"
        Me.txtJsonFile.Size = New System.Drawing.Size(580, 20)
        Me.txtJsonFile.TabIndex = 65
        Me.txtJsonFile.Tag = "JSON File"
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(699, 261)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(26, 22)
        Me.cmdBrowse.TabIndex = 66
        Me.cmdBrowse.Text = "..."
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(115, 292)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(90, 25)
        Me.cmdNew.TabIndex = 67
        Me.cmdNew.Text = "&New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(215, 292)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(90, 25)
        Me.cmdSave.TabIndex = 68
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdWriteJson
        '
        Me.cmdWriteJson.Location = New System.Drawing.Point(315, 292)
        Me.cmdWriteJson.Name = "cmdWriteJson"
        Me.cmdWriteJson.Size = New System.Drawing.Size(90, 25)
        Me.cmdWriteJson.TabIndex = 69
        Me.cmdWriteJson.Text = "Write &JSON"
        Me.cmdWriteJson.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(415, 292)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 25)
        Me.cmdClose.TabIndex = 70
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'ErrProvider1
        '
        Me.ErrProvider1.ContainerControl = Me
        '
        'sfdJson
        '
        Me.sfdJson.DefaultExt = "json"
        Me.sfdJson.Filter = "JSON files (*.json)|*.json|All files (*.*)|*.*"
        '
        'frmjsonMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 634)
        Me.Controls.Add(Me.grpDetails)
        Me.Controls.Add(Me.dgvVoyage)
        Me.Controls.Add(Me.grpAgent)
        Me.Name = "frmjsonMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Voyage Master (JSON)"
        Me.grpAgent.ResumeLayout(False)
        Me.grpAgent.PerformLayout()
        Me.grpDetails.ResumeLayout(False)
        Me.grpDetails.PerformLayout()
        CType(Me.dgvVoyage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpAgent As GroupBox
    Friend WithEvents lblAgentPort As Label
    Friend WithEvents cboAgentPort As ComboBox
    Friend WithEvents cmdLoad As Button
    Friend WithEvents chkGenJSON As CheckBox
    Friend WithEvents dgvVoyage As DataGridView
    Friend WithEvents grpDetails As GroupBox
    Friend WithEvents lblJobNo As Label
    Friend WithEvents txtJobNo As TextBox
    Friend WithEvents lblJobDate As Label
    Friend WithEvents dtpJobDate As DateTimePicker
    Friend WithEvents lblIGMNo As Label
    Friend WithEvents txtIGMNo As TextBox
    Friend WithEvents lblIGMDate As Label
    Friend WithEvents dtpIGMDate As DateTimePicker
    Friend WithEvents lblCustCode As Label
    Friend WithEvents txtCustCode As TextBox
    Friend WithEvents lblIceGateID As Label
    Friend WithEvents txtIceGateID As TextBox
    Friend WithEvents lblVoyageNo As Label
    Friend WithEvents txtVoyageNo As TextBox
    Friend WithEvents lblVesselType As Label
    Friend WithEvents cboVesselType As ComboBox
    Friend WithEvents lblTotalNoLines As Label
    Friend WithEvents txtTotalNoLines As TextBox
    Friend WithEvents lblIMOVesselCode As Label
    Friend WithEvents txtIMOVesselCode As TextBox
    Friend WithEvents lblVesselCode As Label
    Friend WithEvents txtVesselCode As TextBox
    Friend WithEvents lblMasterName As Label
    Friend WithEvents txtMasterName As TextBox
    Friend WithEvents lblShipLineCode As Label
    Friend WithEvents txtShipLineCode As TextBox
    Friend WithEvents lblShipAgentCode As Label
    Friend WithEvents txtShipAgentCode As TextBox
    Friend WithEvents lblTerminalOCode As Label
    Friend WithEvents txtTerminalOCode As TextBox
    Friend WithEvents lblLightHouseDues As Label
    Friend WithEvents txtLightHouseDues As TextBox
    Friend WithEvents lblCargoDesc As Label
    Friend WithEvents txtCargoDesc As TextBox
    Friend WithEvents lblExpArrDate As Label
    Friend WithEvents dtpExpArrDate As DateTimePicker
    Friend WithEvents lblPortOfArrival As Label
    Friend WithEvents txtPortOfArrival As TextBox
    Friend WithEvents lblPortOfOrigin As Label
    Friend WithEvents txtPortOfOrigin As TextBox
    Friend WithEvents lblLastPortCalled As Label
    Friend WithEvents txtLastPortCalled As TextBox
    Friend WithEvents lblPortCalledSNo12 As Label
    Friend WithEvents txtPortCalledSNo12 As TextBox
    Friend WithEvents lblPortCalledSNo13 As Label
    Friend WithEvents txtPortCalledSNo13 As TextBox
    Friend WithEvents lblMessageType As Label
    Friend WithEvents cboMessageType As ComboBox
    Friend WithEvents lblVesselTypMvmt As Label
    Friend WithEvents cboVesselTypMvmt As ComboBox
    Friend WithEvents lblPurposeOfCall As Label
    Friend WithEvents txtPurposeOfCall As TextBox
    Friend WithEvents cmdPurposeOfCall As Button
    Friend WithEvents lblShipType As Label
    Friend WithEvents txtShipType As TextBox
    Friend WithEvents cmdShipType As Button
    Friend WithEvents chkSBCargo As CheckBox
    Friend WithEvents chkShipStoreDecl As CheckBox
    Friend WithEvents chkCrewListDecl As CheckBox
    Friend WithEvents chkPassengerList As CheckBox
    Friend WithEvents chkCrewEffectDecl As CheckBox
    Friend WithEvents chkMaritimeDecl As CheckBox
    Friend WithEvents chkCargoDecl As CheckBox
    Friend WithEvents chkMultiVoyage As CheckBox
    Friend WithEvents lblJsonFile As Label
    Friend WithEvents txtJsonFile As TextBox
    Friend WithEvents cmdBrowse As Button
    Friend WithEvents cmdNew As Button
    Friend WithEvents cmdSave As Button
    Friend WithEvents cmdWriteJson As Button
    Friend WithEvents cmdClose As Button
    Friend WithEvents ErrProvider1 As ErrorProvider
    Friend WithEvents sfdJson As SaveFileDialog
End Class
