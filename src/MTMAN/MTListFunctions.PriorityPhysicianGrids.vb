' Sets up the columns and look of four list grids: a physician-to-user priority grid, a
' reference-physician list in both the older DataGrid and the newer DataGridView, and a patient
' list. Each routine builds fonts and cell styles and applies grid-wide settings. It then clears
' the grid's columns and adds a fixed, hand-ordered set bound by field name, so the caller's data
' source must expose matching field names. Only the DataGrid routine reads the passed DataSet,
' using its first table's name. In the DataGridView routines column auto-generation is off, so
' only the listed fields ever appear.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Net.Dns
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports DranoRix.CrystalReportViewer


Namespace MTMAN
Partial Friend Module MTListFunctions
    ''' <summary>
    ''' Formats a read-only, multi-select grid of physician/user priority rows, binding each
    ''' DataGridView column to a field such as Phy_Code or MT_priority through DataPropertyName. The
    ''' whole setup runs inside one Try, so a failure is shown in a message box and does not reach
    ''' the caller. No value is assigned to the function, so it returns the Boolean default, False,
    ''' on every path.
    ''' </summary>
    Public Function SetGridStyleFilePriority(ByVal grdproducts As System.Windows.Forms.DataGridView, ByVal dsproducts As DataSet) As Boolean
        ' Bold Tahoma 8 is used for the column headers and regular Tahoma 8 for cell text; both
        ' fonts are created fresh on each call.
        Dim styReadOnly As New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Bold)
        Dim styText As New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
        Dim cssUpdateable As New DataGridViewCellStyle
        Dim cssNonUpdateable As New DataGridViewCellStyle
        Dim cssHeader As New DataGridViewCellStyle
        Dim cssDate As New DataGridViewCellStyle

        Dim cssDefaults As New DataGridViewCellStyle

        Dim cssNormal As New DataGridViewCellStyle


        ' Colour palette shared by the cell styles below: unselected cells are black on
        ' GhostWhite, selected rows turn LightBlue with navy text, and Silver gives the grey
        ' background.
        Dim color_field As Color = Color.LightBlue
        Dim color_head As Color = Color.Navy
        Dim color_normal As Color = Color.GhostWhite
        Dim color_standard As Color = Color.Black
        Dim color_border As Color = Color.Silver

        Try

            With cssDate
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = color_normal
                .ForeColor = color_standard
                .SelectionBackColor = color_field
                .SelectionForeColor = color_head
                .Font = styText
                ' Custom .NET date format: two-digit day, abbreviated month name and four-digit
                ' year, separated by hyphens. It only affects cells whose value is a DateTime, and
                ' DBNull cells show the NullValue text instead.
                .Format = "dd-MMM-yyyy"
                .NullValue = "Not Available"
            End With

            With cssHeader
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = System.Drawing.Color.BlueViolet
                .ForeColor = System.Drawing.Color.White
                .Font = styReadOnly
            End With

            ' cssUpdateable becomes the grid's DefaultCellStyle below, so every column without its
            ' own style takes its colours, its font and the "--" shown for DBNull values.
            With cssUpdateable
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = color_normal
                .ForeColor = color_standard
                .SelectionBackColor = color_field
                .SelectionForeColor = color_head
                .Font = styText
                .NullValue = "--"

            End With

            With cssNonUpdateable
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = color_border
                .ForeColor = color_standard
                .SelectionBackColor = color_field
                .SelectionForeColor = color_head
                .Font = styText
                .NullValue = "--"

            End With

            With cssNormal
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = color_border
                .ForeColor = color_standard
                .SelectionBackColor = color_field
                .SelectionForeColor = color_head
                .Font = styText
            End With

            With grdproducts
                .BackgroundColor = System.Drawing.Color.White
                .BorderStyle = BorderStyle.Fixed3D
                .Font = styText
                .ColumnHeadersVisible = True
                .AllowUserToResizeColumns = True
                .AllowUserToOrderColumns = True
                .AllowUserToResizeColumns = True
                .DefaultCellStyle = cssUpdateable
                .RowHeadersVisible = False
                .AutoGenerateColumns = False
                .GridColor = Color.LightGray
                .ColumnHeadersDefaultCellStyle = cssHeader
                ' EditProgrammatically combined with ReadOnly means users can select rows but
                ' cannot start an edit; values change only through code or the bound data source.
                .EditMode = DataGridViewEditMode.EditProgrammatically
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                ' MultiSelect is on here, unlike the other DataGridView routines, so callers
                ' reading SelectedRows may get several rows.
                .MultiSelect = True
                .ReadOnly = True

                Dim dgPhyName As New DataGridViewTextBoxColumn()
                dgPhyName.HeaderText = "Physician Name"
                ' This column gets no Name, so Columns("...") cannot find it; the same holds for
                ' the full-name, branch and client-name columns. Columns that do get a Name reuse
                ' their DataPropertyName, so code can read their cells by field name, e.g.
                ' Cells("FP_ID").
                dgPhyName.DataPropertyName = "phyfullname"
                dgPhyName.Width = 100

                Dim dgCode As New DataGridViewTextBoxColumn()
                dgCode.HeaderText = "Code"
                dgCode.DataPropertyName = "Phy_Code"
                dgCode.Name = dgCode.DataPropertyName
                ' Cells cloned from this template keep the centred alignment, which overrides the
                ' left alignment inherited from the grid's DefaultCellStyle.
                With dgCode.CellTemplate.Style
                    .Alignment = DataGridViewContentAlignment.MiddleCenter

                End With
                dgCode.Width = 50

                Dim dgFPID As New DataGridViewTextBoxColumn()
                dgFPID.HeaderText = "FPID"
                dgFPID.DataPropertyName = "FP_ID"
                dgFPID.Name = dgFPID.DataPropertyName
                ' MinimumWidth defaults to 5 pixels, so FP_ID, like phy_ID and mtuser_ID, is
                ' squeezed almost out of view. The column still stays in the grid for code that
                ' reads the ID from a selected row, and users may widen it since column resizing
                ' is allowed.
                dgFPID.Width = dgFPID.MinimumWidth

                Dim dgPID As New DataGridViewTextBoxColumn()
                dgPID.HeaderText = "PHYID"
                dgPID.DataPropertyName = "phy_ID"
                dgPID.Name = dgPID.DataPropertyName
                dgPID.Width = dgPID.MinimumWidth

                Dim dgUID As New DataGridViewTextBoxColumn()
                dgUID.HeaderText = "USERID"
                dgUID.DataPropertyName = "mtuser_ID"
                dgUID.Name = dgUID.DataPropertyName
                dgUID.Width = dgUID.MinimumWidth

                Dim dgMTPri As New DataGridViewTextBoxColumn()
                dgMTPri.HeaderText = "MT Pri.."
                dgMTPri.DataPropertyName = "MT_priority"
                dgMTPri.Name = dgMTPri.DataPropertyName
                With dgMTPri.CellTemplate.Style
                    .Alignment = DataGridViewContentAlignment.MiddleCenter

                End With
                dgMTPri.Width = 50
                Dim dgQAApr As New DataGridViewTextBoxColumn()
                dgQAApr.HeaderText = "QA Pri.."
                dgQAApr.DataPropertyName = "QA_priority"
                dgQAApr.Name = dgQAApr.DataPropertyName
                With dgQAApr.CellTemplate.Style
                    .Alignment = DataGridViewContentAlignment.MiddleCenter

                End With
                dgQAApr.Width = 50
                Dim dgDNSUsr As New DataGridViewTextBoxColumn()
                dgDNSUsr.HeaderText = "UType"
                dgDNSUsr.DataPropertyName = "DNSUSR"
                dgDNSUsr.Name = dgDNSUsr.DataPropertyName
                dgDNSUsr.Width = 50
                dgDNSUsr.CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                Dim dgDNSphy As New DataGridViewTextBoxColumn()
                dgDNSphy.HeaderText = "PType"
                dgDNSphy.DataPropertyName = "DNSPHY"
                dgDNSphy.Name = dgDNSphy.DataPropertyName
                dgDNSphy.Width = 50
                dgDNSphy.CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                Dim dgFullName As New DataGridViewTextBoxColumn()
                dgFullName.HeaderText = "User Full Name"
                dgFullName.DataPropertyName = "FullName"
                dgFullName.Width = 100

                Dim dgLoginId As New DataGridViewTextBoxColumn()
                dgLoginId.HeaderText = "User ID"
                dgLoginId.DataPropertyName = "mtusername"
                dgLoginId.Name = dgLoginId.DataPropertyName
                dgLoginId.Width = 80

                Dim dgGroup As New DataGridViewTextBoxColumn()
                dgGroup.HeaderText = "Branch/OS Company"
                dgGroup.DataPropertyName = "branch"
                dgGroup.Width = 150

                Dim dgCName As New DataGridViewTextBoxColumn()
                dgCName.HeaderText = "Client Name"
                dgCName.DataPropertyName = "hs_name"
                dgCName.Width = 200

                With grdproducts
                    .Columns.Clear()
                    ' The array order sets the display order: the narrow FPID column comes first
                    ' and the other two ID columns come last, whatever order they were built in
                    ' above. Clearing first stops repeated calls from stacking duplicate columns.
                    .Columns.AddRange(New DataGridViewColumn() {dgFPID, _
                                                               dgPhyName, _
                                                               dgCode, _
                                                               dgDNSphy, _
                                                               dgLoginId, _
                                                               dgFullName, _
                                                               dgDNSUsr, _
                                                               dgMTPri, _
                                                               dgQAApr, _
                                                               dgGroup, _
                                                               dgCName, _
                                                               dgUID, _
                                                               dgPID})
                End With

            End With

        Catch ex As Exception
            ' Any exception from the styling steps lands here, and the grid may be left partly
            ' configured, for example with its columns cleared but not re-added.
            MsgBox(ex.Message, vbInformation, "Info: DranoRix® 2.21")

        End Try


    End Function
    ''' <summary>
    ''' Configures the older DataGrid control for the reference-physician list through a
    ''' DataGridTableStyle. The style applies only when its MappingName equals the name of the list
    ''' the grid is bound to, and that name is taken from dsproducts.Tables(0). The DataSet must
    ''' therefore hold at least one table; otherwise the exception reaches the caller, because
    ''' nothing here catches it. Returns the Boolean default, False.
    ''' </summary>
    Public Function SetGridStyleRPhy(ByVal grdproducts As System.Windows.Forms.DataGrid, ByVal dsproducts As DataSet) As Boolean
        grdproducts.AlternatingBackColor = System.Drawing.Color.Beige
        grdproducts.BackColor = System.Drawing.Color.GhostWhite
        grdproducts.BackgroundColor = System.Drawing.Color.White
        grdproducts.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        grdproducts.CaptionBackColor = System.Drawing.Color.RoyalBlue
        grdproducts.CaptionFont = New System.Drawing.Font("Tahoma", 10, System.Drawing.FontStyle.Bold)
        grdproducts.CaptionForeColor = System.Drawing.Color.Bisque
        ' Caption text and colours are set, but CaptionVisible is False, so the caption stays
        ' hidden unless a caller turns it on.
        grdproducts.CaptionText = "Available Reference Physician List"
        grdproducts.CaptionVisible = False
        ' The 8.0! literal is a Single, the type the Font constructor takes for its size.
        grdproducts.Font = New System.Drawing.Font("Tahoma", 8.0!)
        grdproducts.ParentRowsBackColor = System.Drawing.Color.Lavender
        grdproducts.ParentRowsForeColor = System.Drawing.Color.MidnightBlue
        With grdproducts
            ' Clearing existing table styles first matters on repeat calls: DataGrid rejects a
            ' second table style with the same MappingName, so adding one without clearing would
            ' throw.
            .TableStyles.Clear()
            .ColumnHeadersVisible = True
            .CaptionVisible = False
        End With
        Dim styGridTable As New DataGridTableStyle

        ' For the mapped table, the table style's colours take over from the grid-level ones set
        ' above, so rows alternate LemonChiffon and GhostWhite rather than GhostWhite and Beige.
        With styGridTable
            .AlternatingBackColor = System.Drawing.Color.GhostWhite
            .BackColor = System.Drawing.Color.LemonChiffon
            .ForeColor = System.Drawing.Color.Black
            .GridLineColor = System.Drawing.Color.Silver
            .HeaderBackColor = System.Drawing.Color.Teal
            .HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
            .HeaderForeColor = System.Drawing.Color.Lavender
            .SelectionBackColor = System.Drawing.Color.Teal
            .SelectionForeColor = System.Drawing.Color.PaleGreen
            .MappingName = dsproducts.Tables(0).TableName
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
            .RowHeadersVisible = False
        End With
        ' Each column's MappingName must match a column in the bound table. NullText is what a
        ' DBNull cell shows; the credential gets a longer placeholder than the "--" used by the
        ' other columns.
        Dim tColumn1 As New DataGridTextBoxColumn
        With tColumn1
            .HeaderText = "Credential"
            .MappingName = "Rphy_MCred"
            .Width = 60
            .Alignment = HorizontalAlignment.Left
            .NullText = "-Not Available-"
        End With

        Dim tColumn2 As New DataGridTextBoxColumn
        With tColumn2
            .HeaderText = "Address"
            .MappingName = "RPhy_Address"
            .Width = 200
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"
        End With

        Dim tColumn3 As New DataGridTextBoxColumn
        With tColumn3
            .HeaderText = "City"
            .MappingName = "RPhy_City"
            .Width = 80
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"
        End With

        Dim tColumn4 As New DataGridTextBoxColumn
        With tColumn4
            .HeaderText = "State"
            .MappingName = "RPhy_State"
            .Width = 60
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"

        End With

        Dim tColumnZip As New DataGridTextBoxColumn
        With tColumnZip
            .HeaderText = "ZipCode"
            .MappingName = "RPhy_zip"
            .Width = 60
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"

        End With

        Dim tColumnPhone As New DataGridTextBoxColumn
        With tColumnPhone
            .HeaderText = "Phone"
            .MappingName = "RPhy_Phone"
            .Width = 100
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"
        End With

        Dim tColumnFax As New DataGridTextBoxColumn
        With tColumnFax
            .HeaderText = "Fax"
            .MappingName = "RPhy_Fax"
            .Width = 100
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"

        End With

        Dim tColumnSpec1 As New DataGridTextBoxColumn
        With tColumnSpec1
            .HeaderText = "Speciality"
            .MappingName = "RPhy_special1"
            .Width = 100
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"
        End With

        Dim tColumnDept As New DataGridTextBoxColumn
        With tColumnDept
            .HeaderText = "Department"
            .MappingName = "RPhy_dept"
            .Width = 100
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"

        End With

        Dim tColumnDesn As New DataGridTextBoxColumn
        With tColumnDesn
            .HeaderText = "Designation"
            .MappingName = "RPhy_desn"
            .Width = 100
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"

        End With

        Dim tColumnPlace As New DataGridTextBoxColumn
        With tColumnPlace
            .HeaderText = "Practice"
            .MappingName = "RPhy_Place"
            .Width = 100
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"

        End With

        Dim tColumnFName As New DataGridTextBoxColumn
        With tColumnFName
            .HeaderText = "First Name"
            .MappingName = "RPhy_fname"
            .Width = 100
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"

        End With

        Dim tColumnLName As New DataGridTextBoxColumn
        With tColumnLName
            .HeaderText = "Last Name"
            .MappingName = "RPhy_lname"
            .Width = 100
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"

        End With

        Dim tColumnCName As New DataGridTextBoxColumn
        With tColumnCName
            .HeaderText = "Client Name"
            .MappingName = "hs_name"
            .Width = 150
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"

        End With
        Dim tColumnPhyID As New DataGridTextBoxColumn
        With tColumnPhyID
            .HeaderText = "ID"
            .MappingName = "RefPhyID"
            ' A width of 0 keeps RefPhyID in the style but out of view, so code can still read a
            ' row's ID from the grid.
            .Width = 0
            .Alignment = HorizontalAlignment.Left
            .NullText = "--"
        End With

        ' Display order follows this array: first and last name, then credential, designation,
        ' department and practice, then the address with ZipCode before State, then phone, fax,
        ' client name and finally the hidden ID.
        styGridTable.GridColumnStyles.AddRange _
                    (New DataGridColumnStyle() {tColumnFName, tColumnLName, tColumn1, tColumnDesn, tColumnDept, tColumnPlace, _
                                                tColumn2, tColumn3, tColumnZip, tColumn4, tColumnPhone, _
                                                tColumnFax, tColumnCName, tColumnPhyID})

        ' The style is added only after its column styles are filled in; the grid then uses it
        ' whenever the name of its bound list matches MappingName.
        grdproducts.TableStyles.Add(styGridTable)

    End Function
    ''' <summary>
    ''' Builds the DataGridView counterpart of the reference-physician list, with the same fields,
    ''' widths and order as the DataGrid version except for the hidden ID column. It adds
    ''' alternating row colours and allows only one selected row. Nothing here catches exceptions,
    ''' and no value is assigned, so the function returns False.
    ''' </summary>
    Public Function SetGridViewStyleRPhy(ByVal grdproducts As System.Windows.Forms.DataGridView, ByVal dsproducts As DataSet) As Boolean
        Dim styReadOnly As New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Bold)
        Dim styText As New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
        Dim cssUpdateable As New DataGridViewCellStyle
        Dim cssNonUpdateable As New DataGridViewCellStyle
        Dim cssHeader As New DataGridViewCellStyle
        Dim cssDate As New DataGridViewCellStyle
        Dim cssDefaults As New DataGridViewCellStyle

        With cssDate
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = System.Drawing.Color.GhostWhite
            .ForeColor = Color.Black
            .SelectionBackColor = Color.GhostWhite
            .SelectionForeColor = Color.Black

            .Font = styText
            .Format = "dd-MMM-yyyy"
            .NullValue = "Not Available"

        End With

        With cssHeader
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = System.Drawing.Color.BlueViolet
            .ForeColor = System.Drawing.Color.White
            .Font = styReadOnly
        End With

        With cssUpdateable
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = System.Drawing.Color.GhostWhite
            .ForeColor = Color.Black
            .Font = styText
            .NullValue = "--"
            ' In the row styles of this routine the selection colours equal the normal colours, so
            ' a selected row looks the same as the others. Code must find the selection through
            ' SelectedRows or CurrentRow.
            .SelectionBackColor = Color.GhostWhite
            .SelectionForeColor = Color.Black


        End With

        With cssNonUpdateable
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = System.Drawing.Color.LightGoldenrodYellow
            .ForeColor = Color.Black
            .SelectionBackColor = System.Drawing.Color.LightGoldenrodYellow
            .SelectionForeColor = Color.Black
            .Font = styText
            .NullValue = "--"

        End With

        With grdproducts
            .BackgroundColor = System.Drawing.Color.White
            .BorderStyle = BorderStyle.Fixed3D
            .Font = styText
            .ColumnHeadersVisible = True
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = True

            .AllowUserToResizeColumns = True
            ' Rows at even indexes (0, 2, …) use cssUpdateable's GhostWhite and rows at odd
            ' indexes (1, 3, …) use cssNonUpdateable's LightGoldenrodYellow; both styles show "--"
            ' for DBNull.
            .AlternatingRowsDefaultCellStyle = cssNonUpdateable
            .DefaultCellStyle = cssUpdateable
            .RowHeadersVisible = False
            .AutoGenerateColumns = False
            .GridColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle = cssHeader
            .EditMode = DataGridViewEditMode.EditProgrammatically

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Only one row can be selected at a time in this grid.
            .MultiSelect = False

            Dim dgColCred As New DataGridViewTextBoxColumn()
            dgColCred.HeaderText = "Credential"
            ' Most columns here copy HeaderText into Name, so lookups use the visible caption,
            ' e.g. Columns("ZipCode"). The first-name, last-name and client-name columns use
            ' "FirstName", "LastName" and "hs_Name" instead.
            dgColCred.Name = dgColCred.HeaderText
            dgColCred.DataPropertyName = "Rphy_MCred"
            dgColCred.Width = 60
            dgColCred.Name = "Credential"

            Dim dgColName2 As New DataGridViewTextBoxColumn()
            dgColName2.HeaderText = "Address"
            dgColName2.Name = dgColName2.HeaderText
            dgColName2.DataPropertyName = "RPhy_Address"
            dgColName2.Width = 200
            Dim dgColCity As New DataGridViewTextBoxColumn()
            dgColCity.HeaderText = "City"
            dgColCity.Name = dgColCity.HeaderText
            dgColCity.DataPropertyName = "RPhy_City"
            dgColCity.Width = 80
            Dim dgColState As New DataGridViewTextBoxColumn()
            dgColState.HeaderText = "State"
            dgColState.Name = dgColState.HeaderText
            dgColState.DataPropertyName = "RPhy_State"
            dgColState.Width = 60
            Dim dgColZip As New DataGridViewTextBoxColumn()
            dgColZip.HeaderText = "ZipCode"
            dgColZip.Name = dgColZip.HeaderText
            dgColZip.DataPropertyName = "RPhy_zip"
            dgColZip.Width = 60

            Dim dgColPhone As New DataGridViewTextBoxColumn()
            dgColPhone.HeaderText = "Phone"
            dgColPhone.Name = dgColPhone.HeaderText
            dgColPhone.DataPropertyName = "RPhy_Phone"
            dgColPhone.Width = 100
            Dim dgColFax As New DataGridViewTextBoxColumn()
            dgColFax.HeaderText = "Fax"
            dgColFax.Name = dgColFax.HeaderText
            dgColFax.DataPropertyName = "RPhy_Fax"
            dgColFax.Width = 100

            Dim dgColSpec1 As New DataGridViewTextBoxColumn() : With dgColSpec1
                .HeaderText = "Speciality" : .Name = .HeaderText
            End With
            dgColSpec1.DataPropertyName = "RPhy_special1"
            dgColSpec1.Width = 100
            Dim dgColInst As New DataGridViewTextBoxColumn()
            dgColInst.HeaderText = "Department"
            dgColInst.Name = dgColInst.HeaderText
            dgColInst.DataPropertyName = "RPhy_dept"
            dgColInst.Width = 100
            Dim dgColDesg As New DataGridViewTextBoxColumn
            dgColDesg.HeaderText = "Designation"
            dgColDesg.Name = dgColDesg.HeaderText
            dgColDesg.DataPropertyName = "RPhy_desn"
            dgColDesg.Width = 100

            Dim dgColPlace As New DataGridViewTextBoxColumn
            dgColPlace.HeaderText = "Practice"
            dgColPlace.Name = dgColPlace.HeaderText
            dgColPlace.DataPropertyName = "RPhy_Place"
            dgColPlace.Width = 100

            Dim dgColFname As New DataGridViewTextBoxColumn
            dgColFname.HeaderText = "First Name"
            dgColFname.Name = "FirstName"
            dgColFname.DataPropertyName = "RPhy_fname"
            dgColFname.Width = 100

            Dim dgColLname As New DataGridViewTextBoxColumn
            dgColLname.HeaderText = "Last Name"
            dgColLname.Name = "LastName"
            dgColLname.DataPropertyName = "RPhy_lname"
            dgColLname.Width = 100

            Dim dgColCName As New DataGridViewTextBoxColumn
            dgColCName.HeaderText = "Client Name"
            dgColCName.Name = "hs_Name"
            dgColCName.DataPropertyName = "hs_name"
            dgColCName.Width = 150

            With grdproducts
                .Columns.Clear()
                ' Display order: first name, last name, credential, designation, department,
                ' practice, address, city, ZipCode before State, phone, fax and client name. This
                ' matches the order used by SetGridStyleRPhy.
                .Columns.AddRange(New DataGridViewColumn() {dgColFname, _
                                                            dgColLname, _
                    dgColCred, dgColDesg, dgColInst, _
                    dgColPlace, dgColName2, dgColCity, _
                        dgColZip, _
                    dgColState, dgColPhone, dgColFax, dgColCName})

            End With

        End With

    End Function
    ''' <summary>
    ''' Styles a patient-list DataGridView with the same fonts, header, alternating rows and
    ''' single-row selection as SetGridViewStyleRPhy. It binds patient names, pat_DOB, pat_apptDate
    ''' (shown as DOE), encounter ID, MRN, the two provider fields and the client name. Nothing here
    ''' catches exceptions, and no value is assigned, so the function returns False.
    ''' </summary>
    Public Function SetGridViewStylePatXLlist(ByVal grdproducts As System.Windows.Forms.DataGridView, ByVal dsproducts As DataSet) As Boolean
        Dim styReadOnly As New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Bold)
        Dim styText As New System.Drawing.Font("Tahoma", 8, System.Drawing.FontStyle.Regular)
        Dim cssUpdateable As New DataGridViewCellStyle
        Dim cssNonUpdateable As New DataGridViewCellStyle
        Dim cssHeader As New DataGridViewCellStyle
        Dim cssDate As New DataGridViewCellStyle
        Dim cssDefaults As New DataGridViewCellStyle

        With cssDate
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = System.Drawing.Color.GhostWhite
            .ForeColor = Color.Black
            .SelectionBackColor = Color.GhostWhite
            .SelectionForeColor = Color.Black

            .Font = styText
            .Format = "dd-MMM-yyyy"
            .NullValue = "Not Available"

        End With

        With cssHeader
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = System.Drawing.Color.BlueViolet
            .ForeColor = System.Drawing.Color.White
            .Font = styReadOnly
        End With

        With cssUpdateable
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = System.Drawing.Color.GhostWhite
            .ForeColor = Color.Black
            .Font = styText
            .NullValue = "--"
            .SelectionBackColor = Color.GhostWhite
            .SelectionForeColor = Color.Black


        End With

        With cssNonUpdateable
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = System.Drawing.Color.LightGoldenrodYellow
            .ForeColor = Color.Black
            .SelectionBackColor = System.Drawing.Color.LightGoldenrodYellow
            .SelectionForeColor = Color.Black
            .Font = styText
            .NullValue = "--"

        End With

        With grdproducts
            .BackgroundColor = System.Drawing.Color.White
            .BorderStyle = BorderStyle.Fixed3D
            .Font = styText
            .ColumnHeadersVisible = True
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = True

            .AllowUserToResizeColumns = True
            .AlternatingRowsDefaultCellStyle = cssNonUpdateable
            .DefaultCellStyle = cssUpdateable
            .RowHeadersVisible = False
            .AutoGenerateColumns = False
            .GridColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle = cssHeader
            .EditMode = DataGridViewEditMode.EditProgrammatically

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False

            Dim dgColDOE As New DataGridViewTextBoxColumn()
            dgColDOE.HeaderText = "DOE"


            dgColDOE.DataPropertyName = "pat_apptDate"
            dgColDOE.Name = "DOE"
            dgColDOE.Width = 80
            ' Both date columns take cssDate as their own DefaultCellStyle, so DateTime values
            ' render as dd-MMM-yyyy and DBNull reads "Not Available". On odd-index rows,
            ' AlternatingRowsDefaultCellStyle outranks a column's DefaultCellStyle, so its yellow
            ' back colour and "--" null text apply there; the Format still comes from cssDate.
            dgColDOE.DefaultCellStyle = cssDate

            Dim dgColDOB As New DataGridViewTextBoxColumn()
            dgColDOB.HeaderText = "DOB"


            dgColDOB.DataPropertyName = "pat_DOB"
            dgColDOB.Name = "DOB"
            dgColDOB.Width = 80
            dgColDOB.DefaultCellStyle = cssDate

            Dim dgColMRN As New DataGridViewTextBoxColumn()
            ' The variable dgColMRN holds the EncounterID column (pat_EncID), and dgColEncID holds
            ' the MRN column (pat_MRN). Because AddRange lists the variables, MRN is shown before
            ' EncounterID.
            dgColMRN.HeaderText = "EncounterID"
            dgColMRN.Name = dgColMRN.HeaderText
            dgColMRN.DataPropertyName = "pat_EncID"

            dgColMRN.Width = 60

            Dim dgColEncID As New DataGridViewTextBoxColumn()
            dgColEncID.HeaderText = "MRN"
            dgColEncID.Name = dgColEncID.HeaderText
            dgColEncID.DataPropertyName = "pat_MRN"
            dgColEncID.Width = 60


            Dim dgColProvider As New DataGridViewTextBoxColumn()
            dgColProvider.HeaderText = "Provider"
            dgColProvider.Name = dgColProvider.HeaderText
            dgColProvider.DataPropertyName = "Pat_Provider"
            dgColProvider.Width = 150
            Dim dgColRProv As New DataGridViewTextBoxColumn()
            dgColRProv.HeaderText = "Ref Provider"
            dgColRProv.Name = dgColRProv.HeaderText
            dgColRProv.DataPropertyName = "Pat_RProvider"
            dgColRProv.Width = 150
            Dim dgColFName As New DataGridViewTextBoxColumn
            dgColFName.HeaderText = "First Name"
            dgColFName.Name = "FirstName"
            dgColFName.DataPropertyName = "pat_fn"
            dgColFName.Width = 100

            Dim dgColLName As New DataGridViewTextBoxColumn
            dgColLName.HeaderText = "Last Name"
            dgColLName.Name = "LastName"
            dgColLName.DataPropertyName = "pat_ln"
            dgColLName.Width = 100
            Dim dgColCName As New DataGridViewTextBoxColumn
            dgColCName.HeaderText = "Client Name"
            dgColCName.Name = "hs_Name"
            dgColCName.DataPropertyName = "hs_name"
            dgColCName.Width = 150

            With grdproducts
                .Columns.Clear()
                ' Display order: first name, last name, DOB, DOE, MRN, EncounterID, Provider, Ref
                ' Provider and client name. Clearing first stops repeated calls from duplicating
                ' columns.
                .Columns.AddRange(New DataGridViewColumn() {dgColFName, _
                                                            dgColLName, _
                    dgColDOB, _
                dgColDOE, dgColEncID, dgColMRN, dgColProvider, dgColRProv, _
                        dgColCName})

            End With

        End With

    End Function

End Module
End Namespace
