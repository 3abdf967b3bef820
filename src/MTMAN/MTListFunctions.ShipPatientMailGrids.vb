' Configures three grids before data is bound: a DataGridView of vessel records, a DataGridView of
' patient list files, and an older DataGrid of physician mail status. Each function builds its
' cell styles, sets grid-wide appearance and selection behaviour, then clears the grid's existing
' columns or table styles and adds a fixed, explicitly ordered set of columns. Those columns are
' bound by source field name, so the data assigned later must use the same field names. No column
' is generated automatically for these grids. The functions share no state, and each call replaces
' earlier columns rather than adding to them, so a grid can be restyled by calling again.
Imports System.IO
Imports System.Data.SqlClient
Imports DranoRix.MTMAN
Imports System.Reflection
Imports Microsoft.Win32
Imports System.Deployment.Application
Imports System.Drawing.Printing
Namespace MTMAN
Partial Module MTListFunctions

#Region "SETSTYLESHIPLIST"
    ''' <summary>
    ''' Makes a vessel DataGridView read-only with single whole-row selection, then replaces its
    ''' columns with 33 text columns bound to vessel fields by name. The grid is styled before any
    ''' data arrives. Once a table is bound, only fields named by these columns appear.
    ''' </summary>
    Public Function SetGridStyleShipList(ByVal grdproducts As DataGridView, ByVal dsproducts As DataSet) As Boolean
        Dim ITEMNAMESTYLE As New DataGridViewCellStyle
        Dim COSTCENTERSTYLE As New DataGridViewCellStyle
        Dim cellstyle As New DataGridViewCellStyle
        Dim HeaderStyle As New DataGridViewCellStyle
        Dim dtstyle As New DataGridViewCellStyle
        Dim dtstyle2 As New DataGridViewCellStyle
        ' The bold face goes to the header style. The regular face is the grid font and the
        ' body-cell font.
        Dim font1 As New Font("Tahoma", 8, FontStyle.Bold)
        Dim font2 As New Font("Tahoma", 8, FontStyle.Regular)


        ' Shared palette: selected rows turn silver with dark blue text in the default,
        ' alternating and date styles, so a selection looks the same on every row.
        Dim selectionback As Color = Color.Silver
        Dim SelectionFore As Color = Color.DarkBlue
        Dim backcolor As Color = Color.White
        Dim forecolor As Color = Color.Black
        Dim alternatecolor As Color = Color.LemonChiffon
        dtstyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dtstyle.BackColor = backcolor
        dtstyle.ForeColor = forecolor
        dtstyle.SelectionBackColor = selectionback
        dtstyle.SelectionForeColor = SelectionFore
        dtstyle.Font = font2
        ' Pattern gives a two-digit day, abbreviated month name, four-digit year and 24-hour time.
        ' It formats only date values; a value held as text is shown unchanged. A null date shows
        ' "-NA-".
        dtstyle.Format = "dd-MMM-yyyy HH:mm"
        dtstyle.NullValue = "-NA-"
        HeaderStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        HeaderStyle.BackColor = Color.BlueViolet
        HeaderStyle.ForeColor = Color.White
        HeaderStyle.Font = font1
        cellstyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        cellstyle.BackColor = backcolor
        cellstyle.ForeColor = forecolor
        cellstyle.SelectionBackColor = selectionback
        cellstyle.SelectionForeColor = SelectionFore
        cellstyle.Font = font2
        ' Null cells show "--" in both the default and the alternating style, so odd and even rows
        ' agree.
        cellstyle.NullValue = "--"
        dtstyle2.Alignment = DataGridViewContentAlignment.MiddleLeft
        dtstyle2.BackColor = alternatecolor
        dtstyle2.ForeColor = forecolor
        dtstyle2.SelectionBackColor = selectionback
        dtstyle2.SelectionForeColor = SelectionFore
        dtstyle2.Font = font2
        dtstyle2.NullValue = "--"
        COSTCENTERSTYLE.Alignment = DataGridViewContentAlignment.MiddleLeft
        COSTCENTERSTYLE.BackColor = Color.LightGoldenrodYellow
        COSTCENTERSTYLE.ForeColor = Color.DarkRed
        COSTCENTERSTYLE.SelectionBackColor = COSTCENTERSTYLE.BackColor
        COSTCENTERSTYLE.SelectionForeColor = COSTCENTERSTYLE.ForeColor
        COSTCENTERSTYLE.Font = font1
        COSTCENTERSTYLE.NullValue = "-NA-"
        'my grid style
        grdproducts.BackgroundColor = Color.White
        grdproducts.BorderStyle = BorderStyle.Fixed3D
        grdproducts.Font = font2
        grdproducts.ColumnHeadersVisible = True
        grdproducts.AllowUserToOrderColumns = False
        grdproducts.AllowUserToResizeColumns = True
        grdproducts.AllowUserToAddRows = False
        grdproducts.DefaultCellStyle = cellstyle
        ' Alternating rows differ from the default style only in their LemonChiffon background,
        ' which gives striped rows with identical font, null text and selection colours.
        grdproducts.AlternatingRowsDefaultCellStyle = dtstyle2
        grdproducts.RowHeadersVisible = False
        ' With automatic generation off, binding a table adds no columns of its own. Any field not
        ' named by a DataPropertyName below stays hidden.
        grdproducts.AutoGenerateColumns = False
        grdproducts.GridColor = Color.LightGray
        grdproducts.ColumnHeadersDefaultCellStyle = HeaderStyle
        ' Programmatic edit mode plus ReadOnly keeps users from editing cells. Together with
        ' full-row selection and MultiSelect off, this means exactly one whole row can be selected
        ' at a time.
        grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically
        grdproducts.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        grdproducts.MultiSelect = False
        grdproducts.ReadOnly = True
        Dim IDCol As New DataGridViewTextBoxColumn
        IDCol.HeaderText = "ID"
        ' DataPropertyName links the column to the source field of that name. Name is set to the
        ' same string so the column can be found by field name, for example Columns("Vessel_id").
        IDCol.DataPropertyName = "Vessel_id"
        IDCol.Name = IDCol.DataPropertyName
        ' MinimumWidth defaults to 5 pixels, so this column starts almost collapsed. Users can
        ' still widen it because column resizing is allowed.
        IDCol.Width = IDCol.MinimumWidth
        Dim vesselIMOcode As New DataGridViewTextBoxColumn
        vesselIMOcode.HeaderText = "Vessel IMO Code"
        vesselIMOcode.DataPropertyName = "IMOCODE"
        vesselIMOcode.Name = vesselIMOcode.DataPropertyName
        vesselIMOcode.Width = 100

        Dim vesselsign As New DataGridViewTextBoxColumn
        vesselsign.HeaderText = "Call Sign"
        vesselsign.DataPropertyName = "VesselCallSign"
        vesselsign.Name = vesselsign.DataPropertyName
        vesselsign.Width = 100
        Dim vesselname As New DataGridViewTextBoxColumn
        vesselname.HeaderText = "Vessel Name"
        vesselname.DataPropertyName = "VesselName"
        vesselname.Name = vesselname.DataPropertyName
        vesselname.Width = 100

        Dim Vesselflag As New DataGridViewTextBoxColumn
        Vesselflag.HeaderText = "Vessel FLAG"
        Vesselflag.DataPropertyName = "VesselFlag"
        Vesselflag.Name = Vesselflag.DataPropertyName
        Vesselflag.Width = 70
        Dim vesselYBLT As New DataGridViewTextBoxColumn
        vesselYBLT.HeaderText = "YBLT"
        vesselYBLT.DataPropertyName = "VesselYBLT"
        vesselYBLT.Name = vesselYBLT.DataPropertyName
        vesselYBLT.Width = 60

        Dim vesselclass As New DataGridViewTextBoxColumn
        vesselclass.HeaderText = "VesselClass"
        vesselclass.DataPropertyName = "VesselClass"
        vesselclass.Name = vesselclass.DataPropertyName
        vesselclass.Width = 60
        Dim Vesseltype As New DataGridViewTextBoxColumn
        Vesseltype.HeaderText = "VesselType"
        Vesseltype.DataPropertyName = "VesselType"
        Vesseltype.Name = Vesseltype.DataPropertyName
        Vesseltype.Width = 60
        Dim vesselownername As New DataGridViewTextBoxColumn
        vesselownername.HeaderText = "Owner Name"
        vesselownername.DataPropertyName = "VesselOwnerName"
        vesselownername.Name = vesselownername.DataPropertyName
        ' Like the ID column, the owner name and owner e-mail columns start at minimum width.
        vesselownername.Width = vesselownername.MinimumWidth

        Dim vesselownerEmail As New DataGridViewTextBoxColumn
        vesselownerEmail.HeaderText = "Owner MailID"
        vesselownerEmail.DataPropertyName = "VesselOwneremailid"
        vesselownerEmail.Name = vesselownerEmail.DataPropertyName
        vesselownerEmail.Width = vesselownerEmail.MinimumWidth
        Dim Mobile As New DataGridViewTextBoxColumn
        Mobile.HeaderText = "Mobile"
        Mobile.DataPropertyName = "VesselMobile"
        Mobile.Name = Mobile.DataPropertyName
        Mobile.Width = 100
        Dim Tel As New DataGridViewTextBoxColumn
        Tel.HeaderText = "Tel No"
        Tel.DataPropertyName = "VesselTelNo"
        Tel.Name = Tel.DataPropertyName
        Tel.Width = 100
        Dim mastername As New DataGridViewTextBoxColumn
        mastername.HeaderText = "Master Name"
        mastername.DataPropertyName = "VesselMasterName"
        mastername.Name = mastername.DataPropertyName
        mastername.Width = 100
        Dim masteremail As New DataGridViewTextBoxColumn
        masteremail.HeaderText = "Master Email"
        masteremail.DataPropertyName = "VesselMasterEmailID"
        masteremail.Name = masteremail.DataPropertyName
        masteremail.Width = 100

        Dim mastercontact As New DataGridViewTextBoxColumn
        mastercontact.HeaderText = "Master Contact"
        mastercontact.DataPropertyName = "VesselMasterContact"
        mastercontact.Name = mastercontact.DataPropertyName
        mastercontact.Width = 100
        Dim masternationality As New DataGridViewTextBoxColumn
        masternationality.HeaderText = "Master Nationality"
        masternationality.DataPropertyName = "VesselMasterNationality"
        masternationality.Name = masternationality.DataPropertyName
        masternationality.Width = 80
        Dim poo As New DataGridViewTextBoxColumn
        poo.HeaderText = "Port Of Origin"
        poo.DataPropertyName = "PortOfOrigin"
        poo.Name = poo.DataPropertyName
        poo.Width = 100

        Dim poa As New DataGridViewTextBoxColumn
        poa.HeaderText = "Port Of Arrival"
        poa.DataPropertyName = "PortOfArrival"
        poa.Name = poa.DataPropertyName
        poa.Width = 100
        Dim ls As New DataGridViewTextBoxColumn
        ls.HeaderText = "LastPortCalled"
        ls.DataPropertyName = "LastPortCalled"
        ls.Name = ls.DataPropertyName
        ls.Width = 100
        Dim phy As New DataGridViewTextBoxColumn
        phy.HeaderText = "PortCalled SNo 12"
        phy.DataPropertyName = "PortCalledSNo12"
        phy.Name = phy.DataPropertyName
        phy.Width = 100
        Dim office As New DataGridViewTextBoxColumn
        office.HeaderText = "PortCalled SNo 13"
        office.DataPropertyName = "PortCalledSNo13"
        office.Name = office.DataPropertyName
        office.Width = 100
        Dim offcode As New DataGridViewTextBoxColumn
        offcode.HeaderText = "Next Port"
        offcode.DataPropertyName = "NextPortCalled"
        offcode.Name = offcode.DataPropertyName
        offcode.Width = 100
        ' Several variable names here do not match their fields: approxstay binds CargoDesc,
        ' offcode binds NextPortCalled, and phy and office bind the port-call fields above. Locate
        ' a column by its DataPropertyName before changing it.
        Dim approxstay As New DataGridViewTextBoxColumn
        approxstay.HeaderText = "CargoDesc"
        approxstay.DataPropertyName = "CargoDesc"
        approxstay.Name = approxstay.DataPropertyName
        approxstay.Width = 150
        Dim vesselgrt As New DataGridViewTextBoxColumn
        vesselgrt.HeaderText = "GRT"
        vesselgrt.DataPropertyName = "VesselGRT"
        vesselgrt.Name = vesselgrt.DataPropertyName
        vesselgrt.Width = 60
        Dim vesselnrt As New DataGridViewTextBoxColumn
        vesselnrt.HeaderText = "NRT"
        vesselnrt.DataPropertyName = "VesselNRT"
        vesselnrt.Name = vesselnrt.DataPropertyName
        vesselnrt.Width = 60
        Dim vesselLHDues As New DataGridViewTextBoxColumn
        vesselLHDues.HeaderText = "Light House Dues"
        vesselLHDues.DataPropertyName = "LightHouseDues"
        vesselLHDues.Name = vesselLHDues.DataPropertyName
        vesselLHDues.Width = 80

        Dim vesselspeed As New DataGridViewTextBoxColumn
        vesselspeed.HeaderText = "Vessel Speed"
        vesselspeed.DataPropertyName = "VesselSpeed"
        vesselspeed.Name = vesselspeed.DataPropertyName
        vesselspeed.Width = 70
        Dim vesselDWT As New DataGridViewTextBoxColumn
        vesselDWT.HeaderText = "DWT"
        vesselDWT.DataPropertyName = "VesselDWT"
        vesselDWT.Name = vesselDWT.DataPropertyName
        vesselDWT.Width = 60
        Dim vesselportdraft As New DataGridViewTextBoxColumn
        vesselportdraft.HeaderText = "Port Draft"
        vesselportdraft.DataPropertyName = "VesselPortDraft"
        vesselportdraft.Name = vesselportdraft.DataPropertyName
        vesselportdraft.Width = 60
        Dim vesselHSdraft As New DataGridViewTextBoxColumn
        vesselHSdraft.HeaderText = "HS Draft"
        vesselHSdraft.DataPropertyName = "VesselHSDraft"
        vesselHSdraft.Name = vesselHSdraft.DataPropertyName
        vesselHSdraft.Width = 60
        Dim vesselECAP As New DataGridViewTextBoxColumn
        vesselECAP.HeaderText = "ECAP"
        vesselECAP.DataPropertyName = "VesselECAP"
        vesselECAP.Name = vesselECAP.DataPropertyName
        vesselECAP.Width = 60
        Dim vesselRFPT As New DataGridViewTextBoxColumn
        vesselRFPT.HeaderText = "RFPT"
        vesselRFPT.DataPropertyName = "VesselRFPT"
        vesselRFPT.Name = vesselRFPT.DataPropertyName
        vesselRFPT.Width = 60
        Dim lastupdate As New DataGridViewTextBoxColumn
        lastupdate.HeaderText = "Last Update"
        lastupdate.DataPropertyName = "VesselLastUpdate"
        lastupdate.Name = lastupdate.DataPropertyName
        lastupdate.Width = 110
        ' The date style is set on the cell template, so each cell created from it carries the
        ' date format and "-NA-" null text instead of the grid's "--".
        lastupdate.CellTemplate.Style = dtstyle
        ' Clearing first stops repeated calls from stacking duplicate columns. The AddRange order,
        ' not declaration order, sets the display order. Mobile and telephone follow vessel type,
        ' master nationality comes before master e-mail, speed follows RFPT, and owner name and
        ' e-mail come last.
        With grdproducts
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() _
                          {IDCol, vesselIMOcode, vesselsign, vesselname, Vesselflag, vesselYBLT, vesselclass, Vesseltype, Mobile, Tel, mastername, masternationality, masteremail _
                           , mastercontact, poo, poa, ls, phy, office, offcode, approxstay, vesselgrt, vesselnrt, vesselLHDues, vesselDWT, vesselportdraft, vesselHSdraft, vesselECAP, vesselRFPT, vesselspeed, lastupdate, vesselownername, vesselownerEmail})
        End With
    End Function
#End Region


    ''' <summary>
    ''' Styles a DataGridView for patient list file entries with six bound columns, list date first.
    ''' It returns True once setup completes. Any exception is shown in a critical message box and
    ''' the function returns False, leaving whatever settings were applied before the failure.
    ''' </summary>
    Public Function SetGridStylePatientListStatus(ByVal grdproducts As DataGridView) As Boolean
        Try
            Dim PHYNAME As New DataGridViewCellStyle
            Dim PHYDESCI As New DataGridViewCellStyle
            Dim PHYNAMEALT As New DataGridViewCellStyle
            Dim cellstyle As New DataGridViewCellStyle
            Dim HeaderStyle As New DataGridViewCellStyle
            Dim dtstyle As New DataGridViewCellStyle
            Dim dstyle As New DataGridViewCellStyle
            ' Headers use a 10-point bold face, larger than the 8-point body font.
            Dim font1 As New Font("Tahoma", 10, FontStyle.Bold)
            Dim font2 As New Font("Tahoma", 8, FontStyle.Regular)
            dtstyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dtstyle.BackColor = Color.GhostWhite
            dtstyle.ForeColor = Color.Black
            ' In every body style here the selection colours equal the normal colours, so a
            ' selected row looks the same as an unselected one.
            dtstyle.SelectionBackColor = Color.GhostWhite
            dtstyle.SelectionForeColor = Color.Black
            dtstyle.Font = font2
            ' Date-only pattern: abbreviated month, day, comma, four-digit year, with no time
            ' part.
            dtstyle.Format = "MMM dd, yyyy"
            dtstyle.NullValue = "Not Available"
            dstyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dstyle.BackColor = Color.GhostWhite
            dstyle.ForeColor = Color.Black
            dstyle.SelectionBackColor = Color.GhostWhite
            dstyle.SelectionForeColor = Color.Black
            dstyle.Font = font2
            ' Twelve-hour time with an AM/PM marker and no year, used for the added-time column.
            dstyle.Format = "MMM dd hh:mm tt"
            dstyle.NullValue = "Not Available"
            HeaderStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            HeaderStyle.BackColor = Color.BlueViolet
            HeaderStyle.ForeColor = Color.White
            HeaderStyle.Font = font1

            cellstyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            cellstyle.BackColor = Color.GhostWhite
            cellstyle.ForeColor = Color.Black
            cellstyle.Font = font2
            ' Null text differs by column. Cells using the grid default show "-Not Available-",
            ' the two date columns show "Not Available" from their own styles, and the remarks
            ' column shows "Download to view!".
            cellstyle.NullValue = "-Not Available-"
            cellstyle.SelectionBackColor = Color.GhostWhite
            cellstyle.SelectionForeColor = Color.Black
            PHYNAME.Alignment = DataGridViewContentAlignment.MiddleRight
            PHYNAME.BackColor = Color.GhostWhite
            PHYNAME.ForeColor = Color.Black
            PHYNAME.Font = font2
            PHYNAME.NullValue = "-Not Available-"
            PHYNAME.SelectionBackColor = Color.GhostWhite
            PHYNAME.SelectionForeColor = Color.Black
            PHYDESCI.Alignment = DataGridViewContentAlignment.MiddleLeft
            PHYDESCI.BackColor = Color.LightGoldenrodYellow
            PHYDESCI.ForeColor = Color.Black
            PHYDESCI.SelectionBackColor = Color.LightGoldenrodYellow
            PHYDESCI.SelectionForeColor = Color.Black
            PHYDESCI.Font = font2
            PHYDESCI.NullValue = "-Not Available-"
            PHYNAMEALT.Alignment = DataGridViewContentAlignment.MiddleRight
            PHYNAMEALT.BackColor = Color.LightGoldenrodYellow
            PHYNAMEALT.ForeColor = Color.Black
            PHYNAMEALT.SelectionBackColor = Color.LightGoldenrodYellow
            PHYNAMEALT.SelectionForeColor = Color.Black
            PHYNAMEALT.Font = font2
            PHYNAMEALT.NullValue = "-Not Available-"
            'my grid style
            grdproducts.BackgroundColor = Color.White
            grdproducts.BorderStyle = BorderStyle.Fixed3D
            grdproducts.Font = font2
            grdproducts.ColumnHeadersVisible = True
            ' Alternating rows get a pale yellow background. As with the default style, selecting
            ' a row does not change its colour.
            grdproducts.AlternatingRowsDefaultCellStyle = PHYDESCI
            grdproducts.DefaultCellStyle = cellstyle
            grdproducts.RowHeadersVisible = False
            grdproducts.AutoGenerateColumns = False
            grdproducts.GridColor = Color.Silver
            grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically
            grdproducts.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Dim fn As New DataGridViewTextBoxColumn
            fn.HeaderText = "File Name"
            ' These columns are bound only by DataPropertyName and get no Name. A lookup by field
            ' name such as Columns("pl_filename") will not find them, so use an index or another
            ' property.
            fn.DataPropertyName = "pl_filename"
            fn.Width = 125
            Dim remark As New DataGridViewTextBoxColumn
            remark.HeaderText = "Remarks"
            remark.DataPropertyName = "pl_remarks"
            remark.Width = 200
            ' Setting NullValue on the template's style makes a null remark prompt for download
            ' instead of showing the grid's default null text.
            remark.CellTemplate.Style.NullValue = "Download to view!"
            Dim dlist As New DataGridViewTextBoxColumn
            dlist.HeaderText = "List Date"
            dlist.DataPropertyName = "pl_date"
            dlist.Width = 80
            ' Each date column has its own DefaultCellStyle, so its format pattern applies only to
            ' that column.
            dlist.DefaultCellStyle = dtstyle
            Dim ad As New DataGridViewTextBoxColumn
            ad.HeaderText = "Added Time"
            ad.DataPropertyName = "ad_Date"
            ad.Width = 100
            ad.DefaultCellStyle = dstyle
            Dim cname As New DataGridViewTextBoxColumn
            cname.HeaderText = "Client Name"
            cname.DataPropertyName = "Name"
            cname.Width = 250
            Dim plid As New DataGridViewTextBoxColumn
            plid.HeaderText = "ID"
            plid.DataPropertyName = "pl_id"
            ' The ID column starts at minimum width and is shown last.
            plid.Width = plid.MinimumWidth
            With grdproducts
                .Columns.Clear()
                ' Clearing first prevents duplicates on repeated calls. Display order is list
                ' date, added time, file name, remarks, client name, ID.
                .Columns.AddRange(New DataGridViewColumn() {dlist, ad, fn, remark, cname, plid})
            End With
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "setstyle")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Styles an older Windows Forms DataGrid for physician mail status through one table style
    ''' mapped to the first table of the DataSet. The DataSet must hold at least one table, or
    ''' Tables(0) throws. That table's name must match the table the grid later displays, or this
    ''' style is not used for it.
    ''' </summary>
    Public Function SetGridStyleMailStatus(ByVal grdproducts As DataGrid, ByVal dsproducts As DataSet) As Boolean
        ' These grid-level colours apply only where no table style is in effect. The table style
        ' built below sets its own row, header and selection colours.
        grdproducts.AlternatingBackColor = Color.Beige
        grdproducts.BackColor = Color.GhostWhite
        grdproducts.BackgroundColor = Color.White
        grdproducts.BorderStyle = BorderStyle.Fixed3D
        grdproducts.CaptionBackColor = Color.RoyalBlue
        grdproducts.CaptionFont = New Font("Tahoma", 10, FontStyle.Bold)
        grdproducts.CaptionForeColor = Color.Bisque
        grdproducts.CaptionText = "DOCUMENT DETAILS"
        grdproducts.Font = New Font("Tahoma", 8)
        grdproducts.ParentRowsBackColor = Color.Lavender
        grdproducts.ParentRowsForeColor = Color.MidnightBlue
        With grdproducts
            ' Removing existing table styles first allows repeated calls, since the grid's style
            ' collection rejects a second style with the same mapping name.
            .TableStyles.Clear()
            .ColumnHeadersVisible = True
            .CaptionVisible = False
        End With
        Dim grdstyle As New DataGridTableStyle
        grdstyle.AlternatingBackColor = Color.GhostWhite
        grdstyle.BackColor = Color.LemonChiffon
        grdstyle.ForeColor = Color.Black
        grdstyle.GridLineColor = Color.Silver
        grdstyle.HeaderBackColor = Color.Teal
        grdstyle.HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
        grdstyle.HeaderForeColor = Color.Lavender
        grdstyle.SelectionBackColor = Color.Teal
        grdstyle.SelectionForeColor = Color.PaleGreen
        grdstyle.MappingName = dsproducts.Tables(0).TableName
        ' The preferred width and row height are defaults for the style; each column below sets
        ' its own width.
        grdstyle.PreferredColumnWidth = 125
        grdstyle.PreferredRowHeight = 15
        grdstyle.RowHeadersVisible = False
        Dim name As New DataGridTextBoxColumn
        name.HeaderText = "Physician Name"
        ' A column's MappingName must equal the DataTable column name. NullText is what the cell
        ' shows for a DBNull value.
        name.MappingName = "name"
        name.Width = 150
        name.Alignment = HorizontalAlignment.Left
        name.NullText = "-Not Available-"
        Dim mType As New DataGridTextBoxColumn
        mType.HeaderText = "Mail Type"
        ' Several headers differ from their fields: "Mail Type" reads Phy_Mail1, "Merge Status"
        ' reads phy_ccMail and "Name Check" reads Phy_Mfiles.
        mType.MappingName = "Phy_Mail1"
        mType.Width = 80
        mType.Alignment = HorizontalAlignment.Center
        mType.NullText = "--"
        Dim psent As New DataGridTextBoxColumn
        psent.HeaderText = "Mail Date"
        psent.MappingName = "Phy_Date"
        psent.Width = 80
        psent.Alignment = HorizontalAlignment.Center
        psent.NullText = "--"
        Dim ofice As New DataGridTextBoxColumn
        ofice.HeaderText = "Office Info"
        ofice.MappingName = "mt_officedesc"
        ofice.Width = 150
        ofice.Alignment = HorizontalAlignment.Left
        ofice.NullText = "--"
        Dim PhyCode As New DataGridTextBoxColumn
        PhyCode.HeaderText = "PhyCode"
        PhyCode.MappingName = "Phy_Code"
        PhyCode.Width = 80
        PhyCode.Alignment = HorizontalAlignment.Center
        PhyCode.NullText = "--"
        Dim mAddress As New DataGridTextBoxColumn
        mAddress.HeaderText = "Mailing Address"
        mAddress.MappingName = "Mail_Address"
        mAddress.Width = 160
        mAddress.Alignment = HorizontalAlignment.Left
        mAddress.NullText = "--"
        Dim mData As New DataGridTextBoxColumn
        mData.HeaderText = "Merge Status"
        mData.MappingName = "phy_ccMail"
        mData.Width = 80
        mData.Alignment = HorizontalAlignment.Center
        mData.NullText = "--"
        Dim nCheck As New DataGridTextBoxColumn
        nCheck.HeaderText = "Name Check"
        nCheck.MappingName = "Phy_Mfiles"
        nCheck.Width = 80
        nCheck.Alignment = HorizontalAlignment.Center
        nCheck.NullText = "--"
        ' Once the style has column styles, the grid shows only these eight columns, in this
        ' order: name, code, address, mail date, mail type, office, merge status, name check.
        grdstyle.GridColumnStyles.AddRange(New DataGridColumnStyle() _
                                           {name, PhyCode, mAddress, psent, mType, ofice, mData, nCheck})
        ' Adding the style to the grid activates it whenever the grid shows the table whose name
        ' was captured above.
        grdproducts.TableStyles.Add(grdstyle)
    End Function

End Module
End Namespace
