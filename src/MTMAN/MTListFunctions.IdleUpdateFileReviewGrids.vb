Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports DranoRix.MTMAN
Imports System.CodeDom.Compiler
Imports System.IO.Compression
Imports DranoRix.DocSupport

Namespace MTMAN
Partial Module MTListFunctions

#Region "App Layer Group Forms Arcs"
    ''' <summary>
    ''' Lays out a read-only grid for idle or break records, with one full row selected at a time.
    ''' LogMode picks the layout: "MISIDLE" gives nine columns led by the break reason, headed Break
    ''' Start, Break End and Break Time. Any other value, Nothing included, gives three columns
    ''' (date, user name and total break). For every cell to fill, the bound source needs the fields
    ''' named in the DataPropertyName assignments below: starttime, fullname and Idletime for the
    ''' short layout, plus the rest for MISIDLE.
    ''' </summary>
    Public Function SetGridViewStyleIdleMIS(grdproducts As DataGridView, dsproducts As DataSet, LogMode As String) As Boolean
        ' Bold text is used for the header style and the reason cells; regular text is used for
        ' ordinary cells and for the grid font.
        Dim ctrlFont As New Font("Tahoma", 8, FontStyle.Bold)
        Dim dfGVFont As New Font("Tahoma", 8, FontStyle.Regular)
        Dim IdlebuttoncolumnStyle As New DataGridViewCellStyle
        Dim DfButtoncolumnStyle As New DataGridViewCellStyle
        Dim ctrlGVhdrstyle As New DataGridViewCellStyle
        Dim cellspec As New DataGridViewCellStyle
        Dim CtrlGvRowStyle As New DataGridViewCellStyle
        Dim vbsubitles As New DataGridViewCellStyle

        ' Palette reused by the styles below: normal cells are Black on GhostWhite, selected cells
        ' are Navy text on LightBlue, and Silver goes into the display-section style.
        Dim gvSlctBckColor As Color = Color.LightBlue
        Dim gvSlctForeColor As Color = Color.Navy
        Dim gvDefBckColor As Color = Color.GhostWhite
        Dim gvDefForeColor As Color = Color.Black
        Dim gvAltRowDefBckColor As Color = Color.Silver

        ' An exception from any property or column setup below is caught at the end, shown to the
        ' user and turned into a False return instead of being propagated.
        Try
            'Date Style
            cellspec.Alignment = DataGridViewContentAlignment.MiddleLeft
            cellspec.BackColor = gvDefBckColor
            cellspec.ForeColor = gvDefForeColor
            cellspec.SelectionBackColor = gvSlctBckColor
            cellspec.SelectionForeColor = gvSlctForeColor
            cellspec.Font = dfGVFont
            ' The format applies only when the bound value is a DateTime: two-digit day,
            ' culture-abbreviated month name, four-digit year and 24-hour time with seconds.
            ' DBNull shows the NullValue text, and a value that is already a string is shown
            ' unchanged.
            cellspec.Format = "dd-MMM-yyyy HH:mm:ss"
            cellspec.NullValue = "Not Available"

            ' Centred white bold text on BlueViolet, which reaches the grid through
            ' ColumnHeadersDefaultCellStyle.
            ctrlGVhdrstyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ctrlGVhdrstyle.BackColor = Color.BlueViolet
            ctrlGVhdrstyle.ForeColor = Color.White
            ctrlGVhdrstyle.Font = ctrlFont

            'EditSection
            IdlebuttoncolumnStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            IdlebuttoncolumnStyle.BackColor = gvDefBckColor
            IdlebuttoncolumnStyle.ForeColor = gvDefForeColor
            IdlebuttoncolumnStyle.SelectionBackColor = gvSlctBckColor
            IdlebuttoncolumnStyle.SelectionForeColor = gvSlctForeColor
            IdlebuttoncolumnStyle.Font = dfGVFont
            IdlebuttoncolumnStyle.NullValue = "--"

            'DisplaySection
            DfButtoncolumnStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DfButtoncolumnStyle.BackColor = gvAltRowDefBckColor
            DfButtoncolumnStyle.ForeColor = gvDefForeColor
            DfButtoncolumnStyle.SelectionBackColor = gvSlctBckColor
            DfButtoncolumnStyle.SelectionForeColor = gvSlctForeColor
            DfButtoncolumnStyle.Font = dfGVFont
            DfButtoncolumnStyle.NullValue = "--"

            'VBMESSAGE COLUMN STYLE
            vbsubitles.Alignment = DataGridViewContentAlignment.MiddleLeft
            vbsubitles.BackColor = Color.LightGoldenrodYellow
            vbsubitles.ForeColor = Color.DarkRed
            vbsubitles.SelectionBackColor = vbsubitles.BackColor
            vbsubitles.SelectionForeColor = vbsubitles.ForeColor
            vbsubitles.Font = ctrlFont
            vbsubitles.NullValue = "-NA-"

            ' Grid-wide settings: no row headers, users may resize and reorder columns, and cells
            ' are edited only from code.
            grdproducts.BackgroundColor = Color.White
            grdproducts.BorderStyle = BorderStyle.Fixed3D
            grdproducts.Font = dfGVFont
            grdproducts.ColumnHeadersVisible = True
            grdproducts.AllowUserToResizeColumns = True
            grdproducts.AllowUserToOrderColumns = True
            grdproducts.AllowUserToResizeColumns = True
            grdproducts.DefaultCellStyle = IdlebuttoncolumnStyle
            grdproducts.RowHeadersVisible = False
            ' With AutoGenerateColumns off, binding a data source adds no column per field, so
            ' only the columns built below appear.
            grdproducts.AutoGenerateColumns = False
            grdproducts.GridColor = Color.LightGray
            grdproducts.ColumnHeadersDefaultCellStyle = ctrlGVhdrstyle
            ' EditProgrammatically together with ReadOnly True keeps users from typing into any
            ' cell. ReadOnly on the grid makes every column read-only, whatever the column
            ' settings.
            grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically
            ' Full-row selection with MultiSelect off means SelectedRows holds zero or one row.
            grdproducts.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            grdproducts.MultiSelect = False
            grdproducts.ReadOnly = True 'change cell(any) back to read only

            'VbMessage Flash holder

            Dim iVBMessage As New DataGridViewTextBoxCell
            iVBMessage.Style = vbsubitles

            ' Its Name "VoiceFileName" lets other code find the column by that key. A column's
            ' DefaultCellStyle outranks the grid's, so an empty file number shows "No File Picked"
            ' here rather than "--".
            Dim dfFileNo As New DataGridViewTextBoxColumn
            dfFileNo.HeaderText = "Voice File Name"
            dfFileNo.Name = "VoiceFileName"
            dfFileNo.DataPropertyName = "df_fileno"
            dfFileNo.Width = 150
            dfFileNo.DefaultCellStyle.NullValue = "No File Picked"

            ' Looked up by the key "PatientName". This column also shows "No File Picked" for
            ' DBNull, overriding the grid's "--".
            Dim dfPatName As New DataGridViewTextBoxColumn
            dfPatName.HeaderText = "Patient Name"
            dfPatName.Name = "PatientName"
            dfPatName.DataPropertyName = "df_name"
            dfPatName.Width = 150
            dfPatName.DefaultCellStyle.NullValue = "No File Picked"

            ' The header text depends on LogMode, but the bound field is starttime in both
            ' layouts. No Name is given, so the column cannot be looked up by a name key.
            Dim StartDate As New DataGridViewTextBoxColumn
            With StartDate
                If LogMode = "MISIDLE" Then
                    .HeaderText = "Break Start"
                Else
                    .HeaderText = "Date"
                End If
                .DataPropertyName = "starttime"
                .Width = 100
                .DefaultCellStyle = cellspec
            End With

            ' Only the MISIDLE layout includes this column, which shares the date-and-time style
            ' with the start column.
            Dim ReturnDate As New DataGridViewTextBoxColumn
            With ReturnDate
                .HeaderText = "Break End"
                .DataPropertyName = "Rettime"
                .Width = 100
                .DefaultCellStyle = cellspec
            End With

            ' No style of its own, so Idletime values use the grid default: no date format is
            ' applied, and DBNull shows "--".
            Dim LogInTime As New DataGridViewTextBoxColumn
            With LogInTime
                If LogMode = "MISIDLE" Then
                    .HeaderText = "Break Time"
                Else
                    .HeaderText = "Total Break"
                End If
                .DataPropertyName = "Idletime"
                .Width = 100
            End With

            ' The Name is copied from HeaderText, so the lookup key is "User Name", including the
            ' space. Changing the header text here also changes the key.
            Dim iauLoginName As New DataGridViewTextBoxColumn
            With iauLoginName
                .HeaderText = "User Name"
                .Name = .HeaderText
                .DataPropertyName = "fullname"
                .Width = 100
            End With

            ' The lookup key is "Computer Name", taken from the header text in the same way.
            Dim iauTerminalName As New DataGridViewTextBoxColumn
            With iauTerminalName
                .HeaderText = "Computer Name"
                .Name = .HeaderText
                .DataPropertyName = "iAuComputer"
                .Width = 100
            End With

            ' Uses the styled template cell. In the MISIDLE array this column is listed first, so
            ' it is the leftmost column.
            Dim iAuReason As New DataGridViewTextBoxColumn
            With iAuReason
                .HeaderText = "Break Reason"
                .Name = .HeaderText
                .DataPropertyName = "IAuReason"
                .Width = 200
                .CellTemplate = iVBMessage
                .DisplayIndex = 0
            End With

            ' Visible False keeps idle_id bound but out of view, so row-level code can read
            ' Cells("ID") to identify the record behind a row.
            Dim ID As New DataGridViewTextBoxColumn
            With ID
                .HeaderText = "ID"
                .Name = "ID"

                .DataPropertyName = "idle_id"
                .Width = 50
                .Visible = False
            End With


            ' Columns.Clear runs first in both branches, so repeated calls, or columns generated
            ' by an earlier binding, leave no extra columns. The array order sets the
            ' left-to-right column order.
            If LogMode = "MISIDLE" Then
                With grdproducts
                    .Columns.Clear()
                    .Columns.AddRange(New DataGridViewColumn() {iAuReason, iauLoginName, LogInTime, StartDate, ReturnDate, dfFileNo, dfPatName, iauTerminalName, ID})
                End With
            Else
                With grdproducts
                    .Columns.Clear()
                    ' Short layout: the date column under the header "Date", the user name, and
                    ' the idle time under the header "Total Break". The other column objects built
                    ' above are not added in this branch.
                    .Columns.AddRange(New DataGridViewColumn() {StartDate, iauLoginName, LogInTime})
                End With
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Error: DranoRix® 2.21")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets up a two-column grid of dated update messages that users can edit, unlike the other
    ''' layouts here: ReadOnly is False, editing starts on F2 and single cells are selected. The
    ''' columns bind to upd_date and upd_message, so edits flow back to those fields of the bound
    ''' source.
    ''' </summary>
    Public Function SetGridViewStyleUpdateView(grdproducts As DataGridView) As Boolean
        Dim ctrlFont As New Font("Tahoma", 8, FontStyle.Bold)
        Dim dfGVFont As New Font("Tahoma", 8, FontStyle.Regular)
        Dim cellspec As New DataGridViewCellStyle
        Dim buttoncolumnStyle As New DataGridViewCellStyle
        Dim ItemDescription As New DataGridViewCellStyle
        Dim ctrlGVhdrstyle As New DataGridViewCellStyle
        ' Going by the code, hdrbackcolor (LightBlue) serves as the selection background and
        ' selectedrowBackColor (Navy) as the selection text colour; neither one is used for the
        ' headers.
        Dim hdrbackcolor As Color = Color.LightBlue
        Dim selectedrowBackColor As Color = Color.Navy

        Dim gVRowColor As Color = Color.GhostWhite
        Dim gVforecolor As Color = Color.Black
        Dim altrowbakcolor As Color = Color.Silver

        Try
            'Date Style
            cellspec.Alignment = DataGridViewContentAlignment.MiddleLeft
            cellspec.BackColor = gVRowColor
            cellspec.ForeColor = gVforecolor
            cellspec.SelectionBackColor = hdrbackcolor
            cellspec.SelectionForeColor = selectedrowBackColor
            cellspec.Font = dfGVFont
            ' Date only, with no time part: DateTime values show a two-digit day, an abbreviated
            ' month and a four-digit year.
            cellspec.Format = "dd-MMM-yyyy"
            cellspec.NullValue = "Not Available"

            ctrlGVhdrstyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ctrlGVhdrstyle.BackColor = Color.BlueViolet
            ctrlGVhdrstyle.ForeColor = Color.White
            ctrlGVhdrstyle.Font = ctrlFont

            'EditSection
            buttoncolumnStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            buttoncolumnStyle.BackColor = gVRowColor
            buttoncolumnStyle.ForeColor = gVforecolor
            buttoncolumnStyle.SelectionBackColor = hdrbackcolor
            buttoncolumnStyle.SelectionForeColor = selectedrowBackColor
            buttoncolumnStyle.Font = dfGVFont
            buttoncolumnStyle.NullValue = "--"

            'DisplaySection
            ItemDescription.Alignment = DataGridViewContentAlignment.MiddleLeft
            ItemDescription.BackColor = Color.LightGoldenrodYellow
            ItemDescription.ForeColor = Color.DarkRed
            ItemDescription.SelectionBackColor = ItemDescription.BackColor
            ItemDescription.SelectionForeColor = ItemDescription.ForeColor
            ItemDescription.Font = ctrlFont
            ItemDescription.NullValue = "-NA-"
            ItemDescription.WrapMode = DataGridViewTriState.True

            grdproducts.BackgroundColor = Color.White
            grdproducts.BorderStyle = BorderStyle.Fixed3D
            grdproducts.Font = dfGVFont
            grdproducts.ColumnHeadersVisible = True
            grdproducts.AllowUserToResizeColumns = True
            grdproducts.AllowUserToOrderColumns = True
            grdproducts.AllowUserToResizeColumns = True
            ' Grid default: regular black-on-GhostWhite cells that show "--" for DBNull.
            grdproducts.DefaultCellStyle = buttoncolumnStyle
            grdproducts.RowHeadersVisible = False
            grdproducts.AutoGenerateColumns = False
            grdproducts.GridColor = Color.LightGray
            grdproducts.ColumnHeadersDefaultCellStyle = ctrlGVhdrstyle
            ' With ReadOnly False, a cell enters edit mode when the user presses F2 or when code
            ' starts the edit.
            grdproducts.EditMode = DataGridViewEditMode.EditOnF2
            ' MultiSelect False with CellSelect, set just below, limits the selection to one cell
            ' at a time, which matches editing one cell.
            grdproducts.MultiSelect = False
            grdproducts.ReadOnly = False
            grdproducts.SelectionMode = DataGridViewSelectionMode.CellSelect

            ' Template cell that carries the message style to every row of the message column.
            Dim Message As New DataGridViewTextBoxCell
            Message.Style = ItemDescription

            Dim UpdMessage As New DataGridViewTextBoxColumn
            With UpdMessage
                .HeaderText = "Message Update"
                .Name = "upd_Message"
                .DataPropertyName = "upd_message"
                .CellTemplate = Message
                ' DisplayedCells auto-sizing fits the column to the widest text among the rows
                ' currently on screen, so the width can change as the user scrolls. No fixed Width
                ' is set.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End With

            Dim UpdDate As New DataGridViewTextBoxColumn
            With UpdDate
                .HeaderText = "Message Date"
                .DataPropertyName = "upd_date"
                .Width = 100
                .DefaultCellStyle = cellspec
            End With

            With grdproducts
                .Columns.Clear()
                ' The date column comes first, then the message column.
                .Columns.AddRange(New DataGridViewColumn() {UpdDate, UpdMessage})
            End With

            Return True
        Catch ex As Exception
            ' Same failure handling as above: an information box and a False return.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Info: DranoRix® 2.21")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Four-column voice file list showing dictation date, file name, status and size, bound to
    ''' vf_date, vf_fileno, FileStatus and vf_size. Rows alternate between GhostWhite and light
    ''' goldenrod backgrounds, and cells are edited only from code.
    ''' </summary>
    Public Function SetGridStyleFileList(grdproducts As DataGridView) As Boolean
        Try

            Dim ctrlFont As New Font("Tahoma", 10, FontStyle.Bold)
            Dim dfGVFont As New Font("Tahoma", 8, FontStyle.Regular)
            Dim buttoncolumnStyle As New DataGridViewCellStyle
            Dim dfButtoncolumnStyle As New DataGridViewCellStyle
            Dim ItemDescription As New DataGridViewCellStyle
            Dim CostPriceColStyle As New DataGridViewCellStyle
            Dim ctrlGVhdrstyle As New DataGridViewCellStyle
            Dim CtrlGvRowStyle As New DataGridViewCellStyle

            Dim cellspec As New DataGridViewCellStyle


            'Date Style
            cellspec.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' The selection colours equal the normal colours in every style here, so a selected
            ' row looks the same as an unselected one.
            cellspec.BackColor = Color.GhostWhite
            cellspec.ForeColor = Color.Black
            cellspec.SelectionBackColor = Color.GhostWhite
            cellspec.SelectionForeColor = Color.Black
            cellspec.Font = dfGVFont
            ' Full month name, two-digit day and four-digit year, with no time part.
            cellspec.Format = "MMMM dd, yyyy"
            cellspec.NullValue = "Not Available"

            ctrlGVhdrstyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ctrlGVhdrstyle.BackColor = Color.BlueViolet
            ctrlGVhdrstyle.ForeColor = Color.White
            ctrlGVhdrstyle.Font = ctrlFont

            'EditSection
            buttoncolumnStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            buttoncolumnStyle.BackColor = Color.GhostWhite
            buttoncolumnStyle.ForeColor = Color.Black
            buttoncolumnStyle.SelectionBackColor = Color.GhostWhite
            buttoncolumnStyle.SelectionForeColor = Color.Black
            buttoncolumnStyle.Font = dfGVFont
            buttoncolumnStyle.NullValue = "-Not Available-"

            'DisplaySection
            dfButtoncolumnStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dfButtoncolumnStyle.BackColor = Color.GhostWhite
            dfButtoncolumnStyle.ForeColor = Color.Black
            dfButtoncolumnStyle.Font = dfGVFont
            dfButtoncolumnStyle.NullValue = "-Not Available-"
            dfButtoncolumnStyle.SelectionBackColor = Color.GhostWhite
            dfButtoncolumnStyle.SelectionForeColor = Color.Black

            ' Style for alternating rows: black on light goldenrod, showing "-Not Available-" for
            ' DBNull.
            ItemDescription.Alignment = DataGridViewContentAlignment.MiddleLeft
            ItemDescription.BackColor = Color.LightGoldenrodYellow
            ItemDescription.ForeColor = Color.Black
            ItemDescription.SelectionBackColor = Color.LightGoldenrodYellow
            ItemDescription.SelectionForeColor = Color.Black
            ItemDescription.Font = dfGVFont
            ItemDescription.NullValue = "-Not Available-"

            CostPriceColStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            CostPriceColStyle.BackColor = Color.LightGoldenrodYellow
            CostPriceColStyle.ForeColor = Color.Black
            CostPriceColStyle.SelectionBackColor = Color.LightGoldenrodYellow
            CostPriceColStyle.SelectionForeColor = Color.Black
            CostPriceColStyle.Font = dfGVFont
            CostPriceColStyle.NullValue = "-Not Available-"

            grdproducts.BackgroundColor = Color.White
            grdproducts.BorderStyle = BorderStyle.Fixed3D
            grdproducts.Font = dfGVFont
            grdproducts.ColumnHeadersVisible = True
            ' AlternatingRowsDefaultCellStyle applies to odd-indexed rows. Row 0 uses the
            ' GhostWhite default, row 1 goldenrod, row 2 GhostWhite, and so on.
            grdproducts.AlternatingRowsDefaultCellStyle = ItemDescription
            grdproducts.DefaultCellStyle = buttoncolumnStyle
            grdproducts.RowHeadersVisible = False
            grdproducts.AutoGenerateColumns = False
            grdproducts.GridColor = Color.Silver
            ' Grid-wide settings for this list, with cells edited only from code.
            grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically

            ' Only the date column gets its own style. The name, size and status columns inherit
            ' the grid and alternating styles, so sizes appear as raw bound values with no number
            ' format.
            Dim uploadID As New DataGridViewTextBoxColumn
            With uploadID
                .HeaderText = "Voice File Name"
                .DataPropertyName = "vf_fileno"
                .Width = 250
            End With

            Dim uploaddate As New DataGridViewTextBoxColumn
            With uploaddate
                .HeaderText = "Dictation Date"
                .DataPropertyName = "vf_date"
                .Width = 150
                ' The alternating style outranks a column's DefaultCellStyle. A null date on row 1
                ' therefore shows "-Not Available-" on goldenrod, while on row 0 it shows "Not
                ' Available" on GhostWhite. The date format holds on both rows because the
                ' alternating style sets none.
                .DefaultCellStyle = cellspec

            End With

            Dim uploadSize As New DataGridViewTextBoxColumn
            With uploadSize
                .HeaderText = "File Size"
                .DataPropertyName = "vf_size"
                .Width = 100
            End With

            Dim filestatus As New DataGridViewTextBoxColumn
            With filestatus
                .HeaderText = "File Status"
                .DataPropertyName = "FileStatus"
                .Width = 150
            End With

            With grdproducts
                .Columns.Clear()
                ' Clearing first replaces any earlier layout. The array puts the date first, then
                ' the file name, status and size.
                .Columns.AddRange(New DataGridViewColumn() {uploaddate, uploadID, filestatus, uploadSize})
            End With

            Return True

        Catch ex As Exception
            ' Failures show a critical message box titled "setstyle", and the function returns
            ' False.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "setstyle")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Review list layout with seven columns: patient name, status, dictation date, file name, file
    ''' size, line count and page count. They bind to df_name, FileStatus, vf_date, df_fileno,
    ''' vf_size, df_Lines and df_Pagecount. The styling matches the file list: goldenrod alternating
    ''' rows, dates with the full month name, silver grid lines and no user editing.
    ''' </summary>
    Public Function SetGridStyleRev(grdproducts As DataGridView) As Boolean
        Try

            Dim ctrlFont As New Font("Tahoma", 10, FontStyle.Bold)
            Dim dfGVFont As New Font("Tahoma", 8, FontStyle.Regular)
            Dim buttoncolumnStyle As New DataGridViewCellStyle
            Dim dfButtoncolumnStyle As New DataGridViewCellStyle
            Dim ItemDescription As New DataGridViewCellStyle
            Dim CostPriceColStyle As New DataGridViewCellStyle
            Dim ctrlGVhdrstyle As New DataGridViewCellStyle
            Dim CtrlGvRowStyle As New DataGridViewCellStyle

            Dim cellspec As New DataGridViewCellStyle


            'Date Style
            cellspec.Alignment = DataGridViewContentAlignment.MiddleLeft
            cellspec.BackColor = Color.GhostWhite
            cellspec.ForeColor = Color.Black
            cellspec.SelectionBackColor = Color.GhostWhite
            cellspec.SelectionForeColor = Color.Black
            cellspec.Font = dfGVFont
            cellspec.Format = "MMMM dd, yyyy"
            cellspec.NullValue = "Not Available"

            ctrlGVhdrstyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ctrlGVhdrstyle.BackColor = Color.BlueViolet
            ctrlGVhdrstyle.ForeColor = Color.White
            ctrlGVhdrstyle.Font = ctrlFont

            'EditSection
            buttoncolumnStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            buttoncolumnStyle.BackColor = Color.GhostWhite
            buttoncolumnStyle.ForeColor = Color.Black
            buttoncolumnStyle.SelectionBackColor = Color.GhostWhite
            buttoncolumnStyle.SelectionForeColor = Color.Black
            buttoncolumnStyle.Font = dfGVFont
            buttoncolumnStyle.NullValue = "-Not Available-"

            'DisplaySection
            dfButtoncolumnStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dfButtoncolumnStyle.BackColor = Color.GhostWhite
            dfButtoncolumnStyle.ForeColor = Color.Black
            dfButtoncolumnStyle.Font = dfGVFont
            dfButtoncolumnStyle.NullValue = "-Not Available-"
            dfButtoncolumnStyle.SelectionBackColor = Color.GhostWhite
            dfButtoncolumnStyle.SelectionForeColor = Color.Black

            ItemDescription.Alignment = DataGridViewContentAlignment.MiddleLeft
            ItemDescription.BackColor = Color.LightGoldenrodYellow
            ItemDescription.ForeColor = Color.Black
            ItemDescription.SelectionBackColor = Color.LightGoldenrodYellow
            ItemDescription.SelectionForeColor = Color.Black
            ItemDescription.Font = dfGVFont
            ItemDescription.NullValue = "-Not Available-"

            CostPriceColStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            CostPriceColStyle.BackColor = Color.LightGoldenrodYellow
            CostPriceColStyle.ForeColor = Color.Black
            CostPriceColStyle.SelectionBackColor = Color.LightGoldenrodYellow
            CostPriceColStyle.SelectionForeColor = Color.Black
            CostPriceColStyle.Font = dfGVFont
            CostPriceColStyle.NullValue = "-Not Available-"

            grdproducts.BackgroundColor = Color.White
            grdproducts.BorderStyle = BorderStyle.Fixed3D
            grdproducts.Font = dfGVFont
            grdproducts.ColumnHeadersVisible = True
            ' Odd-indexed rows use the goldenrod alternating style; even rows fall back to the
            ' GhostWhite default.
            grdproducts.AlternatingRowsDefaultCellStyle = ItemDescription
            grdproducts.DefaultCellStyle = buttoncolumnStyle
            grdproducts.RowHeadersVisible = False
            grdproducts.AutoGenerateColumns = False
            grdproducts.GridColor = Color.Silver
            grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically

            Dim Firstname As New DataGridViewTextBoxColumn
            With Firstname
                .HeaderText = "Patient Name"
                .DataPropertyName = "df_name"
                .Width = 150
            End With

            Dim dfFileNo As New DataGridViewTextBoxColumn
            With dfFileNo
                .HeaderText = "Voice File Name"
                .DataPropertyName = "df_fileno"
                .Width = 150
            End With

            Dim uploaddate As New DataGridViewTextBoxColumn
            With uploaddate
                .HeaderText = "Dictation Date"
                .DataPropertyName = "vf_date"
                .Width = 100
                .DefaultCellStyle = cellspec

            End With

            ' The line and page count columns have no style of their own, so their numbers appear
            ' left-aligned, as in the default style, with no number format.
            Dim dfLines As New DataGridViewTextBoxColumn
            With dfLines
                .HeaderText = "Line Count"
                .DataPropertyName = "df_Lines"
                .Width = 50

            End With

            Dim dfPageCount As New DataGridViewTextBoxColumn
            With dfPageCount
                .HeaderText = "Page Count"
                .DataPropertyName = "df_Pagecount"
                .Width = 50


            End With


            ' The file size also appears as its raw bound value.
            Dim uploadSize As New DataGridViewTextBoxColumn
            With uploadSize
                .HeaderText = "Voice File Size"
                .DataPropertyName = "vf_size"
                .Width = 70


            End With

            Dim filestatus As New DataGridViewTextBoxColumn
            With filestatus
                .HeaderText = "File Status"
                .DataPropertyName = "FileStatus"
                .Width = 100
            End With

            With grdproducts
                .Columns.Clear()
                ' The patient name comes first, with the status next to it, followed by the date
                ' and file details and then the two counts.
                .Columns.AddRange(New DataGridViewColumn() {Firstname, filestatus, uploaddate, dfFileNo, uploadSize, dfLines, dfPageCount})
            End With

            Return True

        Catch ex As Exception
            ' Same failure handling as the file list: a critical box titled "setstyle" and a False
            ' return.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "setstyle")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Variant of the review layout using the same field bindings. Dates show as dd-MMM-yyyy, both
    ''' count columns are 100 wide, grid lines are Coral, and the final column array leaves out the
    ''' file size column.
    ''' </summary>
    Public Function SetGridStyleRev1(grdproducts As DataGridView) As Boolean
        Try

            Dim ctrlFont As New Font("Tahoma", 10, FontStyle.Bold)
            Dim dfGVFont As New Font("Tahoma", 8, FontStyle.Regular)
            Dim buttoncolumnStyle As New DataGridViewCellStyle
            Dim ItemDescription As New DataGridViewCellStyle
            Dim ctrlGVhdrstyle As New DataGridViewCellStyle
            Dim CtrlGvRowStyle As New DataGridViewCellStyle

            Dim cellspec As New DataGridViewCellStyle


            'Date Style
            cellspec.Alignment = DataGridViewContentAlignment.MiddleLeft
            cellspec.BackColor = Color.GhostWhite
            cellspec.ForeColor = Color.Black
            cellspec.SelectionBackColor = Color.GhostWhite
            cellspec.SelectionForeColor = Color.Black
            cellspec.Font = dfGVFont
            ' Day, abbreviated month and four-digit year, as in the update view, rather than the
            ' full month name used in the other review layout.
            cellspec.Format = "dd-MMM-yyyy"
            cellspec.NullValue = "Not Available"

            ctrlGVhdrstyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ctrlGVhdrstyle.BackColor = Color.BlueViolet
            ctrlGVhdrstyle.ForeColor = Color.White
            ctrlGVhdrstyle.Font = ctrlFont

            'EditSection
            buttoncolumnStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            buttoncolumnStyle.BackColor = Color.GhostWhite
            buttoncolumnStyle.ForeColor = Color.Black
            buttoncolumnStyle.SelectionBackColor = Color.GhostWhite
            buttoncolumnStyle.SelectionForeColor = Color.Black
            buttoncolumnStyle.Font = dfGVFont
            buttoncolumnStyle.NullValue = "-Not Available-"

            'DisplaySection
            ItemDescription.Alignment = DataGridViewContentAlignment.MiddleLeft
            ItemDescription.BackColor = Color.LightGoldenrodYellow
            ItemDescription.ForeColor = Color.Black
            ItemDescription.SelectionBackColor = Color.LightGoldenrodYellow
            ItemDescription.SelectionForeColor = Color.Black
            ItemDescription.Font = dfGVFont
            ItemDescription.NullValue = "-Not Available-"

            grdproducts.BackgroundColor = Color.White
            grdproducts.BorderStyle = BorderStyle.Fixed3D
            grdproducts.Font = dfGVFont
            grdproducts.ColumnHeadersVisible = True
            ' Rows alternate as in the other lists: odd indexes use goldenrod, even indexes
            ' GhostWhite.
            grdproducts.AlternatingRowsDefaultCellStyle = ItemDescription
            grdproducts.DefaultCellStyle = buttoncolumnStyle
            grdproducts.RowHeadersVisible = False
            grdproducts.AutoGenerateColumns = False
            ' Coral grid lines set this grid visually apart from the silver lines of the other two
            ' lists.
            grdproducts.GridColor = Color.Coral
            grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically

            Dim Firstname As New DataGridViewTextBoxColumn
            With Firstname
                .HeaderText = "Patient Name"
                .DataPropertyName = "df_name"
                .Width = 150
            End With

            Dim dfFileNo As New DataGridViewTextBoxColumn
            With dfFileNo
                .HeaderText = "Voice File Name"
                .DataPropertyName = "df_fileno"
                .Width = 150
            End With

            Dim uploaddate As New DataGridViewTextBoxColumn
            With uploaddate
                .HeaderText = "Dictation Date"
                .DataPropertyName = "vf_date"
                .Width = 100
                .DefaultCellStyle = cellspec

            End With

            Dim dfLines As New DataGridViewTextBoxColumn
            With dfLines
                .HeaderText = "Line Count"
                .DataPropertyName = "df_Lines"
                .Width = 100


            End With

            Dim dfPageCount As New DataGridViewTextBoxColumn
            With dfPageCount
                .HeaderText = "Page Count"
                .DataPropertyName = "df_Pagecount"
                .Width = 100


            End With

            Dim uploadSize As New DataGridViewTextBoxColumn
            With uploadSize
                .HeaderText = "Voice File Size"
                .DataPropertyName = "vf_size"
                .Width = 100


            End With

            Dim filestatus As New DataGridViewTextBoxColumn
            With filestatus
                .HeaderText = "File Status"
                .DataPropertyName = "FileStatus"
                .Width = 100
            End With

            With grdproducts
                .Columns.Clear()
                ' Six columns are added. The size column built above is not part of this array, so
                ' vf_size is not shown even if the bound source has it.
                .Columns.AddRange(New DataGridViewColumn() {Firstname, filestatus, uploaddate, dfFileNo, dfLines, dfPageCount})
            End With

            Return True

        Catch ex As Exception
            ' Failures show a critical box titled "setstyle" and return False, leaving any
            ' settings already applied on the grid.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "setstyle")
            Return False
        End Try
    End Function
#End Region

End Module
End Namespace
