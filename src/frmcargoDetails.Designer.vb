<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmcargoDetails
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
        Me.lblIGM = New System.Windows.Forms.Label()
        Me.cboIGM = New System.Windows.Forms.ComboBox()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdModify = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.dgvCargo = New System.Windows.Forms.DataGridView()
        Me.grpLine = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLineNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSubLineNo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBLNo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpBLDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtHouseBLNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtpHouseBLDate = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPortLoad = New System.Windows.Forms.TextBox()
        Me.cmdPortLoad = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPortDest = New System.Windows.Forms.TextBox()
        Me.cmdPortDest = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPortDischarge = New System.Windows.Forms.TextBox()
        Me.cmdPortDischarge = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboImporter = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtImporterName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtImpAddress1 = New System.Windows.Forms.TextBox()
        Me.txtImpAddress2 = New System.Windows.Forms.TextBox()
        Me.txtImpAddress3 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboNOPY = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNameOfParty = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPartyAddress1 = New System.Windows.Forms.TextBox()
        Me.txtPartyAddress2 = New System.Windows.Forms.TextBox()
        Me.txtPartyAddress3 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboNatureofCargo = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboItemType = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cboCargoMove = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtNumberPack = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cboTypePack = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtGrossWeight = New System.Windows.Forms.TextBox()
        Me.cboUnitWeight = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtGrossVolume = New System.Windows.Forms.TextBox()
        Me.cboUnitVolume = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtMarksNum = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtGoodsDesc = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtUNOCode = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtIMOCode = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtTransitBondNo = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cboCarrierCode = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cboMT = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cboMLOCode = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboCLImporter = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cboCLConsignee = New System.Windows.Forms.ComboBox()
        Me.ErrProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.dgvCargo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLine.SuspendLayout()
        CType(Me.ErrProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblIGM
        '
        Me.lblIGM.AutoSize = True
        Me.lblIGM.Location = New System.Drawing.Point(12, 12)
        Me.lblIGM.Name = "lblIGM"
        Me.lblIGM.Size = New System.Drawing.Size(29, 13)
        Me.lblIGM.TabIndex = 0
        Me.lblIGM.Text = "IGM:"
        '
        'cboIGM
        '
        Me.cboIGM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIGM.FormattingEnabled = True
        Me.cboIGM.Location = New System.Drawing.Point(50, 8)
        Me.cboIGM.Name = "cboIGM"
        Me.cboIGM.Size = New System.Drawing.Size(300, 21)
        Me.cboIGM.TabIndex = 1
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(370, 7)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 2
        Me.cmdNew.Text = "&New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdModify
        '
        Me.cmdModify.Location = New System.Drawing.Point(451, 7)
        Me.cmdModify.Name = "cmdModify"
        Me.cmdModify.Size = New System.Drawing.Size(75, 23)
        Me.cmdModify.TabIndex = 3
        Me.cmdModify.Text = "&Modify"
        Me.cmdModify.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(532, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(613, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lblMode
        '
        Me.lblMode.AutoSize = True
        Me.lblMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMode.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblMode.Location = New System.Drawing.Point(704, 12)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(0, 13)
        Me.lblMode.TabIndex = 6
        '
        'dgvCargo
        '
        Me.dgvCargo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCargo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCargo.Location = New System.Drawing.Point(12, 38)
        Me.dgvCargo.Name = "dgvCargo"
        Me.dgvCargo.Size = New System.Drawing.Size(1046, 230)
        Me.dgvCargo.TabIndex = 7
        '
        'grpLine
        '
        Me.grpLine.Controls.Add(Me.Label1)
        Me.grpLine.Controls.Add(Me.txtLineNo)
        Me.grpLine.Controls.Add(Me.Label2)
        Me.grpLine.Controls.Add(Me.txtSubLineNo)
        Me.grpLine.Controls.Add(Me.Label3)
        Me.grpLine.Controls.Add(Me.txtBLNo)
        Me.grpLine.Controls.Add(Me.Label4)
        Me.grpLine.Controls.Add(Me.dtpBLDate)
        Me.grpLine.Controls.Add(Me.Label5)
        Me.grpLine.Controls.Add(Me.txtHouseBLNo)
        Me.grpLine.Controls.Add(Me.Label6)
        Me.grpLine.Controls.Add(Me.dtpHouseBLDate)
        Me.grpLine.Controls.Add(Me.Label7)
        Me.grpLine.Controls.Add(Me.txtPortLoad)
        Me.grpLine.Controls.Add(Me.cmdPortLoad)
        Me.grpLine.Controls.Add(Me.Label8)
        Me.grpLine.Controls.Add(Me.txtPortDest)
        Me.grpLine.Controls.Add(Me.cmdPortDest)
        Me.grpLine.Controls.Add(Me.Label9)
        Me.grpLine.Controls.Add(Me.txtPortDischarge)
        Me.grpLine.Controls.Add(Me.cmdPortDischarge)
        Me.grpLine.Controls.Add(Me.Label10)
        Me.grpLine.Controls.Add(Me.cboImporter)
        Me.grpLine.Controls.Add(Me.Label11)
        Me.grpLine.Controls.Add(Me.txtImporterName)
        Me.grpLine.Controls.Add(Me.Label12)
        Me.grpLine.Controls.Add(Me.txtImpAddress1)
        Me.grpLine.Controls.Add(Me.txtImpAddress2)
        Me.grpLine.Controls.Add(Me.txtImpAddress3)
        Me.grpLine.Controls.Add(Me.Label13)
        Me.grpLine.Controls.Add(Me.cboNOPY)
        Me.grpLine.Controls.Add(Me.Label14)
        Me.grpLine.Controls.Add(Me.txtNameOfParty)
        Me.grpLine.Controls.Add(Me.Label15)
        Me.grpLine.Controls.Add(Me.txtPartyAddress1)
        Me.grpLine.Controls.Add(Me.txtPartyAddress2)
        Me.grpLine.Controls.Add(Me.txtPartyAddress3)
        Me.grpLine.Controls.Add(Me.Label16)
        Me.grpLine.Controls.Add(Me.cboNatureofCargo)
        Me.grpLine.Controls.Add(Me.Label17)
        Me.grpLine.Controls.Add(Me.cboItemType)
        Me.grpLine.Controls.Add(Me.Label18)
        Me.grpLine.Controls.Add(Me.cboCargoMove)
        Me.grpLine.Controls.Add(Me.Label19)
        Me.grpLine.Controls.Add(Me.txtNumberPack)
        Me.grpLine.Controls.Add(Me.Label20)
        Me.grpLine.Controls.Add(Me.cboTypePack)
        Me.grpLine.Controls.Add(Me.Label21)
        Me.grpLine.Controls.Add(Me.txtGrossWeight)
        Me.grpLine.Controls.Add(Me.cboUnitWeight)
        Me.grpLine.Controls.Add(Me.Label22)
        Me.grpLine.Controls.Add(Me.txtGrossVolume)
        Me.grpLine.Controls.Add(Me.cboUnitVolume)
        Me.grpLine.Controls.Add(Me.Label23)
        Me.grpLine.Controls.Add(Me.txtMarksNum)
        Me.grpLine.Controls.Add(Me.Label24)
        Me.grpLine.Controls.Add(Me.txtGoodsDesc)
        Me.grpLine.Controls.Add(Me.Label25)
        Me.grpLine.Controls.Add(Me.txtUNOCode)
        Me.grpLine.Controls.Add(Me.Label26)
        Me.grpLine.Controls.Add(Me.txtIMOCode)
        Me.grpLine.Controls.Add(Me.Label27)
        Me.grpLine.Controls.Add(Me.txtTransitBondNo)
        Me.grpLine.Controls.Add(Me.Label28)
        Me.grpLine.Controls.Add(Me.cboCarrierCode)
        Me.grpLine.Controls.Add(Me.Label29)
        Me.grpLine.Controls.Add(Me.cboMT)
        Me.grpLine.Controls.Add(Me.Label30)
        Me.grpLine.Controls.Add(Me.cboMLOCode)
        Me.grpLine.Controls.Add(Me.Label31)
        Me.grpLine.Controls.Add(Me.cboCLImporter)
        Me.grpLine.Controls.Add(Me.Label32)
        Me.grpLine.Controls.Add(Me.cboCLConsignee)
        Me.grpLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLine.Location = New System.Drawing.Point(12, 274)
        Me.grpLine.Name = "grpLine"
        Me.grpLine.Size = New System.Drawing.Size(1046, 276)
        Me.grpLine.TabIndex = 8
        Me.grpLine.Text = "Cargo Line"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Line No"
        '
        'txtLineNo
        '
        Me.txtLineNo.Location = New System.Drawing.Point(112, 20)
        Me.txtLineNo.Name = "txtLineNo"
        Me.txtLineNo.Size = New System.Drawing.Size(120, 20)
        Me.txtLineNo.TabIndex = 10
        Me.txtLineNo.Tag = "Line No"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Sub Line No"
        '
        'txtSubLineNo
        '
        Me.txtSubLineNo.Location = New System.Drawing.Point(112, 45)
        Me.txtSubLineNo.Name = "txtSubLineNo"
        Me.txtSubLineNo.Size = New System.Drawing.Size(120, 20)
        Me.txtSubLineNo.TabIndex = 12
        Me.txtSubLineNo.Tag = "Sub Line No"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "B/L No"
        '
        'txtBLNo
        '
        Me.txtBLNo.Location = New System.Drawing.Point(112, 70)
        Me.txtBLNo.Name = "txtBLNo"
        Me.txtBLNo.Size = New System.Drawing.Size(120, 20)
        Me.txtBLNo.TabIndex = 14
        Me.txtBLNo.Tag = "B/L No"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "B/L Date"
        '
        'dtpBLDate
        '
        Me.dtpBLDate.Location = New System.Drawing.Point(112, 95)
        Me.dtpBLDate.Name = "dtpBLDate"
        Me.dtpBLDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpBLDate.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "House B/L No"
        '
        'txtHouseBLNo
        '
        Me.txtHouseBLNo.Location = New System.Drawing.Point(112, 120)
        Me.txtHouseBLNo.Name = "txtHouseBLNo"
        Me.txtHouseBLNo.Size = New System.Drawing.Size(120, 20)
        Me.txtHouseBLNo.TabIndex = 18
        Me.txtHouseBLNo.Tag = "House B/L No"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "House B/L Date"
        '
        'dtpHouseBLDate
        '
        Me.dtpHouseBLDate.Location = New System.Drawing.Point(112, 145)
        Me.dtpHouseBLDate.Name = "dtpHouseBLDate"
        Me.dtpHouseBLDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpHouseBLDate.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Port of Loading"
        '
        'txtPortLoad
        '
        Me.txtPortLoad.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPortLoad.Location = New System.Drawing.Point(112, 170)
        Me.txtPortLoad.Name = "txtPortLoad"
        Me.txtPortLoad.Size = New System.Drawing.Size(90, 20)
        Me.txtPortLoad.TabIndex = 22
        Me.txtPortLoad.Tag = "Port of Loading"
        '
        'cmdPortLoad
        '
        Me.cmdPortLoad.Location = New System.Drawing.Point(206, 169)
        Me.cmdPortLoad.Name = "cmdPortLoad"
        Me.cmdPortLoad.Size = New System.Drawing.Size(26, 22)
        Me.cmdPortLoad.TabIndex = 23
        Me.cmdPortLoad.Text = "..."
        Me.cmdPortLoad.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 199)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Port of Destination"
        '
        'txtPortDest
        '
        Me.txtPortDest.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPortDest.Location = New System.Drawing.Point(112, 195)
        Me.txtPortDest.Name = "txtPortDest"
        Me.txtPortDest.Size = New System.Drawing.Size(90, 20)
        Me.txtPortDest.TabIndex = 25
        Me.txtPortDest.Tag = "Port of Destination"
        '
        'cmdPortDest
        '
        Me.cmdPortDest.Location = New System.Drawing.Point(206, 194)
        Me.cmdPortDest.Name = "cmdPortDest"
        Me.cmdPortDest.Size = New System.Drawing.Size(26, 22)
        Me.cmdPortDest.TabIndex = 26
        Me.cmdPortDest.Text = "..."
        Me.cmdPortDest.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Port of Discharge"
        '
        'txtPortDischarge
        '
        Me.txtPortDischarge.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPortDischarge.Location = New System.Drawing.Point(112, 220)
        Me.txtPortDischarge.Name = "txtPortDischarge"
        Me.txtPortDischarge.Size = New System.Drawing.Size(90, 20)
        Me.txtPortDischarge.TabIndex = 28
        Me.txtPortDischarge.Tag = "Port of Discharge"
        '
        'cmdPortDischarge
        '
        Me.cmdPortDischarge.Location = New System.Drawing.Point(206, 219)
        Me.cmdPortDischarge.Name = "cmdPortDischarge"
        Me.cmdPortDischarge.Size = New System.Drawing.Size(26, 22)
        Me.cmdPortDischarge.TabIndex = 29
        Me.cmdPortDischarge.Text = "..."
        Me.cmdPortDischarge.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(246, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Importer"
        '
        'cboImporter
        '
        Me.cboImporter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImporter.FormattingEnabled = True
        Me.cboImporter.Location = New System.Drawing.Point(330, 20)
        Me.cboImporter.Name = "cboImporter"
        Me.cboImporter.Size = New System.Drawing.Size(200, 21)
        Me.cboImporter.TabIndex = 31
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(246, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 13)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Importer Name"
        '
        'txtImporterName
        '
        Me.txtImporterName.Location = New System.Drawing.Point(330, 45)
        Me.txtImporterName.Name = "txtImporterName"
        Me.txtImporterName.Size = New System.Drawing.Size(200, 20)
        Me.txtImporterName.TabIndex = 33
        Me.txtImporterName.Tag = "Importer Name"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(246, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 13)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Address"
        '
        'txtImpAddress1
        '
        Me.txtImpAddress1.Location = New System.Drawing.Point(330, 70)
        Me.txtImpAddress1.Name = "txtImpAddress1"
        Me.txtImpAddress1.Size = New System.Drawing.Size(200, 20)
        Me.txtImpAddress1.TabIndex = 35
        Me.txtImpAddress1.Tag = "Address"
        '
        'txtImpAddress2
        '
        Me.txtImpAddress2.Location = New System.Drawing.Point(330, 95)
        Me.txtImpAddress2.Name = "txtImpAddress2"
        Me.txtImpAddress2.Size = New System.Drawing.Size(200, 20)
        Me.txtImpAddress2.TabIndex = 36
        '
        'txtImpAddress3
        '
        Me.txtImpAddress3.Location = New System.Drawing.Point(330, 120)
        Me.txtImpAddress3.Name = "txtImpAddress3"
        Me.txtImpAddress3.Size = New System.Drawing.Size(200, 20)
        Me.txtImpAddress3.TabIndex = 37
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(246, 149)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, 13)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Notified Party"
        '
        'cboNOPY
        '
        Me.cboNOPY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNOPY.FormattingEnabled = True
        Me.cboNOPY.Location = New System.Drawing.Point(330, 145)
        Me.cboNOPY.Name = "cboNOPY"
        Me.cboNOPY.Size = New System.Drawing.Size(200, 21)
        Me.cboNOPY.TabIndex = 39
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(246, 174)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Party Name"
        '
        'txtNameOfParty
        '
        Me.txtNameOfParty.Location = New System.Drawing.Point(330, 170)
        Me.txtNameOfParty.Name = "txtNameOfParty"
        Me.txtNameOfParty.Size = New System.Drawing.Size(200, 20)
        Me.txtNameOfParty.TabIndex = 41
        Me.txtNameOfParty.Tag = "Party Name"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(246, 199)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 13)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Address"
        '
        'txtPartyAddress1
        '
        Me.txtPartyAddress1.Location = New System.Drawing.Point(330, 195)
        Me.txtPartyAddress1.Name = "txtPartyAddress1"
        Me.txtPartyAddress1.Size = New System.Drawing.Size(200, 20)
        Me.txtPartyAddress1.TabIndex = 43
        Me.txtPartyAddress1.Tag = "Address"
        '
        'txtPartyAddress2
        '
        Me.txtPartyAddress2.Location = New System.Drawing.Point(330, 220)
        Me.txtPartyAddress2.Name = "txtPartyAddress2"
        Me.txtPartyAddress2.Size = New System.Drawing.Size(200, 20)
        Me.txtPartyAddress2.TabIndex = 44
        '
        'txtPartyAddress3
        '
        Me.txtPartyAddress3.Location = New System.Drawing.Point(330, 245)
        Me.txtPartyAddress3.Name = "txtPartyAddress3"
        Me.txtPartyAddress3.Size = New System.Drawing.Size(200, 20)
        Me.txtPartyAddress3.TabIndex = 45
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(545, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 13)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "Nature of Cargo"
        '
        'cboNatureofCargo
        '
        Me.cboNatureofCargo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNatureofCargo.FormattingEnabled = True
        Me.cboNatureofCargo.Location = New System.Drawing.Point(645, 20)
        Me.cboNatureofCargo.Name = "cboNatureofCargo"
        Me.cboNatureofCargo.Size = New System.Drawing.Size(185, 21)
        Me.cboNatureofCargo.TabIndex = 47
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(545, 49)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 13)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "Item Type"
        '
        'cboItemType
        '
        Me.cboItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboItemType.FormattingEnabled = True
        Me.cboItemType.Location = New System.Drawing.Point(645, 45)
        Me.cboItemType.Name = "cboItemType"
        Me.cboItemType.Size = New System.Drawing.Size(185, 21)
        Me.cboItemType.TabIndex = 49
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(545, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(84, 13)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "Cargo Movement"
        '
        'cboCargoMove
        '
        Me.cboCargoMove.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCargoMove.FormattingEnabled = True
        Me.cboCargoMove.Location = New System.Drawing.Point(645, 70)
        Me.cboCargoMove.Name = "cboCargoMove"
        Me.cboCargoMove.Size = New System.Drawing.Size(185, 21)
        Me.cboCargoMove.TabIndex = 51
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(545, 99)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 13)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = "No. of Packages"
        '
        'txtNumberPack
        '
        Me.txtNumberPack.Location = New System.Drawing.Point(645, 95)
        Me.txtNumberPack.Name = "txtNumberPack"
        Me.txtNumberPack.Size = New System.Drawing.Size(185, 20)
        Me.txtNumberPack.TabIndex = 53
        Me.txtNumberPack.Tag = "No. of Packages"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(545, 124)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 13)
        Me.Label20.TabIndex = 54
        Me.Label20.Text = "Type of Packages"
        '
        'cboTypePack
        '
        Me.cboTypePack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypePack.FormattingEnabled = True
        Me.cboTypePack.Location = New System.Drawing.Point(645, 120)
        Me.cboTypePack.Name = "cboTypePack"
        Me.cboTypePack.Size = New System.Drawing.Size(185, 21)
        Me.cboTypePack.TabIndex = 55
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(545, 149)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 13)
        Me.Label21.TabIndex = 56
        Me.Label21.Text = "Gross Weight"
        '
        'txtGrossWeight
        '
        Me.txtGrossWeight.Location = New System.Drawing.Point(645, 145)
        Me.txtGrossWeight.Name = "txtGrossWeight"
        Me.txtGrossWeight.Size = New System.Drawing.Size(95, 20)
        Me.txtGrossWeight.TabIndex = 57
        Me.txtGrossWeight.Tag = "Gross Weight"
        '
        'cboUnitWeight
        '
        Me.cboUnitWeight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitWeight.FormattingEnabled = True
        Me.cboUnitWeight.Location = New System.Drawing.Point(744, 145)
        Me.cboUnitWeight.Name = "cboUnitWeight"
        Me.cboUnitWeight.Size = New System.Drawing.Size(86, 21)
        Me.cboUnitWeight.TabIndex = 58
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(545, 174)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 13)
        Me.Label22.TabIndex = 59
        Me.Label22.Text = "Gross Volume"
        '
        'txtGrossVolume
        '
        Me.txtGrossVolume.Location = New System.Drawing.Point(645, 170)
        Me.txtGrossVolume.Name = "txtGrossVolume"
        Me.txtGrossVolume.Size = New System.Drawing.Size(95, 20)
        Me.txtGrossVolume.TabIndex = 60
        Me.txtGrossVolume.Tag = "Gross Volume"
        '
        'cboUnitVolume
        '
        Me.cboUnitVolume.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitVolume.FormattingEnabled = True
        Me.cboUnitVolume.Location = New System.Drawing.Point(744, 170)
        Me.cboUnitVolume.Name = "cboUnitVolume"
        Me.cboUnitVolume.Size = New System.Drawing.Size(86, 21)
        Me.cboUnitVolume.TabIndex = 61
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(545, 199)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(90, 13)
        Me.Label23.TabIndex = 62
        Me.Label23.Text = "Marks && Numbers"
        '
        'txtMarksNum
        '
        Me.txtMarksNum.Location = New System.Drawing.Point(645, 195)
        Me.txtMarksNum.Name = "txtMarksNum"
        Me.txtMarksNum.Size = New System.Drawing.Size(185, 20)
        Me.txtMarksNum.TabIndex = 63
        Me.txtMarksNum.Tag = "Marks & Numbers"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(545, 224)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(102, 13)
        Me.Label24.TabIndex = 64
        Me.Label24.Text = "Goods Description"
        '
        'txtGoodsDesc
        '
        Me.txtGoodsDesc.Location = New System.Drawing.Point(645, 220)
        Me.txtGoodsDesc.Name = "txtGoodsDesc"
        Me.txtGoodsDesc.Size = New System.Drawing.Size(185, 20)
        Me.txtGoodsDesc.TabIndex = 65
        Me.txtGoodsDesc.Tag = "Goods Description"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(830, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 13)
        Me.Label25.TabIndex = 66
        Me.Label25.Text = "UNO Code"
        '
        'txtUNOCode
        '
        Me.txtUNOCode.Location = New System.Drawing.Point(940, 20)
        Me.txtUNOCode.Name = "txtUNOCode"
        Me.txtUNOCode.Size = New System.Drawing.Size(100, 20)
        Me.txtUNOCode.TabIndex = 67
        Me.txtUNOCode.Tag = "UNO Code"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(830, 49)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 13)
        Me.Label26.TabIndex = 68
        Me.Label26.Text = "IMO Code"
        '
        'txtIMOCode
        '
        Me.txtIMOCode.Location = New System.Drawing.Point(940, 45)
        Me.txtIMOCode.Name = "txtIMOCode"
        Me.txtIMOCode.Size = New System.Drawing.Size(100, 20)
        Me.txtIMOCode.TabIndex = 69
        Me.txtIMOCode.Tag = "IMO Code"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(830, 74)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(90, 13)
        Me.Label27.TabIndex = 70
        Me.Label27.Text = "Transit Bond No"
        '
        'txtTransitBondNo
        '
        Me.txtTransitBondNo.Location = New System.Drawing.Point(940, 70)
        Me.txtTransitBondNo.Name = "txtTransitBondNo"
        Me.txtTransitBondNo.Size = New System.Drawing.Size(100, 20)
        Me.txtTransitBondNo.TabIndex = 71
        Me.txtTransitBondNo.Tag = "Transit Bond No"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(830, 99)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 13)
        Me.Label28.TabIndex = 72
        Me.Label28.Text = "Carrier Code"
        '
        'cboCarrierCode
        '
        Me.cboCarrierCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCarrierCode.FormattingEnabled = True
        Me.cboCarrierCode.Location = New System.Drawing.Point(940, 95)
        Me.cboCarrierCode.Name = "cboCarrierCode"
        Me.cboCarrierCode.Size = New System.Drawing.Size(100, 21)
        Me.cboCarrierCode.TabIndex = 73
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(830, 124)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(102, 13)
        Me.Label29.TabIndex = 74
        Me.Label29.Text = "Mode of Transport"
        '
        'cboMT
        '
        Me.cboMT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMT.FormattingEnabled = True
        Me.cboMT.Location = New System.Drawing.Point(940, 120)
        Me.cboMT.Name = "cboMT"
        Me.cboMT.Size = New System.Drawing.Size(100, 21)
        Me.cboMT.TabIndex = 75
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(830, 149)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 13)
        Me.Label30.TabIndex = 76
        Me.Label30.Text = "MLO Code"
        '
        'cboMLOCode
        '
        Me.cboMLOCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMLOCode.FormattingEnabled = True
        Me.cboMLOCode.Location = New System.Drawing.Point(940, 145)
        Me.cboMLOCode.Name = "cboMLOCode"
        Me.cboMLOCode.Size = New System.Drawing.Size(100, 21)
        Me.cboMLOCode.TabIndex = 77
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(830, 174)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(114, 13)
        Me.Label31.TabIndex = 78
        Me.Label31.Text = "Check List Importer"
        '
        'cboCLImporter
        '
        Me.cboCLImporter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCLImporter.FormattingEnabled = True
        Me.cboCLImporter.Location = New System.Drawing.Point(940, 170)
        Me.cboCLImporter.Name = "cboCLImporter"
        Me.cboCLImporter.Size = New System.Drawing.Size(100, 21)
        Me.cboCLImporter.TabIndex = 79
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(830, 199)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 13)
        Me.Label32.TabIndex = 80
        Me.Label32.Text = "Check List Consignee"
        '
        'cboCLConsignee
        '
        Me.cboCLConsignee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCLConsignee.FormattingEnabled = True
        Me.cboCLConsignee.Location = New System.Drawing.Point(940, 195)
        Me.cboCLConsignee.Name = "cboCLConsignee"
        Me.cboCLConsignee.Size = New System.Drawing.Size(100, 21)
        Me.cboCLConsignee.TabIndex = 81
        '
        'ErrProvider1
        '
        Me.ErrProvider1.ContainerControl = Me
        '
        'frmcargoDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1070, 562)
        Me.Controls.Add(Me.grpLine)
        Me.Controls.Add(Me.dgvCargo)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdModify)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cboIGM)
        Me.Controls.Add(Me.lblIGM)
        Me.Name = "frmcargoDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cargo Details"
        CType(Me.dgvCargo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLine.ResumeLayout(False)
        Me.grpLine.PerformLayout()
        CType(Me.ErrProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblIGM As System.Windows.Forms.Label
    Friend WithEvents cboIGM As System.Windows.Forms.ComboBox
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdModify As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents dgvCargo As System.Windows.Forms.DataGridView
    Friend WithEvents grpLine As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLineNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSubLineNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBLNo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpBLDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHouseBLNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpHouseBLDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPortLoad As System.Windows.Forms.TextBox
    Friend WithEvents cmdPortLoad As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPortDest As System.Windows.Forms.TextBox
    Friend WithEvents cmdPortDest As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPortDischarge As System.Windows.Forms.TextBox
    Friend WithEvents cmdPortDischarge As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboImporter As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtImporterName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtImpAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtImpAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtImpAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboNOPY As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNameOfParty As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPartyAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPartyAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPartyAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboNatureofCargo As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboItemType As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboCargoMove As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtNumberPack As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboTypePack As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtGrossWeight As System.Windows.Forms.TextBox
    Friend WithEvents cboUnitWeight As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtGrossVolume As System.Windows.Forms.TextBox
    Friend WithEvents cboUnitVolume As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtMarksNum As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtGoodsDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtUNOCode As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtIMOCode As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtTransitBondNo As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboCarrierCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboMT As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cboMLOCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cboCLImporter As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cboCLConsignee As System.Windows.Forms.ComboBox
    Friend WithEvents ErrProvider1 As System.Windows.Forms.ErrorProvider
End Class
