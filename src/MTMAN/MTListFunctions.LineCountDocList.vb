' Styles WinForms grids with fixed fonts, colours and explicitly bound columns. It also joins
' condition strings, reads IDs from list selections, and refills a list box according to two combo
' boxes. The grid routines clear a grid's columns or table styles and rebuild them. Because
' AutoGenerateColumns is False (or a DataGridTableStyle is used), only fields whose names match
' the DataPropertyName or MappingName values below appear once a data source is bound.
' UpdateDocList turns the date picker and period-mode combo into a period number. It then
' dispatches on the filter combo to one of the Update*List routines, which fill the target list
' box.
Imports System.IO
Imports System.Data.SqlClient


Namespace MTMAN
Partial Module MTListFunctions


    ''' <summary>
    ''' Gives a DataGridView a read-only, multi-row-select look and replaces its columns with nine
    ''' fixed text columns for user login sessions, bound by field name.
    ''' </summary>
    Public Function SetGridStyle2(ByVal grdproducts As DataGridView, ByVal dsproducts As System.Data.DataSet) As Boolean
        Dim objTrue As New Boolean
        Dim HeaderFont As Font
        Dim BoldFont As Font
        Dim InputFormatL As DataGridViewCellStyle
        Dim InputFormatL1 As DataGridViewCellStyle
        Dim InputFormatR As DataGridViewCellStyle
        Dim InputFormatR1 As DataGridViewCellStyle
        Dim InputFormatC1 As DataGridViewCellStyle
        Dim dtfOnlyDate As DataGridViewCellStyle
        Dim Sel1cellbkcolor As System.Drawing.Color
        Dim SelFcelforecolor As System.Drawing.Color
        Dim Selbkcolor As System.Drawing.Color
        Dim Selforecolor As System.Drawing.Color
        Dim Altrowrecs As System.Drawing.Color




        ' HeaderFont is bold and goes only into the column-header style. BoldFont is regular
        ' weight and is the font for body cells and the grid itself.
        HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
        BoldFont = New Font("Tahoma", 8, FontStyle.Regular)


        InputFormatL = New DataGridViewCellStyle()
        InputFormatL1 = New DataGridViewCellStyle()
        InputFormatR = New DataGridViewCellStyle()
        InputFormatR1 = New DataGridViewCellStyle()
        InputFormatC1 = New DataGridViewCellStyle()
        dtfOnlyDate = New DataGridViewCellStyle()
        Sel1cellbkcolor = System.Drawing.Color.Silver
        SelFcelforecolor = System.Drawing.Color.DarkBlue
        Selbkcolor = System.Drawing.Color.White
        Selforecolor = System.Drawing.Color.Black
        Altrowrecs = System.Drawing.Color.LemonChiffon


        ' The login and logout columns share this style: day, three-letter month, four-digit year,
        ' then 24-hour hours and minutes. A null cell shows -NA- instead of blank.
        With dtfOnlyDate
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = Selbkcolor
            .ForeColor = Selforecolor
            .SelectionBackColor = Sel1cellbkcolor
            .SelectionForeColor = SelFcelforecolor
            .Font = BoldFont
            .Format = "dd-MMM-yyyy HH:mm"
            .NullValue = "-NA-"
        End With

        With InputFormatC1
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = Color.BlueViolet
            .ForeColor = Color.White
            .Font = HeaderFont
        End With

        ' InputFormatL and InputFormatL1 differ only in BackColor, so body rows alternate between
        ' white and lemon chiffon while a selected row turns silver with dark blue text.
        With InputFormatL
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = Selbkcolor
            .ForeColor = Selforecolor
            .SelectionBackColor = Sel1cellbkcolor
            .SelectionForeColor = SelFcelforecolor
            .Font = BoldFont
            .NullValue = "--"
        End With

        With InputFormatL1
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = Altrowrecs
            .ForeColor = Selforecolor
            .SelectionBackColor = Sel1cellbkcolor
            .SelectionForeColor = SelFcelforecolor
            .Font = BoldFont
            .NullValue = "--"
        End With

        ' Selection colours copy the style's own back and fore colours, so a selected cell under
        ' this style would look the same as an unselected one.
        With InputFormatR1
            .Alignment = DataGridViewContentAlignment.MiddleLeft
            .BackColor = Color.LightGoldenrodYellow
            .ForeColor = Color.DarkRed
            .SelectionBackColor = .BackColor
            .SelectionForeColor = .ForeColor
            .Font = HeaderFont
            .NullValue = "-NA-"
        End With


        With grdproducts
            .BackgroundColor = Color.White
            .BorderStyle = BorderStyle.Fixed3D
            .Font = BoldFont
            .ColumnHeadersVisible = True
            .AllowUserToResizeColumns = True
            'allow arbitrary re-order of columns (user can change order viz-a-viz Design)
            .AllowUserToOrderColumns = True
            .AllowUserToResizeColumns = True
            ' Default and alternating row styles come from the two left-aligned body styles built
            ' above. Null cells in any column without its own NullValue show --.
            .DefaultCellStyle = InputFormatL
            .AlternatingRowsDefaultCellStyle = InputFormatL1
            .RowHeadersVisible = False

            'Generate columns at runtime - Nope design columns.
            .AutoGenerateColumns = False
            .GridColor = Color.LightGray
            .ColumnHeadersDefaultCellStyle = InputFormatC1
            ' EditProgrammatically together with ReadOnly True keeps the user from typing into
            ' cells. FullRowSelect with MultiSelect lets several whole rows be selected at once.
            .EditMode = DataGridViewEditMode.EditProgrammatically

            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = True
            .ReadOnly = True

        End With

        'Display Columns with material 
        Dim coluser As New DataGridViewTextBoxColumn()
        With coluser
            .HeaderText = "User Name"
            .DataPropertyName = "mtusername"
            .Width = 100
        End With
        Dim collogintime As New DataGridViewTextBoxColumn()
        With collogintime
            .HeaderText = "Login Time"
            .DataPropertyName = "logintime"
            .Width = 100
            ' ApplyStyle copies the set properties of dtfOnlyDate into this column's own style
            ' object, so each date column gets the format without sharing one style instance.
            .DefaultCellStyle.ApplyStyle(dtfOnlyDate)
        End With

        Dim colLogouttime As New DataGridViewTextBoxColumn()
        With colLogouttime
            .HeaderText = "Logout Time"
            .DataPropertyName = "logouttime"
            .Width = 100
            .DefaultCellStyle.ApplyStyle(dtfOnlyDate)

        End With
        Dim colLoggedAs As New DataGridViewTextBoxColumn()
        With colLoggedAs
            .HeaderText = "Logged As"
            .DataPropertyName = "LoggedAs"
            .Width = 140
        End With
        Dim collogstatus As New DataGridViewTextBoxColumn()
        With collogstatus
            .HeaderText = "Log Status"
            .DataPropertyName = "Logstatus"
            .Width = 100
        End With

        Dim colcompname As New DataGridViewTextBoxColumn()
        With colcompname
            .HeaderText = "Computer Name"
            .DataPropertyName = "compname"
            .Width = 140
        End With
        Dim colappversion As New DataGridViewTextBoxColumn()
        With colappversion
            .HeaderText = "App Version"
            ' The column headed App Version displays the SessionID field. Header and binding must
            ' be changed separately.
            .DataPropertyName = "SessionID"
            .Width = 140
        End With
        Dim colLoggedtime As New DataGridViewTextBoxColumn()
        With colLoggedtime
            .HeaderText = "Logged Time"
            .DataPropertyName = "loggedtime"
            .Width = 80
        End With
        Dim collogid As New DataGridViewTextBoxColumn()
        With collogid
            .HeaderText = "login_id"
            .DataPropertyName = "login_id"
            ' Width is set to the column's minimum, so login_id is nearly hidden yet still
            ' present, and its cell value can be read from each row.
            .Width = .MinimumWidth
        End With

        With grdproducts
            ' Clearing first keeps repeated calls from stacking duplicate columns. The AddRange
            ' order is the initial display order, which the user may still rearrange because
            ' AllowUserToOrderColumns is on.
            .Columns.Clear()
            .Columns.AddRange(collogid, coluser, colLoggedAs, collogstatus, colcompname, collogintime, colLogouttime, colLoggedtime, _
                              colappversion)
        End With
        Return objTrue
    End Function


    ''' <summary>
    ''' Styles a legacy DataGrid and installs one table style for the first table of dsproducts. Its
    ''' five columns depend on isCurStatus.
    ''' </summary>
    Public Function SetGridStyle3(ByVal grdproducts As DataGrid, ByVal dsproducts As System.Data.DataSet, Optional ByVal isCurStatus As Boolean = True) As Boolean

        With grdproducts
            .AlternatingBackColor = Color.Beige
            .BackColor = Color.GhostWhite

            .BackgroundColor = Color.White
            .BorderStyle = BorderStyle.Fixed3D
            .CaptionBackColor = Color.RoyalBlue
            .CaptionFont = New Font("Tahoma", 10, FontStyle.Bold)
            .CaptionForeColor = Color.Bisque
            ' Caption text, font and colours are set here, but the next block sets CaptionVisible
            ' to False, so the caption stays hidden after this method.
            .CaptionText = "Last 15 Days Details"
            .CaptionVisible = True
            .Font = New Font("Tahoma", 8)
            .ParentRowsBackColor = Color.Lavender
            .ParentRowsForeColor = Color.MidnightBlue
        End With
        With grdproducts
            ' Existing table styles are removed before the new one is added. A DataGrid's
            ' table-style collection does not accept a second style with the same MappingName, so
            ' repeated calls would otherwise fail.
            .TableStyles.Clear()
            .ColumnHeadersVisible = True
            .CaptionVisible = False
        End With
        Dim objTrue As Boolean
        Dim myStyle As New DataGridTableStyle
        With myStyle

            .AlternatingBackColor = Color.GhostWhite
            .BackColor = Color.LemonChiffon
            .ForeColor = Color.Black
            .GridLineColor = Color.Silver
            .HeaderBackColor = Color.Teal
            .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
            .HeaderForeColor = Color.Lavender
            .SelectionBackColor = Color.Teal
            .SelectionForeColor = Color.PaleGreen
            ' The style takes effect only while the grid shows a table whose name equals this
            ' MappingName. dsproducts must contain at least one table, or Tables(0) throws.
            .MappingName = dsproducts.Tables(0).TableName
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
            .RowHeadersVisible = False
        End With

        Dim colc1 As New DataGridTextBoxColumn()
        With colc1
            .HeaderText = "Date"
            .MappingName = "Strdate"
            .Width = 100
            .Alignment = HorizontalAlignment.Center
            .NullText = "---"
        End With
        Dim colc2 As New DataGridTextBoxColumn()
        With colc2
            .HeaderText = "Total Files"
            .MappingName = "TotalFilecount"
            .Width = 100
            .Alignment = HorizontalAlignment.Center
            .NullText = "---"
        End With

        Dim colc8 As New DataGridTextBoxColumn()
        With colc8
            .HeaderText = "Total Files(DNS)"
            .MappingName = "CBETotalFilecount"
            .Width = 100
            .Alignment = HorizontalAlignment.Center
            .NullText = "---"
        End With
        Dim colcbc4 As New DataGridTextBoxColumn()
        With colcbc4
            .HeaderText = "File Status"
            .MappingName = "FileStatus"
            .Width = 100
            .Alignment = HorizontalAlignment.Left
            .NullText = "---"
        End With

        Dim colc3 As New DataGridTextBoxColumn()
        With colc3
            .HeaderText = "File Count"
            .MappingName = "FileCount"
            ' In a .NET custom numeric format, commas between digit placeholders only switch on
            ' the culture's group separator; the placeholder spacing does not set group sizes.
            ' Under en-US, 1234567 shows as 1,234,567 and 0 shows as 0.
            .Format = "##,##,##,##0"
            .Width = 88
            .Alignment = HorizontalAlignment.Center
            .NullText = "---"
        End With
        Dim colc10 As New DataGridTextBoxColumn()
        With colc10
            .HeaderText = "File Count(DNS)"
            .MappingName = "CBEFileCount"
            .Format = "##,##,##,##0"
            .Width = 88
            .Alignment = HorizontalAlignment.Center
            .NullText = "---"
        End With

        Dim colc4 As New DataGridTextBoxColumn()
        With colc4
            .HeaderText = "Line Count"
            .MappingName = "LineCount"

            .Width = 100
            .Format = "##,##,##,##0"
            .Alignment = HorizontalAlignment.Center
            .NullText = "---"
        End With

        Dim colc9 As New DataGridTextBoxColumn()
        With colc9
            .HeaderText = "Line Count(DNS)"
            .MappingName = "CBELineCount"

            .Width = 100
            .Format = "##,##,##,##0"
            .Alignment = HorizontalAlignment.Center
            .NullText = "---"
        End With

        ' With isCurStatus False the columns are Date, Total Files, Line Count, Total Files(DNS),
        ' Line Count(DNS). Otherwise (the default) they are File Status, File Count, Line Count,
        ' File Count(DNS), Line Count(DNS). The two line-count columns appear in both layouts.
        If isCurStatus = False Then
            myStyle.GridColumnStyles.AddRange(New DataGridColumnStyle() {colc1, colc2, colc4, colc8, colc9})
        Else
            myStyle.GridColumnStyles.AddRange(New DataGridColumnStyle() {colcbc4, colc3, colc4, colc10, colc9})
        End If

        grdproducts.TableStyles.Add(myStyle)
        Return objTrue
    End Function

    ''' <summary>
    ''' Joins two condition fragments with AND (default) or OR after trimming both, and drops an
    ''' empty side. Trim turns Nothing into an empty string, so Nothing counts as empty. For
    ''' example, (" a=1 ", "") gives "a=1" and ("a=1", "b=2", False) gives "a=1 OR b=2". No
    ''' parentheses are added, so nesting an OR result into an AND call yields "a OR b AND c".
    ''' </summary>
    Public Function MakeWhereFilter(ByVal Filter1 As String, ByVal filter2 As String, Optional ByVal ANDFLAG As Boolean = True) As String
        Filter1 = Trim(Filter1)
        filter2 = Trim(filter2)
        If (Filter1 = "" And filter2 = "") Then Return ""
        If (filter2 = "") Then
            Return Filter1
        End If
        If (Filter1 = "") Then
            Return filter2
        End If
        If ANDFLAG = True Then
            Return Filter1 + " AND " + filter2
        Else
            Return Filter1 + " OR " + filter2
        End If


    End Function

    ''' <summary>
    ''' The parameter is untyped, so these calls are late-bound and accept any control exposing
    ''' SelectedIndex and SelectedItem. With no selection, the method selects the first item, which
    ''' changes the visible selection. An empty list makes that assignment throw. Such an exception,
    ''' or a selected item that is not a ListItem, is caught and yields 0.
    ''' </summary>
    Public Function GetSelID(ByVal lstPhysician) As Integer
        Try
            If (lstPhysician.SelectedIndex = -1) Then
                lstPhysician.Selectedindex = 0
            End If
            Return CType(lstPhysician.SelectedItem, ListItem).ID
        Catch ex As System.Exception
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Same steps as GetSelID, but the selected item is cast to ListString and its string ID is
    ''' returned. Any failure, including an empty list, yields an empty string.
    ''' </summary>
    Public Function GetSelIDStr(ByVal lstPhysician) As String
        Try
            If (lstPhysician.SelectedIndex = -1) Then
                lstPhysician.Selectedindex = 0
            End If
            Return CType(lstPhysician.SelectedItem, ListString).ID
        Catch ex As System.Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Unlike GetSelID, this leaves the selection untouched and returns 0 when nothing is selected.
    ''' The Color flag chooses whether the selected item is read as a ListItemColor or as a
    ''' ListItem. A failed cast also returns 0.
    ''' </summary>
    Public Function GetSelID0(ByVal lstPhysician As System.Windows.Forms.ListBox, _
                              Optional ByVal Color As Boolean = False) As Integer
        Try
            If Color Then
                If (lstPhysician.SelectedIndex = -1) Then
                    Return 0
                End If
                Return (CType(lstPhysician.SelectedItem, ListItemColor).ID)
            End If
            If (lstPhysician.SelectedIndex = -1) Then
                Return 0
            End If
            Return (CType(lstPhysician.SelectedItem, ListItem).ID)
        Catch ex As System.Exception
            Return 0
        End Try


    End Function

    ''' <summary>
    ''' Sets up a DataGridView for per-document line-count rows. It returns True once the nine
    ''' columns are installed. Any exception shows a critical message box titled setstyle and
    ''' returns False.
    ''' </summary>
    Public Function SetGridStyleLineCount(ByVal grdproducts As DataGridView) As Boolean
        Try
            Dim HeaderFont As Font
            Dim BoldFont As Font
            Dim InputFormatL As DataGridViewCellStyle
            Dim InputFormatL1 As DataGridViewCellStyle
            Dim InputFormatR As DataGridViewCellStyle
            Dim InputFormatR1 As DataGridViewCellStyle
            Dim InputFormatC1 As DataGridViewCellStyle
            Dim InputFormatC2 As DataGridViewCellStyle
            Dim dtfOnlyDate As DataGridViewCellStyle
            HeaderFont = New Font("Tahoma", 10, FontStyle.Bold)
            BoldFont = New Font("Tahoma", 8, FontStyle.Regular)


            InputFormatL = New DataGridViewCellStyle()
            InputFormatL1 = New DataGridViewCellStyle()
            InputFormatC1 = New DataGridViewCellStyle()
            dtfOnlyDate = New DataGridViewCellStyle()
            InputFormatC2 = New DataGridViewCellStyle()
            InputFormatR = New DataGridViewCellStyle()
            InputFormatR1 = New DataGridViewCellStyle()


            With dtfOnlyDate
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.GhostWhite
                .ForeColor = Color.Black
                .SelectionBackColor = Color.GhostWhite
                .SelectionForeColor = Color.Black
                .Font = BoldFont
                .Format = "dd-MMM-yyyy"
                .NullValue = "Not Available"
            End With

            With InputFormatC1
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.BlueViolet
                .ForeColor = Color.White
                .Font = HeaderFont
            End With

            With InputFormatL
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.GhostWhite
                .ForeColor = Color.Black
                .Font = BoldFont
                .NullValue = "-Not Available-"
                .SelectionBackColor = Color.GhostWhite
                .SelectionForeColor = Color.Black
            End With

            ' InputFormatR and InputFormatR1 become the grid's body styles. Rows alternate between
            ' ghost white and light goldenrod yellow, with centred text, and null cells show -Not
            ' Available-.
            With InputFormatR
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.GhostWhite
                .ForeColor = Color.Black
                .Font = BoldFont
                .NullValue = "-Not Available-"
                ' Selection colours equal the normal colours in both body styles, so a selected
                ' row keeps its alternating background and black text.
                .SelectionBackColor = Color.GhostWhite
                .SelectionForeColor = Color.Black
            End With
            With InputFormatR1
                .Alignment = DataGridViewContentAlignment.MiddleCenter
                .BackColor = Color.LightGoldenrodYellow
                .ForeColor = Color.Black
                .SelectionBackColor = Color.LightGoldenrodYellow
                .SelectionForeColor = Color.Black
                .Font = BoldFont
                .NullValue = "-Not Available-"
            End With

            With InputFormatL1
                .Alignment = DataGridViewContentAlignment.MiddleLeft
                .BackColor = Color.LightGoldenrodYellow
                .ForeColor = Color.Black
                .SelectionBackColor = Color.LightGoldenrodYellow
                .SelectionForeColor = Color.Black
                .Font = BoldFont
                .NullValue = "-Not Available-"
            End With


            With grdproducts
                .BackgroundColor = Color.White
                .BorderStyle = BorderStyle.Fixed3D
                .Font = BoldFont
                .ColumnHeadersVisible = True

                ' Only the two centred body styles are applied to the grid here. The header keeps
                ' the grid's own default header style.
                .AlternatingRowsDefaultCellStyle = InputFormatR1
                .DefaultCellStyle = InputFormatR
                .RowHeadersVisible = False

                ' Turning auto-generation off limits the display to the nine columns added below,
                ' whatever extra fields the bound table holds.
                .AutoGenerateColumns = False
                .GridColor = Color.Coral

                ' Cells can be changed only from code; unlike SetGridStyle2, the grid itself is
                ' not marked ReadOnly and its selection mode is left as is.
                .EditMode = DataGridViewEditMode.EditProgrammatically
            End With


            Dim col6 As New DataGridViewTextBoxColumn()
            With col6
                .HeaderText = "Document Name"
                .DataPropertyName = "Filename"
                .Width = 200
            End With

            Dim col7 As New DataGridViewTextBoxColumn()
            With col7

                .HeaderText = "Voice File Name"
                ' The column headed Voice File Name displays the df_fileno field.
                .DataPropertyName = "df_fileno"
                .Width = 150
            End With


            Dim col8 As New DataGridViewTextBoxColumn()
            With col8
                .HeaderText = "Work Date"
                .DataPropertyName = "workdate"
                .Width = 100
            End With


            Dim coleh1 As New DataGridViewTextBoxColumn()
            With coleh1
                .HeaderText = "Line Count"
                .DataPropertyName = "LineCount"
                .Width = 100
            End With


            Dim colw1 As New DataGridViewTextBoxColumn()
            With colw1
                .HeaderText = "Work Time"
                .DataPropertyName = "WorkTime"
                .Width = 100
            End With


            Dim Colpage As New DataGridViewTextBoxColumn()
            With Colpage
                .HeaderText = "Page Count"
                .DataPropertyName = "Pagecount"
                .Width = 100

            End With



            Dim colstd As New DataGridViewTextBoxColumn()
            With colstd
                .HeaderText = "Std Deduction"
                ' Std Deduction shows the tmp_stdlines field. Each header here differs from its
                ' field name, so rename one only together with the other.
                .DataPropertyName = "tmp_stdlines"
                .Width = 100

            End With
            Dim Colstatus As New DataGridViewTextBoxColumn()
            With Colstatus
                .HeaderText = "Document Status"
                .DataPropertyName = "FileStatus"
                .Width = 100

            End With

            Dim Colstatu2 As New DataGridViewTextBoxColumn()
            With Colstatu2
                .HeaderText = "Status"
                .DataPropertyName = "Remote_Status"
                .Width = 100

            End With
            With grdproducts
                .Columns.Clear()
                ' Display order is Work Date, Document Name, Voice File Name, Document Status,
                ' Line Count, Std Deduction, Page Count, Work Time, Status. This differs from the
                ' order the columns are declared in.
                .Columns.AddRange(col8, col6, col7, Colstatus, coleh1, colstd, Colpage, colw1, Colstatu2)
            End With
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "setstyle")
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Refills cboDocList according to the filter combo. It returns True if the chosen fill routine
    ''' completes and False, after a message box, if it throws inside the Try. Items of both combos
    ''' are read late-bound through an id member.
    ''' </summary>
    Public Function UpdateDocList(ByVal selDate As System.Windows.Forms.DateTimePicker, _
                                  ByVal cboDocDatemode As System.Windows.Forms.ComboBox, _
                                     ByVal cboDocFilter As System.Windows.Forms.ComboBox, _
                                     ByVal cboDocList As System.Windows.Forms.ListBox, Optional isDOc As Boolean = True) As Boolean
        ' These two reads sit outside the Try, so an empty selection in cboDocDatemode raises its
        ' exception to the caller instead of showing the message box.
        Dim docDateMode As Short = cboDocDatemode.SelectedItem.id
        ' The period defaults to the day of the year. Mode 2 replaces it with the week number,
        ' counting weeks from Sunday with week 1 holding 1 January, so if 1 January is a Saturday
        ' then 2 January is week 2. Mode 3 uses the month number, and any other mode keeps the day
        ' of the year.
        Dim docPeriod As Integer = selDate.Value.DayOfYear
        Try

            If cboDocDatemode.SelectedItem.id = 2 Then
                docPeriod = DatePart(DateInterval.WeekOfYear, selDate.Value, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            ElseIf cboDocDatemode.SelectedItem.id = 3 Then
                docPeriod = selDate.Value.Month
            End If

            ' The filter id is held as Object, and Select Case compares it late-bound against the
            ' integer cases below.
            Dim TempFilt As Object = cboDocFilter.SelectedItem.id
            Select Case TempFilt
                ' Cases 1, 2 and 10 differ only in the status type passed (0, 1 and 2), all with
                ' the condition vf_compid <> 101. With isDOc, UpdatePhysicianListFiltered also
                ' receives the period mode and number. Otherwise UpdatePhysicianList receives 0 in
                ' their place.
                Case 1
                    Dim statustype As Short = 0
                    Dim userid As String = " vf_compid <> 101"
                    If isDOc Then
                        UpdatePhysicianListFiltered(cboDocList, "-ALL-", userid, statustype, docDateMode, docPeriod)
                    Else
                        UpdatePhysicianList(cboDocList, "-ALL-", userid, statustype, 0)
                    End If

                Case 2
                    Dim statustype2 As Short = 1
                    Dim userid2 As String = " vf_compid <> 101"
                    If isDOc Then
                        UpdatePhysicianListFiltered(cboDocList, "-ALL-", userid2, statustype2, docDateMode, docPeriod)
                    Else
                        UpdatePhysicianList(cboDocList, "-ALL-", userid2, statustype2, 0)
                    End If
                ' Cases 3, 4 and 5 fill the list through the client, DNS-option and branch
                ' routines. Only case 3 passes a condition and a status type.
                Case 3
                    Dim statustype1 As Short = 1
                    Dim userid1 As String = " vf_compid <> 101"
                    UpdateClientList(cboDocList, "-ALL-", userid1, statustype1)
                Case 4
                    UpdateDNSOptionsList(cboDocList, "-ALL-")
                Case 5
                    UpdateBranchList(cboDocList, "-ALL-")
                Case 10
                    Dim statustype4 As Short = 2
                    Dim userid4 As String = " vf_compid <> 101"
                    If isDOc Then
                        UpdatePhysicianListFiltered(cboDocList, "-ALL-", userid4, statustype4, docDateMode, docPeriod)
                    Else
                        UpdatePhysicianList(cboDocList, "-ALL-", userid4, statustype4, 0)
                    End If

                ' Any unlisted filter id, including ids 6 to 9, falls through to the user list
                ' with the condition Br_id <> 0 and status type 1.
                Case Else
                    Dim statustype3 As Short = 1
                    Dim userid3 As String = " Br_id <> 0 "
                    UpdateUserList(cboDocList, "-ALL-", userid3, statustype3)

            End Select
            Return True


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Makes the combo list-only and appends the given strings after any items it already has, so a
    ''' second call duplicates entries. Auto-complete suggests from those items; passing Nothing for
    ''' values throws.
    ''' </summary>
    Private Sub SetComboSource(ByVal mycbo As ComboBox, ByVal values As List(Of String))
        mycbo.DropDownStyle = ComboBoxStyle.DropDownList
        mycbo.Items.AddRange(values.ToArray)
        mycbo.AutoCompleteSource = AutoCompleteSource.ListItems
        mycbo.AutoCompleteMode = AutoCompleteMode.Suggest
    End Sub
End Module
End Namespace
