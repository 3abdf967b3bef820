' Imports dictation XML files into the rest of the program and writes the related output files.
' UpLoadHl7Data asks the user for one XML file. LoadHL7File then parses its dictation, patient,
' encounter and visit sections into the module-level nPatInfo, and those values are passed to
' ModDAL01.SaveHL7Info. Depending on the destination check and that save, the XML and its
' same-named .wav are moved into an OK subfolder grouped by author and priority, or into an Err
' subfolder. SaveXMLResp writes a separate response XML reporting an import outcome. UploadHl7File
' goes the other way, wrapping an RTF file's text in an HL7 message through ClsHL7Msg; nPatInfo is
' the only shared state, so LoadHL7File must run before its fields are read.
Imports System.ServiceModel
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports DranoRix.MTMAN
Imports System.Xml
Imports System.Windows.Forms

''' <summary>
''' Module members are shared, so there is one nPatInfo for the whole program rather than one per
''' caller.
''' </summary>
Module XmlHL7Util

    ''' <summary>
    ''' LoadHL7File replaces this with a new instance on every call, and UpLoadHl7Data reads it
    ''' right after a successful load. Any element absent from the file leaves the matching field at
    ''' the new instance's default.
    ''' </summary>
    Dim nPatInfo As clsHL7Info
    ''' <summary>
    ''' Writes the response file for one dictation and returns True once all elements are written.
    ''' If creating or writing the file throws, it shows an error box and returns False. isSuccess
    ''' selects the status values: True gives Complete, a single-space description and RFT, while
    ''' False gives Error, ErrDescription and a single-space job status code.
    ''' </summary>
    Public Function SaveXMLResp(Optional ByVal DictationID As String = "4G1CDW3330781033758647322", _
                                Optional ByVal JobNumber As Integer = 12345, _
                                Optional ByVal OUTFOLDER As String = "C:\", _
                                Optional ByVal isSuccess As Boolean = True, _
                                Optional ByVal ErrDescription As String = "Failed to Import.") As Boolean

        'file name format is important...very...
        Dim respXmlFileName As String = OUTFOLDER & "RESP_[" & DictationID & "].xml"

        ' Declared outside the Try so the Finally block can close it even when the constructor or
        ' a write fails.
        Dim xmlWriter As XmlTextWriter = Nothing
        Try

            ' An existing file of that name is overwritten. OUTFOLDER is joined to the name with
            ' no separator added, so it must end in a backslash: D:\out\ and id X1 give
            ' D:\out\RESP_[X1].xml.
            xmlWriter = New XmlTextWriter(respXmlFileName, System.Text.Encoding.Default)
            With xmlWriter

                .Formatting = Formatting.None
                .Indentation = 4

                ' The declaration and the root tag are written as raw text, so the writer does not
                ' track the root element and treats the elements below as top-level siblings. The
                ' raw closing tag at the end must therefore stay after the last WriteEndElement.
                .WriteRaw("<?xml version=""1.0"" encoding=""Windows-1252""?>")

                .WriteRaw("<TOUCHWORKS TRANSACTION_TYPE=""Reconciler"" VERSION=""1.0"">")

                .WriteStartElement("SOURCE")
                .WriteString("GLOBAL TRANS")
                .WriteEndElement()

                .WriteStartElement("PRODUCT")
                .WriteString("MTMAN")
                .WriteEndElement()

                .WriteStartElement("VERSION")
                .WriteString("1.0")
                .WriteEndElement()


                ' TRANSACTION stays open across the following six child elements and is closed by
                ' the WriteEndElement just before the raw closing root tag.
                .WriteStartElement("TRANSACTION")

                .WriteStartElement("TRANSACTION_DATETIME")
                ' The T, the plus sign and the digits after it are literal text in the format
                ' string, so the offset written is always the same text and is not taken from the
                ' machine's time zone. The colons come from the culture's time separator.
                .WriteString(Date.Now.ToString("yyyy-MM-ddTHH:mm:ss+5:30"))
                .WriteEndElement()

                .WriteStartElement("DICTATION_ID")
                .WriteString(DictationID)
                .WriteEndElement()

                .WriteStartElement("JOB_NUMBER")
                .WriteString(JobNumber.ToString)
                .WriteEndElement()

                .WriteStartElement("INLOAD_STATUS")
                If isSuccess Then
                    .WriteString("Complete")
                Else
                    .WriteString("Error")
                End If
                .WriteEndElement()

                .WriteStartElement("INLOAD_DESCRIPTION")
                If isSuccess Then
                    .WriteString(" ")
                Else
                    .WriteString(ErrDescription)
                End If
                .WriteEndElement()

                .WriteStartElement("JOB_STATUS_CODE")
                If isSuccess Then
                    .WriteString("RFT")
                Else
                    .WriteString(" ")
                End If
                .WriteEndElement()

                .WriteEndElement()

                .WriteRaw("</TOUCHWORKS>")

            End With

            Return True
        Catch ex As Exception
            ' The error is only reported to the user, and the caller learns of it through the
            ' False result; a partly written file may remain on disk.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "RESP FILE CREATION ERROR:")
            Return False
        Finally
            If xmlWriter IsNot Nothing Then
                ' Close flushes and releases the file, so the written content is only complete
                ' once this runs, which happens on the success path too, after Return True is
                ' evaluated.
                xmlWriter.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Parses the XML at iFileName into a fresh nPatInfo and returns True, or shows an error box
    ''' and returns False if loading or navigation throws. All four sections under the root are
    ''' handled the same way: each child whose name matches a known tag copies its text into the
    ''' field of that name, and unknown tags are skipped.
    ''' </summary>
    Private Function LoadHL7File(Optional ByVal iFileName As String = "c:\test.xml") As Boolean
        Dim doc As New XmlDocument

        Try

            'create the xml info
            nPatInfo = New clsHL7Info

            ' Load throws on a missing file or malformed XML, and the Catch turns that into a
            ' False result. nPatInfo has already been replaced by then, so data from an earlier
            ' file is gone either way.
            doc.Load(iFileName)
            Dim nav As XPath.XPathNavigator
            Dim nodeIter As XPath.XPathNodeIterator
            nav = doc.CreateNavigator()
            ' The path is relative to the document node, so only DICTATION elements directly under
            ' the root are matched. If several exist, later ones overwrite fields set by earlier
            ' ones.
            nodeIter = nav.Select("TOUCHWORKS/DICTATION")
            While nodeIter.MoveNext()
                ' For an element without attributes this move fails and the navigator stays on the
                ' element, so the following MoveToFirstChild reaches its first child node.
                nodeIter.Current.MoveToFirstAttribute()
                Do
                    ' The inner loop walks this child and its following siblings. Afterwards the
                    ' navigator sits on the last child, where MoveToNextAttribute fails, so the
                    ' outer loop makes a single pass.
                    nodeIter.Current.MoveToFirstChild()
                    Do
                        Dim sName As String = nodeIter.Current.Name
                        Select Case sName
                            Case Is = "DICTATION_ID"
                                ' Value is the string value of the child, meaning all text inside
                                ' it joined together; a DICTATION_ID element with text A1 stores
                                ' A1.
                                nPatInfo.DICTATION_ID = nodeIter.Current.Value
                            Case Is = "SOURCE_FILENAME"
                                nPatInfo.SOURCE_FILENAME = nodeIter.Current.Value
                            Case Is = "AUTHOR_ID"
                                nPatInfo.AUTHOR_ID = nodeIter.Current.Value
                            Case Is = "AUTHOR_CODE"
                                nPatInfo.AUTHOR_CODE = nodeIter.Current.Value
                            Case Is = "AUTHOR_NAME"
                                nPatInfo.AUTHOR_NAME = nodeIter.Current.Value
                            Case Is = "AUTHOR_LAST"
                                nPatInfo.AUTHOR_LAST = nodeIter.Current.Value
                            Case Is = "AUTHOR_FIRST"
                                nPatInfo.AUTHOR_FIRST = nodeIter.Current.Value
                            Case Is = "AUTHOR_MIDDLE"
                                nPatInfo.AUTHOR_MIDDLE = nodeIter.Current.Value
                            Case Is = "OUTBOUND_ID"
                                nPatInfo.OUTBOUND_ID = nodeIter.Current.Value
                            Case Is = "DICTATION_DATETIME"
                                nPatInfo.DICTATION_DATETIME = nodeIter.Current.Value
                            Case Is = "DICTATION_SIZE"
                                nPatInfo.DICTATION_SIZE = nodeIter.Current.Value
                            Case Is = "DOCUMENT_CODE"
                                nPatInfo.DOCUMENT_CODE = nodeIter.Current.Value
                            Case Is = "DOCUMENT_NAME"
                                nPatInfo.DOCUMENT_NAME = nodeIter.Current.Value
                            Case Is = "PRIORITY"
                                nPatInfo.PRIORITY = nodeIter.Current.Value
                            Case Is = "DESTINATION"
                                nPatInfo.DESTINATION = nodeIter.Current.Value
                            Case Is = "DICTATION_MARKER"
                                nPatInfo.DICTATION_MARKER = nodeIter.Current.Value
                            Case Is = "INTERNAL_ID"
                                nPatInfo.INTERNAL_ID = nodeIter.Current.Value
                        End Select
                    Loop While nodeIter.Current.MoveToNext()
                Loop While nodeIter.Current.MoveToNextAttribute()
            End While

            ''PATIENT DETAILS...
            nodeIter = nav.Select("TOUCHWORKS/PATIENT")
            ' Uses the same traversal as the dictation section to fill the patient fields; a file
            ' without a PATIENT element leaves them at their defaults.
            While nodeIter.MoveNext()
                nodeIter.Current.MoveToFirstAttribute()
                Do
                    nodeIter.Current.MoveToFirstChild()
                    Do
                        Dim sName As String = nodeIter.Current.Name
                        Select Case sName
                            Case Is = "PATIENT_MRN"
                                nPatInfo.PATIENT_MRN = nodeIter.Current.Value
                            Case Is = "PATIENT_EMRN"
                                nPatInfo.PATIENT_EMRN = nodeIter.Current.Value
                            Case Is = "PATIENT_NAME"
                                nPatInfo.PATIENT_NAME = nodeIter.Current.Value
                            Case Is = "PATIENT_LAST"
                                nPatInfo.PATIENT_LAST = nodeIter.Current.Value
                            Case Is = "PATIENT_FIRST"
                                nPatInfo.PATIENT_FIRST = nodeIter.Current.Value
                            Case Is = "PATIENT_MIDDLE"
                                nPatInfo.PATIENT_MIDDLE = nodeIter.Current.Value
                            Case Is = "PATIENT_SSN"
                                nPatInfo.PATIENT_SSN = nodeIter.Current.Value
                            Case Is = "PATIENT_DOB"
                                nPatInfo.PATIENT_DOB = nodeIter.Current.Value
                            Case Is = "PATIENT_SEX"
                                nPatInfo.PATIENT_SEX = nodeIter.Current.Value
                            Case Is = "PATIENT_OTHER_NUMBER"
                                nPatInfo.PATIENT_OTHER_NUMBER = nodeIter.Current.Value
                        End Select
                    Loop While nodeIter.Current.MoveToNext()
                Loop While nodeIter.Current.MoveToNextAttribute()
            End While

            ''ENCOUNTER DETAILS...
            nodeIter = nav.Select("TOUCHWORKS/ENCOUNTER")
            ' Fills the encounter fields with the same single pass over the child elements.
            While nodeIter.MoveNext()
                nodeIter.Current.MoveToFirstAttribute()
                Do
                    nodeIter.Current.MoveToFirstChild()
                    Do
                        Dim sName As String = nodeIter.Current.Name
                        Select Case sName
                            Case Is = "ENCOUNTER_ID"
                                nPatInfo.ENCOUNTER_ID = nodeIter.Current.Value
                            Case Is = "SITE"
                                nPatInfo.SITE = nodeIter.Current.Value
                            Case Is = "SITE_NAME"
                                nPatInfo.SITE_NAME = nodeIter.Current.Value
                            Case Is = "SITE_CODE"
                                nPatInfo.SITE_CODE = nodeIter.Current.Value
                            Case Is = "APPT_NUMBER_EXT"
                                nPatInfo.APPT_NUMBER_EXT = nodeIter.Current.Value
                            Case Is = "DATETIME_SERVICE"
                                nPatInfo.DATETIME_SERVICE = nodeIter.Current.Value
                            Case Is = "DEPARTMENT"
                                nPatInfo.DEPARTMENT = nodeIter.Current.Value
                            Case Is = "LOCATION"
                                nPatInfo.LOCATION = nodeIter.Current.Value
                        End Select
                    Loop While nodeIter.Current.MoveToNext()
                Loop While nodeIter.Current.MoveToNextAttribute()
            End While

            ''VISIT DETAILS...
            nodeIter = nav.Select("TOUCHWORKS/VISIT")
            ' Fills the visit fields the same way. This is the last section, so reaching the
            ' Return means all four selections ran without an exception.
            While nodeIter.MoveNext()
                nodeIter.Current.MoveToFirstAttribute()
                Do
                    nodeIter.Current.MoveToFirstChild()
                    Do
                        Dim sName As String = nodeIter.Current.Name
                        Select Case sName
                            Case Is = "VISIT_ID"
                                nPatInfo.VISIT_ID = nodeIter.Current.Value
                            Case Is = "HOSPITAL_ORGID"
                                nPatInfo.HOSPITAL_ORGID = nodeIter.Current.Value
                            Case Is = "ADMIT_DATETIME"
                                nPatInfo.ADMIT_DATETIME = nodeIter.Current.Value
                            Case Is = "DISCHARGE_DATETIME"
                                nPatInfo.DISCHARGE_DATETIME = nodeIter.Current.Value
                            Case Is = "VISIT_LOCATION"
                                nPatInfo.VISIT_LOCATION = nodeIter.Current.Value
                            Case Is = "ROOM_NUMBER"
                                nPatInfo.ROOM_NUMBER = nodeIter.Current.Value
                            Case Is = "VISIT_NUMBER_EXT"
                                nPatInfo.VISIT_NUMBER_EXT = nodeIter.Current.Value
                            Case Is = "REFER_PROV_ID"
                                nPatInfo.REFER_PROV_ID = nodeIter.Current.Value
                            Case Is = "REFER_PROV_CODE"
                                nPatInfo.REFER_PROV_CODE = nodeIter.Current.Value
                            Case Is = "REFER_PROV_NAME"
                                nPatInfo.REFER_PROV_NAME = nodeIter.Current.Value
                        End Select
                    Loop While nodeIter.Current.MoveToNext()
                Loop While nodeIter.Current.MoveToNextAttribute()
            End While

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ERROR in Reading HL7 File")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Lets the user pick one existing .xml file and returns its full path. A cancelled dialog
    ''' returns the text &lt;NULL&gt;, which UpLoadHl7Data tests for instead of an empty string.
    ''' </summary>
    Private Function getFile() As String
        Dim fd As New OpenFileDialog
        fd.CheckFileExists = True
        fd.CheckPathExists = True
        fd.Filter = "XML files (*.xml)|*.xml"
        fd.Multiselect = False
        fd.Title = "Locate XML FILE"

        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return fd.FileName
        Else
            Return "<NULL>"
        End If

    End Function

    ''' <summary>
    ''' Maps FileType to a filter and returns the chosen path, or &lt;NULL&gt; on cancel. Matching
    ''' is case-sensitive as written: XML, DOC and DOCX are upper case while xls and xlsx are lower
    ''' case, so xml or XLS falls through to the All files filter.
    ''' </summary>
    Private Function getSaveFileName(ByVal FileType As String) As String
        Dim fd As New SaveFileDialog
        Dim filter, title As String

        Select Case FileType
            Case Is = "XML"
                title = "Save File"
                filter = "XML files (*.xml)|*.xml"
            Case Is = "DOC"
                title = "Save File"
                filter = "Doc files (*.doc)|*.doc"
            Case Is = "DOCX"
                title = "Save File"
                filter = "Docx files (*.docx)|*.docx"
            Case Is = "xls"
                title = "Save File"
                filter = "xls files (*.xls)|*.xls"
            Case Is = "xlsx"
                title = "Save File"
                filter = "xlsx files (*.xlsx)|*.xlsx"
            Case Else
                title = "Save File"
                filter = "All files (*.*)|*.*"
        End Select


        With fd
            ' With CheckFileExists set, the dialog accepts only a name that already exists.
            .CheckFileExists = True
            .CheckPathExists = True
            .Filter = filter
            .Title = title
        End With

        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return fd.FileName
        Else
            Return "<NULL>"
        End If

    End Function

    ''' <summary>
    ''' Returns whether candidatePath resolves to a location under baseFolder. GetFullPath makes
    ''' both paths absolute and collapses dot segments, and the trailing separator keeps D:\in\OKX\
    ''' from matching D:\in\OK. Example: base D:\in\OK\ with candidate D:\in\OK\..\..\x\NORMAL\
    ''' resolves to D:\x\NORMAL\ and gives False.
    ''' </summary>
    Private Function IsInsideFolder(ByVal candidatePath As String, ByVal baseFolder As String) As Boolean
        Dim fullBase As String = Path.GetFullPath(baseFolder)
        If Not fullBase.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            fullBase &= Path.DirectorySeparatorChar
        End If
        Dim fullCandidate As String = Path.GetFullPath(candidatePath)
        ' The comparison ignores case, as Windows file paths do.
        Return fullCandidate.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Runs one import pass for a user-chosen XML file, writes total, succeeded and failed counts
    ''' into statusText, and returns True after the loop. A file counts as succeeded when the
    ''' destination check and ModDAL01.SaveHL7Info both pass, and as failed when either fails. A
    ''' file LoadHL7File cannot read, or a cancelled dialog, is in the total but in neither other
    ''' count.
    ''' </summary>
    Public Function UpLoadHl7Data(ByRef statusText As String) As Boolean
        'get XML FILE...
        Dim infilename, errFolder, outXmlMoveFileName As String
        Dim oListOfFiles As New ArrayList
        Dim inFilesCount, inFilesOKCount, infilesFailedCount As Integer
        inFilesCount = 0
        inFilesOKCount = 0
        infilesFailedCount = 0
        Dim oErrCount As Integer = 0

        ' The list receives exactly one entry, the result of getFile, which may be the <NULL>
        ' cancel marker; inFilesCount counts that entry too.
        oListOfFiles.Add(getFile())

        If oListOfFiles.Count = 0 Then
            MsgBox("No Files to Process!", MsgBoxStyle.Exclamation, "DranoRix® 2.21")
            Exit Function
        End If

        inFilesCount = oListOfFiles.Count

        For Each infilename In oListOfFiles

            If infilename <> "<NULL>" Then 'this is the file name of the XML selected..

                ''first load the file
                If LoadHL7File(infilename) Then

                    ''we need to Create a new file name
                    ''name format: author_last_name,author_firstname\PRIORITY\DICTATIONID.EXT...

                    Dim outFolder As String = Path.GetDirectoryName(infilename)
                    Dim outfolder2, outFolder3 As String

                    Dim Pri As String
                    If nPatInfo.PRIORITY = 0 Then
                        'NORMAL
                        Pri = "NORMAL"
                    Else
                        'IMMEDIATE
                        Pri = "STAT"
                    End If

                    ' With author last LAST, first FIRST and PRIORITY 0 this gives LAST
                    ' FIRST\NORMAL, and any non-zero priority gives LAST FIRST\STAT. These values
                    ' come straight from the XML, so they decide where under OK the files land.
                    outFolder3 = nPatInfo.AUTHOR_LAST & " " & nPatInfo.AUTHOR_FIRST & "\" & Pri

                    ' With the input at D:\in\A1.xml, outfolder2 becomes D:\in\OK\LAST
                    ' FIRST\NORMAL\ and errFolder becomes D:\in\Err\. Both end in a backslash
                    ' because file names are appended to them directly.
                    outfolder2 = outFolder & "\OK\" & outFolder3 & "\" ''We are Segregating Successful files Autho and Type wise
                    errFolder = outFolder & "\Err\"
                    ' The base name, A1 in that example, is shared by the XML and the .wav
                    ' expected beside it, and is reused for their destination names.
                    outXmlMoveFileName = Path.GetFileNameWithoutExtension(infilename)

                    ' AndAlso puts the folder check first, so the database save is skipped when
                    ' the author fields would place output outside OK, and that file takes the
                    ' error branch. oErrCount is passed along with the fields, and its value after
                    ' this call is used in the .wav name below.
                    If IsInsideFolder(outfolder2, outFolder & "\OK\") AndAlso _
                       ModDAL01.SaveHL7Info(30, nPatInfo.DICTATION_ID, nPatInfo.AUTHOR_ID, nPatInfo.AUTHOR_CODE, _
                                            nPatInfo.AUTHOR_LAST, nPatInfo.AUTHOR_FIRST, nPatInfo.AUTHOR_MIDDLE, _
                                            nPatInfo.OUTBOUND_ID, nPatInfo.DICTATION_DATETIME, nPatInfo.DICTATION_SIZE, _
                                            nPatInfo.DOCUMENT_CODE, nPatInfo.DOCUMENT_NAME, nPatInfo.PRIORITY, _
                                            nPatInfo.DESTINATION, nPatInfo.DICTATION_MARKER, _
                                            nPatInfo.INTERNAL_ID, nPatInfo.PATIENT_MRN, nPatInfo.PATIENT_EMRN, _
                                            nPatInfo.PATIENT_LAST, nPatInfo.PATIENT_FIRST, nPatInfo.PATIENT_MIDDLE, _
                                            nPatInfo.PATIENT_SSN, nPatInfo.PATIENT_DOB, nPatInfo.PATIENT_SEX, _
                                            nPatInfo.PATIENT_OTHER_NUMBER, nPatInfo.ENCOUNTER_ID, nPatInfo.SITE, _
                                            nPatInfo.SITE_NAME, nPatInfo.SITE_CODE, nPatInfo.APPT_NUMBER_EXT, _
                                            nPatInfo.DATETIME_SERVICE, nPatInfo.DEPARTMENT, nPatInfo.LOCATION, _
                                            nPatInfo.VISIT_ID, nPatInfo.HOSPITAL_ORGID, nPatInfo.ADMIT_DATETIME, _
                                            nPatInfo.DISCHARGE_DATETIME, nPatInfo.VISIT_LOCATION, nPatInfo.ROOM_NUMBER, _
                                            nPatInfo.VISIT_NUMBER_EXT, nPatInfo.REFER_PROV_ID, nPatInfo.REFER_PROV_CODE, _
                                            nPatInfo.REFER_PROV_NAME, oErrCount) Then
                        ''''' then move the infile to processing folder...
                        '' if the folder does not exist...let us create it....

                        If Not Directory.Exists(outfolder2) Then
                            ' CreateDirectory makes every missing level of the author and priority
                            ' path in one call.
                            Directory.CreateDirectory(outfolder2)
                        End If

                        ''now let us copy the xml file to the success folder
                        Try

                            Dim outname As String
                            outname = outfolder2 & outXmlMoveFileName & ".xml"
                            ' File.Move throws if the target already exists, for example when the
                            ' same dictation is imported twice. The error is only shown, and
                            ' processing goes on to the .wav.
                            File.Move(infilename, outname)
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Critical, "XML MOVE ERR:")
                        End Try


                        ''create the Sound XML file name now...
                        ''name format is: inboudID.wav
                        Try
                            Dim outWavFileName As String
                            Dim sPriority As String
                            ' Uses the same priority rule as the folder choice: 0 maps to N and
                            ' anything else maps to S.
                            If nPatInfo.PRIORITY = 0 Then
                                'NORMAL
                                sPriority = "N"
                            Else
                                'IMMEDIATE
                                sPriority = "S"
                            End If

                            Dim sDate, sCount, sLab As String
                            sLab = "4"
                            sDate = Format(DateTime.Now, "MMdd")
                            ' Right keeps the last three digits without padding, so 1234 gives 234
                            ' and 7 gives 7.
                            sCount = Right(CStr(oErrCount), 3)
                            ' With PRIORITY 0 and oErrCount 1234, the name is N, a space and the
                            ' month and day as MMdd, then -234 4 0000 0000[OldName and the
                            ' dictation id. GetFileName drops any folder part of the id, so the
                            ' .wav stays in outfolder2.
                            outWavFileName = sPriority & " " & sDate & "-" & sCount & " " & sLab & " 0000 0000" & "[OldName" & Path.GetFileName(nPatInfo.DICTATION_ID)

                            ' The source .wav must sit next to the input XML with the same base
                            ' name; if it is missing, the move throws and only a message is shown.
                            File.Move(outFolder & "\" & outXmlMoveFileName & ".wav", outfolder2 & outWavFileName & ".wav")
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Critical, "WAV MOVE ERR:")
                        End Try

                        ' Counted as a success whether or not the two moves above worked, since
                        ' their errors are caught.
                        inFilesOKCount += 1

                    Else

                        '''''' then move the infile to error folder....
                        '' if the folder does not exist...let us create it....

                        If Not Directory.Exists(errFolder) Then
                            ' Err is a single flat folder beside the input and is not split by
                            ' author or priority.
                            Directory.CreateDirectory(errFolder)
                        End If

                        ' These moves are inside a Try. If the .wav is missing, or a file of
                        ' that name is already in Err, only a message is shown and the
                        ' remaining files are still processed.
                        Try
                            ' Both moves share one Try, so if the XML move fails the .wav move is
                            ' not attempted.
                            File.Move(outFolder & "\" & outXmlMoveFileName & ".xml", errFolder & outXmlMoveFileName & ".xml")

                            File.Move(outFolder & "\" & outXmlMoveFileName & ".wav", errFolder & outXmlMoveFileName & ".wav")
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Critical, "ERR MOVE ERR:")
                        End Try
                        ' Incremented even when the moves into Err failed.
                        infilesFailedCount += 1

                    End If

                Else

                    ' Reached when LoadHL7File returned False after showing its own error; this
                    ' file is counted neither as a success nor as a failure.
                    MessageBox.Show("The Error resp File was created for the file!", "Upload Status:", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            Else
                ' Reached for the <NULL> marker from a cancelled dialog.
                MessageBox.Show("There was an error whilst trying to read the the HL7 File")
            End If

        Next

        ' Example: one file that saved to the database gives Total Files 1, Success Files 1,
        ' Failed Files 0.
        statusText = "HL7 Upload Status:" & vbNewLine & vbNewLine & "Total Files: " & inFilesCount & vbNewLine & "Success Files: " & inFilesOKCount & vbNewLine & "Failed Files: " & infilesFailedCount
        Return True

    End Function

    ''Following code Extracts the RTF data from the RTF file and returns it as a string
    Public Function ReadRtfFile(ByVal inFileName As String) As String

        ' Opened outside any Try, so a missing file throws to the caller; UploadHl7File catches
        ' it.
        Dim oReader As New System.IO.StreamReader(inFileName)
        Dim TempLine As String = ""
        Dim oLines As New ArrayList
        Dim TempRtfData As String = ""

        ' ReadLine strips line endings and returns Nothing at end of file, which ends the loop, so
        ' an empty file yields an empty string.
        Do
            TempLine = oReader.ReadLine()
            If TempLine Is Nothing = False Then
                oLines.Add(TempLine)
            End If
        Loop While TempLine Is Nothing = False

        oReader.Close()

        ' Lines are joined with no separator, so {\rtf1 and \par} on two lines become {\rtf1\par}.
        For Each TempLine In oLines
            TempRtfData = TempRtfData & TempLine
        Next

        Return TempRtfData

    End Function


    ''Following code will create a new hl7 file from the Info Provided
    Public Function UploadHl7File(ByVal SystemTime As String, ByVal msgMDMType As String, _
                                      ByVal msgControlID As String, ByVal msgEventType As String, _
                                      ByVal Patient_MRN As String, ByVal Patient_last As String, _
                                      ByVal Patient_First As String, ByVal Patient_DOB As String, _
                                      ByVal VisitNumberExt As String, ByVal Patient_SSN As String, _
                                      ByVal Document_Code As String, ByVal DateTime_Service As String, _
                                      ByVal Dictation_Datetime As String, ByVal Transcribed_Datetime As String, _
                                      ByVal Author_Code As String, ByVal MTName As String, _
                                      ByVal Dictation_Marker As String, ByVal Dictation_id As String, _
                                      Optional ByVal hl7Filename As String = "c:\test.hl7", _
                                      Optional ByVal rtfFileName As String = "c:\test.rtf") As Boolean


        ' Builds the message in segment order MSH, PID, TXA, OBX and returns the result of
        ' CreateHl7File. If reading the RTF or building the message throws, an error box is shown
        ' and the function reaches its end, returning the Boolean default of False.
        Try
            ''Read The RTF file...

            Dim RtfFileData As String = ""
            RtfFileData = ReadRtfFile(rtfFileName)

            Dim tmpHl7File As New ClsHL7Msg
            ' SystemTime fills both the first and the last arguments of MakeMSH.
            tmpHl7File.MakeMSH(SystemTime, msgMDMType, msgControlID, msgEventType, SystemTime)
            ' The patient name is passed as last^first, the caret being the HL7 component
            ' separator.
            tmpHl7File.MakePID(String.Empty, Patient_MRN, Patient_last & "^" & Patient_First, Patient_DOB, VisitNumberExt, Patient_SSN)
            ' Dictation_Marker is supplied for two consecutive parameters of MakeTXA.
            tmpHl7File.MakeTXA(Document_Code, DateTime_Service, Dictation_Datetime, Transcribed_Datetime, Author_Code, MTName, Dictation_Marker, Dictation_Marker, Dictation_id)
            ' The whole RTF text, already joined into one line by ReadRtfFile, goes into the
            ' observation segment.
            tmpHl7File.MakeOBX(String.Empty, RtfFileData)
            Return tmpHl7File.CreateHl7File(hl7Filename)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "HL7 File Creation Failed!")
        End Try

    End Function

End Module
