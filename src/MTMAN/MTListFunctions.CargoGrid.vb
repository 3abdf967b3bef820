' Builds the cargo line details grid: it makes a fixed set of cell styles, sets grid-wide look and
' behaviour, and then replaces every column with 48 unbound text columns in one display order.
' Each column takes its Name from its DataPropertyName, so the data source bound to the grid
' afterwards fills cells by field name, and other code can read a cell through that same name.
' Only the column replacement sits inside the Try. A failure there is shown in a message box, and
' it does not reach the caller. The function reaches its final Return False whether or not the
' columns were added.
Imports System
Imports DranoRix.MTMAN.MTDataFunctions
Imports System.Data
Imports DranoRix.Generals
Imports DranoRix.DBaseLogic

Namespace MTMAN
Partial Module MTListFunctions


  ''' <summary>
  ''' Sets grid column style for cargo line details
  ''' </summary>
  Public Function SetGridStyleCargoDetails(ByVal grdproducts As DataGridView, ByVal dsproducts As DataSet) As Boolean


    ' Two fonts are created on each call and shared: the bold one goes to headers, and the regular
    ' one goes to body cells and to the grid itself.
    Dim fntBColHeader As New Font("Tahoma", 8, FontStyle.Bold)
    Dim fntNColHeader As New Font("Tahoma", 8, FontStyle.Regular)
    ' Each style object built below is assigned by reference to the grid or to column templates,
    ' so it is configured completely before it is attached.
    Dim dgvcsNormalCell As New DataGridViewCellStyle
    Dim dgvcsAltRowCell As New DataGridViewCellStyle
    Dim DgvcsButtonCell As New DataGridViewCellStyle
    Dim DgvcsDateTimeCell As New DataGridViewCellStyle
    Dim DgvcsDecimalCell As New DataGridViewCellStyle
    Dim DgvcsMandatoryCell As New DataGridViewCellStyle
    Dim colNormalCellHead As Color
    Dim colNormalSelHead As Color
    Dim colAltRowColor As Color
    Dim colAltRowText As Color
    Dim colMandatoryColor As Color
    ' Selected rows show Silver behind DarkBlue text in the normal, alternating and date styles
    ' alike, so a selected row looks the same whatever its parity.
    colNormalCellHead = Color.Silver
    colNormalSelHead = Color.DarkBlue
    colAltRowColor = Color.White
    colAltRowText = Color.Black
    colMandatoryColor = Color.LemonChiffon
    ' Date cells copy the normal cell colours and add a display format and a null placeholder.
    DgvcsDateTimeCell.Alignment = DataGridViewContentAlignment.MiddleLeft
    DgvcsDateTimeCell.BackColor = colAltRowColor
    DgvcsDateTimeCell.ForeColor = colAltRowText
    DgvcsDateTimeCell.SelectionBackColor = colNormalCellHead
    DgvcsDateTimeCell.SelectionForeColor = colNormalSelHead
    DgvcsDateTimeCell.Font = fntNColHeader
    ' The format applies only when the bound value is a DateTime; a value with day 5 and month 3
    ' displays as "05-03-" followed by the four-digit year, while string values are shown
    ' unchanged.
    DgvcsDateTimeCell.Format = "dd-MM-yyyy"
    ' A DBNull or missing date shows "--" instead of an empty cell, matching the other body
    ' styles.
    DgvcsDateTimeCell.NullValue = "--"
    ' This style is later used only as the column header style: centred, bold white text on
    ' BlueViolet.
    DgvcsButtonCell.Alignment = DataGridViewContentAlignment.MiddleCenter
    DgvcsButtonCell.BackColor = Color.BlueViolet
    DgvcsButtonCell.ForeColor = Color.White
    DgvcsButtonCell.Font = fntBColHeader
    ' The normal style becomes DefaultCellStyle, so every body cell starts from white background,
    ' black text and left alignment unless a row or column style overrides it.
    dgvcsNormalCell.Alignment = DataGridViewContentAlignment.MiddleLeft
    dgvcsNormalCell.BackColor = colAltRowColor
    dgvcsNormalCell.ForeColor = colAltRowText
    dgvcsNormalCell.SelectionBackColor = colNormalCellHead
    dgvcsNormalCell.SelectionForeColor = colNormalSelHead
    dgvcsNormalCell.Font = fntNColHeader
    dgvcsNormalCell.NullValue = "--"
    ' Despite its variable name, the alternating row style takes the LemonChiffon colour held in
    ' colMandatoryColor, so rows with an odd zero-based index (1, 3, 5 and so on) show a yellow
    ' tint against the white rows.
    dgvcsAltRowCell.Alignment = DataGridViewContentAlignment.MiddleLeft
    dgvcsAltRowCell.BackColor = colMandatoryColor
    dgvcsAltRowCell.ForeColor = colAltRowText
    dgvcsAltRowCell.SelectionBackColor = colNormalCellHead
    dgvcsAltRowCell.SelectionForeColor = colNormalSelHead
    dgvcsAltRowCell.Font = fntNColHeader
    dgvcsAltRowCell.NullValue = "--"
    DgvcsMandatoryCell.Alignment = DataGridViewContentAlignment.MiddleLeft
    DgvcsMandatoryCell.BackColor = Color.LightGoldenrodYellow
    DgvcsMandatoryCell.ForeColor = Color.DarkRed
    DgvcsMandatoryCell.SelectionBackColor = DgvcsMandatoryCell.BackColor
    DgvcsMandatoryCell.SelectionForeColor = DgvcsMandatoryCell.ForeColor
    DgvcsMandatoryCell.Font = fntBColHeader
    DgvcsMandatoryCell.NullValue = "--"
    ' Grid-level settings follow; they do not depend on the columns, so their order relative to
    ' the column setup does not matter.
    grdproducts.BackgroundColor = Color.White
    grdproducts.BorderStyle = BorderStyle.Fixed3D
    grdproducts.Font = fntNColHeader
    grdproducts.ColumnHeadersVisible = True
    grdproducts.AllowUserToOrderColumns = False
    grdproducts.AllowUserToResizeColumns = True
    ' With no blank new-row line at the bottom, the grid's row count equals the number of bound
    ' rows.
    grdproducts.AllowUserToAddRows = False
    grdproducts.DefaultCellStyle = dgvcsNormalCell
    grdproducts.AlternatingRowsDefaultCellStyle = dgvcsAltRowCell
    grdproducts.RowHeadersVisible = False
    ' Columns are not generated from the data source, so bound fields with no matching column stay
    ' hidden and only the 48 columns added below appear.
    grdproducts.AutoGenerateColumns = False
    grdproducts.GridColor = Color.LightGray
    grdproducts.ColumnHeadersDefaultCellStyle = DgvcsButtonCell
    ' Together with ReadOnly, this keeps users from editing cells; only code can start an edit.
    grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically
    ' Whole-row selection with MultiSelect off means SelectedRows holds at most one row, which is
    ' the row a caller reads the cargo line from.
    grdproducts.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    grdproducts.MultiSelect = False
    grdproducts.ReadOnly = True

    ' The ID column is kept at its MinimumWidth, 5 pixels by default, so it is nearly hidden but
    ' still present and still carries CargoLineID for each row.
    Dim dgcDpBankCode As New DataGridViewTextBoxColumn
    dgcDpBankCode.HeaderText = "ID"
    dgcDpBankCode.DataPropertyName = "CargoLineID"
    dgcDpBankCode.Width = dgcDpBankCode.MinimumWidth
    ' Name is copied from DataPropertyName, so this line has to come after DataPropertyName is
    ' set; otherwise the column name would be empty.
    dgcDpBankCode.Name = dgcDpBankCode.DataPropertyName

    ' This column is built early but placed last in the AddRange array, and the display order
    ' follows that array, not the order of declaration.
    Dim dgcDpAlpha As New DataGridViewTextBoxColumn
    dgcDpAlpha.HeaderText = "IGMID"
    dgcDpAlpha.DataPropertyName = "igmID"
    dgcDpAlpha.Width = dgcDpAlpha.MinimumWidth
    dgcDpAlpha.Name = dgcDpAlpha.DataPropertyName

    ' The job, IGM, customs and vessel columns declared here all end up at the right-hand side of
    ' the grid, after the cargo line fields.
    Dim dgcDpBankName As New DataGridViewTextBoxColumn
    dgcDpBankName.HeaderText = "Job No"
    dgcDpBankName.DataPropertyName = "JobNo"
    dgcDpBankName.Name = dgcDpBankName.DataPropertyName
    dgcDpBankName.Width = 60

    Dim dgcDpSwift As New DataGridViewTextBoxColumn
    dgcDpSwift.HeaderText = "Job Date"
    dgcDpSwift.DataPropertyName = "JobDate"
    dgcDpSwift.Name = dgcDpSwift.DataPropertyName
    dgcDpSwift.Width = 70
    ' The date style is set on the cell template, so cells created for this column take the
    ' dd-MM-yyyy format and the "--" null text; the same style object also goes to the three other
    ' date columns.
    dgcDpSwift.CellTemplate.Style = DgvcsDateTimeCell


    Dim dgcDpBR As New DataGridViewTextBoxColumn
    dgcDpBR.HeaderText = "IGM No"
    dgcDpBR.DataPropertyName = "IGMNo"
    dgcDpBR.Name = dgcDpBR.DataPropertyName
    dgcDpBR.Width = 100

    Dim dgcDpBRDate As New DataGridViewTextBoxColumn
    dgcDpBRDate.HeaderText = "IGM Date"
    dgcDpBRDate.DataPropertyName = "IGMDate"
    dgcDpBRDate.Name = dgcDpBRDate.DataPropertyName
    dgcDpBRDate.Width = 70
    dgcDpBRDate.CellTemplate.Style = DgvcsDateTimeCell

    Dim dgcDpCust As New DataGridViewTextBoxColumn
    dgcDpCust.HeaderText = "Customs Code"
    dgcDpCust.DataPropertyName = "custCode"
    dgcDpCust.Name = dgcDpCust.DataPropertyName
    dgcDpCust.Width = 80

    ' Two vessel identifiers are kept apart: this one binds IMOVesselCode, and the next binds
    ' VesselCode under the call-sign header.
    Dim dgcVIMO As New DataGridViewTextBoxColumn
    dgcVIMO.HeaderText = "Vessel IMO Code"
    dgcVIMO.DataPropertyName = "IMOVesselCode"
    dgcVIMO.Name = dgcVIMO.DataPropertyName
    dgcVIMO.Width = 100


    Dim dgcVCode As New DataGridViewTextBoxColumn
    dgcVCode.HeaderText = "Vessel Call Sign"
    dgcVCode.DataPropertyName = "VesselCode"
    dgcVCode.Name = dgcVCode.DataPropertyName
    dgcVCode.Width = 100

    Dim dgcVoy As New DataGridViewTextBoxColumn
    dgcVoy.HeaderText = "Voyage No"
    dgcVoy.DataPropertyName = "VoyageNo"
    dgcVoy.Name = dgcVoy.DataPropertyName
    dgcVoy.Width = 100

    Dim dgcLineNo As New DataGridViewTextBoxColumn
    dgcLineNo.HeaderText = "Line No"
    dgcLineNo.DataPropertyName = "LineNo"
    dgcLineNo.Name = dgcLineNo.DataPropertyName
    dgcLineNo.Width = 60

    Dim dgcSubLineNo As New DataGridViewTextBoxColumn
    dgcSubLineNo.HeaderText = "Sub Line No"
    dgcSubLineNo.DataPropertyName = "SubLineNo"
    dgcSubLineNo.Name = dgcSubLineNo.DataPropertyName
    dgcSubLineNo.Width = 60

    Dim dgcLBLNo As New DataGridViewTextBoxColumn
    dgcLBLNo.HeaderText = "BL No"
    dgcLBLNo.DataPropertyName = "BLNo"
    dgcLBLNo.Name = dgcLBLNo.DataPropertyName
    dgcLBLNo.Width = 100

    Dim dgcLBLDate As New DataGridViewTextBoxColumn
    dgcLBLDate.HeaderText = "BL Date"
    dgcLBLDate.DataPropertyName = "BLDate"
    dgcLBLDate.Name = dgcLBLDate.DataPropertyName
    dgcLBLDate.Width = 70
    dgcLBLDate.CellTemplate.Style = DgvcsDateTimeCell

    Dim dgcLPORTLOAD As New DataGridViewTextBoxColumn
    dgcLPORTLOAD.HeaderText = "Port of Loading"
    dgcLPORTLOAD.DataPropertyName = "PortLoad"
    dgcLPORTLOAD.Name = dgcLPORTLOAD.DataPropertyName
    dgcLPORTLOAD.Width = 60

    Dim dgcLPORTDEST As New DataGridViewTextBoxColumn
    dgcLPORTDEST.HeaderText = "Port of Destination"
    dgcLPORTDEST.DataPropertyName = "PortDest"
    dgcLPORTDEST.Name = dgcLPORTDEST.DataPropertyName
    dgcLPORTDEST.Width = 60

    Dim dgcLHOUSEBLNO As New DataGridViewTextBoxColumn
    dgcLHOUSEBLNO.HeaderText = "House BL No"
    dgcLHOUSEBLNO.DataPropertyName = "HouseBLNo"
    dgcLHOUSEBLNO.Name = dgcLHOUSEBLNO.DataPropertyName
    dgcLHOUSEBLNO.Width = 100

    Dim dgcLHOUSEBLDATE As New DataGridViewTextBoxColumn
    dgcLHOUSEBLDATE.HeaderText = "House BL Date"
    dgcLHOUSEBLDATE.DataPropertyName = "HouseBLDate"
    dgcLHOUSEBLDATE.Name = dgcLHOUSEBLDATE.DataPropertyName
    dgcLHOUSEBLDATE.Width = 70
    dgcLHOUSEBLDATE.CellTemplate.Style = DgvcsDateTimeCell

    Dim dgcLIMPNAME As New DataGridViewTextBoxColumn
    dgcLIMPNAME.HeaderText = "Importer Name"
    dgcLIMPNAME.DataPropertyName = "ImporterName"
    dgcLIMPNAME.Name = dgcLIMPNAME.DataPropertyName
    dgcLIMPNAME.Width = 180

    ' The header text "Address1" also appears for the notifier party columns, so code must tell
    ' them apart by Name (ImpAddress1 as against PartyAddress1), not by header.
    Dim dgcIMADDR1 As New DataGridViewTextBoxColumn
    dgcIMADDR1.HeaderText = "Address1"
    dgcIMADDR1.DataPropertyName = "ImpAddress1"
    dgcIMADDR1.Name = dgcIMADDR1.DataPropertyName
    dgcIMADDR1.Width = 100

    Dim dgcIMADDR2 As New DataGridViewTextBoxColumn
    dgcIMADDR2.HeaderText = "Address2"
    dgcIMADDR2.DataPropertyName = "ImpAddress2"
    dgcIMADDR2.Name = dgcIMADDR2.DataPropertyName
    dgcIMADDR2.Width = 100

    Dim dgcIMADDR3 As New DataGridViewTextBoxColumn
    dgcIMADDR3.HeaderText = "Address3"
    dgcIMADDR3.DataPropertyName = "ImpAddress3"
    dgcIMADDR3.Name = dgcIMADDR3.DataPropertyName
    dgcIMADDR3.Width = 100

    Dim dgcLNAMEPARTY As New DataGridViewTextBoxColumn
    dgcLNAMEPARTY.HeaderText = "Notifier Party Name"
    dgcLNAMEPARTY.DataPropertyName = "NameOfParty"
    dgcLNAMEPARTY.Name = dgcLNAMEPARTY.DataPropertyName
    dgcLNAMEPARTY.Width = 150

    ' Party address columns are narrower than the importer address columns (60 against 100
    ' pixels); users can widen them because column resizing stays enabled.
    Dim dgcPARTYADDRESS1 As New DataGridViewTextBoxColumn
    dgcPARTYADDRESS1.HeaderText = "Address1"
    dgcPARTYADDRESS1.DataPropertyName = "PartyAddress1"
    dgcPARTYADDRESS1.Name = dgcPARTYADDRESS1.DataPropertyName
    dgcPARTYADDRESS1.Width = 60

    Dim dgcPARTYADDRESS2 As New DataGridViewTextBoxColumn
    dgcPARTYADDRESS2.HeaderText = "Address2"
    dgcPARTYADDRESS2.DataPropertyName = "PartyAddress2"
    dgcPARTYADDRESS2.Name = dgcPARTYADDRESS2.DataPropertyName
    dgcPARTYADDRESS2.Width = 60

    Dim dgcPARTYADDRESS3 As New DataGridViewTextBoxColumn
    dgcPARTYADDRESS3.HeaderText = "Address3"
    dgcPARTYADDRESS3.DataPropertyName = "PartyAddress3"
    dgcPARTYADDRESS3.Name = dgcPARTYADDRESS3.DataPropertyName
    dgcPARTYADDRESS3.Width = 60

    Dim dgcLNATURECARGO As New DataGridViewTextBoxColumn
    dgcLNATURECARGO.HeaderText = "Nature of Cargo"
    dgcLNATURECARGO.DataPropertyName = "NatureofCargo"
    dgcLNATURECARGO.Name = dgcLNATURECARGO.DataPropertyName
    dgcLNATURECARGO.Width = 60

    Dim dgcLITEMTYPE As New DataGridViewTextBoxColumn
    dgcLITEMTYPE.HeaderText = "Item Type"
    dgcLITEMTYPE.DataPropertyName = "ItemType"
    dgcLITEMTYPE.Name = dgcLITEMTYPE.DataPropertyName
    dgcLITEMTYPE.Width = 60

    Dim dgcCARGOMOVE As New DataGridViewTextBoxColumn
    dgcCARGOMOVE.HeaderText = "CargoMove"
    dgcCARGOMOVE.DataPropertyName = "CargoMove"
    dgcCARGOMOVE.Name = dgcCARGOMOVE.DataPropertyName
    dgcCARGOMOVE.Width = 60


    Dim dgcLPORTDISCHARGE As New DataGridViewTextBoxColumn
    dgcLPORTDISCHARGE.HeaderText = "Port of Discharge"
    dgcLPORTDISCHARGE.DataPropertyName = "PortDischarge"
    dgcLPORTDISCHARGE.Name = dgcLPORTDISCHARGE.DataPropertyName
    dgcLPORTDISCHARGE.Width = 60

    ' The package, weight and volume columns have no style of their own, so they inherit left
    ' alignment and the alternating row colours, and they show values exactly as bound, with no
    ' numeric format.
    Dim dgclnumberpack As New DataGridViewTextBoxColumn
    dgclnumberpack.HeaderText = "Number of Packages"
    dgclnumberpack.DataPropertyName = "NumberPack"
    dgclnumberpack.Name = dgclnumberpack.DataPropertyName
    dgclnumberpack.Width = 60

    Dim dgcltypepack As New DataGridViewTextBoxColumn
    dgcltypepack.HeaderText = "Type of Packages"
    dgcltypepack.DataPropertyName = "TypePack"
    dgcltypepack.Name = dgcltypepack.DataPropertyName
    dgcltypepack.Width = 60

    Dim dgcLGROSSWEIGHT As New DataGridViewTextBoxColumn
    dgcLGROSSWEIGHT.HeaderText = "Gross Weight"
    dgcLGROSSWEIGHT.DataPropertyName = "GrossWeight"
    dgcLGROSSWEIGHT.Name = dgcLGROSSWEIGHT.DataPropertyName
    dgcLGROSSWEIGHT.Width = 60


    Dim dgcLUNITOFWEIGHT As New DataGridViewTextBoxColumn
    dgcLUNITOFWEIGHT.HeaderText = "Unit Of Weight"
    dgcLUNITOFWEIGHT.DataPropertyName = "UnitOfWeight"
    dgcLUNITOFWEIGHT.Name = dgcLUNITOFWEIGHT.DataPropertyName
    dgcLUNITOFWEIGHT.Width = 60

    Dim dgcVOLUME As New DataGridViewTextBoxColumn
    dgcVOLUME.HeaderText = "Gross Volume"
    dgcVOLUME.DataPropertyName = "GrossVolume"
    dgcVOLUME.Name = dgcVOLUME.DataPropertyName
    dgcVOLUME.Width = 60

    Dim dgcUNITVOL As New DataGridViewTextBoxColumn
    dgcUNITVOL.HeaderText = "Unit of Volume"
    dgcUNITVOL.DataPropertyName = "UnitVolume"
    dgcUNITVOL.Name = dgcUNITVOL.DataPropertyName
    dgcUNITVOL.Width = 60

    ' Marks and goods description get the widest width, 180 pixels, shared only with the importer
    ' name column, because these fields hold long free text.
    Dim dgcLMARKSNUM As New DataGridViewTextBoxColumn
    dgcLMARKSNUM.HeaderText = "Marks Numbers List"
    dgcLMARKSNUM.DataPropertyName = "MarksNum"
    dgcLMARKSNUM.Name = dgcLMARKSNUM.DataPropertyName
    dgcLMARKSNUM.Width = 180

    Dim dgcLGOODSDESC As New DataGridViewTextBoxColumn
    dgcLGOODSDESC.HeaderText = "Goods Description"
    dgcLGOODSDESC.DataPropertyName = "GoodsDesc"
    dgcLGOODSDESC.Name = dgcLGOODSDESC.DataPropertyName
    dgcLGOODSDESC.Width = 180

    Dim dgcUNOCODE As New DataGridViewTextBoxColumn
    dgcUNOCODE.HeaderText = "UNOCode"
    dgcUNOCODE.DataPropertyName = "UNOCode"
    dgcUNOCODE.Name = dgcUNOCODE.DataPropertyName
    dgcUNOCODE.Width = 60

    Dim dgcIMOCODE As New DataGridViewTextBoxColumn
    dgcIMOCODE.HeaderText = "IMOCode"
    dgcIMOCODE.DataPropertyName = "IMOCode"
    dgcIMOCODE.Name = dgcIMOCODE.DataPropertyName
    dgcIMOCODE.Width = 60

    Dim dgcTRANSITBOND As New DataGridViewTextBoxColumn
    dgcTRANSITBOND.HeaderText = "Transit Bond No"
    dgcTRANSITBOND.DataPropertyName = "TransitBondNo"
    dgcTRANSITBOND.Name = dgcTRANSITBOND.DataPropertyName
    dgcTRANSITBOND.Width = 60


    Dim dgcCARRIERCODE As New DataGridViewTextBoxColumn
    dgcCARRIERCODE.HeaderText = "Carrier Code"
    dgcCARRIERCODE.DataPropertyName = "CarrierCode"
    dgcCARRIERCODE.Name = dgcCARRIERCODE.DataPropertyName
    dgcCARRIERCODE.Width = 60

    Dim dgcMT As New DataGridViewTextBoxColumn
    dgcMT.HeaderText = "MT"
    dgcMT.DataPropertyName = "MT"
    dgcMT.Name = dgcMT.DataPropertyName
    dgcMT.Width = 60

    Dim dgcMLOCODE As New DataGridViewTextBoxColumn
    dgcMLOCODE.HeaderText = "MLO Code"
    dgcMLOCODE.DataPropertyName = "MLOCode"
    dgcMLOCODE.Name = dgcMLOCODE.DataPropertyName
    dgcMLOCODE.Width = 60

    ' The header repeats the field name unchanged, so users see igmCLImporter and igmCLConsignee
    ' as raw names.
    Dim dgcCLIMP As New DataGridViewTextBoxColumn
    dgcCLIMP.HeaderText = "igmCLImporter"
    dgcCLIMP.DataPropertyName = "igmCLImporter"
    dgcCLIMP.Name = dgcCLIMP.DataPropertyName
    dgcCLIMP.Width = 60

    Dim dgcCLCONS As New DataGridViewTextBoxColumn
    dgcCLCONS.HeaderText = "igmCLConsignee"
    dgcCLCONS.DataPropertyName = "igmCLConsignee"
    dgcCLCONS.Name = dgcCLCONS.DataPropertyName
    dgcCLCONS.Width = 60

    ' Like the ID column, importer code is kept at minimum width while still holding the code for
    ' code that reads the row.
    Dim dgcLIMPCODE As New DataGridViewTextBoxColumn
    dgcLIMPCODE.HeaderText = "Importer Code"
    dgcLIMPCODE.DataPropertyName = "ImporterCode"
    dgcLIMPCODE.Name = dgcLIMPCODE.DataPropertyName
    dgcLIMPCODE.Width = dgcLIMPCODE.MinimumWidth


    ' NOPY Code is also kept at minimum width; in display it sits just before the notifier party
    ' name it belongs to.
    Dim dgcLNOPYCODE As New DataGridViewTextBoxColumn
    dgcLNOPYCODE.HeaderText = "NOPY Code"
    dgcLNOPYCODE.DataPropertyName = "NOPYCode"
    dgcLNOPYCODE.Name = dgcLNOPYCODE.DataPropertyName
    dgcLNOPYCODE.Width = dgcLNOPYCODE.MinimumWidth

    ' Only the column replacement is guarded; an exception raised while building the styles or the
    ' columns above goes straight to the caller.
    Try
      With grdproducts
        ' Clearing first means that calling this again on the same grid leaves exactly these 48
        ' columns, not a second copy of each.
        .Columns.Clear()
        ' The array order is the fixed left-to-right display order, because
        ' AllowUserToOrderColumns is off: ID first, then the cargo line, bill of lading, importer,
        ' party, goods and carrier fields, and then the job, IGM and vessel fields, with IGMID
        ' last.
        .Columns.AddRange(New DataGridViewColumn() {dgcDpBankCode,
                                                    dgcLineNo,
                                                    dgcSubLineNo,
                                                    dgcLBLNo,
                                                    dgcLBLDate,
                                                    dgcLPORTLOAD,
                                                    dgcLPORTDEST,
                                                    dgcLHOUSEBLNO,
                                                    dgcLHOUSEBLDATE,
                                                    dgcLIMPCODE,
                                                    dgcLIMPNAME,
                                                    dgcIMADDR1,
                                                   dgcIMADDR2,
                                                   dgcIMADDR3,
                                                    dgcLNOPYCODE,
                                                    dgcLNAMEPARTY,
                                                    dgcPARTYADDRESS1,
                                                    dgcPARTYADDRESS2,
                                                    dgcPARTYADDRESS3,
                                                    dgcLNATURECARGO,
                                                    dgcLITEMTYPE,
                                                    dgcCARGOMOVE,
                                                    dgcLPORTDISCHARGE,
                                                    dgclnumberpack,
                                                    dgcltypepack,
                                                    dgcLGROSSWEIGHT,
                                                    dgcLUNITOFWEIGHT,
                                                    dgcVOLUME,
                                                    dgcUNITVOL,
                                                    dgcLMARKSNUM,
                                                    dgcLGOODSDESC,
                                                    dgcIMOCODE,
                                                    dgcUNOCODE,
                                                    dgcTRANSITBOND,
                                                    dgcCARRIERCODE,
                                                    dgcMT,
                                                    dgcMLOCODE,
                                                    dgcCLIMP,
                                                    dgcCLCONS,
                                                    dgcDpBankName,
                                                    dgcDpSwift,
                                                    dgcDpBR,
                                                    dgcDpBRDate,
                                                    dgcDpCust,
                                                    dgcVIMO,
                                                    dgcVCode,
                                                    dgcVoy,
                                                    dgcDpAlpha
                                                    })
      End With
    Catch ex As Exception
      ' The error is shown to the user and not rethrown; the columns were already cleared, so the
      ' grid may be left without the cargo columns.
      MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
    End Try

    ' Every path ends here, including the path through the Catch, so the return value does not
    ' tell success from failure.
    Return False

  End Function

End Module
End Namespace
