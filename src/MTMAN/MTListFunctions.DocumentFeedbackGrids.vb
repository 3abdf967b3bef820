' Builds the column layout and look of three read-only, single-row-select DataGridView grids: a
' document search list and two feedback lists whose columns switch on audit and history flags.
' Each method creates its own fonts and cell styles, applies them to the grid passed in, and
' defines text-box columns whose DataPropertyName values name the data fields they show. It then
' clears the grid's columns and adds its own set in a fixed order. Because AutoGenerateColumns is
' switched off, only these columns appear once a data source is bound, and fields without a
' matching column stay hidden. The methods share no state, so each can be called on its own, and
' calling one again on the same grid rebuilds it.
Namespace MTMAN
Partial Module MTListFunctions

    ''' <summary>
    ''' Sets up the document search grid: regular 8-point Tahoma text, rows alternating between
    ''' ghost white and light goldenrod, and eight columns, the last of which (the document id) is
    ''' hidden.
    ''' </summary>
    Public Function SetGridViewStyleSearchDoclist(ByVal grdproducts As DataGridView, ByVal dsproducts As DataSet) As Boolean
        ' Both fonts are reused by the header, cell and grid settings below rather than being
        ' created for each style.
        Dim FontBoldTahoma As New Font("Tahoma", 8, FontStyle.Bold)
        Dim FontRegularTahoma As New Font("Tahoma", 8, FontStyle.Regular)

        'Define default cell styles
        Dim defaultCellStyle As New DataGridViewCellStyle
        Dim AlternatingCellStyle As New DataGridViewCellStyle
        ' Header cells are centred and bold, white on blue-violet; this style object is assigned
        ' to ColumnHeadersDefaultCellStyle further down.
        Dim defaultHeaderStyle As New DataGridViewCellStyle

        defaultHeaderStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        defaultHeaderStyle.BackColor = Color.BlueViolet
        defaultHeaderStyle.ForeColor = Color.White
        defaultHeaderStyle.Font = FontBoldTahoma

        ' Base style for every body cell: left-aligned, black on ghost white, and a DBNull or
        ' Nothing value is drawn as "--" instead of a blank cell. Selected cells switch to white
        ' text on light blue.
        defaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft 'SS-337  06-09-23
        defaultCellStyle.BackColor = Color.GhostWhite
        defaultCellStyle.ForeColor = Color.Black
        defaultCellStyle.Font = FontRegularTahoma 'SS-337  06-09-23
        defaultCellStyle.NullValue = "--"

        defaultCellStyle.SelectionBackColor = Color.LightBlue
        defaultCellStyle.SelectionForeColor = Color.White
        defaultCellStyle.NullValue = "--"

        ' Odd-indexed rows (the second, fourth and so on) use this style instead of the default,
        ' so rows alternate colour while keeping the same font, alignment, selection colours and
        ' "--" placeholder.
        AlternatingCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft 'SS-306 22-08-23
        AlternatingCellStyle.BackColor = Color.LightGoldenrodYellow
        AlternatingCellStyle.ForeColor = Color.Black

        AlternatingCellStyle.SelectionBackColor = Color.LightBlue
        AlternatingCellStyle.SelectionForeColor = Color.White

        AlternatingCellStyle.Font = FontRegularTahoma 'SS-337  06-09-23
        AlternatingCellStyle.NullValue = "--"

        grdproducts.BackgroundColor = Color.White
        grdproducts.BorderStyle = BorderStyle.Fixed3D
        grdproducts.Font = FontRegularTahoma 'SS-337  06-09-23

        ' Users may widen columns and drag them into a new order; dragging changes only each
        ' column's DisplayIndex, so code that refers to columns by Name or Index is unaffected.
        grdproducts.ColumnHeadersVisible = True
        grdproducts.AllowUserToResizeColumns = True
        grdproducts.AllowUserToOrderColumns = True
        grdproducts.AllowUserToResizeColumns = True

        grdproducts.AlternatingRowsDefaultCellStyle = AlternatingCellStyle

        grdproducts.DefaultCellStyle = defaultCellStyle

        grdproducts.RowHeadersVisible = False
        ' With automatic column generation off, the grid shows only the columns added at the end
        ' of this method; bound fields without a matching DataPropertyName are not displayed.
        grdproducts.AutoGenerateColumns = False
        grdproducts.GridColor = Color.LightGray

        grdproducts.ColumnHeadersDefaultCellStyle = defaultHeaderStyle

        'SS-337  06-09-23
        grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically
        ' With EditProgrammatically just above, full-row selection and MultiSelect off let a user
        ' highlight exactly one whole row at a time, and typing or clicking never opens a cell for
        ' editing; only code can begin an edit.
        grdproducts.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        grdproducts.MultiSelect = False

        ' A column's cells fill only if its DataPropertyName matches a field name in the bound
        ' data; Name is the key for looking the column up in Columns, and here the two match apart
        ' from the case of hs_Name.
        Dim date_of_service As New DataGridViewTextBoxColumn()
        date_of_service.HeaderText = "Date of Service"
        date_of_service.DataPropertyName = "vf_date"
        date_of_service.Name = "vf_date"
        date_of_service.Width = 70
        ' The format applies only when the bound value is a date type, showing a two-digit day,
        ' two-digit month and four-digit year joined by hyphens; a value that arrives as text is
        ' shown unchanged.
        date_of_service.DefaultCellStyle.Format = "dd-MM-yyyy"

        Dim doc_name As New DataGridViewTextBoxColumn()
        doc_name.HeaderText = "Doc Name"
        doc_name.Name = "df_name"
        doc_name.DataPropertyName = "df_name"
        doc_name.Width = 140

        Dim Phyname As New DataGridViewTextBoxColumn()
        Phyname.HeaderText = "Physician"
        Phyname.Name = "PhyName"
        Phyname.DataPropertyName = "PhyName"
        Phyname.Width = 100

        Dim lines As New DataGridViewTextBoxColumn()
        lines.HeaderText = "Lines"
        lines.Name = "df_lines"
        lines.DataPropertyName = "df_lines"
        lines.Width = 50

        'SS-638 12-11-2024
        Dim rank As New DataGridViewTextBoxColumn()
        rank.HeaderText = "Rank"
        rank.Name = "rank"
        rank.DataPropertyName = "rank"
        rank.Width = 50

        'SS-485 11-10-2005
        Dim df_fileno As New DataGridViewTextBoxColumn()
        df_fileno.HeaderText = "File No"
        df_fileno.Name = "df_fileno"
        df_fileno.DataPropertyName = "df_fileno"
        df_fileno.Width = 140

        Dim hs_name As New DataGridViewTextBoxColumn()
        hs_name.HeaderText = "Client Name"
        hs_name.Name = "hs_Name"
        hs_name.DataPropertyName = "hs_name"
        hs_name.Width = 100

        Dim dfid As New DataGridViewTextBoxColumn()
        dfid.HeaderText = "ID"
        dfid.Name = "df_id"
        dfid.DataPropertyName = "df_id"
        ' The id column is added but hidden, so each row still carries df_id for code that reads
        ' it by the column name, while it takes no visible space.
        dfid.Width = dfid.MinimumWidth
        dfid.Visible = False

        With grdproducts
            ' Clearing first means a repeat call replaces the previous columns instead of
            ' appending a second set. The array order is the left-to-right display order: Doc
            ' Name, File No, Physician, Lines, Date of Service, Rank, Client Name, then the hidden
            ' ID.
            .Columns.Clear()
            .Columns.AddRange(New DataGridViewColumn() {doc_name, df_fileno, Phyname, lines, date_of_service, rank, hs_name, dfid})
        End With

    End Function

    ''' <summary>
    ''' Sets up the feedback grid: eleven columns, with the feedback remarks leftmost in a bold,
    ''' dark-red, wrapping style. The isAudit flag swaps the accuracy column for an audit status
    ''' column bound to audStatus; every other column is the same in both modes.
    ''' </summary>
    Public Function SetGridViewStyleFeedback(ByVal grdproducts As DataGridView, ByVal dsproducts As DataSet, Optional ByVal isAudit As Boolean = False) As Boolean
        Dim FontBoldTahoma As New Font("Tahoma", 8, FontStyle.Bold)
        Dim FontRegularTahoma As New Font("Tahoma", 8, FontStyle.Regular)

        'Define default cell styles
        Dim defaultCellStyle As New DataGridViewCellStyle
        Dim AlternatingCellStyle As New DataGridViewCellStyle
        Dim defaultHeaderStyle As New DataGridViewCellStyle
        Dim FeedbackCellStyle As New DataGridViewCellStyle
        Dim CommentCellStyle As New DataGridViewCellStyle

        ' Of these locals, GhostWhite serves as the cell background, Black as the text colour, and
        ' LightBlue and Navy as the selection colours. Silver is used only as the alternating
        ' style's background.
        Dim defaultCellStyleBackcolor As Color = Color.LightBlue
        Dim defaultCellStyleForecolor As Color = Color.Navy
        Dim defaultCellStyleTransparency As Color = Color.GhostWhite
        Dim alternatingCellStyleBackcolor As Color = Color.Black
        Dim alternatingCellStyleForecolor As Color = Color.Silver
        ' Any exception from here to the column add is caught below and shown in a message box, so
        ' the grid can be left with only part of this setup applied.
        Try
            FeedbackCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft 'SS-306 22-08-23
            FeedbackCellStyle.BackColor = defaultCellStyleTransparency
            FeedbackCellStyle.ForeColor = alternatingCellStyleBackcolor

            FeedbackCellStyle.SelectionBackColor = defaultCellStyleBackcolor 'SS-306 22-08-23
            FeedbackCellStyle.SelectionForeColor = defaultCellStyleForecolor

            FeedbackCellStyle.Font = FontRegularTahoma 'SS-337  06-09-23
            ' Used only by the Transcription Date column. A date value shows as a two-digit day,
            ' the abbreviated month name from the current culture and a four-digit year, and a
            ' null date reads "Not Available" instead of the grid default "--".
            FeedbackCellStyle.Format = "dd-MMM-yyyy"
            FeedbackCellStyle.NullValue = "Not Available"

            'SS-244 5-2-2024
            defaultHeaderStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            defaultHeaderStyle.BackColor = Color.BlueViolet
            defaultHeaderStyle.ForeColor = Color.White
            defaultHeaderStyle.Font = FontBoldTahoma

            defaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft 'SS-306 22-08-23
            defaultCellStyle.BackColor = defaultCellStyleTransparency
            defaultCellStyle.ForeColor = alternatingCellStyleBackcolor
            defaultCellStyle.SelectionBackColor = defaultCellStyleBackcolor 'SS-306 22-08-23
            defaultCellStyle.SelectionForeColor = defaultCellStyleForecolor
            defaultCellStyle.Font = FontRegularTahoma 'SS-337  06-09-23
            defaultCellStyle.NullValue = "--"

            AlternatingCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft 'SS-306 22-08-23
            AlternatingCellStyle.BackColor = alternatingCellStyleForecolor
            AlternatingCellStyle.ForeColor = alternatingCellStyleBackcolor

            AlternatingCellStyle.SelectionBackColor = defaultCellStyleBackcolor
            AlternatingCellStyle.SelectionForeColor = defaultCellStyleForecolor

            AlternatingCellStyle.Font = FontRegularTahoma 'SS-337  06-09-23
            AlternatingCellStyle.NullValue = "--"

            CommentCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            CommentCellStyle.BackColor = Color.LightGoldenrodYellow
            CommentCellStyle.ForeColor = Color.DarkRed

            ' The selection colours equal the normal ones, so the remarks cell keeps its yellow
            ' background and dark-red text when its row is selected, while the other cells turn
            ' light blue.
            CommentCellStyle.SelectionBackColor = CommentCellStyle.BackColor
            CommentCellStyle.SelectionForeColor = CommentCellStyle.ForeColor

            CommentCellStyle.Font = FontBoldTahoma 'SS-337  06-09-23
            ' Null remarks read "-NA-". The wrap mode set next lets long remarks break onto
            ' several lines within the column width instead of being cut off.
            CommentCellStyle.NullValue = "-NA-"

            'SS-348  13-09-23
            CommentCellStyle.WrapMode = DataGridViewTriState.True
            CommentCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            grdproducts.BackgroundColor = Color.White
            grdproducts.BorderStyle = BorderStyle.Fixed3D
            grdproducts.Font = FontRegularTahoma 'SS-337  06-09-23

            grdproducts.ColumnHeadersVisible = True
            grdproducts.AllowUserToResizeColumns = True
            grdproducts.AllowUserToOrderColumns = True
            grdproducts.AllowUserToResizeColumns = True

            'SS-306 06-02-2024
            grdproducts.DefaultCellStyle = defaultCellStyle

            grdproducts.RowHeadersVisible = False
            grdproducts.AutoGenerateColumns = False
            grdproducts.GridColor = Color.LightGray

            grdproducts.ColumnHeadersDefaultCellStyle = defaultHeaderStyle

            'SS-337  06-09-23
            grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically
            grdproducts.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            grdproducts.MultiSelect = False
            ' ReadOnly on top of programmatic edit mode blocks editing of every cell, including
            ' when code tries to begin an edit.
            grdproducts.ReadOnly = True

            ' This cell becomes the remarks column's template. The grid clones it for each row it
            ' creates, so every remarks cell starts with the comment style rather than the grid
            ' default.
            Dim DFRV As New DataGridViewTextBoxCell
            DFRV.Style = CommentCellStyle


            Dim vfFileName As New DataGridViewTextBoxColumn()
            vfFileName.HeaderText = "Voice File Name"
            vfFileName.Name = "VoiceFileName"
            ' The header says voice file name, but the column shows the df_fileno field; lookups
            ' must use the column Name VoiceFileName.
            vfFileName.DataPropertyName = "df_fileno"
            vfFileName.Width = 150

            Dim vfPatientName As New DataGridViewTextBoxColumn()
            vfPatientName.HeaderText = "Patient Name"
            vfPatientName.Name = "PatientName"
            vfPatientName.DataPropertyName = "dfd_name"
            vfPatientName.Width = 150

            Dim vfOpenT As New DataGridViewTextBoxColumn()
            vfOpenT.HeaderText = "Transcription Date"
            vfOpenT.DataPropertyName = "df_opent"

            vfOpenT.Width = 100 'SS-244 5-2-2024
            ' A column's DefaultCellStyle takes precedence over the grid's default, so only this
            ' column gets the date format and the "Not Available" placeholder.
            vfOpenT.DefaultCellStyle = FeedbackCellStyle

            Dim vfLinesCount As New DataGridViewTextBoxColumn()
            vfLinesCount.HeaderText = "Line Count"
            vfLinesCount.DataPropertyName = "df_Lines"
            vfLinesCount.Width = 100

            Dim vfPageCount As New DataGridViewTextBoxColumn()
            vfPageCount.HeaderText = "Page Count"
            vfPageCount.DataPropertyName = "df_Pagecount"
            vfPageCount.Width = 100

            Dim vfAccuracy As New DataGridViewTextBoxColumn()
            ' Example: with isAudit True, the sixth displayed column reads Audit Status and is
            ' filled from audStatus. With the default False, it reads Accuracy and is filled from
            ' dfd_accuracy. Both are 100 wide.
            If (isAudit) Then
                vfAccuracy.HeaderText = "Audit Status"
                vfAccuracy.DataPropertyName = "audStatus"
                vfAccuracy.Width = 100
            Else
                vfAccuracy.HeaderText = "Accuracy"
                vfAccuracy.DataPropertyName = "dfd_accuracy"
                vfAccuracy.Width = 100
            End If

            Dim vfmtworktime As New DataGridViewTextBoxColumn()
            vfmtworktime.HeaderText = "MT Work Time"
            vfmtworktime.DataPropertyName = "mtworktime"
            vfmtworktime.Width = 100

            Dim vfqaworktime As New DataGridViewTextBoxColumn()
            vfqaworktime.HeaderText = "QA Work Time"
            vfqaworktime.DataPropertyName = "QAworktime"
            vfqaworktime.Width = 100

            Dim vfFeedback As New DataGridViewTextBoxColumn()
            vfFeedback.HeaderText = "Feedback From"
            ' The Name is the header text, space included, so a lookup must use "Feedback From"
            ' exactly; this column shows the fullname field.
            vfFeedback.Name = vfFeedback.HeaderText
            vfFeedback.DataPropertyName = "fullname"
            vfFeedback.Width = 100


            Dim vfRemarks As New DataGridViewTextBoxColumn()
            vfRemarks.HeaderText = "Feedback Remarks"
            vfRemarks.Name = "fbRemarks"
            vfRemarks.DataPropertyName = "fbremarks"
            vfRemarks.Width = 250
            vfRemarks.CellTemplate = DFRV
            ' DisplayIndex 0 asks for the leftmost position, and the column is also first in the
            ' AddRange array below, so the remarks end up on the left.
            vfRemarks.DisplayIndex = 0

            Dim dfid As New DataGridViewTextBoxColumn()
            dfid.HeaderText = "ID"
            dfid.Name = "ID"
            dfid.DataPropertyName = "dfd_detid"
            dfid.Width = 100
            ' Hidden key column: each row keeps its dfd_detid value, reachable through the column
            ' named ID, without showing it.
            dfid.Visible = False

            With grdproducts
                ' Columns are rebuilt from scratch in this left-to-right order, with remarks first
                ' and the hidden ID last.
                .Columns.Clear()
                .Columns.AddRange(New DataGridViewColumn() {vfRemarks, vfFileName, vfPatientName, vfOpenT, vfFeedback, vfAccuracy, vfLinesCount, vfPageCount, vfmtworktime, vfqaworktime, dfid})
            End With
        Catch ex As Exception
            ' The error is shown as an information box with the exception text and is not
            ' rethrown, so the caller carries on as if setup had finished.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Info: DranoRix® 2.21")
        End Try

    End Function

    ''' <summary>
    ''' Variant of the feedback grid. With isHistory False, it gives the feedback layout plus a User
    ''' Name column, and its date column also shows the time. With isHistory True, it rebinds most
    ''' columns to history fields, adds Sent Time, Time and Shift, and drops the remarks styling.
    ''' isAudit affects only the status column, and it wins over isHistory there.
    ''' </summary>
    Public Function SetGridViewStyleFeedbackMIS(ByVal grdproducts As DataGridView, ByVal dsproducts As DataSet, Optional ByVal isAudit As Boolean = False, Optional ByVal isHistory As Boolean = False) As Boolean
        Dim FontBoldTahoma As New Font("Tahoma", 8, FontStyle.Bold)
        Dim FontRegularTahoma As New Font("Tahoma", 8, FontStyle.Regular)

        'Define default cell styles
        Dim defaultCellStyle As New DataGridViewCellStyle
        Dim AlternatingCellStyle As New DataGridViewCellStyle
        Dim defaultHeaderStyle As New DataGridViewCellStyle
        Dim FeedbackCellStyle As New DataGridViewCellStyle
        Dim CommentCellStyle As New DataGridViewCellStyle

        Dim defaultCellStyleBackcolor As Color = Color.LightBlue
        Dim defaultCellStyleForecolor As Color = Color.Navy
        Dim defaultCellStyleTransparency As Color = Color.GhostWhite
        Dim alternatingCellStyleBackcolor As Color = Color.Black
        Dim alternatingCellStyleForecolor As Color = Color.Silver
        Try
            FeedbackCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            FeedbackCellStyle.BackColor = defaultCellStyleTransparency
            FeedbackCellStyle.ForeColor = alternatingCellStyleBackcolor

            FeedbackCellStyle.SelectionBackColor = defaultCellStyleBackcolor
            FeedbackCellStyle.SelectionForeColor = defaultCellStyleForecolor

            FeedbackCellStyle.Font = FontRegularTahoma
            ' Adds hours and minutes on a 24-hour clock to the Transcription Date, Open Time and
            ' Sent Time columns; for example, a value at half past two in the afternoon shows its
            ' time part as 14:30.
            FeedbackCellStyle.Format = "dd-MMM-yyyy HH:mm"
            FeedbackCellStyle.NullValue = "Not Available"

            defaultHeaderStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            defaultHeaderStyle.BackColor = Color.BlueViolet
            defaultHeaderStyle.ForeColor = Color.White
            defaultHeaderStyle.Font = FontBoldTahoma

            defaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft 'SS-306 22-08-23
            defaultCellStyle.BackColor = defaultCellStyleTransparency
            defaultCellStyle.ForeColor = alternatingCellStyleBackcolor
            defaultCellStyle.SelectionBackColor = defaultCellStyleBackcolor
            defaultCellStyle.SelectionForeColor = defaultCellStyleForecolor
            defaultCellStyle.Font = FontRegularTahoma
            defaultCellStyle.NullValue = "--"

            AlternatingCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft 'SS-306 22-08-23
            AlternatingCellStyle.BackColor = alternatingCellStyleForecolor
            AlternatingCellStyle.ForeColor = alternatingCellStyleBackcolor

            AlternatingCellStyle.SelectionBackColor = defaultCellStyleBackcolor
            AlternatingCellStyle.SelectionForeColor = defaultCellStyleForecolor

            AlternatingCellStyle.Font = FontRegularTahoma 'SS-337  06-09-23
            AlternatingCellStyle.NullValue = "--"

            CommentCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            CommentCellStyle.BackColor = Color.LightGoldenrodYellow
            CommentCellStyle.ForeColor = Color.DarkRed

            CommentCellStyle.SelectionBackColor = CommentCellStyle.BackColor
            CommentCellStyle.SelectionForeColor = CommentCellStyle.ForeColor

            CommentCellStyle.Font = FontBoldTahoma 'SS-337  06-09-23
            CommentCellStyle.NullValue = "-NA-"


            grdproducts.BackgroundColor = Color.White
            grdproducts.BorderStyle = BorderStyle.Fixed3D
            grdproducts.Font = FontRegularTahoma

            grdproducts.ColumnHeadersVisible = True
            grdproducts.AllowUserToResizeColumns = True
            grdproducts.AllowUserToOrderColumns = True
            grdproducts.AllowUserToResizeColumns = True

            'SS-306 06-02-2024
            grdproducts.DefaultCellStyle = defaultCellStyle

            grdproducts.RowHeadersVisible = False
            grdproducts.AutoGenerateColumns = False
            grdproducts.GridColor = Color.LightGray

            grdproducts.ColumnHeadersDefaultCellStyle = defaultHeaderStyle

            'SS-337  06-09-23
            grdproducts.EditMode = DataGridViewEditMode.EditProgrammatically
            grdproducts.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            grdproducts.MultiSelect = False
            grdproducts.ReadOnly = True

            Dim DFRV As New DataGridViewTextBoxCell
            DFRV.Style = CommentCellStyle


            Dim vfFileName As New DataGridViewTextBoxColumn()
            vfFileName.HeaderText = "Voice File Name"
            vfFileName.Name = "VoiceFileName"
            vfFileName.DataPropertyName = "df_fileno"
            vfFileName.Width = 150

            Dim vfPatientName As New DataGridViewTextBoxColumn()
            vfPatientName.HeaderText = "Patient Name"
            vfPatientName.Name = "PatientName"
            vfPatientName.DataPropertyName = "dfd_name"
            vfPatientName.Width = 150
            ' In history mode the header and width stay the same, but the values come from the
            ' filename field instead of dfd_name.
            If isHistory Then
                vfPatientName.HeaderText = "Patient Name"
                vfPatientName.Name = "PatientName"
                vfPatientName.DataPropertyName = "filename"
                vfPatientName.Width = 150
            End If

            Dim vfOpenT As New DataGridViewTextBoxColumn()
            vfOpenT.HeaderText = "Transcription Date"
            vfOpenT.DataPropertyName = "df_opent"
            vfOpenT.Width = 100
            vfOpenT.DefaultCellStyle = FeedbackCellStyle
            ' vfSentTime gets a header and binding only in the history branch below, and only the
            ' history column list adds it to the grid.
            Dim vfSentTime As New DataGridViewTextBoxColumn()
            ' History mode relabels the date column Open Time and binds it to OpenT, keeping the
            ' date-and-time style; Sent Time shows dfd_closet in the same style.
            If (isHistory) Then
                vfOpenT.HeaderText = "Open Time"
                vfOpenT.DataPropertyName = "OpenT"
                vfOpenT.Width = 100
                vfOpenT.DefaultCellStyle = FeedbackCellStyle

                vfSentTime.HeaderText = "Sent Time"
                vfSentTime.DataPropertyName = "dfd_closet"
                vfSentTime.Width = 100
                vfSentTime.DefaultCellStyle = FeedbackCellStyle
            End If
            Dim vfLinesCount As New DataGridViewTextBoxColumn()
            vfLinesCount.HeaderText = "Line Count"
            vfLinesCount.DataPropertyName = "df_Lines"
            vfLinesCount.Width = 100
            ' History mode shortens the header to LC, narrows the column to 50 and reads
            ' LineCount; the page column below does the same with PC and Pagecount.
            If (isHistory) Then
                vfLinesCount.HeaderText = "LC"
                vfLinesCount.DataPropertyName = "LineCount"
                vfLinesCount.Width = 50
            End If

            Dim vfPageCount As New DataGridViewTextBoxColumn()
            If (isHistory) Then
                vfPageCount.HeaderText = "PC"
                vfPageCount.DataPropertyName = "Pagecount"
                vfPageCount.Width = 50
            Else
                vfPageCount.HeaderText = "Page Count"
                vfPageCount.DataPropertyName = "df_Pagecount"
                vfPageCount.Width = 100
            End If


            Dim vfAccuracy As New DataGridViewTextBoxColumn()
            ' The flags are checked in order, so isAudit wins. With both flags True, the column
            ' reads Audit Status from audStatus even though the rest of the grid uses the history
            ' layout; only isHistory on its own gives File Status.
            If (isAudit) Then
                vfAccuracy.HeaderText = "Audit Status"
                vfAccuracy.DataPropertyName = "audStatus"
                vfAccuracy.Width = 100
            ElseIf (isHistory) Then
                vfAccuracy.HeaderText = "File Status"
                vfAccuracy.DataPropertyName = "FileStatus"
                vfAccuracy.Width = 100
            Else
                vfAccuracy.HeaderText = "Accuracy"
                vfAccuracy.DataPropertyName = "dfd_accuracy"
                vfAccuracy.Width = 100
            End If

            Dim vfmtworktime As New DataGridViewTextBoxColumn()
            vfmtworktime.HeaderText = "MT Work Time"
            vfmtworktime.DataPropertyName = "mtworktime"
            vfmtworktime.Width = 100

            Dim vfqaworktime As New DataGridViewTextBoxColumn()
            vfqaworktime.HeaderText = "QA Work Time"
            vfqaworktime.DataPropertyName = "QAworktime"
            vfqaworktime.Width = 100

            ' Only the history column list includes this column; the MT and QA work-time columns
            ' above appear only in the non-history list.
            Dim vfWorkTime As New DataGridViewTextBoxColumn()
            vfWorkTime.HeaderText = "Time"
            vfWorkTime.DataPropertyName = "worktime"
            vfWorkTime.Width = 50

            ' Here the feedback giver comes from QAfullname, unlike the other feedback grid, which
            ' reads fullname. This column appears only in the non-history list.
            Dim vfFeedback As New DataGridViewTextBoxColumn()
            vfFeedback.HeaderText = "Feedback From"
            vfFeedback.Name = vfFeedback.HeaderText
            vfFeedback.DataPropertyName = "QAfullname"
            vfFeedback.Width = 100

            Dim vfUserName As New DataGridViewTextBoxColumn()
            ' Both branches name the column "User Name", space included; history mode reads
            ' fullname, and the other mode reads Userfullname.
            If (isHistory) Then
                vfUserName.HeaderText = "User Name"
                vfUserName.Name = vfUserName.HeaderText
                vfUserName.DataPropertyName = "fullname"
                vfUserName.Width = 100
            Else
                vfUserName.HeaderText = "User Name"
                vfUserName.Name = vfUserName.HeaderText
                vfUserName.DataPropertyName = "Userfullname"
                vfUserName.Width = 100
            End If


            Dim vfRemarks As New DataGridViewTextBoxColumn()
            ' In history mode this slot becomes an AutoAllot column bound to dfd_autoallot, with
            ' the default cell style. Otherwise it is the remarks column, templated with the
            ' comment style and asked to display leftmost. Lookups of this column must use
            ' AutoAllot or "Feedback Remarks" depending on the mode, while the other feedback grid
            ' names it fbRemarks.
            If (isHistory) Then
                vfRemarks.HeaderText = "AutoAllot"
                vfRemarks.Name = "AutoAllot"
                vfRemarks.DataPropertyName = "dfd_autoallot"
                vfRemarks.Width = 100
            Else
                vfRemarks.HeaderText = "Feedback Remarks"
                vfRemarks.Name = vfRemarks.HeaderText
                vfRemarks.DataPropertyName = "fbremarks"
                vfRemarks.Width = 200
                vfRemarks.CellTemplate = DFRV
                vfRemarks.DisplayIndex = 0
            End If


            Dim dfid As New DataGridViewTextBoxColumn()
            dfid.HeaderText = "ID"
            dfid.Name = "ID"
            dfid.DataPropertyName = "dfd_detid"
            dfid.Width = 100
            dfid.Visible = False

            ' Shift is built in both modes but added to the grid only in history mode.
            Dim vfShift As New DataGridViewTextBoxColumn()
            vfShift.HeaderText = "Shift"
            vfShift.Name = "Shift"
            vfShift.DataPropertyName = "df_Shift"
            vfShift.Width = 80
            vfShift.Visible = True

            ' Each list has twelve columns and ends with the hidden ID. The non-history list
            ' starts with remarks, then file, patient, date, user and feedback giver; the history
            ' list starts with file and patient, and puts AutoAllot and Shift near the end.
            If (isHistory = False) Then
                With grdproducts
                    .Columns.Clear()
                    .Columns.AddRange(New DataGridViewColumn() {vfRemarks, vfFileName, vfPatientName, vfOpenT, vfUserName, vfFeedback, vfAccuracy, vfLinesCount, vfPageCount, vfmtworktime, vfqaworktime, dfid})
                End With
            Else
                With grdproducts
                    .Columns.Clear()
                    .Columns.AddRange(New DataGridViewColumn() {vfFileName, vfPatientName, vfUserName, vfOpenT, vfSentTime, vfWorkTime, vfLinesCount, vfPageCount, vfAccuracy, vfRemarks, vfShift, dfid})
                End With
            End If
        Catch ex As Exception
            ' Same handling as in the other feedback grid: the exception text is shown in a
            ' message box and not rethrown, but the box is titled as an error.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Error: DranoRix® 2.21")
        End Try

    End Function

End Module
End Namespace
