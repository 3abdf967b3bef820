Imports DranoRix.CodeFunctions
Imports System.IO
Imports System.Net
Imports DranoRix.CodeConstants

Namespace MTMAN
Module MTFunctions


#Region "Initialization"

    ''' <summary>
    ''' Copies the first row of the login result into the shared PbUserData: user name, category,
    ''' session ID, numeric user ID and full name. Values are converted with CType, so a DBNull or
    ''' missing column throws. The error is then shown with its base exception text and False is
    ''' returned, leaving any fields already set in place.
    ''' </summary>
    Function UpdateLoginData(ds As DataSet) As Boolean
        Try
            ' Only row zero is read; an empty table throws here and takes the same False path.
            With ds.Tables(0).Rows(0)
                PbUserData.UserName = CType(.Item("mtusername"), String)
                PbUserData.Category = CType(.Item("mtcategory"), String)
                PbUserData.SessionID = CType(.Item("SESSIONID"), String)
                PbUserData.UserId = CType(.Item("mtUser_id"), Integer)
                PbUserData.FullName = CType(.Item("fullname"), String)
                ' A blank or all-space full name falls back to the user name, so FillClientDetails
                ' shows the user name instead of nothing.
                If PbUserData.FullName.Trim = "" Then
                    PbUserData.FullName = PbUserData.UserName
                End If
            End With
            Return True
        Catch ex As Exception
            MsgBox(ex.Message + ex.GetBaseException.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Disposes the given form; the caller must not use that instance afterwards.
    ''' </summary>
    Function ReloadForm(ByVal frm As Form) As Boolean
        frm.Dispose()
    End Function


    Function chkSendJOb(ByVal msg As String) As Boolean

    End Function

    ''' <summary>
    ''' Replaces the text box content rather than appending to it. The new content is a single
    ''' status line: a label, a tab and the message, which defaults to the file-sent text.
    ''' </summary>
    Function chkInfoClear(ByVal txtInfo As TextBox, Optional ByVal msg As String = "File Sent Succesfully.")

        txtInfo.Text = "Document Status: " & vbTab & msg
        Return True

    End Function


    ''' <summary>
    ''' Loads the details of a newly assigned file from the first row of dt into the shared
    ''' PbFileData and appends a readable summary to txtinfo. When TempAvailable is True, the
    ''' template document stored in the row is written to pbOpenFileName and its details are listed.
    ''' Any exception replaces the whole text box with a not-available line and returns False,
    ''' possibly after some PbFileData fields were already updated.
    ''' </summary>
    Function ChkFileDetails(ByVal txtinfo As TextBox, ByVal dt As DataTable, ByVal TempAvailable As Boolean)
        Try
            With dt.Rows(0)
                PbFileData.intHl7_id = chkNull0(.Item("HL7_ID"))
                PbFileData.VoicefileName = chkNull(.Item("VoiceFileName"))
                PbFileData.voiceFileExt = chkNull(.Item("VoiceFileExt"))
                PbFileData.PatientNameStyle = chkNull0(.Item("phy_pnstyle"))
                ' A nonzero HL7_ID labels the voice file as an HL7 one. Both branches join name
                ' and extension with a dot, so name "A123" and extension "wav" give "A123.wav".
                If PbFileData.intHl7_id <> 0 Then
                    txtinfo.Text = txtinfo.Text + vbCrLf + "HL7 Voice File: " & vbTab & PbFileData.VoicefileName & "." & PbFileData.voiceFileExt & vbCrLf

                Else
                    txtinfo.Text = txtinfo.Text & vbCrLf & "Voice File: " & vbTab & PbFileData.VoicefileName & "." & PbFileData.voiceFileExt & vbCrLf

                End If

                ' These IDs are stored before the template step, so they stay set even when
                ' writing the template fails. A nonzero DocumentFileID is what makes UseDNSServer
                ' refuse to switch databases.
                PbFileData.DocumentFileID = chkNull0(.Item("DocumentID"))
                PbFileData.TemplateID = chkNull0(.Item("TemplateID"))
                PbFileData.TemplateSDLines = chkNull0(.Item("TemplateLines"))

                If TempAvailable Then
                    ' The template section lists company, template description, SD line count,
                    ' client, physician and the naming-style text from chkPatientNameStyle.
                    txtinfo.Text = txtinfo.Text & "Company: " & vbTab & .Item("Company") & vbCrLf
                    txtinfo.Text = txtinfo.Text & "Template: " & vbTab & Trim(.Item("tmp_desc")) & vbCrLf
                    txtinfo.Text = txtinfo.Text & "SD Lines: " & vbTab & Trim(PbFileData.TemplateSDLines) & vbCrLf
                    txtinfo.Text = txtinfo.Text & "Client Name: " & vbTab & Trim(.Item("Client")) & vbCrLf
                    txtinfo.Text = txtinfo.Text & "Physician Name: " & vbTab & Trim(.Item("physician")) & vbCrLf
                    txtinfo.Text = txtinfo.Text & "Pat Naming Style: " & vbTab & chkPatientNameStyle(PbFileData.PatientNameStyle) & vbCrLf

                    ' The row's tmp_file column is written to the path in pbOpenFileName. A
                    ' failure is reported in the text box and by a message box, but the method
                    ' still returns True because no exception was raised.
                    If WriteDocFromDataTable(dt, "tmp_file", pbOpenFileName) = False Then
                        txtinfo.Text = txtinfo.Text & "Template Status" & vbTab & "Some Error in writing the template. Please use a existing one" & vbTab & Trim(.Item("physician")) & vbCrLf

                        MsgBox("Saving the Downloaded Template Document in your system Failed! Please verify you have Proper rights to Write in the Temp Folder of the System! ", MsgBoxStyle.Critical, "Document Save Error:")
                    Else
                        txtinfo.Text = txtinfo.Text & "Template Status: " & vbTab & "Template Document Saved in " & pbOpenFileName & vbCrLf

                    End If
                Else
                    ' Without a template in the row, CreateEmptyDocument(False) is called instead
                    ' of writing a file.
                    CreateEmptyDocument(False)
                End If
            End With

            Return True
        Catch ex As Exception

            txtinfo.Text = "FILE DETAILS NOT AVAILABLE"

            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads an existing document for reopening from the first row of dt into PbFileData, rebuilds
    ''' txtinfo from scratch and writes the stored document to pbOpenFileName. Unlike
    ''' ChkFileDetails, it reads the document's own columns (dffileno, dfid, dfname, df_NOSD,
    ''' df_isDNS). It writes the file whether or not TempAvailable is set.
    ''' </summary>
    Function ChkFileDetailsOpen(ByVal txtinfo As TextBox, ByVal dt As DataTable, ByVal TempAvailable As Boolean) As Boolean
        Try
            With dt.Rows(0)

                ' dffileno and dfname go through Trim without chkNull, so a DBNull in either fails
                ' the conversion to String and ends in the not-available path.
                PbFileData.VoicefileName = Trim(.Item("dffileno"))
                PbFileData.voiceFileExt = Trim(chkNull(.Item("vffileext")))
                PbFileData.DocumentFileID = chkNull0(.Item("dfid"))
                PbFileData.PatientName = Trim(.Item("dfname"))
                ' A second copy of the loaded name is kept in PatientNameold, separate from
                ' PatientName, which CreateDataSet later sends as dfname.
                PbFileData.PatientNameold = PbFileData.PatientName
                PbFileData.TemplateID = chkNull0(.Item("TemplateID"))
                PbFileData.intHl7_id = chkNull0(.Item("HL7_ID"))
                PbFileData.TemplateSDLines = chkNull0(.Item("TemplateLines"))
                PbFileData.TemplateNOSDStatus = chkNullBoolean(.Item("df_NOSD"))
                PbFileData.isDNSFile = chkNullBoolean(.Item("df_isDNS"))
                PbFileData.PatientNameStyle = chkNull0(.Item("phy_pnstyle"))

                ' The first line here uses = rather than &, so any earlier text in the box is
                ' discarded.
                If PbFileData.intHl7_id <> 0 Then
                    txtinfo.Text = "HL7 Voice File: " & vbTab & PbFileData.VoicefileName & "." & PbFileData.voiceFileExt & vbCrLf
                Else
                    txtinfo.Text = "Voice File: " & vbTab & PbFileData.VoicefileName & "." & PbFileData.voiceFileExt & vbCrLf
                End If
                txtinfo.Text = txtinfo.Text & "File Status: " & vbTab & chkDocStatus2(.Item("dfstatus2")) & vbCrLf

                txtinfo.Text = txtinfo.Text & "Patient Name: " & vbTab & PbFileData.PatientName & vbCrLf
                txtinfo.Text = txtinfo.Text & "STD Lines: " & vbTab & PbFileData.TemplateSDLines & vbCrLf
                txtinfo.Text = txtinfo.Text & "Pat Naming Style: " & vbTab & chkPatientNameStyle(PbFileData.PatientNameStyle) & vbCrLf
                ' The DNS flag wins over the extension. Otherwise "dss", in any case and with
                ' spaces trimmed, is labelled DSS, and every other extension, even an empty one,
                ' is labelled WAV.
                If PbFileData.isDNSFile = True Then
                    txtinfo.Text = txtinfo.Text & "File Type: " & vbTab & "DNS" & vbCrLf
                ElseIf PbFileData.voiceFileExt.ToLower.Trim = "dss" Then
                    txtinfo.Text = txtinfo.Text & "File Type: " & vbTab & "DSS" & vbCrLf
                Else
                    txtinfo.Text = txtinfo.Text & "File Type: " & vbTab & "WAV" & vbCrLf
                End If


                ' The dffile column is written to pbOpenFileName. On failure the user is told to
                ' download again, yet True is still returned.
                If WriteDocFromDataTable(dt, "dffile", pbOpenFileName) = False Then
                    txtinfo.Text = txtinfo.Text & "File Status" & vbTab & "Error in writing the template. Try to Download the Document Again.. Use Menu Edit->Download the Document." & vbCrLf
                    MsgBox("Saving the Downloaded Document in your system Failed! Please verify you have Proper rights to Write in the Temp Folder of the System! And Also Try to Download the Document Again.. Use Menu Edit->Download the Document.", MsgBoxStyle.Critical, "Document Save Error:")
                Else

                    txtinfo.Text = txtinfo.Text & "File Status: " & vbTab & "Saved in " & pbOpenFileName & vbCrLf
                End If

            End With
            Return True
        Catch ex As Exception
            txtinfo.Text = "FILE DETAILS NOT AVAILABLE!"
            Return False
        End Try

    End Function

    Function chkDocStatus2(ByVal category) As String

    End Function

    ''' <summary>
    ''' Packs the current document and its counters into a one-row table named TemplateTable, inside
    ''' a data set named SENDFILE. All values come from the shared PbFileData and PbUserData, and
    ''' the document bytes come from pbOpenFileName. SendMode goes to dfStatus2, EndJobState to
    ''' vfendjob, and dfStatus1 is set to False. On any error an empty set named UNSPECIFIEDERROR is
    ''' returned, the same name MyPrint checks for, so callers must test DataSetName rather than
    ''' catch an exception.
    ''' </summary>
    Function CreateDataSet(ByVal SendMode As Short, ByVal EndJobState As Short) As DataSet
        Dim ds As New DataSet("SENDFILE")
        Dim dtTable As New DataTable("TemplateTable")
        Try

            ' Column types fix what each value must convert to. dfStatus2, vfendjob and dfAccuracy
            ' are Int16, so a value above 32767 fails on assignment and yields the error data set.
            dtTable.Columns.Add("dfid", Type.GetType("System.Int32"))
            dtTable.Columns.Add("dfname", Type.GetType("System.String"))
            dtTable.Columns.Add("dfStatus1", Type.GetType("System.Boolean"))
            dtTable.Columns.Add("dfStatus2", Type.GetType("System.Int16"))
            dtTable.Columns.Add("vfendjob", Type.GetType("System.Int16"))
            dtTable.Columns.Add("mtuserid", Type.GetType("System.Int32"))
            dtTable.Columns.Add("dfLinecount", Type.GetType("System.Int32"))
            dtTable.Columns.Add("dfPageCount", Type.GetType("System.Int32"))
            dtTable.Columns.Add("dfAccuracy", Type.GetType("System.Int16"))
            dtTable.Columns.Add("dffile", Type.GetType("System.Byte[]"))
            dtTable.Columns.Add("dffileFB", Type.GetType("System.Byte[]"))
            dtTable.Columns.Add("ret2General", Type.GetType("System.Boolean"))
            dtTable.Columns.Add("df_NOSD", Type.GetType("System.Boolean"))
            dtTable.Columns.Add("fbremarks", Type.GetType("System.String"))

            Dim drRow As DataRow
            drRow = dtTable.NewRow
            drRow("dfid") = PbFileData.DocumentFileID
            drRow("dfname") = PbFileData.PatientName
            drRow("dfstatus1") = False
            drRow("dfstatus2") = SendMode
            drRow("vfendjob") = EndJobState
            drRow("mtuserid") = PbUserData.UserId
            drRow("dfLinecount") = PbFileData.LineCount
            drRow("dfPagecount") = PbFileData.Pagecount
            drRow("dfAccuracy") = PbFileData.Accuracy
            drRow("ret2General") = PbFileData.Ret2General
            drRow("df_NOSD") = PbFileData.TemplateNOSDStatus
            drRow("fbremarks") = PbFileData.FeedBack

            ' The main document bytes come from pbOpenFileName, the path ChkFileDetails and
            ' ChkFileDetailsOpen write to.
            drRow("dffile") = GetDocument(pbOpenFileName)
            ' The feedback document is attached only when feedback text exists; otherwise dffileFB
            ' stays DBNull. A FeedBack of Nothing throws on Length and gives the error data set.
            If PbFileData.FeedBack.Length <> 0 Then
                drRow("dffileFB") = GetDocument(pbOpenFileName1)
            End If

            dtTable.Rows.Add(drRow)
            ' AcceptChanges marks the row unchanged, and a copy of the table is what goes into the
            ' data set.
            dtTable.AcceptChanges()
            ds.Tables.Add(dtTable.Copy)
            ds.AcceptChanges()
            Return ds
        Catch ex As Exception
            Return New DataSet("UNSPECIFIEDERROR")
        End Try
    End Function

    ''' <summary>
    ''' Reports whether a fixed external web address answers within 30 seconds (30000 ms). Any
    ''' failure to connect, a timeout or an error response counts as no connection. The response is
    ''' closed at once, since only reachability is tested.
    ''' </summary>
    Function IsConnectionAvailable() As Boolean
        ' Initialize WebRequest
        Dim objWebRequest As WebRequest = WebRequest.Create(New System.Uri("http://www.microsoft.com/"))

        ' set the timeout value in 30 seconds
        objWebRequest.Timeout = 30000

        Try
            ' make the call to microsoft.com site
            objWebRequest.GetResponse.Close()
            Return True
        Catch ex As Exception
            Return False
        Finally
            objWebRequest = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts running processes that share this executable's process name. The current process is
    ''' one of them, so a count above one means another copy is running.
    ''' </summary>
    Function PrevInstance() As Boolean
        Dim cProcess() As Process

        cProcess = Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)
        If cProcess.Length > 1 Then Return True Else Return False

    End Function

#End Region

    ''' <summary>
    ''' Opens the PDF help file from the executable's folder with the system's default handler. If
    ''' starting it throws, for example because the file is absent, a not-found message is shown.
    ''' </summary>
    Sub ShowHelp()
        Try
            System.Diagnostics.Process.Start(System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\MTMAN_HELP.pdf")
        Catch ex As Exception
            MsgBox("Help File not found!", MsgBoxStyle.Information, "DranoRix® 2.21")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the help-not-found message directly, without trying to open anything.
    ''' </summary>
    Sub ShowUnderCons()
        MsgBox("Help file not found!", MsgBoxStyle.Information, "Info: DranoRix® 2.21")
    End Sub

    ''' <summary>
    ''' Saves a dated copy of the sent document under the user's desktop. CL3 and RCL3 logins go to
    ''' a Backup folder, other local logins to a folder named by chkChrCat for their login category,
    ''' and remote logins of other categories get no copy. The path then adds user name, today's
    ''' date as MMddyyyy and the voice file name, and the file is named after the patient.
    ''' </summary>
    Function CopyBackupFile() As Boolean
        Try
            Dim DirPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

            If chkChrCat(PbUserData.LogAs) = "CL3" Or chkChrCat(PbUserData.LogAs) = "RCL3" Then
                DirPath = DirPath & "\Backup"

            ElseIf Not PbIsRemote Then

                DirPath = DirPath & "\" & chkChrCat(PbUserData.LogAs)
            Else
                ' Exit Try leaves without copying or showing a message, and the function ends
                ' returning its default False.
                Exit Try
            End If

            ' For example user "ab", March 7 of year YYYY and voice file "V1" give
            ' Desktop\Backup\ab\0307YYYY\V1 for a CL3 login.
            DirPath = DirPath & "\" & Trim(PbUserData.UserName) & "\" & Format(DateTime.Now, "MMddyyyy") & "\" & Trim(PbFileData.VoicefileName)


            ' CreateUserFolders is called with the full folder path before the copy is attempted.
            CreateUserFolders(DirPath)
            Dim FilePath As String = DirPath & "\" & Trim(PbFileData.PatientName) & ".doc"
            Dim fcount As Short = 1
            ' File.Copy is called without overwrite, so a free name is searched: Pat.doc, then
            ' Pat_1.doc, Pat_2.doc and so on until none exists. The counter is a Short, so passing
            ' 32767 overflows into the error message path.
            While File.Exists(FilePath)
                FilePath = DirPath & "\" & Trim(PbFileData.PatientName) & "_" & Trim(CStr(fcount)) & ".doc"
                fcount = fcount + 1
            End While
            File.Copy(pbOpenFileName, FilePath)
            Return True

        Catch ex As Exception
            ' Any failure, from the folder step to the copy, is shown with the exception message,
            ' and False is returned.
            MsgBox("Desktop Copy of the Sent file not Created! " & vbCrLf & vbCrLf & "Reason: " & ex.Message, MsgBoxStyle.Information, "Desktop Copy:")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the current feedback file (pbFeedbackFileName) to Desktop\Audit or Desktop\FeedBack,
    ''' then into folders for the user name and today's date as MMddyyyy. The file is named after
    ''' inStrFileName, with the same _1, _2 suffixing as CopyBackupFile. With isAutoopen set, the
    ''' new copy is opened through OpenFile after copying.
    ''' </summary>
    Function CopyFeedbackFile(ByVal inStrFileName As String, Optional ByVal isAudit As Boolean = False, Optional ByVal isAutoopen As Boolean = False) As Boolean
        Try
            Dim DirPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            If isAudit Then
                DirPath = DirPath & "\Audit"
            Else
                DirPath = DirPath & "\FeedBack"
            End If

            DirPath = DirPath & "\" & Trim(PbUserData.UserName) & "\" & Format(DateTime.Now, "MMddyyyy")

            CreateUserFolders(DirPath)
            Dim FilePath As String = DirPath & "\" & Trim(inStrFileName) & ".doc"
            Dim fcount As Short = 1
            While File.Exists(FilePath)
                FilePath = DirPath & "\" & Trim(inStrFileName) & "_" & Trim(CStr(fcount)) & ".doc"
                fcount = fcount + 1
            End While
            File.Copy(pbFeedbackFileName, FilePath)
            If isAutoopen Then
                OpenFile(FilePath)
            End If
            Return True

        Catch ex As Exception
            MsgBox("Desktop Copy of the FeedBack file not Created! " & vbCrLf & vbCrLf & "Reason: " & ex.Message, MsgBoxStyle.Information, "Desktop Copy:")
            Return False
        End Try
    End Function

#Region "List Functions"

#Region "List Generators"

    ''' <summary>
    ''' Returns the grid's DataSource when it is a DataView. Any other source type fails the cast
    ''' and yields a new empty DataView, while a source of Nothing passes through as Nothing.
    ''' </summary>
    Function GetDataViewFromDG(ByVal datagrid As DataGrid) As DataView

        Try
            Return CType(datagrid.DataSource, DataView)
        Catch ex As Exception
            Return New DataView
        End Try

    End Function

    Function GetDataViewFromDGV(ByVal datagrid As DataGridView) As DataView
        Try
            ' A DataTable source is served through its DefaultView, so both binding styles give a
            ' view over the same rows.
            If TypeOf datagrid.DataSource Is DataTable Then Return CType(datagrid.DataSource, DataTable).DefaultView
            Return CType(datagrid.DataSource, DataView)
        Catch ex As Exception
            Return New DataView
        End Try
    End Function

    ''' <summary>
    ''' Unlike GetDataViewFromDG there is no fallback: a source that is not a DataView throws to the
    ''' caller.
    ''' </summary>
    Function GetDataTableFromDG(ByVal datagrid As DataGrid) As DataTable

        Dim DT As DataTable

        DT = (CType(datagrid.DataSource, DataView)).Table

        Return DT
    End Function

    ''' <summary>
    ''' Refills the list box with ListItem entries built from the view's rows, taking the display
    ''' text from the StrNAME column and the integer ID from StrID. Unless FirstItem is "NONE", a
    ''' first entry with ID 0 is added, "-ALL-" by default. The get...FilterString methods treat
    ''' index 0 as no filter.
    ''' </summary>
    Function FillListBox(ByVal dv As DataView, ByVal LstBox As ListBox, Optional ByVal StrID As String = "ID", Optional ByVal StrNAME As String = "NAME", Optional ByVal FirstItem As String = "-ALL-") As Boolean
        Try
            Dim i As Integer, j As Integer
            Dim StrTmp As String, StrTmpID As Integer


            ' BeginUpdate suspends repainting while the list is rebuilt. If a row fails to
            ' convert, the exception skips EndUpdate and the method returns False with the list
            ' partly filled.
            LstBox.BeginUpdate()
            LstBox.Items.Clear()

            If FirstItem <> "NONE" Then
                LstBox.Items.Add(New ListItem(FirstItem, 0))
            End If
            If dv.Count <> 0 Then
                Dim dr As DataRow
                For i = 0 To dv.Count - 1
                    dr = dv(i).Row
                    StrTmp = Convert.ToString(dr.Item(StrNAME))
                    ' Convert.ToInt32 needs a numeric ID; a DBNull or non-numeric text ID throws
                    ' and returns False.
                    StrTmpID = Convert.ToInt32(dr.Item(StrID))
                    LstBox.Items.Add(New ListItem(StrTmp, StrTmpID))
                Next
            End If
            LstBox.EndUpdate()

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a physician list query and fills cboList through FillList, passing optstr along.
    ''' CompFilter is a ready SQL condition without the WHERE keyword, in the form
    ''' getCompanyFilterString produces; when it is empty the query has no WHERE. SortBy 1 orders
    ''' PhysicianByName by name, 0 orders PhysicianByCode by code, and any other value orders
    ''' PhysicianByClientName by client name. Returns False on any exception.
    ''' </summary>
    Function UpdatePhysicianList(ByVal cboList As Object, ByVal optstr As String, ByVal CompFilter As String, ByVal SortBy As Short, Optional ByVal OptFilter As Short = 0) ' Success - If TRUE, Failure - If FALSE
        Dim dsTmp As New DataSet

        Dim StrSQL As String
        Dim strExpression As String

        Dim StrFrom As String, StrSelect As String, StrOrderBy As String

        Try


            If CompFilter <> "" Then
                CompFilter = " Where " & CompFilter
                ' OptFilter narrows a non-empty filter further. Values 1 and 2 keep physicians
                ' with voiview02 files whose vf_date falls on today's day of the year; the year
                ' itself is not compared. Value 3 keeps those with a mail address and any matching
                ' files, and other values use the condition as given. OptFilter has no effect when
                ' CompFilter is empty.
                Select Case OptFilter
                    Case 1, 2
                        ' For example CompFilter "vf_compid = 5" with OptFilter 1 becomes a
                        ' subquery selecting phy_id from voiview02 Where vf_compid = 5 And
                        ' datepart(dy,vf_date) = datepart(dy,getdate()).
                        CompFilter = " Where phy_id in (select distinct phy_id from voiview02 " & CompFilter & " And datepart(dy,vf_date) = datepart(dy,getdate())) "
                    Case 3
                        CompFilter = " Where mail_address is not NULL and phy_id in (select distinct phy_id from voiview02 " & CompFilter & ") "

                End Select

            End If

            If SortBy = 1 Then
                StrFrom = "PhysicianByName"
                StrSelect = " Name as Name, Phy_id as ID"
                StrOrderBy = " Order By Name"
            ElseIf SortBy = 0 Then
                StrFrom = "PhysicianByCode"
                StrSelect = " Name as Name, Phy_id as ID"
                StrOrderBy = " Order By Phy_Code"
            Else
                StrFrom = "PhysicianByClientName"
                StrSelect = " Name as Name, Phy_id as ID"
                StrOrderBy = " Order By hs_name"
            End If
            StrSQL = "Select " & StrSelect & " from " & StrFrom & CompFilter & StrOrderBy

            FillList(cboList, StrSQL, True, optstr)

            ' With more than one entry the first is selected. With one or none, FindString looks
            ' for optstr and yields -1 when it is absent, leaving nothing selected. The same rule
            ' follows every FillList call below.
            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)

            End If
            Return True
        Catch

            Return False
        End Try


    End Function

    ''' <summary>
    ''' Same query shape as UpdatePhysicianList, except that a non-empty CompFilter always goes
    ''' through voiview02 for the period given by selDay. OptFilter 2 compares the week number, 3
    ''' the month, and any other value the day of the year. Ordering by client name also adds
    ''' phy_code as a tie-breaker. Errors are shown in a message box before False is returned.
    ''' </summary>
    Function UpdatePhysicianListFiltered(ByVal cboList As Object, ByVal optstr As String, ByVal CompFilter As String, ByVal SortBy As Short, ByVal OptFilter As Short, ByVal selDay As Integer) ' Success - If TRUE, Failure - If FALSE
        Dim dsTmp As New DataSet

        Dim StrSQL As String
        Dim strExpression As String

        Dim StrFrom As String, StrSelect As String, StrOrderBy As String

        Try


            If CompFilter <> "" Then
                Dim TmpStr As String
                CompFilter = " Where " & CompFilter
                If OptFilter = 2 Then
                    TmpStr = " And datepart(ww,vf_date) = "
                ElseIf OptFilter = 3 Then
                    TmpStr = " And datepart(m,vf_date) = "

                Else
                    TmpStr = " And datepart(dy,vf_date) = "
                End If
                ' For example OptFilter 3 with selDay 4 appends " And datepart(m,vf_date) = 4",
                ' keeping physicians with files in month 4 of any year.
                CompFilter = " Where phy_id in (select distinct phy_id from voiview02 " & CompFilter & TmpStr & selDay & "  ) "
            End If


            If SortBy = 1 Then
                StrFrom = "PhysicianByName"
                StrSelect = " Name as Name, Phy_id as ID"
                StrOrderBy = " Order By Name"
            ElseIf SortBy = 0 Then
                StrFrom = "PhysicianByCode"
                StrSelect = " Name as Name, Phy_id as ID"
                StrOrderBy = " Order By Phy_Code"
            Else
                StrFrom = "PhysicianByClientName"
                StrSelect = " Name as Name, Phy_id as ID"
                StrOrderBy = " Order By hs_name,phy_code"
            End If
            StrSQL = "Select " & StrSelect & " from " & StrFrom & CompFilter & StrOrderBy

            FillList(cboList, StrSQL, True, optstr)

            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)

            End If
            Return True
        Catch ex As Exception

            MsgBox(ex.Message)
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Lists clients from ClientByName, ordered by name when SortBy is 1 and by hs_id otherwise. A
    ''' non-empty CompFilter is applied to PhysicianByclientName, keeping only clients with at least
    ''' one physician that matches it.
    ''' </summary>
    Function UpdateClientList(ByVal cboList As Object, ByVal optstr As String, ByVal CompFilter As String, ByVal SortBy As Short) ' Success - If TRUE, Failure - If FALSE
        Dim dsTmp As New DataSet

        Dim StrSQL As String
        Dim strExpression As String

        Dim StrFrom As String, StrSelect As String, StrOrderBy As String

        Try
            If CompFilter <> "" Then
                CompFilter = " Where hs_id in (select distinct hs_id from PhysicianByclientName where " & CompFilter & ")"
            End If

            StrFrom = "ClientByName"

            If SortBy = 1 Then
                StrSelect = " Name as Name, hs_id as ID"
                StrOrderBy = " Order By Name"
            Else
                StrSelect = " Name as Name, hs_id as ID"
                StrOrderBy = " Order By hs_id"

            End If
            StrSQL = "Select " & StrSelect & " from " & StrFrom & CompFilter & StrOrderBy

            FillList(cboList, StrSQL, True, optstr)

            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)

            End If
            Return True
        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Lists users from UserByName with their trimmed category in brackets. SortBy 1 shows the full
    ''' name and orders by it. Any other value shows the trimmed user name and orders by mtusername,
    ''' so an entry reads like "name [CAT]".
    ''' </summary>
    Function UpdateUserList(ByVal cboList As Object, ByVal optstr As String, ByVal CompFilter As String, ByVal SortBy As Short) ' Success - If TRUE, Failure - If FALSE
        Dim dsTmp As New DataSet

        Dim StrSQL As String
        Dim strExpression As String

        Dim StrFrom As String, StrSelect As String, StrOrderBy As String

        Try
            If CompFilter <> "" Then
                CompFilter = " Where " & CompFilter
            End If

            StrFrom = "UserByName"

            If SortBy = 1 Then
                StrSelect = " fullName + ' [' + rtrim(mtcategory) + ']' as Name, mtuser_id as ID"
                StrOrderBy = " Order By Name"
            Else
                StrSelect = " rtrim(mtusername) + ' [' + rtrim(mtcategory) + ']' as Name, mtuser_id as ID"
                StrOrderBy = " Order By mtusername"
            End If
            StrSQL = "Select " & StrSelect & " from " & StrFrom & CompFilter & StrOrderBy

            FillList(cboList, StrSQL, True, optstr)

            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)

            End If
            Return True
        Catch
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Fills the list with all offices ordered by description; there is no filter or sort option.
    ''' </summary>
    Function UpdateOfficeList(ByVal cboList As Object, ByVal optstr As String) ' Success - If TRUE, Failure - If FALSE
        Dim dsTmp As New DataSet

        Dim StrSQL As String
        Dim strExpression As String

        Dim StrFrom As String, StrSelect As String, StrOrderBy As String

        Try
            StrSQL = "Select mt_officeid as ID, mt_OfficeDesc as Name from mtofficeinfo order by mt_officeDesc"

            FillList(cboList, StrSQL, True, optstr)

            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)

            End If
            Return True
        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fills the list with every mail address in MTMail_Data, ordered by address. Errors are shown
    ''' before False is returned.
    ''' </summary>
    Function UpdateMailIDList(ByVal cboList As Object, ByVal optstr As String)

        Dim dsTmp As New DataSet

        Dim StrSQL As String
        Try
            StrSQL = "Select mail_id as ID, mail_address as Name from MTMail_Data order by mail_address"

            FillList(cboList, StrSQL, True, optstr)

            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)

            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Fills a combo with the five fixed customer types, each a ListString pairing the shown label
    ''' with its four-letter type code. IMPA is also the mode that UpdateClientTypeListInt lists
    ''' with codes.
    ''' </summary>
    Function UpdateCustTypeList(ByVal cboList As ComboBox)
        Try


            cboList.Items.Clear()

            cboList.Items.Add(New ListString("Importer", "IMPA"))
            cboList.Items.Add(New ListString("MLO", "TSMM"))
            cboList.Items.Add(New ListString("Container Agent", "CNGA"))
            cboList.Items.Add(New ListString("Ship Line", "TSMS"))
            cboList.Items.Add(New ListString("Terminal Operator", "TEOP"))


            cboList.DropDownWidth = 120

            ' The list always holds five items here, so the first is selected.
            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            End If

            Return True
        Catch

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Replaces the combo items with the two fixed vessel types, makes the combo pick-only
    ''' (DropDownList) and selects the first.
    ''' </summary>
    Function UpdateVesselTypeList(ByVal cboList As ComboBox, ByVal optstr As String)
        Try


            cboList.Items.Clear()

            cboList.DropDownStyle = ComboBoxStyle.DropDownList
            cboList.Items.Add(New ListString("Cargo", "C"))
            cboList.Items.Add(New ListString("Empty", "E"))
            cboList.SelectedIndex = 0
            cboList.DropDownWidth = 90

            Return True
        Catch

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fixed nature-of-cargo choices, each shown with its code prefix and carrying the bare code as
    ''' value; the first entry is preselected.
    ''' </summary>
    Function UpdateNatureofCargoList(ByVal cboList As ComboBox, ByVal optstr As String)
        Try


            cboList.Items.Clear()

            cboList.DropDownStyle = ComboBoxStyle.DropDownList
            cboList.Items.Add(New ListString("DB - DRY BULK", "DB"))
            cboList.Items.Add(New ListString("LB - LIQUID BULK", "LB"))
            cboList.Items.Add(New ListString("C - CONTAINERISED", "C"))
            cboList.Items.Add(New ListString("P - NON CONTAINERIZED PACKAGES", "P"))
            cboList.Items.Add(New ListString("CP - PART OF THE CONSIGNMENT IS CONTAINERIZED", "CP"))
            cboList.SelectedIndex = 0

            Return True
        Catch

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fixed vessel movement types with two-letter codes; the wider drop-down fits the long labels.
    ''' </summary>
    Function UpdateVesselTypMvmt(ByVal cboList As ComboBox, ByVal optstr As String)
        Try


            cboList.Items.Clear()

            cboList.DropDownStyle = ComboBoxStyle.DropDownList
            cboList.Items.Add(New ListString("Foreign to Indian Port or Vice versa", "FI"))
            cboList.Items.Add(New ListString("Indian Port to Indian Port", "II"))
            cboList.Items.Add(New ListString("Between Indian Ports through SL/BL waters)", "RI"))
            cboList.SelectedIndex = 0
            cboList.DropDownWidth = 220

            Return True
        Catch

            Return False
        End Try

    End Function


    ''' <summary>
    ''' Fixed message types SAM, SAA, SDN, SDA and SEI, each with its description; SAM is
    ''' preselected.
    ''' </summary>
    Function UpdateMessageType(ByVal cboList As ComboBox, ByVal optstr As String)
        Try


            cboList.Items.Clear()

            cboList.DropDownStyle = ComboBoxStyle.DropDownList
            cboList.Items.Add(New ListString("SAM - Sea Arrival Manifest", "SAM"))
            cboList.Items.Add(New ListString("SAA - Sea Arrival Amendment", "SAA"))
            cboList.Items.Add(New ListString("SDN - Sea Departure Manifest", "SDN"))
            cboList.Items.Add(New ListString("SDA - Sea Departure Amendment", "SDA"))
            cboList.Items.Add(New ListString("SEI - Sea Entry Inward", "SEI"))
            cboList.SelectedIndex = 0
            cboList.DropDownWidth = 150

            Return True
        Catch

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fixed item types with codes GC, UB and OT; GC is preselected.
    ''' </summary>
    Function UpdateItemTypeList(ByVal cboList As ComboBox, ByVal optstr As String)
        Try


            cboList.Items.Clear()

            cboList.DropDownStyle = ComboBoxStyle.DropDownList
            cboList.Items.Add(New ListString("GC - Government Cargo", "GC"))
            cboList.Items.Add(New ListString("UB - Un-accompanied Baggage", "UB"))
            cboList.Items.Add(New ListString("OT - Other Cargo", "OT"))
            cboList.SelectedIndex = 0
            cboList.DropDownWidth = 150

            Return True
        Catch

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fixed transport modes T, R and S; T is preselected.
    ''' </summary>
    Function UpdateModeofTransportList(ByVal cboList As ComboBox, ByVal optstr As String)
        Try


            cboList.Items.Clear()

            cboList.DropDownStyle = ComboBoxStyle.DropDownList
            cboList.Items.Add(New ListString("T - Train", "T"))
            cboList.Items.Add(New ListString("R - Road", "R"))
            cboList.Items.Add(New ListString("S - Ship", "S"))
            cboList.SelectedIndex = 0
            cboList.DropDownWidth = 120

            Return True
        Catch

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fills the combo from the igm_CheckList_Options enum in the order Enum.GetValues returns,
    ''' which is sorted by value. Each member's name is the text and its integer value is the ID.
    ''' </summary>
    Function UpdateChecklistOptions(ByVal cboList As ComboBox, ByVal optstr As String)
        Try


            cboList.Items.Clear()

            cboList.DropDownStyle = ComboBoxStyle.DropDownList
            Dim Lst As Array
            Lst = System.Enum.GetValues(GetType(igm_CheckList_Options))
            Dim MyItemName As igm_CheckList_Options
            For Each MyItemName In Lst
                ' The CInt, ToString and CInt round-trip yields the same integer, so a member
                ' whose value is 3 gets its name as text and ID 3.
                cboList.Items.Add(New ListItem(MyItemName.ToString, CInt((CInt(MyItemName)).ToString)))
            Next

            cboList.SelectedIndex = 0
            cboList.DropDownWidth = 120

            Return True
        Catch

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fixed cargo movement types LC, TC and TI; LC is preselected.
    ''' </summary>
    Function UpdateCargoMeovementList(ByVal cboList As ComboBox, ByVal optstr As String)
        Try


            cboList.Items.Clear()

            cboList.DropDownStyle = ComboBoxStyle.DropDownList
            cboList.Items.Add(New ListString("LC - Local Cargo", "LC"))
            cboList.Items.Add(New ListString("TC - Transhipment Cargo", "TC"))
            cboList.Items.Add(New ListString("TI - Transhipment to ICD - SMTP", "TI"))
            cboList.SelectedIndex = 0
            cboList.DropDownWidth = 200

            Return True
        Catch

            Return False
        End Try


    End Function

    ''' <summary>
    ''' A Yes/No choice whose value equals its text. With two items the rule below selects index 1,
    ''' so No is the default.
    ''' </summary>
    Function UpdateYesNoList(ByVal cboList As ComboBox, ByVal optstr As String)
        Try
            cboList.Items.Clear()

            cboList.DropDownStyle = ComboBoxStyle.DropDownList
            cboList.Items.Add(New ListString("Yes", "Yes"))
            cboList.Items.Add(New ListString("No", "No"))


            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 1
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)
            End If
            Return True
        Catch
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Mail type choices with IDs 1 to 4, preceded by optstr as an entry with ID 0 that is selected
    ''' by default.
    ''' </summary>
    Function UpdateMailTypeList(ByVal cboList As ComboBox, ByVal optstr As String)
        Try
            cboList.Items.Clear()

            cboList.Items.Add(New ListItem(optstr, 0))
            cboList.Items.Add(New ListItem("Type 1", 1))
            cboList.Items.Add(New ListItem("Type 2", 2))
            cboList.Items.Add(New ListItem("Type 3", 3))
            cboList.Items.Add(New ListItem("Type 4", 4))

            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)
            End If
            Return True
        Catch
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Day offsets for mail dates: Same Day 0, Next Day 1, Previous Day -1. The leading optstr
    ''' entry also carries 0, so by ID it cannot be told apart from Same Day.
    ''' </summary>
    Function UpdateMailDateList(ByVal cboList As ComboBox, ByVal optstr As String)
        Try
            cboList.Items.Clear()

            cboList.Items.Add(New ListItem(optstr, 0))
            cboList.Items.Add(New ListItem("Same Day", 0))
            cboList.Items.Add(New ListItem("Next Day", 1))
            cboList.Items.Add(New ListItem("Previous Day", -1))

            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)
            End If
            Return True
        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Merge filter with optstr as ID 0 and selected, Mail Merged as 1 and Not Merged as 0. As
    ''' above, the first and last entries share ID 0.
    ''' </summary>
    Function UpdateMailMergeList(ByVal cboList As ComboBox, ByVal optstr As String)

        Try
            cboList.Items.Clear()

            cboList.Items.Add(New ListItem(optstr, 0))
            cboList.Items.Add(New ListItem("Mail Merged", 1))
            cboList.Items.Add(New ListItem("Not Merged", 0))
            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)
            End If
            Return True
        Catch
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Name-check filter with optstr as ID 0 and selected, Name Checked as 1 and Not Checked as 0.
    ''' </summary>
    Function UpdateMailNameCheckList(ByVal cboList As ComboBox, ByVal optstr As String)

        Try
            cboList.Items.Clear()


            cboList.Items.Add(New ListItem(optstr, 0))
            cboList.Items.Add(New ListItem("Name Checked", 1))
            cboList.Items.Add(New ListItem("Not Checked", 0))

            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)
            End If
            Return True
        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fills a list box rather than a combo: optstr as ID 0, DNS Files as 1 and Normal Files as 2,
    ''' with the first selected.
    ''' </summary>
    Function UpdateDNSOptionsList(ByVal cboList As ListBox, ByVal optstr As String)

        Try
            cboList.Items.Clear()
            cboList.Items.Add(New ListItem(optstr, 0))
            cboList.Items.Add(New ListItem("DNS Files", 1))
            cboList.Items.Add(New ListItem("Normal Files", 2))

            If cboList.Items.Count > 1 Then
                cboList.SelectedIndex = 0
            Else
                cboList.SelectedIndex = cboList.FindString(optstr)
            End If
            Return True
        Catch
            Return False
        End Try

    End Function
#End Region

    ''' <summary>
    ''' Finds the upload folder for a physician on a given date and returns every .doc file in it
    ''' and its subfolders. The physician's first file row for that day is read from phyview02, and
    ''' the folder path is also handed back through phyFoldername. An empty list is returned when no
    ''' row is found, the folder cannot be read, or anything throws.
    ''' </summary>
    Function GetAttachFileslist(ByVal Phy_ID As Integer, ByRef phyFoldername As String, ByVal Seldate As Date) As ArrayList
        Dim Rstr As New ArrayList
        Dim FilesCount As Integer
        Dim strPhyCode, strFname, strLname, strCity, strClientName, strCompanyName As String
        Dim strSubFoldername As String
        Dim strMainFoldername As String
        Dim strDirname As String
        Dim ds As New DataSet
        Try


            ' Seldate is embedded in quotes as its string form and parsed by the database. Both
            ' the day of the year and the year must match vf_date.
            Dim strSql As String = "select Top 1 * from phyview02 where phy_id = " & Phy_ID & " and datepart(dy,vf_date) = datepart(dy, '" & Seldate & "') and datepart(yy,vf_date) = datepart(yy, '" & Seldate & "') "

            GetDataSet(ds, strSql)

            With ds.Tables(0)

                If .Rows.Count = 0 Then
                    MsgBox("No Physician Data Found")
                    ' Exit Try skips to returning the still-empty list, and phyFoldername is left
                    ' unchanged.
                    Exit Try
                Else
                    With .Rows(0)
                        Dim DocID As Integer
                        DocID = chkNull0(.Item("df_id"))
                        FilesCount += 1
                        strPhyCode = chkNull0(.Item("phy_Code"))
                        ' The format has positive, negative and zero sections: code 7 becomes
                        ' "0007", -7 also becomes "0007", and 0 becomes "XXXX".
                        strPhyCode = CDbl(strPhyCode).ToString("0000;0000;XXXX")
                        strFname = chkNull(.Item("phy_fname"))
                        If strFname = "" Then strFname = "Physician First Name NA"
                        strLname = chkNull(.Item("phy_lname"))
                        If strLname = "" Then strLname = "Physician Last Name NA"
                        ' The city is added only when the cityadd flag is nonzero. Otherwise the
                        ' folder name ends in a space that the final Trim removes.
                        If chkNull0(.Item("cityadd")) Then
                            strCity = chkNull(.Item("phy_city"))
                            If strCity = "" Then strCity = "City Name NA"
                        Else
                            strCity = ""
                        End If
                        strClientName = chkNull(.Item("hs_name"))
                        If strClientName = "" Then strClientName = "Client Name NA"
                        strCompanyName = chkNull(.Item("cn_name"))
                        If strCompanyName = "" Then strCompanyName = "Company Name NA"

                        Dim VFDate As Date
                        VFDate = ClsData.ChkDate(.Item("vf_date"))

                        strMainFoldername = "D:\Ready for Upload\Ready For Upload"
                        ' The date folder is MMddyy, so month 3, day 7 in a year ending in 24
                        ' gives "030724". Below it come company and client names, each replaced by
                        ' an NA text when empty.
                        strDirname = strMainFoldername & "\" & VFDate.Month.ToString.PadLeft(2, "0"c) & VFDate.Day.ToString.PadLeft(2, "0"c) & Right(VFDate.Year.ToString, 2) & "\" & strCompanyName & "\" & strClientName

                        ' The physician folder reads code, dash, then first name, last name and
                        ' city, for example "0007-First Last City".
                        strSubFoldername = Trim(strDirname & "\" & strPhyCode & "-" & strFname & " " & strLname & " " & strCity)
                        phyFoldername = strSubFoldername


                        ' Files are appended from all subfolders. If the search fails, the list is
                        ' replaced by a fresh empty one.
                        If Not GetFilesinDirectory(Rstr, strSubFoldername, "*.doc") Then
                            Rstr = New ArrayList
                        End If


                    End With

                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "File Attaching Failed:")
            Rstr = New ArrayList
        End Try

        Return Rstr

    End Function
    ''' <summary>
    ''' Appends every file matching the pattern in Dirname to the caller's list, including
    ''' subfolders unless SearchAll is False. The list is not cleared first. GetFiles builds the
    ''' whole collection before anything is added, so a missing or unreadable folder adds nothing
    ''' and returns False.
    ''' </summary>
    Function GetFilesinDirectory(ByRef FilesList As ArrayList, ByVal Dirname As String, Optional ByVal ext As String = "*.doc", Optional ByVal SearchAll As Boolean = True) As Boolean
        Dim ssFiles As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Try
            If SearchAll Then
                ssFiles = My.Computer.FileSystem.GetFiles(Dirname, Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, ext)
            Else
                ssFiles = My.Computer.FileSystem.GetFiles(Dirname, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, ext)
            End If

            For Each sFile As String In ssFiles
                FilesList.Add(sFile)
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Adds every file directly in Dirname regardless of ext. Then each direct subfolder that holds
    ''' files is searched through GetFilesinDirectory, with ext and its subfolders. A subfolder
    ''' holding only further folders is skipped. Errors are shown before False is returned.
    ''' </summary>
    Function GetFilesinDirectoryold(ByRef FilesList As ArrayList, ByVal Dirname As String, Optional ByVal ext As String = "*.doc") As Boolean
        Try

            Dim Dirnames() As String = System.IO.Directory.GetFiles(Dirname)
            Dim Elem As String

            For Each Elem In Dirnames
                FilesList.Add(Elem)
            Next

            Dim fsd() As String = Directory.GetDirectories(Dirname)

            For Each sSd As String In fsd
                Dim filesfoundfolder As Boolean
                With System.IO.Directory.GetFiles(sSd)
                    filesfoundfolder = (.Length > 0)
                End With
                If filesfoundfolder Then
                    GetFilesinDirectory(FilesList, sSd, ext)

                End If

            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Returns the office description for a physician, or an empty string when no row is found or
    ''' the query throws; errors are not reported.
    ''' </summary>
    Function GetOfficeInfo(ByVal SelphyId As Integer) As String
        GetOfficeInfo = ""

        Dim ds As New DataSet
        Try

            Dim strSql As String = "Select mt_officedesc as Name from physicianByName where phy_id = " & SelphyId

            GetDataSet(ds, strSql)

            ' Rows.Count serves as a Boolean, so any nonzero count counts as found, and only the
            ' first row is read.
            If ds.Tables(0).Rows.Count Then
                GetOfficeInfo = chkNull(ds.Tables(0).Rows(0).Item("name"))
            End If

        Catch

        End Try

    End Function

    ''' <summary>
    ''' Looks up the local physician code for an HL7 reference code, with the input quoted through
    ''' ConvSQLStr. The code is returned as text, falling back to "1234" when no row is found, the
    ''' code is zero, or the query fails. Only the failure case shows a message.
    ''' </summary>
    Function GetPhyCode(ByVal SelphyCode As String) As String
        GetPhyCode = ""

        Dim ds As New DataSet
        Try

            Dim strSql As String = "Select phy_code as Name from physicianByName where Phy_hl7RefCode = " & ConvSQLStr(SelphyCode)

            GetDataSet(ds, strSql)

            If ds.Tables(0).Rows.Count Then
                GetPhyCode = chkNull0(ds.Tables(0).Rows(0).Item("name"))
            End If


        Catch ex As Exception

            MsgBox("Local Physician Code not Available. using Default 1234!" & vbCrLf & "More Info:" & ex.Message, MsgBoxStyle.Information, "Error: DranoRix® 2.21")
            GetPhyCode = "1234"
        End Try
        ' An empty result from a missing row and a code equal to zero both become "1234".
        If GetPhyCode = String.Empty OrElse GetPhyCode = 0 Then GetPhyCode = "1234"

    End Function

    ''' <summary>
    ''' Returns True only when no voiview02 file matching filterstr has a vf_endjob other than 2. An
    ''' empty filter, a nonzero count and any error all return False. filterstr is appended after
    ''' AND as raw SQL, so it must be a complete condition.
    ''' </summary>
    Function GetMTwaitStatus(ByVal filterstr As String) As Boolean
        GetMTwaitStatus = False

        Dim dscount As New DataSet
        Dim itmp As Integer
        Try
            If filterstr = "" Then
                Return False
            End If
            Dim StrSql As String = "Select count(*) as FileCount from voiview02 where vf_endjob <> 2 AND  " & filterstr

            GetDataSet(dscount, StrSql)

            If dscount.Tables(0).Rows.Count Then
                itmp = chkNull0(dscount.Tables(0).Rows(0).Item("FileCount"))
            End If
            ' If no row comes back, itmp stays 0, which also gives True.
            If itmp = 0 Then
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try

        Return GetMTwaitStatus

    End Function
    ''' <summary>
    ''' Reads the physician's mail settings and fills the mail address, subject and body through the
    ''' ByRef parameters. The report date is the database's current date shifted by the physician's
    ''' phy_date days. The subject format depends on the mail type. Returns False when the physician
    ''' is not found or anything throws.
    ''' </summary>
    Function getPhysicianData(ByRef StrmailID As String, ByRef Subject As String, ByRef Body As String, ByVal phy_id As Integer, ByVal strOfficeInfo As String, ByVal CustomMailType As Short) As Boolean
        Dim strSql As String
        Dim strExpression As String

        Dim ds As New DataSet
        Try

            Dim StrFrom As String, StrSelect As String, StrOrderBy As String

            StrFrom = "PhysicianByName"
            StrSelect = " phy_Mail1, phy_mail2, Phy_fname, Phy_Lname, Phy_Code, vf_compid, phy_date, getDate() as CurDate, mail_Address"
            strSql = "Select " & StrSelect & " from " & StrFrom & " Where phy_id = " & phy_id

            GetDataSet(ds, strSql)

            Dim strPhyFname, strPhyLname, StrPhyCode As String
            Dim intmailtype As Integer
            Dim CurTransDate As Date
            Dim intPhydate, inttype1, inttype2, intcompid As Integer
            If ds.Tables(0).Rows.Count Then
                strPhyLname = chkNull(ds.Tables(0).Rows(0).Item("Phy_Lname"))
                strPhyFname = chkNull(ds.Tables(0).Rows(0).Item("Phy_Fname"))
                StrPhyCode = ds.Tables(0).Rows(0).Item("Phy_Code")
                CurTransDate = ds.Tables(0).Rows(0).Item("CurDate")
                intPhydate = chkNull0(ds.Tables(0).Rows(0).Item("phy_date"))
                ' phy_date is an offset in days: -1 with a server date on the 7th gives a report
                ' date on the 6th.
                CurTransDate = CurTransDate.AddDays(intPhydate)
                intmailtype = chkNull0(ds.Tables(0).Rows(0).Item("phy_Mail1"))
                inttype2 = chkNull0(ds.Tables(0).Rows(0).Item("phy_Mail2"))
                intcompid = chkNull0(ds.Tables(0).Rows(0).Item("vf_compid"))
                StrmailID = chkNull0(ds.Tables(0).Rows(0).Item("mail_Address"))
            Else
                Return False
            End If

            ' The code is padded to four digits, so 12 becomes "0012", and the last name is put in
            ' proper case.
            StrPhyCode = StrPhyCode.PadLeft(4, "0"c)
            strPhyLname = StrConv(strPhyLname, VbStrConv.ProperCase)
            Dim StrFooter As String
            ' RepDate is built as MM/dd/yyyy, so month 3, day 6 gives "03/06/" followed by the
            ' four-digit year.
            Dim RepDate As String = CurTransDate.Month.ToString.PadLeft(2, "0"c) & "/" & CurTransDate.Day.ToString.PadLeft(2, "0"c) & "/" & CurTransDate.Year.ToString.PadLeft(4, "0"c)
            ' vf_compid 102 gets a confidentiality notice as its footer; every other company gets
            ' an address block.
            If intcompid = 102 Then
                StrFooter = vbCrLf & vbCrLf & vbCrLf & "Thanks" & vbCrLf & vbCrLf
                StrFooter = StrFooter & "===========================================" & vbCrLf
                StrFooter = StrFooter & "This E-Mail, including attachments, may include confidential and/or " & vbCrLf
                StrFooter = StrFooter & "proprietary information, and may be used only by the person or entity to " & vbCrLf
                StrFooter = StrFooter & "which it is addressed. If the reader of this e-mail is not the intended " & vbCrLf
                StrFooter = StrFooter & "recipient or his or her authorized agent, the reader is hereby notified" & vbCrLf
                StrFooter = StrFooter & "that  any dissemination, distribution or copying of this e-mail is " & vbCrLf
                StrFooter = StrFooter & "prohibited. If you have received this e-mail in error, please notify the " & vbCrLf
                StrFooter = StrFooter & "sender by replying  to this message and delete this e-mail immediately." & vbCrLf
            Else
                StrFooter = vbCrLf & vbCrLf & vbCrLf & "Example Medical Services, LLC" & vbCrLf
                StrFooter = StrFooter & "1 Sample Street" & vbCrLf
                StrFooter = StrFooter & "Sampletown, ST 00000" & vbCrLf & vbCrLf
                StrFooter = StrFooter & "www.medical-services.example" & vbCrLf
            End If

            ' A nonzero CustomMailType overrides the physician's own phy_Mail1 type; 0 keeps it.
            If CustomMailType Then intmailtype = CustomMailType


            ' Type 1 puts code and last name before the date. Type 2 puts the quoted doctor name
            ' after the date. Type 3 uses first and last initials instead of the code. Any other
            ' type leaves Subject and Body as passed in, so only the footer is appended to the
            ' incoming Body.
            If intmailtype = 1 Then
                Subject = StrPhyCode & " Dr." & strPhyLname & " Reports for " & RepDate
                Body = "Please find the attached reports for " & RepDate & " of Dr." & strPhyLname & "." & vbCrLf
                ' A non-empty office description is appended to the subject in each of the three
                ' types.
                If strOfficeInfo <> String.Empty Then
                    Subject = Subject & " " & strOfficeInfo
                End If
            ElseIf intmailtype = 2 Then
                Subject = StrPhyCode & " Reports for " & RepDate & " " & ConvQUOTE("Dr." & strPhyLname)
                Body = "Please find the attached reports for " & RepDate & " of Dr." & strPhyLname & "." & vbCrLf
                If strOfficeInfo <> String.Empty Then
                    Subject = Subject & " " & strOfficeInfo
                End If
            ElseIf intmailtype = 3 Then
                Subject = Left(strPhyFname, 1).ToUpper & Left(strPhyLname, 1).ToUpper & " Reports for " & RepDate & " " & ConvQUOTE("Dr." & strPhyLname)
                Body = "Please find the attached reports for " & RepDate & " of Dr." & strPhyLname & "." & vbCrLf
                If strOfficeInfo <> String.Empty Then
                    Subject = Subject & " " & strOfficeInfo
                End If
            End If

            Body = Body & StrFooter

            Return True

        Catch

            Return False
        End Try


    End Function

#Region "Lists"
    ''' <summary>
    ''' Fills the list with all companies, using cn_name as text and vf_compid as ID, through the
    ''' shared FillList selection rule.
    ''' </summary>
    Function UpdateCompanyList(ByVal cboList As Object, ByVal optstr As String)

        Dim dsTmp As New DataSet

        Dim strsql As String = "Select cn_name as NAME,vf_compid as ID from companybyname order by cn_name"

        Try
            FillList(cboList, strsql, True, optstr)

            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)
            End If
            Return True
        Catch

            Return False
        End Try

    End Function
    ''' <summary>
    ''' Chooses the branch query from the user's category. Each of the seven J-categories sees only
    ''' its agent's ports, ADMN sees all, and any other category gets a TOP 0 query that returns no
    ''' rows.
    ''' </summary>
    Function UpdateBranchList(ByVal cboList As Object, ByVal optstr As String)

        Dim dsTmp As New DataSet
        Dim strsql As String
        If PbUserData.Category = "JSMT" Then
            strsql = "Select ShortAgentPortName as NAME,AgentPortID as ID from LstAgentPort WHERE AgentID = 101 order by AgentID "

        ElseIf PbUserData.Category = "JMMT" Then
            strsql = "Select ShortAgentPortName as NAME,AgentPortID as ID from LstAgentPort WHERE AgentID = 102 order by AgentID "

        ElseIf PbUserData.Category = "JMPR" Then
            strsql = "Select ShortAgentPortName as NAME,AgentPortID as ID from LstAgentPort WHERE AgentID = 103 order by AgentID "


        ElseIf PbUserData.Category = "JSPR" Then
            strsql = "Select ShortAgentPortName as NAME,AgentPortID as ID from LstAgentPort WHERE AgentID = 104 order by AgentID "

        ElseIf PbUserData.Category = "JMMG" Then
            strsql = "Select ShortAgentPortName as NAME,AgentPortID as ID from LstAgentPort WHERE AgentID = 105 order by AgentID "

        ElseIf PbUserData.Category = "JMKP" Then
            strsql = "Select ShortAgentPortName as NAME,AgentPortID as ID from LstAgentPort WHERE AgentID = 106 order by AgentID "

        ElseIf PbUserData.Category = "JMNM" Then
            strsql = "Select ShortAgentPortName as NAME,AgentPortID as ID from LstAgentPort WHERE AgentID = 107 order by AgentID "

        ElseIf PbUserData.Category = "ADMN" Then
            strsql = "Select ShortAgentPortName as NAME,AgentPortID as ID from LstAgentPort order by AgentID "


        Else
            strsql = "Select top 0 ShortAgentPortName as NAME,AgentPortID as ID from LstAgentPort order by AgentID "
        End If


        Try
            FillList(cboList, strsql, True, optstr)

            ' DropDownStyle is set on the late-bound cboList, so a control without that property
            ' throws here and returns False.
            cboList.DropDownStyle = ComboBoxStyle.DropDownList


            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)
            End If
            Return True
        Catch

            Return False
        End Try

    End Function
    ''' <summary>
    ''' Fills the vessel list with Vessel_ID as ID. The text is the vessel name for IMOCODE and the
    ''' call sign for CALLSIGN, and FillListWithAutoComplete also receives txtBox. Any other mode
    ''' leaves the query text empty.
    ''' </summary>
    Function UpdateIMOList(ByVal cboList As Object, ByVal optstr As String, ByVal txtBox As TextBox, ByVal Mode As String)
        Dim strsql As String = ""
        Dim dsTmp As New DataSet

        If Mode = "IMOCODE" Then
            strsql = "SELECT [Vessel_ID] as ID, VesselName as NAME FROM VesselProfile order by name"
        ElseIf Mode = "CALLSIGN" Then
            strsql = "SELECT [Vessel_ID] as ID, VesselCallSign as NAME FROM VesselProfile order by name"

        End If

        Try
            FillListWithAutoComplete(cboList, strsql, True, txtBox, optstr)

            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
            Else
                cboList.SelectedIndex = cboList.findstring(optstr)
            End If
            Return True
        Catch

            Return False
        End Try


    End Function
#End Region


    ''' <summary>
    ''' Picks the lookup table from Mode. Five fixed modes read package types, units, cargo
    ''' descriptions, goods descriptions, or marks and numbers. Any other mode is taken as a client
    ''' type code and lists matching customers from LstCustomer, with the customer code as ID. IDs
    ''' here are strings, hence FillListWithAutoCompleteStr.
    ''' </summary>
    Function UpdateClientTypeListStr(ByVal cboList As Object, ByVal txtBox As TextBox, ByVal Mode As String, Optional ByVal AddEmpty As Boolean = False)
        Dim strsql As String = ""
        Dim dsTmp As New DataSet

        If Mode = "TYPEPACK" Then
            strsql = "SELECT TSCODE as ID ,TSNAME as NAME FROM LstPackageType order by TSName"
        ElseIf Mode = "UNITS" Then
            strsql = "SELECT TSCODE as ID ,TSNAME as NAME FROM LstUnits order by TSName"

        ElseIf Mode = "CARGODESC" Then
            strsql = "SELECT cargoDesc as ID ,CargoDesc as NAME FROM LstCargoDesc order by CargoDesc"
        ElseIf Mode = "GOODSDESC" Then
            strsql = "SELECT GoodsDesc as ID ,GoodsDesc as NAME FROM LstGoodsDesc order by GoodsDesc"
        ElseIf Mode = "MARKSNUM" Then
            strsql = "SELECT MarksNum as ID ,MarksNum as NAME FROM LstMarksNum order by MarksNum"
        Else
            strsql = "SELECT ctCode as ID ,ctNAME as NAME FROM LstCustomer WHERE ctClientType = " & ConvSQLStr(Mode.Trim) & " order by ctName"
        End If

        Try
            FillListWithAutoCompleteStr(cboList, strsql, txtBox, AddEmpty)

            ' The style is set only when more than one entry exists. CARGODESC stays editable
            ' (DropDown) and all others are pick-only. On a query error the user is asked to
            ' retry, and False is returned.
            If cboList.Items.Count > 1 Then
                cboList.selectedindex = 0
                If Mode = "CARGODESC" Then
                    cboList.DropDownStyle = ComboBoxStyle.DropDown
                Else
                    cboList.DropDownStyle = ComboBoxStyle.DropDownList

                End If
            End If
            Return True
        Catch ex As Exception

            MsgBox("Could Not connect to the Central Server. Retry Again" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Client List Update")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Integer-ID variant. IMPA lists importers as "Name [CODE] " and NOPY lists plain names. Any
    ''' other mode becomes a one-row query with ID 0 whose name is the mode text itself. With
    ''' AddAutoText False nothing is loaded, but the selection step still runs on the items already
    ''' present.
    ''' </summary>
    Function UpdateClientTypeListInt(ByVal cboList As Object, ByVal txtBox As TextBox, ByVal Mode As String, Optional ByVal AddEmpty As Boolean = False, Optional ByVal AddAutoText As Boolean = True)
        Dim strsql As String = ""
        Dim dsTmp As New DataSet

        If Mode = "IMPA" Then
            ' COLLATE DATABASE_DEFAULT on both parts lets CONCAT join the name and code columns
            ' even when their collations differ.
            strsql = "SELECT ctID as ID ,concat(ctName COLLATE DATABASE_DEFAULT, ' [',  ctCode COLLATE DATABASE_DEFAULT, '] ' ) as NAME FROM LstCustomer WHERE ctClientType = " & ConvSQLStr(Mode.Trim) & " order by ctName"
        ElseIf Mode = "NOPY" Then
            strsql = "SELECT ctID as ID ,ctNAME as NAME FROM LstCustomer WHERE ctClientType = " & ConvSQLStr(Mode.Trim) & " order by ctName"

        Else
            strsql = "Select 0 as ctID, " & ConvSQLStr(Mode.Trim) & " as Name"
        End If


        Try
            If AddAutoText Then
                FillListWithAutoCompleteInt(cboList, strsql, txtBox, AddEmpty)

            End If

            ' Here a single entry is enough to select index 0, and every mode ends as
            ' DropDownList.
            If cboList.Items.Count > 0 Then
                cboList.selectedindex = 0
                If Mode = "IMPA" Or Mode = "NOPY" Then
                    cboList.DropDownStyle = ComboBoxStyle.DropDownList
                Else
                    cboList.DropDownStyle = ComboBoxStyle.DropDownList


                End If
            End If
            Return True
        Catch ex As Exception

            MsgBox("Could Not connect to the Central Server. Retry Again" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Client List Update")
            Return False
        End Try

    End Function

#Region "Auto Complete"
    ''' <summary>
    ''' Turns column ColName of dt into the text box's suggestion source, adding each row's value as
    ''' text; DBNull values become empty strings through ToString. Errors are shown in a message box
    ''' and no value is returned.
    ''' </summary>
    Function GetTextBoxAutoComplete(ByVal txtBox As TextBox, ByVal dt As DataTable, ByVal ColName As String)

        Dim MyPortCodesCollection As New AutoCompleteStringCollection
        Try
            txtBox.SuspendLayout()
            If dt.Rows.Count Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    MyPortCodesCollection.Add(dt.Rows(i).Item(ColName).ToString)
                Next

            End If
            ' The custom source is assigned after it is filled. Suggest mode lists matches in a
            ' drop-down without completing the typed text.
            txtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtBox.AutoCompleteCustomSource = MyPortCodesCollection
            txtBox.AutoCompleteMode = AutoCompleteMode.Suggest
            txtBox.ResumeLayout()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")

        End Try
    End Function

    ''' <summary>
    ''' Same as GetTextBoxAutoComplete, but the rows come from GetPortList(SortMode) and the TSCODE
    ''' column is used.
    ''' </summary>
    Function UpdatePortListAutoComplete(ByVal txtBox As TextBox, ByVal SortMode As String)

        Dim dt As New DataTable

        Dim MyPortCodesCollection As New AutoCompleteStringCollection
        Try

            dt = GetPortList(SortMode)
            txtBox.SuspendLayout()
            If dt.Rows.Count Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    MyPortCodesCollection.Add(dt.Rows(i).Item("TSCODE").ToString)
                Next

            End If
            txtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtBox.AutoCompleteCustomSource = MyPortCodesCollection
            txtBox.AutoCompleteMode = AutoCompleteMode.Suggest
            txtBox.ResumeLayout()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")

        End Try
    End Function

    ''' <summary>
    ''' Gives several text boxes port-code suggestions from one GetPortList call. One collection
    ''' instance is shared by every box; the row loop runs once per box and adds to that same
    ''' collection each time.
    ''' </summary>
    Function UpdatePortListAutoCompleteMulti(ByVal txtBoxes As List(Of TextBox), ByVal SortMode As String)

        Dim dt As New DataTable

        Dim MyPortCodesCollection As New AutoCompleteStringCollection
        Try

            dt = GetPortList(SortMode)
            For Each txtBox As TextBox In txtBoxes
                txtBox.SuspendLayout()
                If dt.Rows.Count Then
                    For i As Integer = 0 To dt.Rows.Count - 1
                        MyPortCodesCollection.Add(dt.Rows(i).Item("TSCODE").ToString)
                    Next

                End If
                txtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
                txtBox.AutoCompleteCustomSource = MyPortCodesCollection
                txtBox.AutoCompleteMode = AutoCompleteMode.Suggest
                txtBox.ResumeLayout()
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")

        End Try
    End Function
    ''' <summary>
    ''' Like UpdatePortListAutoComplete, but suggests port names from TSName instead of codes.
    ''' </summary>
    Function UpdatePortListAutoCompleteName(ByVal txtBox As TextBox, ByVal SortMode As String)

        Dim dt As New DataTable

        Dim MyPortCodesCollection As New AutoCompleteStringCollection
        Try

            dt = GetPortList(SortMode)
            txtBox.SuspendLayout()
            If dt.Rows.Count Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    MyPortCodesCollection.Add(dt.Rows(i).Item("TSName").ToString)
                Next

            End If
            txtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtBox.AutoCompleteCustomSource = MyPortCodesCollection
            txtBox.AutoCompleteMode = AutoCompleteMode.Suggest
            txtBox.ResumeLayout()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")

        End Try
    End Function
#End Region
    ''' <summary>
    ''' Turns the selected list item into a SQL condition on vf_compid. No selection (-1) or the
    ''' first item, the "-ALL-" entry from FillListBox, gives an empty string, meaning no filter.
    ''' Otherwise the item's ID is quoted by ConvSQLStr and appended after " vf_compid = ". Any
    ''' error also yields an empty string.
    ''' </summary>
    Function getBranchFilterString(ByVal lstCompany As ListBox) As String
        Try
            If (lstCompany.SelectedIndex = -1) Or (lstCompany.SelectedIndex = 0) Then
                getBranchFilterString = ""
            Else
                getBranchFilterString = CType(lstCompany.SelectedItem, ListItem).ID
            End If

            ' An ID that ConvSQLStr renders as NULL is treated the same as no selection.
            If ConvSQLStr(getBranchFilterString) = "NULL" Then getBranchFilterString = ""

            If getBranchFilterString <> "" Then getBranchFilterString = " vf_compid = " & ConvSQLStr(getBranchFilterString)

        Catch

            getBranchFilterString = ""

        End Try
    End Function

    ''' <summary>
    ''' Same rule as getBranchFilterString, also on vf_compid. The result has the form
    ''' UpdatePhysicianList and the other list builders expect as CompFilter.
    ''' </summary>
    Function getCompanyFilterString(ByVal lstCompany As ListBox) As String
        Try
            If (lstCompany.SelectedIndex = -1) Or (lstCompany.SelectedIndex = 0) Then
                getCompanyFilterString = ""
            Else
                getCompanyFilterString = CType(lstCompany.SelectedItem, ListItem).ID
            End If

            If ConvSQLStr(getCompanyFilterString) = "NULL" Then getCompanyFilterString = ""

            If getCompanyFilterString <> "" Then getCompanyFilterString = " vf_compid = " & ConvSQLStr(getCompanyFilterString)

        Catch

            getCompanyFilterString = ""

        End Try
    End Function

    ''' <summary>
    ''' Same rule, but the condition is on Phy_id: ID 42 gives " Phy_id = " followed by ConvSQLStr's
    ''' form of "42".
    ''' </summary>
    Function getPhysicianFilterString(ByVal lstCompany As ListBox) As String
        Try
            If (lstCompany.SelectedIndex = -1) Or (lstCompany.SelectedIndex = 0) Then
                getPhysicianFilterString = ""
            Else
                getPhysicianFilterString = CType(lstCompany.SelectedItem, ListItem).ID
            End If

            If ConvSQLStr(getPhysicianFilterString) = "NULL" Then getPhysicianFilterString = ""

            If getPhysicianFilterString <> "" Then getPhysicianFilterString = " Phy_id = " & ConvSQLStr(getPhysicianFilterString)

        Catch

            getPhysicianFilterString = ""

        End Try
    End Function


#End Region

    ''' <summary>
    ''' Sets the form caption from GetTitle and returns True. If that fails, a fixed fallback
    ''' caption is set and False is returned.
    ''' </summary>
    Function UpdateCaption(ByVal frm As Form) As Boolean
        Try
            frm.Text = GetTitle()
            Return True
        Catch
            frm.Text = "DranoRix Version 1.0.0"
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Formats an exception for message boxes: two line breaks, a heading, the message, then the
    ''' innermost exception's message. For an exception with no inner one, both messages are the
    ''' same text.
    ''' </summary>
    Function GetErrDetails(ByVal ex As Exception) As String
        Try
            Return vbCrLf & vbCrLf & "Error Details:" & vbCrLf & ex.Message & vbCrLf & "More Detail: " + ex.GetBaseException.Message

        Catch

            Return "Error Details Not Available"

        End Try
    End Function

    ''' <summary>
    ''' Maps a category to its remote counterpart when PbIsRemote is set, comparing the trimmed
    ''' value. ADMN becomes RADM, SUPR becomes RSUP, and the other listed categories gain an R
    ''' prefix. A remote category not listed returns UNKN. Locally the input is returned as given,
    ''' untrimmed.
    ''' </summary>
    Function chkRCategory(ByVal category As String) As String
        If PbIsRemote Then
            Select Case Trim(category)
                Case "ADMN"
                    Return "RADM"
                Case "SUPR"
                    Return "RSUP"
                Case "MT"
                    Return "RMT"
                Case "JSMT"
                    Return "RJSMT"
                Case "JMMT"
                    Return "RJMMT"
                Case "QA1"
                    Return "RQA1"
                Case "QA2"
                    Return "RQA2"
                Case "CL1"
                    Return "RCL1"
                Case "CL2"
                    Return "RCL2"
                Case "CL3"
                    Return "RCL3"
                Case Else
                    Return "UNKN"

            End Select
        Else

            Return category
        End If
    End Function

    ''' <summary>
    ''' Maps a status text to a UserStatus value. For CHK, AUM and AU1 to AU3, the ENDJOB text
    ''' returns the same value as Complete, while the QA levels have separate ENDJOB values. Text is
    ''' matched exactly, including case and spacing; anything else returns 0.
    ''' </summary>
    Function chkUserStatus(ByVal DocStatus As String) As Short

        Select Case DocStatus
            Case "MT InComplete"
                Return UserStatus.MTInCompletion
            Case "MT Complete"
                Return UserStatus.MTCompleted
            Case "QA1 InComplete"
                Return UserStatus.QA1Incompletion
            Case "QA1 Complete"
                Return UserStatus.QA1Completed
            Case "QA1 ENDJOB"
                Return UserStatus.QA1EndJobCompleted
            Case "QA2 InComplete"
                Return UserStatus.QA2Incompletion
            Case "QA2 ENDJOB"
                Return UserStatus.QA2EndJobCompleted
            Case "QA2 Complete"
                Return UserStatus.QA2Completed
            Case "QA3 InComplete"
                Return UserStatus.QA3Incompletion
            Case "QA3 ENDJOB"
                Return UserStatus.QA3EndJobCompleted
            Case "CHK InComplete"
                Return UserStatus.ChkIncompletion
            Case "CHK Complete"
                Return UserStatus.ChkCompleted
            Case "CHK ENDJOB"
                Return UserStatus.ChkCompleted
            Case "AUM Complete"
                Return UserStatus.AUM1Completed
            Case "AUM ENDJOB"
                Return UserStatus.AUM1Completed

            Case "AU1 Complete"
                Return UserStatus.AU1Completed
            Case "AU1 ENDJOB"
                Return UserStatus.AU1Completed

            Case "AU2 Complete"
                Return UserStatus.AU2Completed
            Case "AU2 ENDJOB"
                Return UserStatus.AU2Completed

            Case "AU3 Complete"
                Return UserStatus.AU3Completed
            Case "AU3 ENDJOB"
                Return UserStatus.AU3Completed

            Case "UPLOAD"
                Return UserStatus.Uploaded
            Case Else
                Return 0
        End Select

    End Function

    ''' <summary>
    ''' Describes a patient naming style number: 1 and 2 give the two tilde-separated layouts, and
    ''' any other value gives the template default text.
    ''' </summary>
    Function chkPatientNameStyle(ByVal DocStatus As Integer) As String
        Select Case DocStatus
            Case 1
                Return "LastName~FirstName~DOB~DOE"

            Case 2
                Return "LastName~FirstName~DOB~DOE~CON/FUP/BLANK/ CONBLANK/FUPBLANK"
            Case Else
                Return "As Per TEMPLATE or LastName, FirstName"

        End Select
    End Function

    ''' <summary>
    ''' Fills the combo for a print context. Both known contexts add the same two entries, the daily
    ''' and weekly casting reports with IDs 0 and 1, and select the first. Any other context leaves
    ''' the combo empty.
    ''' </summary>
    Function AddPrintLst(ByVal cbobox As ComboBox, ByVal SelCombo As ReportPrintType) As Boolean
        cbobox.Items.Clear()
        Select Case SelCombo
            Case ReportPrintType.UserPrintCombo
                cbobox.Items.Clear()
                cbobox.Items.Add(New ListItem(CStr(UserMessagePrintTypes.DailyCastingReport), CShort(0)))
                cbobox.Items.Add(New ListItem(CStr(UserMessagePrintTypes.WeeklyCastingReport), CShort(1)))
                cbobox.SelectedIndex = 0
            Case ReportPrintType.MISPrintCombo
                cbobox.Items.Clear()
                cbobox.Items.Add(New ListItem(CStr(UserMessagePrintTypes.DailyCastingReport), CShort(0)))
                cbobox.Items.Add(New ListItem(CStr(UserMessagePrintTypes.WeeklyCastingReport), CShort(1)))
                cbobox.SelectedIndex = 0
            Case Else
                cbobox.Items.Clear()

        End Select
        Return True
    End Function
End Module

End Namespace
