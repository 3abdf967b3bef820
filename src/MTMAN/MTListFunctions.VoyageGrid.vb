' Configures a WinForms DataGridView to show a read-only list of voyage records, one row per
' record, with a fixed set of 41 bound text columns. The method first builds shared fonts and cell
' styles, then applies grid-wide settings, then creates each column with a header, a bound field
' name and a width. Last, it clears the grid's columns and adds them in display order. Rows appear
' only once a caller binds a data source whose fields match the DataPropertyName values set here.
Namespace MTMAN
Partial Module MTListFunctions
#Region "Voyage Listing"
    ''' <summary>
    ''' This function sets the columns and styles of the voyage list on a datagridview.
    ''' </summary>
    ''' <param name="grdproducts">The datagridview to be made to display the voyage list.</param>
    Public Function SetGridStyleVoyageList(ByVal grdproducts As DataGridView, _
                                      ByVal dsproducts As DataSet) As Boolean
        ' Both fonts are created on every call and shared by every style below, so all text in the
        ' grid is Tahoma 8, with bold used only for headers and the highlight style.
        Dim normalFont As New Font("Tahoma", 8, FontStyle.Regular)
        Dim headerFont As New Font("Tahoma", 8, FontStyle.Bold)
        Dim colNormalStyle As New DataGridViewCellStyle
        Dim colSSNOStyle As New DataGridViewCellStyle
        Dim colHeaderStyle As New DataGridViewCellStyle
        Dim colDateTimeCellStyle As New DataGridViewCellStyle
        Dim colDateCellStyle As New DataGridViewCellStyle
        Dim colBlankStyle As New DataGridViewCellStyle
        Dim colHighLightStyle As New DataGridViewCellStyle
        ' Selected rows use silver on dark blue in every style that sets selection colours, so a
        ' selection looks the same in every column.
        Dim HighLightedBackColor As System.Drawing.Color = Color.Silver
        Dim HighLightedForeColor As System.Drawing.Color = Color.DarkBlue
        Dim NormalBackColor As System.Drawing.Color = Color.White
        Dim NormalForeColor As System.Drawing.Color = Color.Black
        Dim VesselCOLOR As System.Drawing.Color = Color.LemonChiffon

        ' Used by the IGM date, expected arrival and IGM sent and acknowledgement columns. The
        ' format string applies only when the bound value is a DateTime, giving day-month-year
        ' with 24-hour time. A string value is shown as it is, and a null or DBNull value is shown
        ' as "--".
        With colDateTimeCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = NormalBackColor
            .ForeColor = NormalForeColor
            .SelectionBackColor = HighLightedBackColor
            .SelectionForeColor = HighLightedForeColor
            .Font = normalFont
            .Format = "dd-MM-yyyy HH:mm"
            .NullValue = "--"
        End With
        ' Used only by the Job Date column, which shows day/month/year with no time part.
        With colDateCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = NormalBackColor
            .ForeColor = NormalForeColor
            .SelectionBackColor = HighLightedBackColor
            .SelectionForeColor = HighLightedForeColor
            .Font = normalFont
            .Format = "dd/MM/yyyy"
            .NullValue = "--"
        End With
        With colHeaderStyle
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = Color.BlueViolet
            .ForeColor = Color.White
            .Font = headerFont
        End With
        ' Becomes the grid-wide default for every cell. Its NullValue makes every empty bound
        ' field show "--" instead of a blank cell.
        With colNormalStyle
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = NormalBackColor
            .ForeColor = NormalForeColor
            .SelectionBackColor = HighLightedBackColor
            .SelectionForeColor = HighLightedForeColor
            .Font = normalFont
            .NullValue = "--"
        End With
        ' Assigned below as the alternating-row style, so every second row gets a lemon chiffon
        ' background while the other rows stay white.
        With colSSNOStyle
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = VesselCOLOR
            .ForeColor = NormalForeColor
            .SelectionBackColor = HighLightedBackColor
            .SelectionForeColor = HighLightedForeColor
            .Font = normalFont
            .NullValue = "--"
        End With
        ' Its selection colours are copied from its own back and fore colours, so a cell with this
        ' style would look the same whether or not it is selected.
        With colHighLightStyle
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = Color.LightGoldenrodYellow
            .ForeColor = Color.DarkRed
            .SelectionBackColor = .BackColor
            .SelectionForeColor = .ForeColor
            .Font = headerFont
            .NullValue = "--"
        End With
        ' The grid is read-only in two ways: EditProgrammatically blocks user-started edits, and
        ' ReadOnly blocks editing outright. With FullRowSelect and MultiSelect off, exactly one
        ' whole row can be selected at a time, which gives callers a single current record.
        With grdproducts
            .BackgroundColor = Color.White
            .BorderStyle = BorderStyle.Fixed3D
            .Font = normalFont
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = True
            .AllowUserToAddRows = False
            .DefaultCellStyle = colNormalStyle
            ' The alternating style replaces the default's colours only on odd-indexed rows. A
            ' column whose cells carry their own style, such as the date columns below, keeps that
            ' style's white background on those rows as well.
            .AlternatingRowsDefaultCellStyle = colSSNOStyle
            .RowHeadersVisible = False
            ' With auto-generation off, only the columns added at the end are shown. Fields in the
            ' bound data that have no matching DataPropertyName are ignored rather than added as
            ' extra columns.
            .AutoGenerateColumns = False
            .GridColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle = colHeaderStyle
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .ReadOnly = True
        End With

        'Add Columns
        Dim col1, col2, col3, col4, col5, col6, col7, col8, col9 As DataGridViewTextBoxColumn
        Dim col10, col11, col12, col13, col14, col15, col16 As DataGridViewTextBoxColumn
        Dim col17, col18, col19, col20, col21, col22, col23 As DataGridViewTextBoxColumn
        Dim col24, col25, col26, col27, col28, col29, col30 As DataGridViewTextBoxColumn
        Dim col31, col32, col33, col34, col35, col36, col37 As DataGridViewTextBoxColumn
        Dim col38, col39, col40, col41 As DataGridViewTextBoxColumn

        'ID Column
        col1 = New DataGridViewTextBoxColumn
        ' The bound field name differs in case from its header. The Name copied from it is the key
        ' other code would use to find this column.
        With col1
            .HeaderText = "ID"
            .DataPropertyName = "igmID"
            ' The minimum width does not set Visible to False. The column stays in the grid, and its
            ' value can still be read by Name.
            .Width = .MinimumWidth
            .Name = .DataPropertyName
        End With
        'Agent Port ID
        col2 = New DataGridViewTextBoxColumn
        ' Shrunk to its minimum width like the ID column, and added last in the grid's column
        ' order.
        With col2
            .HeaderText = "AgentPortID"
            .DataPropertyName = "AgentPortID"
            .Name = .DataPropertyName
            .Width = .MinimumWidth
        End With
        'Agent Port Name
        col3 = New DataGridViewTextBoxColumn
        ' Width 150 is only a starting value. DisplayedCells auto-sizing refits the column to the
        ' header and visible cell contents whenever those change.
        With col3
            .HeaderText = "Agent Port"
            .DataPropertyName = "ShortAgentPortName"
            .Name = .DataPropertyName
            .Width = 150
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        End With
        ' Shrunk neither to minimum width nor hidden, but placed near the end of the column order,
        ' after TerminalOCode.
        col4 = New DataGridViewTextBoxColumn
        With col4
            .HeaderText = "IceGate ID"
            .DataPropertyName = "IcegateID"
            .Name = .DataPropertyName
            .Width = 100
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        End With
        ' Column variables are numbered by creation, not by position. The grid order comes only
        ' from the AddRange call at the end.
        col13 = New DataGridViewTextBoxColumn
        With col13
            .HeaderText = "Job No"
            .DataPropertyName = "JobNo"
            .Name = .DataPropertyName
            .Width = 60
        End With
        col14 = New DataGridViewTextBoxColumn
        With col14
            .HeaderText = "Job Date"
            .DataPropertyName = "JobDate"
            .Name = .DataPropertyName
            .Width = 100
            ' Setting the template's style gives each cell created for this column its own style.
            ' That style sits above the row and alternating-row defaults, so the Job Date format
            ' and NullValue apply in this column.
            .CellTemplate.Style = colDateCellStyle
        End With
        col6 = New DataGridViewTextBoxColumn
        With col6
            .HeaderText = "IGM No"
            .DataPropertyName = "IGMNo"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col7 = New DataGridViewTextBoxColumn
        With col7
            .HeaderText = "IGM Date"
            .DataPropertyName = "IGMDate"
            .Name = .DataPropertyName
            .Width = 100
            ' Shares the date-time style, so IGM Date shows a time of day, unlike the date-only
            ' Job Date column.
            .CellTemplate.Style = colDateTimeCellStyle
        End With
        col30 = New DataGridViewTextBoxColumn
        With col30
            .HeaderText = "Customs Code"
            .DataPropertyName = "custCode"
            .Name = .DataPropertyName
            .Width = 80
        End With
        col22 = New DataGridViewTextBoxColumn
        With col22
            .HeaderText = "IMO Code"
            .DataPropertyName = "IMOVesselCode"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col12 = New DataGridViewTextBoxColumn
        With col12
            .HeaderText = "Call Sign"
            .DataPropertyName = "VesselCode"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col27 = New DataGridViewTextBoxColumn
        With col27
            .HeaderText = "Vessel FLAG"
            .DataPropertyName = "VesselFlag"
            .Name = .DataPropertyName
            .Width = 100
        End With
        ' Like the agent port and cargo description columns, this column auto-sizes to its visible
        ' content, so long vessel names are not cut off at 100 pixels.
        col5 = New DataGridViewTextBoxColumn
        With col5
            .HeaderText = "Vessel Name"
            .DataPropertyName = "VesselName"
            .Name = .DataPropertyName
            .Width = 100
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        End With
        col16 = New DataGridViewTextBoxColumn
        With col16
            .HeaderText = "Voyage No"
            .DataPropertyName = "VoyageNo"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col15 = New DataGridViewTextBoxColumn
        With col15
            .HeaderText = "Ship Line Code"
            .DataPropertyName = "ShipLineCode"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col9 = New DataGridViewTextBoxColumn
        With col9
            .HeaderText = "ShipAgentCode"
            .DataPropertyName = "ShipAgentCode"
            .Name = .DataPropertyName
            .Width = 100
        End With
        'Port call Info (i.e. place where this vessel is arriving (getting berthed))
        col11 = New DataGridViewTextBoxColumn
        With col11
            .HeaderText = "Port Of Arrival"
            .DataPropertyName = "PortOfArrival"
            .Name = .DataPropertyName
            .Width = 100
        End With
        'Origin Port call Info (i.e. place where this vessel is originating)
        col10 = New DataGridViewTextBoxColumn
        With col10
            .HeaderText = "Port Of Origin"
            .DataPropertyName = "PortOfOrigin"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col28 = New DataGridViewTextBoxColumn
        With col28
            .HeaderText = "Master Name"
            .DataPropertyName = "MasterName"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col29 = New DataGridViewTextBoxColumn
        With col29
            .HeaderText = "Master Nationality"
            .DataPropertyName = "VesselMasterNationality"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col8 = New DataGridViewTextBoxColumn
        With col8
            .HeaderText = "LastPortCalled"
            .DataPropertyName = "LastPortCalled"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col17 = New DataGridViewTextBoxColumn
        With col17
            .HeaderText = "PortCalled SNo 12"
            .DataPropertyName = "PortCalledSNo12"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col18 = New DataGridViewTextBoxColumn
        With col18
            .HeaderText = "PortCalled SNo 13"
            .DataPropertyName = "PortCalledSNo13"
            .Name = .DataPropertyName
            .Width = 100
        End With
        ' This column and the igm_Ready and VesselType columns below are reduced to their minimum
        ' width. They stay bound and named, so their values stay readable by Name.
        col19 = New DataGridViewTextBoxColumn
        With col19
            .HeaderText = "MultiVoyage"
            .DataPropertyName = "intMultiVoyage"
            .Width = .MinimumWidth
            .Name = .DataPropertyName
        End With
        col20 = New DataGridViewTextBoxColumn
        With col20
            .HeaderText = "igm_Ready"
            .DataPropertyName = "intigm_Ready"
            .Width = .MinimumWidth
            .Name = .DataPropertyName
        End With
        col21 = New DataGridViewTextBoxColumn
        With col21
            .HeaderText = "VesselType"
            .DataPropertyName = "VesselType"
            .Name = .DataPropertyName
            .Width = .MinimumWidth
        End With
        ' This column has the same header text as the narrow column above but is bound to a
        ' different field, strVesselType, at a normal width.
        col23 = New DataGridViewTextBoxColumn
        With col23
            .HeaderText = "VesselType"
            .DataPropertyName = "strVesselType"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col24 = New DataGridViewTextBoxColumn
        With col24
            .HeaderText = "Total Lines"
            .DataPropertyName = "TotalNoLines"
            .Name = .DataPropertyName
            .Width = 60
        End With
        col25 = New DataGridViewTextBoxColumn
        With col25
            .HeaderText = "Cargo Desc"
            .DataPropertyName = "CargoDesc"
            .Name = .DataPropertyName
            .Width = 100
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        End With
        col26 = New DataGridViewTextBoxColumn
        With col26
            .HeaderText = "Expected ArrDate Time"
            .DataPropertyName = "ExpArrDate"
            .Name = .DataPropertyName
            ' The inner With refers to the same col26 object as the outer one, so it applies the
            ' date-time style and width to this column exactly as a flat block would.
            With col26
                .CellTemplate.Style = colDateTimeCellStyle
                .Width = 100
            End With
        End With

        col31 = New DataGridViewTextBoxColumn
        With col31
            .HeaderText = "LightHouse Dues"
            .DataPropertyName = "LightHouseDues"
            .Name = .DataPropertyName
            .Width = 90
        End With
        col32 = New DataGridViewTextBoxColumn
        With col32
            .HeaderText = "Same Bottom Cargo"
            .DataPropertyName = "SBCargo"
            .Name = .DataPropertyName
            .Width = 90
        End With
        col33 = New DataGridViewTextBoxColumn
        With col33
            .HeaderText = "ShipStore Decl"
            .DataPropertyName = "ShipStoreDecl"
            .Name = .DataPropertyName
            .Width = 90
        End With
        col34 = New DataGridViewTextBoxColumn
        With col34
            .HeaderText = "CrewList Decl"
            .DataPropertyName = "CrewListDecl"
            .Name = .DataPropertyName
            .Width = 90
        End With
        col35 = New DataGridViewTextBoxColumn
        With col35
            .HeaderText = "Passenger List"
            .DataPropertyName = "PassengerList"
            .Name = .DataPropertyName
            .Width = 90
        End With
        col36 = New DataGridViewTextBoxColumn
        With col36
            .HeaderText = "CrewEffect Decl"
            .DataPropertyName = "CrewEffectDecl"
            .Name = .DataPropertyName
            .Width = 90
        End With
        col37 = New DataGridViewTextBoxColumn
        With col37
            .HeaderText = "Maritime Decl"
            .DataPropertyName = "MaritimeDecl"
            .Name = .DataPropertyName
            .Width = 90
        End With
        col38 = New DataGridViewTextBoxColumn
        With col38
            .HeaderText = "Cargo Decl"
            .DataPropertyName = "CargoDecl"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col39 = New DataGridViewTextBoxColumn
        With col39
            .HeaderText = "TerminalOCode"
            .DataPropertyName = "TerminalOCode"
            .Name = .DataPropertyName
            .Width = 100
        End With
        col40 = New DataGridViewTextBoxColumn
        With col40
            .HeaderText = "IGM Sent Time"
            .DataPropertyName = "IGM_Sent_Time"
            .Name = .DataPropertyName
            ' Same nested pattern as the expected arrival column. IGM sent time shows in the
            ' day-month-year 24-hour format, or "--" when empty.
            With col40
                .CellTemplate.Style = colDateTimeCellStyle
                .Width = 100
            End With
        End With
        col41 = New DataGridViewTextBoxColumn
        With col41
            .HeaderText = "IGM_AckRecdTime"
            .DataPropertyName = "IGM_AckRecdTime"
            .Name = .DataPropertyName
            With col41
                .CellTemplate.Style = colDateTimeCellStyle
                .Width = 100
            End With
        End With

        'Finally add columns to grid
        With grdproducts.Columns
            ' Clearing first means a repeat call on the same grid replaces its columns rather than
            ' adding a second set of 41.
            .Clear()
            ' Every declared column is added exactly once, and this order sets the on-screen
            ' order. Because AllowUserToOrderColumns is False, users cannot drag columns out of
            ' it. The ID column comes first and the agent port ID column last, with IceGate ID,
            ' igm_Ready and the two IGM timestamp columns just before it.
            .AddRange(col1, col3, col13, col5, col16, col14, col26, col6, col7, col30, col22, col12, col27, col15, col9, col28, col29, col10, col11, col8, col17, col18, col19, col21, col23, col24, col25, col31, col32, col33, col34, col35, col36, col37, col38, col39, col4, col20, col40, col41, col2)
        End With
    End Function
#End Region
End Module
End Namespace
