' Builds the column layout and look of three read-only WinForms DataGridViews: a work-file list
' with people and branch columns, a customer list and a code list. Each function first makes its
' own fonts and cell styles and applies them to the grid. It then sets the grid to full-row,
' read-only selection. Last, it clears the grid's columns and adds text columns bound by
' DataPropertyName. The caller is expected to supply the data source with column names that match
' those DataPropertyName values, because AutoGenerateColumns is turned off and no other columns
' will appear.
Namespace MTMAN
Partial Module MTListFunctions

    ''' <summary>
    ''' Sets up the work-file grid: its colors, fonts and selection rules, then 32 bound text
    ''' columns, of which nine id columns are shrunk to their minimum width. Calling it again
    ''' rebuilds the same layout, because the column list is cleared before the new columns are
    ''' added. Unlike the two list functions below, it sets no column Name, so these columns can
    ''' only be reached by index or by DataPropertyName.
    ''' </summary>
    Public Function SetGridStyle(ByVal grdproducts As DataGridView, ByVal dsproducts As DataSet) As Boolean
        ' Shared palette. HL and HF are the selection back and fore colors, BL and BF are the
        ' normal back and fore colors, and RE is the back color of alternating rows. The styles
        ' below copy these into their own properties.
        Dim grdHL As Color = Color.Silver
        Dim grdHF As Color = Color.DarkBlue
        Dim grdBL As Color = Color.White
        Dim grdBF As Color = Color.Black
        Dim grdRE As Color = Color.LemonChiffon
        ' A bold and a regular 8-point Tahoma font are made on each call and shared by several of
        ' the styles below, so headers and cells match in size.
        Dim fntHead As New Font("Tahoma", 8, FontStyle.Bold)
        Dim fntCell As New Font("Tahoma", 8, FontStyle.Regular)
        ' The style objects are created fresh on each call, so two grids set up by separate calls
        ' hold separate style objects.
        Dim grdCellStyle As New DataGridViewCellStyle
        Dim grdCellStyleAR As New DataGridViewCellStyle
        Dim grdHeaderCellStyle As New DataGridViewCellStyle
        Dim dtpcellstyle As New DataGridViewCellStyle
        Dim grdEditCellStyle As New DataGridViewCellStyle
        Dim grdRequiredCellStyle As New DataGridViewCellStyle

        ' Style for the date-time columns: same colors and font as ordinary cells, plus a display
        ' format and its own null text.
        dtpcellstyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dtpcellstyle.BackColor = grdBL
        dtpcellstyle.ForeColor = grdBF
        dtpcellstyle.SelectionBackColor = grdHL
        dtpcellstyle.SelectionForeColor = grdHF
        dtpcellstyle.Font = fntCell
        ' The format applies only when the bound value is a DateTime. It gives a two-digit day,
        ' the abbreviated month name of the current culture and a four-digit year, then 24-hour
        ' hours and minutes, with no seconds. Values of other types are shown without this format.
        dtpcellstyle.Format = "dd-MMM-yyyy HH:mm"
        ' A DBNull or Nothing date shows this text in place of an empty cell.
        dtpcellstyle.NullValue = "-NA-"

        ' Column headers are centered, bold and white on blue-violet, so they stand apart from the
        ' white data rows.
        grdHeaderCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdHeaderCellStyle.BackColor = Color.BlueViolet
        grdHeaderCellStyle.ForeColor = Color.White
        grdHeaderCellStyle.Font = fntHead


        ' Base style for every cell: left aligned, black on white, silver selection with dark blue
        ' text, and "--" for null values.
        grdCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdCellStyle.BackColor = grdBL
        grdCellStyle.ForeColor = grdBF
        grdCellStyle.SelectionBackColor = grdHL
        grdCellStyle.SelectionForeColor = grdHF
        grdCellStyle.Font = fntCell
        grdCellStyle.NullValue = "--"

        ' Differs from the base style only in its back color. Once it is assigned as the
        ' alternating-row style, rows with odd index (1, 3, 5 …) get a LemonChiffon background and
        ' even rows stay white.
        grdCellStyleAR.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdCellStyleAR.BackColor = grdRE
        grdCellStyleAR.ForeColor = grdBF
        grdCellStyleAR.SelectionBackColor = grdHL
        grdCellStyleAR.SelectionForeColor = grdHF
        grdCellStyleAR.Font = fntCell
        grdCellStyleAR.NullValue = "--"


        grdRequiredCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdRequiredCellStyle.BackColor = Color.LightGoldenrodYellow
        grdRequiredCellStyle.ForeColor = Color.DarkRed
        grdRequiredCellStyle.SelectionBackColor = grdRequiredCellStyle.BackColor
        grdRequiredCellStyle.SelectionForeColor = grdRequiredCellStyle.ForeColor
        grdRequiredCellStyle.Font = fntHead
        grdRequiredCellStyle.NullValue = "-NA-"

        '...Basic Visual Properties
        grdproducts.BackgroundColor = Color.White
        grdproducts.BorderStyle = BorderStyle.Fixed3D
        grdproducts.Font = fntCell
        ' Users may resize columns and drag them into a new order in this grid. The two list grids
        ' below turn column reordering off.
        grdproducts.ColumnHeadersVisible = True
        grdproducts.AllowUserToResizeColumns = True
        grdproducts.AllowUserToOrderColumns = True
        grdproducts.AllowUserToResizeColumns = True

        '...Cell Properties
        grdproducts.DefaultCellStyle = grdCellStyle
        ' Under DataGridView style precedence, the alternating-row style ranks above a column's
        ' DefaultCellStyle. On odd rows, its back color and alignment therefore win over the
        ' column settings further down, unless a cell has its own Style.
        grdproducts.AlternatingRowsDefaultCellStyle = grdCellStyleAR
        grdproducts.RowHeadersVisible = False
        ' With auto-generation off, binding a data source adds no columns. Only the columns built
        ' below are shown, and each gets its value from the source column named in its
        ' DataPropertyName.
        grdproducts.AutoGenerateColumns = False
        grdproducts.GridColor = Color.LightGray

        '...Header appearance
        grdproducts.ColumnHeadersDefaultCellStyle = grdHeaderCellStyle

        '...Edit Properties
        grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically
        ' A click selects the whole row, so selection colors cover every cell in it.
        grdproducts.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Several rows can be selected at once in this grid. The list grids below allow one row
        ' only.
        grdproducts.MultiSelect = True
        ' Read-only together with programmatic edit mode means the user cannot start editing a
        ' cell by typing or clicking.
        grdproducts.ReadOnly = True


        'DataGRid Columns

        Dim grdtextcolumnid As New DataGridViewTextBoxColumn()
        grdtextcolumnid.HeaderText = "Patient Name"
        ' DataPropertyName must match a column name in the bound table. If no source column has
        ' that name, the column stays unbound and its cells stay empty.
        grdtextcolumnid.DataPropertyName = "df_name"
        grdtextcolumnid.Width = 150

        Dim vffktextcolumnSubject As New DataGridViewTextBoxColumn()
        vffktextcolumnSubject.HeaderText = "Voice File"
        vffktextcolumnSubject.DataPropertyName = "df_fileno"
        vffktextcolumnSubject.Width = 150

        Dim vFFKtextcolumnOpen As New DataGridViewTextBoxColumn()
        vFFKtextcolumnOpen.HeaderText = "Open Time"
        vFFKtextcolumnOpen.DataPropertyName = "df_OpenT"
        vFFKtextcolumnOpen.Width = 110
        ' Date columns take the date style as the column default. By the precedence above, odd
        ' rows still get the LemonChiffon back color from the alternating-row style, while the
        ' format comes from this column style because the alternating style sets none.
        vFFKtextcolumnOpen.DefaultCellStyle = dtpcellstyle

        Dim vFFKtextcolumnClose As New DataGridViewTextBoxColumn()
        vFFKtextcolumnClose.HeaderText = "Close Time"
        vFFKtextcolumnClose.DataPropertyName = "df_CloseT"
        vFFKtextcolumnClose.Width = 110
        vFFKtextcolumnClose.DefaultCellStyle = dtpcellstyle

        Dim vFFKtextcolumnReceived As New DataGridViewTextBoxColumn()
        vFFKtextcolumnReceived.HeaderText = "Download Time"
        ' The "Download Time" header is bound to vf_date, not to a df_ field like the two time
        ' columns above it.
        vFFKtextcolumnReceived.DataPropertyName = "vf_date"
        vFFKtextcolumnReceived.Width = 110
        vFFKtextcolumnReceived.DefaultCellStyle = dtpcellstyle

        Dim vffktextcolumnnoLines As New DataGridViewTextBoxColumn()
        vffktextcolumnnoLines.HeaderText = "Lines"
        vffktextcolumnnoLines.DataPropertyName = "df_Lines"
        vffktextcolumnnoLines.Width = 50
        With vffktextcolumnnoLines
            ' The column default alone would lose the alignment to the alternating style's
            ' MiddleLeft on odd rows. The template cell's own Style is carried by each cell made
            ' from it and outranks both, so cells stay centered on every row. Example: on row 1
            ' the order is cell Style (center), then alternating style (left), then column default
            ' (center), so center wins.
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        Dim vffktextcolumnSLines As New DataGridViewTextBoxColumn()
        vffktextcolumnSLines.HeaderText = "SDL"
        ' The "SDL" header shows tmp_stdlines, next to the "Lines" column bound to df_Lines.
        vffktextcolumnSLines.DataPropertyName = "tmp_stdlines"
        vffktextcolumnSLines.Width = 50
        With vffktextcolumnSLines
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        Dim vffktextcolumnPages As New DataGridViewTextBoxColumn()
        vffktextcolumnPages.HeaderText = "Pages"
        vffktextcolumnPages.DataPropertyName = "df_Pagecount"
        vffktextcolumnPages.Width = 50
        With vffktextcolumnPages
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        Dim vffktextcolumnDNC As New DataGridViewTextBoxColumn()
        vffktextcolumnDNC.HeaderText = "DNS"
        vffktextcolumnDNC.DataPropertyName = "df_isDNS"
        ' No alignment is set here, so DNS values follow the grid's left-aligned default.
        vffktextcolumnDNC.Width = 50

        Dim vffktextcolumnFileStatus1 As New DataGridViewTextBoxColumn()
        vffktextcolumnFileStatus1.HeaderText = "Status"
        ' "Status" and "Level" show the FileStatus and FileStatus2 fields, and both are centered
        ' like the count columns.
        vffktextcolumnFileStatus1.DataPropertyName = "FileStatus"
        vffktextcolumnFileStatus1.Width = 80
        With vffktextcolumnFileStatus1
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        Dim vffktextcolumnNOSD As New DataGridViewTextBoxColumn()
        vffktextcolumnNOSD.HeaderText = "NO SD"
        vffktextcolumnNOSD.DataPropertyName = "SDSTATUS"
        vffktextcolumnNOSD.Width = 50
        With vffktextcolumnNOSD
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        Dim vffktextcolumnTempname As New DataGridViewTextBoxColumn()
        vffktextcolumnTempname.HeaderText = "Template"
        vffktextcolumnTempname.DataPropertyName = "tmp_desc"
        vffktextcolumnTempname.Width = 150

        Dim vffktextcolumnFileStatus2 As New DataGridViewTextBoxColumn()
        vffktextcolumnFileStatus2.HeaderText = "Level"
        vffktextcolumnFileStatus2.DataPropertyName = "FileStatus2"
        vffktextcolumnFileStatus2.Width = 50
        With vffktextcolumnFileStatus2
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        Dim vffktextcolumnMTLocation As New DataGridViewTextBoxColumn()
        vffktextcolumnMTLocation.HeaderText = "MT Location"
        vffktextcolumnMTLocation.DataPropertyName = "MTBranch"
        vffktextcolumnMTLocation.Width = 150

        Dim vffktextcolumnQALocation As New DataGridViewTextBoxColumn()
        vffktextcolumnQALocation.HeaderText = "QA Location"
        vffktextcolumnQALocation.DataPropertyName = "QABranch"
        vffktextcolumnQALocation.Width = 150

        Dim vffktextcolumnPhysician As New DataGridViewTextBoxColumn()
        vffktextcolumnPhysician.HeaderText = "Physician"
        vffktextcolumnPhysician.DataPropertyName = "PhyName"
        vffktextcolumnPhysician.Width = 80

        Dim vffktextcolumnCustomer As New DataGridViewTextBoxColumn()
        vffktextcolumnCustomer.HeaderText = "Client"
        vffktextcolumnCustomer.DataPropertyName = "hs_name"
        vffktextcolumnCustomer.Width = 200

        Dim vffktextcolumnPhyCode As New DataGridViewTextBoxColumn()
        vffktextcolumnPhyCode.HeaderText = "Code"
        vffktextcolumnPhyCode.DataPropertyName = "Phy_Code"
        vffktextcolumnPhyCode.Width = 50
        With vffktextcolumnPhyCode
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        Dim vFFKtextcolumnMT As New DataGridViewTextBoxColumn()
        vFFKtextcolumnMT.HeaderText = "MT Name"
        vFFKtextcolumnMT.DataPropertyName = "UsernameMT"
        vFFKtextcolumnMT.Width = 80

        Dim vFFKtextcolumnQA As New DataGridViewTextBoxColumn()
        vFFKtextcolumnQA.HeaderText = "QA Name"
        vFFKtextcolumnQA.DataPropertyName = "UsernameQA"
        vFFKtextcolumnQA.Width = 80

        Dim vFFKtextcolumnQA2 As New DataGridViewTextBoxColumn()
        vFFKtextcolumnQA2.HeaderText = "QA2 Name"
        vFFKtextcolumnQA2.DataPropertyName = "UsernameQA2"
        vFFKtextcolumnQA2.Width = 80

        Dim vFFKtextcolumnQA3 As New DataGridViewTextBoxColumn()
        vFFKtextcolumnQA3.HeaderText = "QA3 Name"
        vFFKtextcolumnQA3.DataPropertyName = "UsernameQA3"
        vFFKtextcolumnQA3.Width = 80

        Dim vFFKtextcolumnaudit As New DataGridViewTextBoxColumn()
        vFFKtextcolumnaudit.HeaderText = "Audit Name"
        vFFKtextcolumnaudit.DataPropertyName = "UsernameAudit"
        vFFKtextcolumnaudit.Width = 80

        Dim vffktextcolumnFileID As New DataGridViewTextBoxColumn()
        vffktextcolumnFileID.HeaderText = "df_id"
        vffktextcolumnFileID.DataPropertyName = "df_id"
        ' Width is set to the column's MinimumWidth, 5 pixels by default. The id value stays in
        ' each row's cells while the column takes almost no screen space. The user can still widen
        ' it, because column resizing is on.
        vffktextcolumnFileID.Width = vffktextcolumnFileID.MinimumWidth

        Dim vffktextcolumnphyid As New DataGridViewTextBoxColumn()
        vffktextcolumnphyid.HeaderText = "phy_id"
        vffktextcolumnphyid.DataPropertyName = "phy_id"
        vffktextcolumnphyid.Width = vffktextcolumnphyid.MinimumWidth

        Dim vffktextcolumnhsid As New DataGridViewTextBoxColumn()
        vffktextcolumnhsid.HeaderText = "hs_id"
        vffktextcolumnhsid.DataPropertyName = "hs_id"
        vffktextcolumnhsid.Width = vffktextcolumnhsid.MinimumWidth

        Dim vffktextcolumnmtuserid As New DataGridViewTextBoxColumn()
        vffktextcolumnmtuserid.HeaderText = "mtuser_id"
        vffktextcolumnmtuserid.DataPropertyName = "mtuser_id"
        vffktextcolumnmtuserid.Width = vffktextcolumnmtuserid.MinimumWidth

        Dim vffktextcolumnallotmt As New DataGridViewTextBoxColumn()
        vffktextcolumnallotmt.HeaderText = "df_allotid"
        vffktextcolumnallotmt.DataPropertyName = "df_allotid"
        vffktextcolumnallotmt.Width = vffktextcolumnallotmt.MinimumWidth

        Dim vffktextcolumnallotqa As New DataGridViewTextBoxColumn()
        vffktextcolumnallotqa.HeaderText = "df_allotQA"
        vffktextcolumnallotqa.DataPropertyName = "df_allotQA"
        vffktextcolumnallotqa.Width = vffktextcolumnallotqa.MinimumWidth

        Dim vffktextcolumnallotqa2 As New DataGridViewTextBoxColumn()
        vffktextcolumnallotqa2.HeaderText = "df_allotQA2"
        vffktextcolumnallotqa2.DataPropertyName = "df_allotQA2"
        vffktextcolumnallotqa2.Width = vffktextcolumnallotqa2.MinimumWidth

        Dim vffktextcolumnallotqa3 As New DataGridViewTextBoxColumn()
        vffktextcolumnallotqa3.HeaderText = "df_allotQA3"
        vffktextcolumnallotqa3.DataPropertyName = "df_allotQA3"
        vffktextcolumnallotqa3.Width = vffktextcolumnallotqa3.MinimumWidth

        Dim vFFKtextcolumnbranchid As New DataGridViewTextBoxColumn()
        vFFKtextcolumnbranchid.HeaderText = "br_id"
        vFFKtextcolumnbranchid.DataPropertyName = "br_id"
        vFFKtextcolumnbranchid.Width = vFFKtextcolumnbranchid.MinimumWidth

        With grdproducts
            ' Clearing first removes any columns already on the grid, including ones added earlier
            ' by this function or in the designer. Without it, a second call would add a second
            ' full set of columns.
            .Columns.Clear()
            ' The order of this array sets the left-to-right display order, not the order of the
            ' declarations above. The file id comes first at its minimum width. The visible
            ' columns follow, and the eight id columns for physician, client, MT user, allotment
            ' and branch come last.
            .Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {
                              vffktextcolumnFileID,
                              vffktextcolumnSubject,
                              grdtextcolumnid,
                              vffktextcolumnPhyCode,
                              vFFKtextcolumnOpen,
                              vFFKtextcolumnClose,
                              vffktextcolumnnoLines,
                              vffktextcolumnPages,
                              vffktextcolumnSLines,
                              vffktextcolumnNOSD,
                              vffktextcolumnTempname,
                              vffktextcolumnFileStatus1,
                              vffktextcolumnFileStatus2,
                              vFFKtextcolumnReceived,
                              vffktextcolumnDNC,
                              vFFKtextcolumnMT,
                              vFFKtextcolumnQA,
                              vFFKtextcolumnQA2,
                              vFFKtextcolumnQA3,
                              vFFKtextcolumnaudit,
                              vffktextcolumnMTLocation,
                              vffktextcolumnQALocation,
                              vffktextcolumnPhysician,
                              vffktextcolumnCustomer,
                              vffktextcolumnphyid,
                              vffktextcolumnhsid,
                              vffktextcolumnmtuserid,
                              vffktextcolumnallotmt,
                              vffktextcolumnallotqa,
                              vffktextcolumnallotqa2,
                              vffktextcolumnallotqa3,
                              vFFKtextcolumnbranchid
                                  })
        End With
    End Function

    ''' <summary>
    ''' Sets up the customer list grid: single-row, read-only selection and eleven text columns
    ''' bound to ct-prefixed fields and strCustType. Each column's Name is set equal to its
    ''' DataPropertyName, so a column can be looked up by field name, for example Columns("ctCODE").
    ''' </summary>
    Public Function SetGridStyleCustList(ByVal grdproducts As DataGridView, ByVal dsproducts As DataSet, ByVal SortMode As String) As Boolean
        Dim fntHead As New Font("Tahoma", 8, FontStyle.Bold)
        Dim fntCell As New Font("Tahoma", 8, FontStyle.Regular)
        ' The same palette and styles as the work-file grid are rebuilt here as local objects for
        ' this grid.
        Dim grdCellStyle As New DataGridViewCellStyle
        Dim grdCellStyleAR As New DataGridViewCellStyle
        Dim grdHeaderCellStyle As New DataGridViewCellStyle
        Dim dtpcellstyle As New DataGridViewCellStyle
        Dim grdEditCellStyle As New DataGridViewCellStyle
        Dim grdRequiredCellStyle As New DataGridViewCellStyle
        Dim grdHL As Color = Color.Silver
        Dim grdHF As Color = Color.DarkBlue
        Dim grdBL As Color = Color.White
        Dim grdBF As Color = Color.Black
        Dim grdRE As Color = Color.LemonChiffon

        dtpcellstyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dtpcellstyle.BackColor = grdBL
        dtpcellstyle.ForeColor = grdBF
        dtpcellstyle.SelectionBackColor = grdHL
        dtpcellstyle.SelectionForeColor = grdHF
        dtpcellstyle.Font = fntCell
        ' Same date format and "-NA-" null text as the work-file grid. Here the style goes onto
        ' the Last Update column's template cell and not its column default.
        dtpcellstyle.Format = "dd-MMM-yyyy HH:mm"
        dtpcellstyle.NullValue = "-NA-"


        ' Header style matches the work-file grid.
        grdHeaderCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdHeaderCellStyle.BackColor = Color.BlueViolet
        grdHeaderCellStyle.ForeColor = Color.White
        grdHeaderCellStyle.Font = fntHead


        ' The same base and alternating-row styles give this grid the white and LemonChiffon row
        ' banding.
        grdCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdCellStyle.BackColor = grdBL
        grdCellStyle.ForeColor = grdBF
        grdCellStyle.SelectionBackColor = grdHL
        grdCellStyle.SelectionForeColor = grdHF
        grdCellStyle.Font = fntCell
        grdCellStyle.NullValue = "--"

        grdCellStyleAR.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdCellStyleAR.BackColor = grdRE
        grdCellStyleAR.ForeColor = grdBF
        grdCellStyleAR.SelectionBackColor = grdHL
        grdCellStyleAR.SelectionForeColor = grdHF
        grdCellStyleAR.Font = fntCell
        grdCellStyleAR.NullValue = "--"


        grdRequiredCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdRequiredCellStyle.BackColor = Color.LightGoldenrodYellow
        grdRequiredCellStyle.ForeColor = Color.DarkRed
        grdRequiredCellStyle.SelectionBackColor = grdRequiredCellStyle.BackColor
        grdRequiredCellStyle.SelectionForeColor = grdRequiredCellStyle.ForeColor
        grdRequiredCellStyle.Font = fntHead
        grdRequiredCellStyle.NullValue = "-NA-"


        '...Basic Visual Properties
        grdproducts.BackgroundColor = Color.White
        grdproducts.BorderStyle = BorderStyle.Fixed3D
        grdproducts.Font = fntCell
        grdproducts.ColumnHeadersVisible = True
        ' Columns are kept in the order given below, because the user cannot drag them.
        grdproducts.AllowUserToOrderColumns = False
        grdproducts.AllowUserToResizeColumns = True
        ' Turning off user-added rows keeps the grid to the bound rows only, with no blank entry
        ' row at the bottom.
        grdproducts.AllowUserToAddRows = False

        '...Cell Properties
        grdproducts.DefaultCellStyle = grdCellStyle
        grdproducts.AlternatingRowsDefaultCellStyle = grdCellStyleAR
        grdproducts.RowHeadersVisible = False
        ' As in the work-file grid, only the columns built below appear when the data source is
        ' bound.
        grdproducts.AutoGenerateColumns = False
        grdproducts.GridColor = Color.LightGray

        '...Header appearance
        grdproducts.ColumnHeadersDefaultCellStyle = grdHeaderCellStyle

        '...Edit Properties
        grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically
        grdproducts.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' Only one row can be selected at a time, so the grid's selected rows hold at most one
        ' customer.
        grdproducts.MultiSelect = False
        grdproducts.ReadOnly = True


        'DataGRid Columns

        Dim grdtextcolumnid As New DataGridViewTextBoxColumn()
        grdtextcolumnid.HeaderText = "Code"
        grdtextcolumnid.DataPropertyName = "ctCODE"
        ' Name equals the bound field name, so code can read a cell by field, for example
        ' row.Cells("ctCODE").
        grdtextcolumnid.Name = grdtextcolumnid.DataPropertyName
        grdtextcolumnid.Width = 80

        Dim vffktextcolumnSubject As New DataGridViewTextBoxColumn()
        vffktextcolumnSubject.HeaderText = "Name"
        vffktextcolumnSubject.DataPropertyName = "ctNAME"
        vffktextcolumnSubject.Name = vffktextcolumnSubject.DataPropertyName
        vffktextcolumnSubject.Name = vffktextcolumnSubject.DataPropertyName
        ' Name is assigned the same value twice; the last assignment is the one in effect.
        vffktextcolumnSubject.Width = 100

        Dim vFFKtextcolumnLastupdate As New DataGridViewTextBoxColumn()
        vFFKtextcolumnLastupdate.HeaderText = "Last Update"
        vFFKtextcolumnLastupdate.DataPropertyName = "ctLastUpdate"
        vFFKtextcolumnLastupdate.Name = vFFKtextcolumnLastupdate.DataPropertyName
        vFFKtextcolumnLastupdate.Width = 100
        ' Putting the date style on the template cell means every cell in this column carries that
        ' style, which outranks the alternating-row style. Last Update cells therefore keep a
        ' white background on odd rows, unlike the date columns of the work-file grid.
        vFFKtextcolumnLastupdate.CellTemplate.Style = dtpcellstyle

        Dim grdtextcolumnRowID As New DataGridViewTextBoxColumn()
        grdtextcolumnRowID.HeaderText = "ID"
        grdtextcolumnRowID.DataPropertyName = "ctid"
        grdtextcolumnRowID.Name = grdtextcolumnRowID.DataPropertyName
        ' The row id column is shrunk to its minimum width. ctid stays readable through the column
        ' named "ctid" while taking little screen space.
        grdtextcolumnRowID.Width = grdtextcolumnRowID.MinimumWidth

        Dim vFFKtextcolumnAddress1 As New DataGridViewTextBoxColumn()
        vFFKtextcolumnAddress1.HeaderText = "Address1"
        vFFKtextcolumnAddress1.DataPropertyName = "ctAddress1"
        vFFKtextcolumnAddress1.Name = vFFKtextcolumnAddress1.DataPropertyName
        vFFKtextcolumnAddress1.Width = 100

        Dim vFFKtextcolumnAddress2 As New DataGridViewTextBoxColumn()
        vFFKtextcolumnAddress2.HeaderText = "Address2"
        vFFKtextcolumnAddress2.DataPropertyName = "ctAddress2"
        vFFKtextcolumnAddress2.Name = vFFKtextcolumnAddress2.DataPropertyName
        vFFKtextcolumnAddress2.Width = 100

        Dim vFFKtextcolumnAddress3 As New DataGridViewTextBoxColumn()
        vFFKtextcolumnAddress3.HeaderText = "Address3"
        vFFKtextcolumnAddress3.DataPropertyName = "ctAddress3"
        vFFKtextcolumnAddress3.Name = vFFKtextcolumnAddress3.DataPropertyName
        vFFKtextcolumnAddress3.Width = 100

        Dim vFFKtextcolumnemail As New DataGridViewTextBoxColumn()
        vFFKtextcolumnemail.HeaderText = "eMailID"
        vFFKtextcolumnemail.DataPropertyName = "ctemailid"
        vFFKtextcolumnemail.Name = vFFKtextcolumnemail.DataPropertyName
        vFFKtextcolumnemail.Width = 100

        Dim vFFKtextcolumnphone As New DataGridViewTextBoxColumn()
        vFFKtextcolumnphone.HeaderText = "phone"
        vFFKtextcolumnphone.DataPropertyName = "ctPhone"
        vFFKtextcolumnphone.Name = vFFKtextcolumnphone.DataPropertyName
        vFFKtextcolumnphone.Width = 100

        Dim vFFKtextcolumncontactname As New DataGridViewTextBoxColumn()
        vFFKtextcolumncontactname.HeaderText = "Contact Name"
        vFFKtextcolumncontactname.DataPropertyName = "ctContactName"
        vFFKtextcolumncontactname.Name = vFFKtextcolumncontactname.DataPropertyName
        vFFKtextcolumncontactname.Width = 100

        Dim vFFKtextcolumncusttype As New DataGridViewTextBoxColumn()
        vFFKtextcolumncusttype.HeaderText = "Customer Type"
        ' Customer Type is bound to strCustType, the one field in this grid without the ct prefix.
        vFFKtextcolumncusttype.DataPropertyName = "strCustType"
        vFFKtextcolumncusttype.Name = vFFKtextcolumncusttype.DataPropertyName
        vFFKtextcolumncusttype.Width = 100



        With grdproducts
            .Columns.Clear()
            ' Display order: hidden id, then code and name, then type and contact details, then
            ' the three address lines, then Last Update at the far right.
            .Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {
                              grdtextcolumnRowID,
                              grdtextcolumnid,
                              vffktextcolumnSubject,
                              vFFKtextcolumncusttype,
                              vFFKtextcolumncontactname,
                              vFFKtextcolumnemail,
                              vFFKtextcolumnphone,
                              vFFKtextcolumnAddress1,
                              vFFKtextcolumnAddress2,
                              vFFKtextcolumnAddress3,
                              vFFKtextcolumnLastupdate
                              })
        End With
    End Function

    ''' <summary>
    ''' Sets up the code list grid the same way as the customer list: single-row, read-only
    ''' selection and six text columns bound to cl-prefixed fields, each named after its field. Code
    ''' Name and Code Desc are the widest columns at 300 pixels each.
    ''' </summary>
    Public Function SetGridStyleCodeList(ByVal grdproducts As DataGridView, ByVal dsproducts As DataSet, ByVal SortMode As String) As Boolean
        Dim fntHead As New Font("Tahoma", 8, FontStyle.Bold)
        Dim fntCell As New Font("Tahoma", 8, FontStyle.Regular)
        ' The fonts, palette and styles are built again for this grid exactly as in the two
        ' functions above.
        Dim grdCellStyle As New DataGridViewCellStyle
        Dim grdCellStyleAR As New DataGridViewCellStyle
        Dim grdHeaderCellStyle As New DataGridViewCellStyle
        Dim dtpcellstyle As New DataGridViewCellStyle
        Dim grdEditCellStyle As New DataGridViewCellStyle
        Dim grdRequiredCellStyle As New DataGridViewCellStyle
        Dim grdHL As Color = Color.Silver
        Dim grdHF As Color = Color.DarkBlue
        Dim grdBL As Color = Color.White
        Dim grdBF As Color = Color.Black
        Dim grdRE As Color = Color.LemonChiffon

        dtpcellstyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dtpcellstyle.BackColor = grdBL
        dtpcellstyle.ForeColor = grdBF
        dtpcellstyle.SelectionBackColor = grdHL
        dtpcellstyle.SelectionForeColor = grdHF
        dtpcellstyle.Font = fntCell
        ' The date format and "-NA-" null text match the other two grids.
        dtpcellstyle.Format = "dd-MMM-yyyy HH:mm"
        dtpcellstyle.NullValue = "-NA-"

        grdHeaderCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdHeaderCellStyle.BackColor = Color.BlueViolet
        grdHeaderCellStyle.ForeColor = Color.White
        grdHeaderCellStyle.Font = fntHead
        ' Base cell style: left aligned, black on white, silver selection with dark blue text and
        ' "--" for nulls. The alternating style below changes only the back color.
        grdCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdCellStyle.BackColor = grdBL
        grdCellStyle.ForeColor = grdBF
        grdCellStyle.SelectionBackColor = grdHL
        grdCellStyle.SelectionForeColor = grdHF
        grdCellStyle.Font = fntCell
        grdCellStyle.NullValue = "--"

        grdCellStyleAR.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdCellStyleAR.BackColor = grdRE
        grdCellStyleAR.ForeColor = grdBF
        grdCellStyleAR.SelectionBackColor = grdHL
        grdCellStyleAR.SelectionForeColor = grdHF
        grdCellStyleAR.Font = fntCell
        grdCellStyleAR.NullValue = "--"

        grdRequiredCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grdRequiredCellStyle.BackColor = Color.LightGoldenrodYellow
        grdRequiredCellStyle.ForeColor = Color.DarkRed
        grdRequiredCellStyle.SelectionBackColor = grdRequiredCellStyle.BackColor
        grdRequiredCellStyle.SelectionForeColor = grdRequiredCellStyle.ForeColor
        grdRequiredCellStyle.Font = fntHead
        grdRequiredCellStyle.NullValue = "-NA-"

        'Basic Visual Properties
        grdproducts.BackgroundColor = Color.White
        grdproducts.BorderStyle = BorderStyle.Fixed3D
        grdproducts.Font = fntCell
        grdproducts.ColumnHeadersVisible = True
        ' Column order is fixed and columns can be resized, as in the customer list.
        grdproducts.AllowUserToOrderColumns = False
        grdproducts.AllowUserToResizeColumns = True
        grdproducts.AllowUserToAddRows = False
        'Cell Properties
        grdproducts.DefaultCellStyle = grdCellStyle
        grdproducts.AlternatingRowsDefaultCellStyle = grdCellStyleAR
        grdproducts.RowHeadersVisible = False
        ' Only the six columns added below are shown once the code data is bound.
        grdproducts.AutoGenerateColumns = False
        grdproducts.GridColor = Color.LightGray
        'Header appearance
        grdproducts.ColumnHeadersDefaultCellStyle = grdHeaderCellStyle
        'Edit Properties
        grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically
        grdproducts.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' One row at a time can be selected.
        grdproducts.MultiSelect = False
        grdproducts.ReadOnly = True

        'DataGRid Columns

        Dim grdtextcolumnid As New DataGridViewTextBoxColumn()
        grdtextcolumnid.HeaderText = "Code"
        grdtextcolumnid.DataPropertyName = "clCODE"
        ' With names set, a column can be found as Columns("clCODE") or by the other cl field
        ' names below.
        grdtextcolumnid.Name = grdtextcolumnid.DataPropertyName
        grdtextcolumnid.Width = 80

        Dim vffktextcolumnSubject As New DataGridViewTextBoxColumn()
        vffktextcolumnSubject.HeaderText = "Code Name"
        vffktextcolumnSubject.DataPropertyName = "clCodeName"
        vffktextcolumnSubject.Name = vffktextcolumnSubject.DataPropertyName
        vffktextcolumnSubject.Name = vffktextcolumnSubject.DataPropertyName
        ' Code Name and Code Desc are each 300 pixels wide, while the other columns are 80 or 100.
        vffktextcolumnSubject.Width = 300

        Dim vFFKtextcolumnLastupdate As New DataGridViewTextBoxColumn()
        vFFKtextcolumnLastupdate.HeaderText = "Last Update"
        vFFKtextcolumnLastupdate.DataPropertyName = "clLastUpdate"
        vFFKtextcolumnLastupdate.Name = vFFKtextcolumnLastupdate.DataPropertyName
        vFFKtextcolumnLastupdate.Width = 100
        ' Like the customer list, the date style sits on the template cell, so Last Update cells
        ' keep the white back color and centered header style does not affect them.
        vFFKtextcolumnLastupdate.CellTemplate.Style = dtpcellstyle

        Dim grdtextcolumnRowID As New DataGridViewTextBoxColumn()
        grdtextcolumnRowID.HeaderText = "ID"
        grdtextcolumnRowID.DataPropertyName = "clid"
        grdtextcolumnRowID.Name = grdtextcolumnRowID.DataPropertyName
        ' The id column is kept at minimum width, so the clid value is present in each row but
        ' barely visible.
        grdtextcolumnRowID.Width = grdtextcolumnRowID.MinimumWidth

        Dim vFFKtextcolumnemail As New DataGridViewTextBoxColumn()
        vFFKtextcolumnemail.HeaderText = "Code Type"
        ' The variable names here do not match the bound fields. HeaderText and DataPropertyName
        ' show what the column holds: this one is Code Type bound to clCodeType, and the next is
        ' Code Desc bound to clCodedesc.
        vFFKtextcolumnemail.DataPropertyName = "clCodeType"
        vFFKtextcolumnemail.Name = vFFKtextcolumnemail.DataPropertyName
        vFFKtextcolumnemail.Width = 100

        Dim vFFKtextcolumnphone As New DataGridViewTextBoxColumn()
        vFFKtextcolumnphone.HeaderText = "Code Desc"
        vFFKtextcolumnphone.DataPropertyName = "clCodedesc"
        vFFKtextcolumnphone.Name = vFFKtextcolumnphone.DataPropertyName
        vFFKtextcolumnphone.Width = 300

        With grdproducts
            .Columns.Clear()
            ' Display order: hidden id, code, code name, description, code type, then Last Update
            ' at the far right. The description column is placed before the type column, the
            ' reverse of their declaration order.
            .Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {grdtextcolumnRowID,
                              grdtextcolumnid,
                              vffktextcolumnSubject,
                              vFFKtextcolumnphone,
                              vFFKtextcolumnemail,
                              vFFKtextcolumnLastupdate
                              })
        End With
    End Function

End Module
End Namespace
