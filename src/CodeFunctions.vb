Imports System.Security.Cryptography
Imports System.Text.RegularExpressions

''' <summary>
''' Provides shared helpers for a Windows Forms client. They cover folder creation under the
''' configured startup and secure paths, SQL text building, and query or transaction execution
''' against the connection string in CodeConstants. They also fill and select ListItem-based combo
''' boxes, convert DataRow values without failing on nulls, handle file, XML and registry access,
''' build date ranges and filters, and add small behaviors for grids, text boxes and drop-downs.
''' Most members stand alone and report failure through a Boolean or a fallback value rather than an
''' exception. ConvSQLStr quotes values for AddFieldValues and both date filter builders,
''' getDateFilter2Str takes its week and month bounds from getRequiredDate, and GetLogTime reads the
''' server clock through GetDataSet. The three module fields near the end are shared state:
''' ShowDropDownExtended saves a combo's position and size into them and HideDropDownExtended
''' restores from them, so the two must be called in that order on the same control.
''' </summary>
Module CodeFunctions
    Const STR_InternetConnected As String = "Contoso Web Site Connected!"
    Const STR_InternetDisConnected As String = "Contoso Web Site Disconnected!"
    ''' <summary>
    ''' Built once, when the module is first initialized, so its date suffix in yyyyMMdd form is
    ''' fixed for the life of the process and does not advance past midnight.
    ''' </summary>
    Private MyMagicWord As String = "MAGIC_WORD_PLACEHOLDER@" + Now.ToString("yyyyMMdd")
    ''' <summary>
    ''' Returns True when the folder already exists or is created; only a failed Create shows the
    ''' message box and returns False. DirectoryInfo.Create also builds any missing parent folders,
    ''' so a nested path succeeds in one call.
    ''' </summary>
    Public Function CreateFolder(ByVal FolderName As String) As Boolean
        Dim MyFolderInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(FolderName)
        If MyFolderInfo.Exists = False Then
            Try
                MyFolderInfo.Create()
                CreateFolder = True
            Catch
                MsgBox("Directory Not Created. Please create " + FolderName + "Manually.", MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
                CreateFolder = False
            End Try
        Else
            CreateFolder = True
        End If
    End Function
    ''' <summary>
    ''' Ensures three folders exist in a fixed order: Temp and Data under the startup path, then the
    ''' secure path. Only a failure on Temp ends the call with False. Failures on the later two just
    ''' show a message and the method still returns True, so the result does not tell a caller
    ''' whether Data or the secure path exist.
    ''' </summary>
    Public Function CreateTempFolder() As Boolean
        Try
            ' create temp Folder if it doesnt exists
            Dim TempFolderName As String = CodeConstants.PbStartupPath + "\Temp"
            Dim MyFolderInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(TempFolderName)
            If MyFolderInfo.Exists = False Then
                Try
                    MyFolderInfo.Create()
                Catch ex As Exception
                    MsgBox("Temp Directory Not Created. Please create " + TempFolderName + "Manually.", MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
                    CreateTempFolder = False
                    ' Leaving here skips the Data and secure-path steps, so those are attempted
                    ' only once Temp exists.
                    Exit Function
                End Try
            End If
            ' create Voice Folder if it doesnt exists
            TempFolderName = CodeConstants.PbStartupPath + "\Data"
            MyFolderInfo = New System.IO.DirectoryInfo(TempFolderName)
            If MyFolderInfo.Exists = False Then
                Try
                    MyFolderInfo.Create()
                Catch ex As Exception
                    MsgBox("Voice Directory Not Created. Please create " + TempFolderName + "Manually.", MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
                End Try
            End If
            ' Earlier used for log files.. now is Pb Secured Path
            TempFolderName = CodeConstants.PbSecurePath
            MyFolderInfo = New System.IO.DirectoryInfo(TempFolderName)
            If MyFolderInfo.Exists = False Then
                Try
                    MyFolderInfo.Create()
                Catch ex As Exception
                    MsgBox("Log Directory Not Created. Please create " + TempFolderName + "Manually.", MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
                End Try
            End If
            CreateTempFolder = True
        Catch
            ' Reached only for exceptions outside the inner Try blocks, such as an invalid path
            ' rejected by the DirectoryInfo constructor.
            CreateTempFolder = False
        End Try
    End Function
    ''' <summary>
    ''' Same contract as CreateFolder, but the outer Try also turns an exception from the
    ''' DirectoryInfo constructor, for example an empty path or one with illegal characters, into
    ''' False instead of letting it reach the caller.
    ''' </summary>
    Public Function CreateUserFolders(ByVal Folderpath As String) As Boolean
        Try
            Dim MyFolderInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(Folderpath)
            If MyFolderInfo.Exists = False Then
                Try
                    MyFolderInfo.Create()
                    CreateUserFolders = True
                Catch
                    MsgBox(Folderpath + " Directory Not Created")
                    CreateUserFolders = False
                End Try
            Else
                CreateUserFolders = True
            End If
        Catch
            CreateUserFolders = False
        End Try
    End Function
    ''' <summary>
    ''' Turns a value into an SQL literal. Surrounding spaces are trimmed, a blank or all-space
    ''' value becomes the unquoted keyword NULL, and anything else is wrapped in single quotes, so
    ''' the text "  abc " becomes 'abc' with the quotes included. Embedded apostrophes are left as
    ''' they are (ChkApostrophe doubles them), and a Nothing argument throws from Trim.
    ''' </summary>
    Public Function ConvSQLStr(ByVal strValue As String) As String
        If strValue.Trim = "" Then
            ConvSQLStr = "NULL"
        Else
            ConvSQLStr = "'" & strValue.Trim & "'"
        End If
    End Function
    ''' <summary>
    ''' Same trimming and NULL rule as ConvSQLStr, but wraps the value in parentheses instead of
    ''' quotes, so 1,2,3 becomes (1,2,3), the shape of an IN list.
    ''' </summary>
    Public Function ConvQUOTE(ByVal strValue As String) As String
        If strValue.Trim = "" Then
            ConvQUOTE = "NULL"
        Else
            ConvQUOTE = "(" & strValue.Trim & ")"
        End If
    End Function
    'check to replace the apostrophe to double apostrophe because failure of this will cause sql error
    Public Function ChkApostrophe(ByVal strvalue As String) As String
        ' Doubling is how SQL Server reads a literal apostrophe inside a quoted string, so it's
        ' becomes it''s; text without an apostrophe comes back unchanged.
        If strvalue.Contains("'") Then
            strvalue = Replace(strvalue, "'", "''")
        Else
            strvalue = strvalue
        End If
        Return strvalue
    End Function
    ''' <summary>
    ''' Runs a text query and fills the caller's DataSet, returning True on success and False on any
    ''' exception, with the error itself discarded. A status form is shown for the duration and is
    ''' closed in Finally whatever the outcome. Fill opens the closed connection itself and closes
    ''' it again when done, so no explicit Open is needed.
    ''' </summary>
    Public Function GetDataSet(ByVal dataSet As DataSet, ByVal query As String) As Boolean
        Dim frmStatus As frmStatus = New frmStatus
        frmStatus.Show("Connecting to Central Server...")
        ' Refresh paints the status form now; Fill runs on this same thread and would otherwise
        ' block painting until it returned.
        frmStatus.Refresh()
        Dim conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CodeConstants.PbConnectionString)
        Dim daGetRecord As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        daGetRecord.SelectCommand = New SqlClient.SqlCommand(query, conn)
        Try
            daGetRecord.Fill(dataSet)
            GetDataSet = True
        Catch ex As Exception
            GetDataSet = False
        Finally
            If Not daGetRecord Is Nothing Then
                daGetRecord.Dispose()
                daGetRecord = Nothing
            End If
            If Not conn Is Nothing Then
                ' Fill returns the connection to the closed state it found it in, so this check
                ' normally finds it already closed.
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
                conn = Nothing
            End If
            frmStatus.Close()
            frmStatus.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Runs the stored procedure named by spName without parameters, fills the passed table and
    ''' returns that same table instance. Unlike GetDataSet, failures reach the caller: they are
    ''' rethrown as a new exception whose message is the original one prefixed with GetDataTable:
    ''' --&gt;.
    ''' </summary>
    Public Function GetDataTableLocal(ByRef datatable As DataTable, ByVal spName As String) As DataTable
        Dim conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CodeConstants.PbConnectionString)
        Dim daGetRecord As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
        Dim daCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim SqlParameter As SqlClient.SqlParameter = New SqlClient.SqlParameter
        daCommand.CommandText = spName
        daCommand.CommandType = CommandType.StoredProcedure
        daCommand.Connection = conn
        daGetRecord.SelectCommand = daCommand
        Try
            daGetRecord.Fill(datatable)
            GetDataTableLocal = datatable
        Catch sqlex As Exception
            Throw New Exception("GetDataTable: -->" & sqlex.Message)
        Finally
            If Not daCommand Is Nothing Then
                daCommand.Dispose()
                daCommand = Nothing
            End If
            If Not daGetRecord Is Nothing Then
                daGetRecord.Dispose()
                daGetRecord = Nothing
            End If
            If Not conn Is Nothing Then
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
                conn = Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Works like GetDataSet but streams the results through a data reader. The connection is
    ''' opened explicitly, and DataTable.Load adds the rows into whatever the passed table already
    ''' holds, creating columns if it has none. Returns False on any exception.
    ''' </summary>
    Public Function GetDataReader(ByVal ResultTable As DataTable, ByVal query As String) As Boolean
        Dim frmStatus As frmStatus = New frmStatus
        frmStatus.Show("Connecting to Central Server...")
        Dim conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CodeConstants.PbConnectionString)
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(query, conn)
        Try
            conn.Open()
            ' CloseConnection ties the connection's lifetime to the reader, so reader.Close also
            ' closes the connection; the state check in Finally covers the paths where the reader
            ' was never created or closed.
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ResultTable.Load(reader)
            reader.Close()
            GetDataReader = True
        Catch ex As Exception
            GetDataReader = False
        Finally
            If Not cmd Is Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If Not conn Is Nothing Then
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
                conn = Nothing
            End If
            frmStatus.Close()
            frmStatus.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Executes every SQL string in the list, in list order, on one connection inside one
    ''' transaction, and commits only after the last one succeeds, so either all statements take
    ''' effect or none do. An empty list commits an empty transaction and returns True. Opening the
    ''' connection and beginning the transaction happen before the Try, so a connection failure
    ''' reaches the caller as the raw exception.
    ''' </summary>
    Public Function RunTransaction(ListSqlStr As ArrayList) As Boolean
        Dim conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(CodeConstants.PbConnectionString)
        conn.Open()
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand()
        Dim tx As SqlClient.SqlTransaction = conn.BeginTransaction()
        cmd.Connection = conn
        cmd.Transaction = tx
        ' idx is a Short, so the loop bound overflows when the list holds more than 32768
        ' statements.
        Dim idx As Short = 0
        Try
            For idx = 0 To ListSqlStr.Count - 1
                cmd.CommandText = Convert.ToString(ListSqlStr(idx))
                cmd.ExecuteNonQuery()
            Next
            tx.Commit()
            RunTransaction = True
        Catch ex As Exception
            ' Rollback undoes every statement already executed in this call. The rethrown message
            ' is the failing statement's text followed directly by the database error text,
            ' because idx still holds the position where the loop stopped.
            tx.Rollback()
            Throw New Exception("RunTransaction: -->" & ListSqlStr(idx) & ex.Message)
        Finally
            If Not cmd Is Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If Not conn Is Nothing Then
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
                conn = Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Fills a timer combo with ListItem entries whose ID is a number of minutes; SetAutoTime turns
    ''' the selected ID into a timer interval.
    ''' </summary>
    Public Function AddTimeCombo(ByVal cbo As ComboBox) As Boolean
        Try
            cbo.SuspendLayout()
            cbo.Items.Clear()
            cbo.Items.Add(New ListItem("1 Minute", 1))
            cbo.Items.Add(New ListItem("2 Minutes", 2))
            cbo.Items.Add(New ListItem("3 Minutes", 3))
            cbo.Items.Add(New ListItem("4 Minutes", 4))
            cbo.Items.Add(New ListItem("5 Minutes", 5))
            cbo.Items.Add(New ListItem("10 Minutes", 10))
            cbo.Items.Add(New ListItem("15 Minutes", 15))
            cbo.Items.Add(New ListItem("30 Minutes", 30))

            ' Index 4 is the fifth entry, 5 Minutes, which becomes the default interval.
            cbo.SelectedIndex = 4
            cbo.ResumeLayout()

            AddTimeCombo = True
        Catch
            AddTimeCombo = False
        End Try
    End Function
    ''' <summary>
    ''' For the fixed levels, each item's ID is the zoom value in percent; index 0 selects 100%.
    ''' </summary>
    Public Function AddZoomOptionsCombo(ByVal cbo As ToolStripComboBox) As Boolean
        Try
            cbo.Items.Clear()
            cbo.Items.Add(New ListItem("100%", 100))
            cbo.Items.Add(New ListItem("125%", 125))
            cbo.Items.Add(New ListItem("150%", 150))
            cbo.Items.Add(New ListItem("200%", 200))
            cbo.Items.Add(New ListItem("300%", 300))
            cbo.Items.Add(New ListItem("400%", 400))
            cbo.Items.Add(New ListItem("Fit To Page Width", 117))
            cbo.Items.Add(New ListItem("Fit To Page", 60))

            cbo.SelectedIndex = 0

            AddZoomOptionsCombo = True
        Catch
            AddZoomOptionsCombo = False
        End Try
    End Function
    ''' <summary>
    ''' DBNull and any conversion failure give 0. Val reads the leading numeric part of the value's
    ''' text and stops at the first character it cannot use, so 12.5kg gives 12.5 and abc gives 0.
    ''' Val accepts only a period as decimal separator, whatever the current culture.
    ''' </summary>
    Public Function GetDecimal(ByVal data As Object) As Decimal
        Try
            If IsDBNull(data) Then
                GetDecimal = CDec(0)
            Else
                GetDecimal = Convert.ToDecimal(Val(data))
            End If
        Catch
            GetDecimal = CDec(0)
        End Try
    End Function
    ''' <summary>
    ''' ProperCase capitalizes the first letter of each word and lowercases the rest, so hELLO wORLD
    ''' becomes Hello World; the 0 passes the default locale ID. On failure the input is handed back
    ''' unchanged.
    ''' </summary>
    Public Function ConvPropercase(ByVal data As Object) As String
        Try
            ConvPropercase = StrConv(data, VbStrConv.ProperCase, 0)
        Catch
            ConvPropercase = data
        End Try
    End Function
    ''' <summary>
    ''' DBNull and any value Convert.ToBoolean rejects both give False. Numbers give True when
    ''' nonzero, and strings must read True or False, ignoring case.
    ''' </summary>
    Public Function chkNullBoolean(ByVal data As Object) As Boolean
        Try
            If IsDBNull(data) Then
                chkNullBoolean = False
            Else
                chkNullBoolean = Convert.ToBoolean(data)
            End If
        Catch
            chkNullBoolean = CBool(False)
        End Try
    End Function
    ' For Comboboxes
    Public Function chkNull(ByVal data As Object) As String
        Try
            If IsDBNull(data) Then
                chkNull = ""
            Else
                ' data.trim is resolved at run time, so only String values get trimmed. A number,
                ' a date or Nothing has no Trim to call and ends in the Catch, so those come back
                ' as an empty string rather than as their text.
                chkNull = data.trim
            End If
        Catch
            chkNull = ""
        End Try
    End Function
    ''' <summary>
    ''' CStr formats a date with the current culture's short date pattern and adds the time only
    ''' when it is not midnight, so the text varies with machine settings; DBNull and failures give
    ''' an empty string.
    ''' </summary>
    Public Function chkNullDate(ByVal data As Object) As String
        Try
            If IsDBNull(data) Then
                chkNullDate = ""
            Else
                chkNullDate = CStr(data)
            End If
        Catch
            chkNullDate = ""
        End Try
    End Function
    ''' <summary>
    ''' Same as chkNullDate, except that a conversion failure falls back to today's date in
    ''' dd/MMM/yyyy form; DBNull still gives an empty string.
    ''' </summary>
    Public Function chkNullDate2(ByVal data As Object) As String
        Try
            If IsDBNull(data) Then
                chkNullDate2 = ""
            Else
                chkNullDate2 = CStr(data)
            End If
        Catch
            chkNullDate2 = Format(Date.Now, "dd/MMM/yyyy")
        End Try
    End Function
    ' For Text Boxes
    Public Function chkNull0(ByVal data As Object) As Integer
        ' Convert.ToInt32 rounds a fractional number to the nearest even integer, so 2.5 gives 2
        ' and 3.5 gives 4. A string must hold a whole number: 12 converts, but 12.5 as text throws
        ' and gives 0, as do DBNull and values out of Integer range.
        Try
            If IsDBNull(data) Then
                chkNull0 = 0
            Else
                chkNull0 = Convert.ToInt32(data)
            End If
        Catch
            chkNull0 = 0
        End Try
    End Function
    Public Function chkNull00(ByVal data As Object) As Decimal
        ' Keeps fractions exactly. DBNull, non-numeric text and other failures give 0, and numeric
        ' strings are parsed with the current culture.
        Try
            If IsDBNull(data) Then
                chkNull00 = CDec(0)
            Else
                chkNull00 = Convert.ToDecimal(data)
            End If
        Catch
            chkNull00 = CDec(0)
        End Try
    End Function
    Public Function SetAutoTime(ByVal cbo As ComboBox, ByVal timer1 As Timer) As Boolean
        ' The selected ID is in minutes and Timer.Interval is in milliseconds, so 5 minutes gives
        ' 5 × 1000 × 60 = 300000. With no Try here, a missing selection or an item that is not a
        ' ListItem throws to the caller.
        Dim AutoTime As Integer = (CType(cbo.SelectedItem, ListItem)).ID * 1000 * 60
        timer1.Interval = AutoTime
    End Function
    ''' <summary>
    ''' Selects the first item whose ListItem ID equals FindStr. When nothing matches, the loop ends
    ''' with idx equal to the item count, and setting that index throws. The Catch then selects the
    ''' first item and returns False; an item that is not a ListItem takes the same path.
    ''' </summary>
    Public Function SetSelIDListBox(ByVal cboList As ListBox, ByVal FindStr As String) As Boolean
        Dim idx As Integer
        Try
            idx = 0
            For Each objitem In cboList.Items
                If (CType(objitem, ListItem)).ID = FindStr Then
                    Exit For
                End If
                idx = idx + 1
            Next
            cboList.SelectedIndex = idx
            SetSelIDListBox = True
        Catch ex As Exception
            cboList.SelectedIndex = 0 'Fix for the zero index state.. 
            ShowErrMessage(ex.Message, cboList.Name)
            SetSelIDListBox = False
        End Try
    End Function
    Public Function SetSelIDCbo(ByVal cboList As ComboBox, ByVal FindStr As String) As Boolean
        Try
            ' FindString matches the start of each item's display text, ignoring case, and returns
            ' -1 when none matches. Setting -1 clears the selection without an exception, so this
            ' returns True even when nothing matched.
            cboList.SelectedIndex = cboList.FindString(FindStr)
            SetSelIDCbo = True
        Catch ex As Exception
            ShowErrMessage(ex.Message, cboList.Name)
            SetSelIDCbo = False
        End Try
    End Function
    Public Function SetSelIDCboListItem(ByVal cboList As ComboBox, ByVal FindStr As String) As Boolean
        Dim idx As Integer
        Try
            idx = 0
            For Each objitem In cboList.Items
                ' FindStr goes through CDbl first, so non-numeric text throws. Like a missing
                ' match, where idx ends at the item count, it falls through to the Catch, which
                ' selects the first item and returns False.
                If (CType(objitem, ListItem)).ID = CDbl(FindStr) Then
                    Exit For
                End If
                idx = idx + 1
            Next
            cboList.SelectedIndex = idx
            SetSelIDCboListItem = True
        Catch ex As Exception
            cboList.SelectedIndex = 0 'Fix for the zero index state.. 
            ShowErrMessage(ex.Message, cboList.Name)
            SetSelIDCboListItem = False
        End Try
    End Function
    Public Function SetSelIDCboListString(ByVal cboList As ComboBox, ByVal FindStr As String) As Boolean
        Dim idx As Integer
        Try
            idx = 0
            For Each objitem In cboList.Items
                ' Same scan as SetSelIDCboListItem, but against ListString items with a string ID,
                ' so no numeric conversion is involved.
                If (CType(objitem, ListString)).ID = FindStr Then
                    Exit For
                End If
                idx = idx + 1
            Next
            cboList.SelectedIndex = idx
            SetSelIDCboListString = True
        Catch ex As Exception
            cboList.SelectedIndex = 0 ''Fix for the zero index state..
            ShowErrMessage(ex.Message, cboList.Name)
            SetSelIDCboListString = False
        End Try
    End Function
    Public Function ShowErrMessage(ByVal ex As String, ByVal Title As String)
        Return True
    End Function
    ''' <summary>
    ''' Asks the database for its current time through the scalar function in the query, and uses
    ''' local Date.Now when that fails. GetDataSet's False result is not checked: if its Fill
    ''' failed, the DataSet has no table, Tables(0) throws, and the Catch supplies the local time.
    ''' </summary>
    Public Function GetLogTime() As Date
        Try
            Dim sQueryStr As String = "Select  dbo.getcurtime(2,getdate()) as timenow "
            Dim ds As DataSet = New DataSet()
            GetDataSet(ds, sQueryStr)
            If ds.Tables(0).Rows.Count <> 0 Then 'Datarow can be scalar value also.. handle it accordingly
                GetLogTime = ds.Tables(0).Rows(0).Item("timenow")
            Else
                GetLogTime = Date.Now
            End If
        Catch ex As Exception
            GetLogTime = Date.Now
        End Try
    End Function
    Public Function ShowHelp(Optional ByVal ID As Integer = 0) As Boolean
        MsgBox("Help Not Available at this time")
    End Function
    ''' <summary>
    ''' Shows the About form modally; the fallback message box appears only if creating or showing
    ''' the form throws.
    ''' </summary>
    Public Function ShowAbout() As Boolean
        Try
            Dim oAbout As frmAbout = New frmAbout
            oAbout.ShowDialog()
        Catch
            MsgBox("DranoRix®" + vbCrLf + vbCrLf + "© 2022 Contoso Systems. All rights reserved.", MsgBoxStyle.Information, "Error: DranoRix® 2.21")
        End Try
    End Function
    Public Function ShowMail() As Boolean
        Try
            If CodeConstants.PbIsRemote = False Then 'Check for connectivity status
                ' Process.Start with a web address hands it to the default browser; if that
                ' throws, the Catch shows the product message box instead.
                System.Diagnostics.Process.Start("http://mail.contoso.example")
            Else
                System.Diagnostics.Process.Start("http://mail.contoso.example")
            End If
        Catch
            MsgBox("DranoRix®" + vbCrLf + vbCrLf + "© 2022 Contoso Systems. All rights reserved.", MsgBoxStyle.Information, "Error: DranoRix® 2.21")
        End Try
    End Function
    ''' <summary>
    ''' Probes one of two fixed hosts, picking the alternate one when PbAlternateServer is set
    ''' (UseAlternateServer toggles it), and returns True only when an HTTP response comes back.
    ''' GetResponse throws WebException for name-resolution failures, timeouts and error statuses
    ''' such as 404, so a reachable server that answers with an error counts as unavailable. The
    ''' call blocks until a response arrives or the request timeout, 100 seconds by default, runs
    ''' out.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Dim uriString As String
        If (CodeConstants.PbAlternateServer = False) Then
            uriString = "http://203.0.113.10/"
        Else
            uriString = "http://203.0.113.20/"
        End If
        Dim myWebRequest As System.Net.WebRequest = System.Net.HttpWebRequest.Create(New Uri(uriString))
        Try
            myWebRequest.GetResponse().Close()
            myWebRequest = Nothing
            IsConnectionAvailable = True
        Catch Wex As Exception
            IsConnectionAvailable = False
        Finally
            myWebRequest = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Appends one column to two comma-separated lists built for an INSERT: RetText1 gets the name
    ''' and RetText2 the value. The first value always goes through ConvSQLStr; later values are
    ''' quoted unless OptMode is True, in which case they go in raw, as numbers or SQL expressions
    ''' need. For example, (Code, abc) followed by (Qty, 42, True) leaves Code,Qty and 'abc',42.
    ''' Both strings must start empty together, since each list checks only its own emptiness.
    ''' </summary>
    Public Function AddFieldValues(ByVal FieldName As Object, ByVal FieldValue As Object, ByRef RetText1 As String, ByRef RetText2 As String, Optional ByVal OptMode As Object = False) As Boolean
        If RetText1 = "" Then
            RetText1 = FieldName
        Else
            RetText1 = RetText1 + "," + FieldName
        End If
        If RetText2 = "" Then
            RetText2 = DranoRix.ConvSQLStr(FieldValue)
        Else
            If Not OptMode Then
                RetText2 = RetText2 + "," + DranoRix.ConvSQLStr(FieldValue)
            Else
                RetText2 = RetText2 + "," + FieldValue
            End If
        End If
    End Function
    ''' <summary>
    ''' Loads an XML file into a new DataSet named New DataSet, inferring tables and columns when
    ''' the file carries no schema. Although named xmlWriter, the object is a reader. Setting its
    ''' XmlResolver to Nothing stops it from fetching external DTDs or entities that the file names.
    ''' </summary>
    Public Function ReadDSFromXML(ByVal xmlFileName As String) As DataSet
        Dim thisDataSet As DataSet = New DataSet("New DataSet")
        Dim sr As New System.IO.FileStream(xmlFileName, System.IO.FileMode.Open)
        Dim xmlWriter As New Xml.XmlTextReader(sr)
        xmlWriter.XmlResolver = Nothing
        thisDataSet.ReadXml(xmlWriter)
        xmlWriter.Close()
        Return thisDataSet
    End Function
    ''' <summary>
    ''' Returns the whole file as a Byte array, or the Boolean False when the file does not exist,
    ''' so the declared result is Object and callers must test its type. CInt(stream.Length) limits
    ''' the read to files under 2 GB, and the Using block closes the stream even though Return
    ''' leaves from inside it.
    ''' </summary>
    Public Function readDoc(ByVal file_name As String)
        If System.IO.File.Exists(file_name) Then
            Using stream As New System.IO.FileStream(file_name, IO.FileMode.Open, IO.FileAccess.Read)
                Return New System.IO.BinaryReader(stream).ReadBytes(CInt(stream.Length))
            End Using
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Like readDoc, but after showing the error text it returns Nothing when the file cannot be
    ''' opened or read, including when it is missing. fs.Length is a Long that is narrowed
    ''' implicitly to Integer for ReadBytes.
    ''' </summary>
    Public Function GetDocument(ByVal filePath As String) As Byte()
        Try
            Dim fs As New IO.FileStream(filePath, IO.FileMode.Open, IO.FileAccess.Read)
            Dim br As New IO.BinaryReader(fs)
            Dim RetData() As Byte = br.ReadBytes(fs.Length)
            br.Close()
            fs.Close()
            GetDocument = RetData
        Catch ex As Exception
            MsgBox("GetDocument:" + ex.Message)
            GetDocument = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Saves one binary column of a DataSet's first table to a file. Writemode True, the default,
    ''' reads the second row (index 1); False reads the first. Any existing file is deleted first,
    ''' and a failure to delete ends the call with False.
    ''' </summary>
    Public Function WriteDoc(ByVal ds As DataSet, ByVal columnname As String, ByVal File_Name As String, Optional ByVal Writemode As Boolean = True) As Boolean
        Try
            Dim dr As DataRow
            Dim dt As DataTable
            Dim fs As System.IO.FileStream
            Dim bw As System.IO.BinaryWriter

            If System.IO.File.Exists(File_Name) Then
                Try
                    System.IO.File.Delete(File_Name)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "DELETE ERROR:")
                    WriteDoc = False
                    Exit Function
                End Try
            End If
            ' CreateNew fails if the file has reappeared since the delete, and that exception
            ' reaches the outer Catch like any other here. From this point on the file exists, so
            ' a failure in the inner Try leaves an empty file behind.
            fs = New System.IO.FileStream(File_Name, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            bw = New System.IO.BinaryWriter(fs)
            Try
                dt = ds.Tables(0)
                If Writemode Then
                    dr = dt.Rows(1)
                Else
                    dr = dt.Rows(0)
                End If
                ' dr(columnname) is an Object, so the BinaryWriter overload is chosen at run time.
                ' A Byte array column is written as its raw bytes, a String would get
                ' BinaryWriter's length prefix, and DBNull matches no overload and throws into the
                ' Catch below.
                bw.Write(dr(columnname))
                WriteDoc = True
            Catch ex As Exception
                MsgBox("File Saving to Disk Failed. File Size May be too big!", MsgBoxStyle.Critical, "File Saving Failure:")
                WriteDoc = False
            Finally
                bw.Close()
                fs.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "WriteDoc Error:")
            WriteDoc = False
        End Try
    End Function
    ''' <summary>
    ''' Same write as WriteDoc, but always from row 0 of the given table. The delete and the file
    ''' creation sit outside the Try, so their exceptions reach the caller, and a failed write still
    ''' leaves the new empty file.
    ''' </summary>
    Public Function WriteDocFromDataTable(ByVal dt As DataTable, ByVal columnname As String, ByVal File_Name As String) As Boolean
        If System.IO.File.Exists(File_Name) Then
            System.IO.File.Delete(File_Name)
        End If
        Dim dr As DataRow
        Dim fs As New System.IO.FileStream(File_Name, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
        Dim bw As New System.IO.BinaryWriter(fs)

        Try
            dr = dt.Rows(0)
            bw.Write(dr(columnname))
            WriteDocFromDataTable = True
        Catch
            WriteDocFromDataTable = False
        Finally
            bw.Close()
            fs.Close()
        End Try
    End Function
    ''' <summary>
    ''' Writes one column of a single row; the parameter named dt is a DataRow. It uses the same
    ''' delete, CreateNew and run-time overload choice as WriteDoc, and shows the error text on
    ''' failure.
    ''' </summary>
    Public Function WriteDocFromDataRow(ByVal dt As DataRow, ByVal columnname As String, ByVal File_Name As String) As Boolean
        If System.IO.File.Exists(File_Name) Then
            System.IO.File.Delete(File_Name)
        End If

        Dim fs As New System.IO.FileStream(File_Name, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
        Dim bw As New System.IO.BinaryWriter(fs)

        Try
            bw.Write(dt(columnname))
            WriteDocFromDataRow = True
        Catch ex As Exception
            MsgBox(ex.Message)
            WriteDocFromDataRow = False
        Finally
            bw.Close()
            fs.Close()
        End Try
    End Function
    ''' <summary>
    ''' Writes the DataSet's data as UTF-16 XML, replacing any existing file. No schema is included,
    ''' so ReadDSFromXML infers every column as a string when it reads the file back.
    ''' </summary>
    Public Function WriteDSToXML(ByVal thisDataSet As DataSet, ByVal Filename As String) As Boolean
        If thisDataSet Is Nothing Then
            Return False
        End If
        ' Open a filestream to the file to write to.
        Dim fs As New System.IO.FileStream(Filename, System.IO.FileMode.Create)
        ' This is the xml writer which will do the work for us.
        Dim xmlWriter As New Xml.XmlTextWriter(fs, System.Text.Encoding.Unicode)
        ' This will write the xml file out to the filename we passed in.
        thisDataSet.WriteXml(xmlWriter)
        ' Lastly, we close up the writer.
        xmlWriter.Close()
        Return True
    End Function
    ''' <summary>
    ''' Same as WriteDSToXML for any object that has a WriteXml method taking an XmlWriter, such as
    ''' a DataTable. The call is resolved at run time, so an object without one throws after the
    ''' file has already been created or emptied.
    ''' </summary>
    Public Function WriteInfoToFile(ByVal thisInfo As Object, ByVal Filename As String) As Boolean
        If thisInfo Is Nothing Then
            Return False
        End If
        ' Open a filestream to the file to write to.
        Dim fs As New System.IO.FileStream(Filename, System.IO.FileMode.Create)
        ' This is the xml writer which will do the work for us.
        Dim xmlWriter As New Xml.XmlTextWriter(fs, System.Text.Encoding.Unicode)
        ' This will write the xml file out to the filename we passed in.
        thisInfo.WriteXml(xmlWriter)
        ' Lastly, we close up the writer.
        xmlWriter.Close()
        Return True
    End Function
    ''' <summary>
    ''' Adds a fixed 22 hours to the given time. The Catch covers the ArgumentOutOfRangeException
    ''' raised when the sum would pass DateTime.MaxValue, and returns the local time instead.
    ''' </summary>
    Public Function GetOurTime(ByVal MyDatetime As Date) As Date
        Try
            GetOurTime = (MyDatetime.AddHours(22))
        Catch ex As Exception
            GetOurTime = Date.Now
        End Try
    End Function
    ''' <summary>
    ''' Toggles launching the executable at Windows logon through a value under the machine-wide Run
    ''' key. The menu check is flipped first and decides the action: checked writes the executable
    ''' path, unchecked deletes the value. Writing under LocalMachine needs administrative rights.
    ''' When OpenSubKey returns Nothing or a write is refused, the exception lands in the outer
    ''' Catch with False, and the check mark keeps its new state.
    ''' </summary>
    Public Function StartWithWindows(ByVal StartMenuItem As ToolStripMenuItem) As Boolean
        Try
            StartMenuItem.Checked = Not StartMenuItem.Checked
            Dim key As Microsoft.Win32.RegistryKey
            key = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)

            If StartMenuItem.Checked = True Then
                key.SetValue("DranoRix® 2.21", Application.ExecutablePath)
                StartWithWindows = True
            Else
                Try
                    ' GetValue returns Nothing for a missing value, so ToString throws and the
                    ' inner Catch returns False; DeleteValue runs only when a non-empty value
                    ' exists.
                    If key.GetValue("DranoRix® 2.21").ToString <> "" Then
                        key.DeleteValue("DranoRix® 2.21")
                    End If
                    StartWithWindows = True
                Catch
                    StartWithWindows = False
                End Try
            End If
            key.Close()
        Catch
            StartWithWindows = False
        End Try
    End Function
    ''' <summary>
    ''' Reads the same Run value. On a missing value, ToString throws and the empty Catch swallows
    ''' it. The menu item's check state can only be set to checked here, never cleared.
    ''' </summary>
    Public Function AutoStartStatus(ByVal StartMenuItem As ToolStripMenuItem) As Boolean
        Dim key As Microsoft.Win32.RegistryKey
        key = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        Try
            key.GetValue("DranoRix® 2.21").ToString()
            StartMenuItem.Checked = True
        Catch
        Finally
            key.Close()
        End Try
    End Function
    ''' <summary>
    ''' Delegates the capture to ClsScreenCap in JPEG format and reports the saved path. On failure
    ''' it shows the exception text, then a generic failure notice, and returns False.
    ''' </summary>
    Public Function CaptureScreen(ByVal FileName As String) As Boolean
        Try
            Dim MyScreenCap As ClsScreenCap = New ClsScreenCap
            MyScreenCap.CaptureScreenToFile(FileName, Imaging.ImageFormat.Jpeg)
            MsgBox("The Screen is captured as JPG file and is stored in " + FileName, MsgBoxStyle.Information, "Info: DranoRix® 2.21")
            CaptureScreen = True
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Screen Capture failed!", MsgBoxStyle.Information, "Error: DranoRix® 2.21")
            CaptureScreen = False
        End Try
    End Function
    ''' <summary>
    ''' Loads the RTF note file named in CodeConstants; a missing or unreadable file is replaced by
    ''' a short hint text rather than an error.
    ''' </summary>
    Public Function LoadInfoFile(ByVal RTFInfo As RichTextBox) As Boolean
        Try
            RTFInfo.LoadFile(CodeConstants.pbInfoFileName, RichTextBoxStreamType.RichText)
        Catch
            RTFInfo.Text = "You can use this HelpPad as temporary Space! Right Click Here for Options!"
        End Try
    End Function
    ''' <summary>
    ''' Writes the box back to the same file in RTF form, and shows the error text when saving
    ''' fails.
    ''' </summary>
    Public Function SaveInfoFile(ByVal RTFInfo As RichTextBox) As Boolean
        Try
            RTFInfo.SaveFile(CodeConstants.pbInfoFileName, RichTextBoxStreamType.RichText)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
            SaveInfoFile = False
        End Try
    End Function
    ''' <summary>
    ''' Labels a time relative to now by whole elapsed days. TimeSpan.Days truncates toward zero, so
    ''' the cases count 24-hour periods, not calendar days: 30 hours ago gives -1, Yesterday, while
    ''' 10 hours ago gives 0, Today, even if that was the previous evening. Three days ago gives
    ''' Last plus the English weekday name, 1 to 7 days ahead gives This plus the weekday, and
    ''' anything further gives the culture-formatted date and time.
    ''' </summary>
    Public Function GetFriendlyDate(ByVal src As DateTime) As String
        Dim currDate As DateTime = Now
        Dim detDate As TimeSpan = (src) - (currDate)
        Select Case (detDate.Days)
            Case -1
                Return "Yesterday"
            Case -7 To -2
                Return "Last " & src.DayOfWeek.ToString()
            Case 0
                Return "Today"
            Case 1 To 7
                Return "This " & src.DayOfWeek.ToString()
            Case Else
                Return src.ToString()
        End Select
    End Function
    ''' <summary>
    ''' Flips the global PbAlternateServer flag that IsConnectionAvailable reads, and mirrors it on
    ''' the menu item through a Checked property resolved at run time, so any object with that
    ''' property works. The Finally reports the active server even after the failure message.
    ''' </summary>
    Public Function UseAlternateServer(ByVal objMenu As Object) As Boolean
        Try
            CodeConstants.PbAlternateServer = Not CodeConstants.PbAlternateServer
            objMenu.checked = CodeConstants.PbAlternateServer
        Catch ex As Exception
            MsgBox("Changing Server failed. Kindly Try again!", MsgBoxStyle.Critical, "Server Change Status:")
        Finally
            If (CodeConstants.PbAlternateServer = True) Then
                MsgBox("Alternate Server Selected!", MsgBoxStyle.Information, "Server Change Status:")
            Else
                MsgBox("Main Server Selected!", MsgBoxStyle.Information, "Server Change Status:")
            End If
        End Try
    End Function
    ''' <summary>
    ''' Sets every item's check state to isSelect, which defaults to checked; SetItemChecked raises
    ''' ItemCheck once per item, so handlers run for each one.
    ''' </summary>
    Public Function ListSetAllSelected(ByVal lst As CheckedListBox, Optional ByVal isSelect As Boolean = True) As Boolean
        lst.SuspendLayout()
        For i As Integer = 0 To (lst.Items.Count - 1)
            lst.SetItemChecked(i, isSelect)
        Next

        lst.ResumeLayout()
    End Function
    ''' <summary>
    ''' Finds the process whose main window handle matches MyWord's Hwnd, read at run time, and
    ''' returns its process ID, or 0 when none matches. Handles are compared as decimal text. An
    ''' exception during the scan shows a message and also returns 0.
    ''' </summary>
    Public Function GetWordID(ByVal MyWord) As Integer
        ' code to get get the process ID from the Handle..
        Try
            Dim myWordPs As Process() = Process.GetProcesses
            For MyProc As Integer = 0 To myWordPs.GetUpperBound(0)
                If myWordPs(MyProc).MainWindowHandle.ToString = MyWord.Hwnd.ToString Then
                    GetWordID = myWordPs(MyProc).Id
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Function
    ''' <summary>
    ''' Decides whether the process is out of the way rather than ending it. It returns False with a
    ''' warning only when the process with this ID is named WORD (in any case), has not exited and
    ''' has a main window. No matching ID, a different name, an exited process or one without a
    ''' window all give True.
    ''' </summary>
    Public Function CloseWordApp(ByVal MyWordPID As Integer) As Boolean
        ' Get All Existing Processes
        Dim allProc = Process.GetProcesses
        Dim WordProcess As Process = Nothing
        ' Find Process with given Process ID
        For procIdx As Integer = 0 To allProc.GetUpperBound(0)
            If allProc(procIdx).Id = MyWordPID Then
                WordProcess = allProc(procIdx)
                Exit For
            End If
        Next

        ' Close Word Process if found
        If WordProcess IsNot Nothing Then
            If WordProcess.ProcessName.ToUpper = "WORD" Then
                If Not WordProcess.HasExited Then
                    ' A handle of 0 means the process has no main window, and that case is treated
                    ' as not blocking.
                    If WordProcess.MainWindowHandle.ToString = "0" Then
                        CloseWordApp = True
                        Exit Function
                    Else
                        MessageBox.Show("Please close Word before Sending Files.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        CloseWordApp = False
                        Exit Function
                    End If
                End If
            End If
        End If
        CloseWordApp = True
    End Function
    ''' <summary>
    ''' Opens the file with the program registered for its type through the shell; a missing
    ''' association or program shows the information message instead.
    ''' </summary>
    Public Function OpenFile(ByVal StrFileName As String) As Boolean
        Try
            System.Diagnostics.Process.Start(StrFileName)
        Catch ex As Exception
            MsgBox("The Associated File Type is not registered or the relevent Software (eg: MS Word) is not installed in the System!" + vbCrLf + StrFileName, MsgBoxStyle.Information, "Info: DranoRix® 2.21")
        End Try
    End Function
    ''' <summary>
    ''' Starts the download in the default browser, then shows where to put the extracted program;
    ''' if Process.Start throws, the message asks the user to check the connection.
    ''' </summary>
    Public Function DownloadUpdate() As Boolean
        Try
            System.Diagnostics.Process.Start("http://updates.contoso.example/MTManonline/MTMANOnlinePortable.zip")
            MsgBox("After Downloading, Unzip, Copy & Paste the mtclient.exe in the MTMAN installation folder." + vbCrLf + vbCrLf + _
                   "Default Location: C:\Program Files\Contoso Systems\MTMAN 2.30 eis", MsgBoxStyle.Information, "Info: DranoRix® 2.21")
        Catch
            MsgBox("Kindly Check your net connection. This Feature is for Online Users only!", MsgBoxStyle.Information, "DranoRix® 2.21")
        End Try
    End Function
    ''' <summary>
    ''' Counts files matching the pattern in the folder itself, not in subfolders; a missing or
    ''' inaccessible folder gives 0. GetFiles treats a three-letter extension pattern as also
    ''' matching longer extensions that start with it, so *.txt counts a .txtx file too.
    ''' </summary>
    Public Function getFileCount(ByVal Foldername As String, Optional ByVal Filetype As String = "*.txt") As Integer
        getFileCount = 0
        Try
            Dim info As New IO.DirectoryInfo(Foldername)
            getFileCount = info.GetFiles(Filetype).Length
        Catch ex As Exception
            getFileCount = 0
        End Try
    End Function
    ''' <summary>
    ''' Loads fixed entries whose ID is the numeric code at the start of the item text, so both the
    ''' text-prefix search in SetSelIDCbo and the ID search in SetSelIDCboListItem find them. The
    ''' first entry, ID 0, is selected by default.
    ''' </summary>
    Public Function AddDragonIDSCombo(ByVal cbo As ComboBox) As Boolean
        Try
            cbo.SuspendLayout()
            cbo.Items.Clear()
            cbo.Items.Add(New ListItem("0000 NO PROCESSING", 0))
            cbo.Items.Add(New ListItem("0663 Alex Carter", 663))
            cbo.Items.Add(New ListItem("0709 Hayes", 709))
            cbo.Items.Add(New ListItem("1117 Nora Quill", 1117))
            cbo.Items.Add(New ListItem("1330 Bennett", 1330))
            cbo.Items.Add(New ListItem("1449 Paul Reed", 1449))
            cbo.Items.Add(New ListItem("1450 Ellen Reed", 1450))
            cbo.Items.Add(New ListItem("1451 Victor Lane", 1451))
            cbo.Items.Add(New ListItem("1888 Fowler", 1888))
            cbo.Items.Add(New ListItem("1889 Harper", 1889))
            cbo.Items.Add(New ListItem("1890 Stone", 1890))
            cbo.Items.Add(New ListItem("3388 Mira Dawson", 3388))
            cbo.Items.Add(New ListItem("3393 Whitman", 3393))
            cbo.Items.Add(New ListItem("3394 Norris", 3394))
            cbo.Items.Add(New ListItem("3395 Alex Carter", 3395))
            cbo.Items.Add(New ListItem("3396 Porter", 3396))
            cbo.Items.Add(New ListItem("3702 Grant", 3702))
            cbo.Items.Add(New ListItem("5520 Owen Price", 5520))
            cbo.Items.Add(New ListItem("6180 Sutton", 6180))
            cbo.Items.Add(New ListItem("6187 Glen Foster", 6187))
            cbo.Items.Add(New ListItem("6188 Ray Dalton", 6188))
            cbo.Items.Add(New ListItem("6202 Neil Barker", 6202))
            cbo.Items.Add(New ListItem("6210 Sam Holt", 6210))
            cbo.Items.Add(New ListItem("6211 Lee Warren", 6211))
            cbo.Items.Add(New ListItem("6212 Dean Ellis", 6212))
            cbo.Items.Add(New ListItem("6220 Ian Morley", 6220))
            cbo.Items.Add(New ListItem("6231 Rita Vance", 6231))
            cbo.Items.Add(New ListItem("6232 Colin Webb", 6232))
            cbo.Items.Add(New ListItem("6607 Martin Shaw", 6607))
            cbo.Items.Add(New ListItem("9001 Hugo Fenwick", 9001))
            cbo.Items.Add(New ListItem("9090 Tom Ashby", 9090))
            cbo.Items.Add(New ListItem("9303 Julia Keane", 9303))
            cbo.Items.Add(New ListItem("9418 Omar Lind", 9418))
            cbo.Items.Add(New ListItem("9533 Brooks", 9533))
            cbo.Items.Add(New ListItem("9534 Coleman", 9534))

            cbo.SelectedIndex = 0
            cbo.ResumeLayout()

            AddDragonIDSCombo = True
        Catch
            AddDragonIDSCombo = False
        End Try
    End Function
    ''' <summary>
    ''' Mode picks which set of sort options to show. Mode 1 has IDs 1 to 10 in order, while Mode 2
    ''' has IDs 1, 3, 7, 8, 9 and 10, so callers must read the ID, not the index. Any other Mode
    ''' adds no items; SelectedIndex = 0 then throws on the empty list, and the result is False.
    ''' </summary>
    Public Function AddDocSortCombo(ByVal cbo As ComboBox, ByVal Mode As Integer) As Boolean
        Try
            cbo.SuspendLayout()
            cbo.Items.Clear()
            Select Case Mode
                Case 1
                    cbo.Items.Add(New ListItem("Physician Code", 1))
                    cbo.Items.Add(New ListItem("Physician Name", 2))
                    cbo.Items.Add(New ListItem("Client Name", 3))
                    cbo.Items.Add(New ListItem("DNS Status", 4))
                    cbo.Items.Add(New ListItem("Branch List", 5))
                    cbo.Items.Add(New ListItem("User Name", 6))
                    cbo.Items.Add(New ListItem("MT Level User", 7))
                    cbo.Items.Add(New ListItem("QA Level User", 8))
                    cbo.Items.Add(New ListItem("QA2 Level User", 9))
                    cbo.Items.Add(New ListItem("PhyCode By Client", 10))
                Case 2
                    cbo.Items.Add(New ListItem("Physician Code", 1))
                    cbo.Items.Add(New ListItem("Client Name", 3))
                    cbo.Items.Add(New ListItem("User List", 7))
                    cbo.Items.Add(New ListItem("QA Level User", 8))
                    cbo.Items.Add(New ListItem("QA2 Level User", 9))
                    cbo.Items.Add(New ListItem("PhyCode By Client", 10))
            End Select
            cbo.SelectedIndex = 0
            cbo.ResumeLayout()
            AddDocSortCombo = True
        Catch
            AddDocSortCombo = False
        End Try
    End Function
    ''' <summary>
    ''' IDs 1 to 3 match the Today, Week and Month cases of getDateFilterStr and getDateFilter2Str;
    ''' index 2 makes Month the default.
    ''' </summary>
    Public Function AddDocDateCombo(ByVal cbo As ComboBox) As Boolean
        Try
            cbo.SuspendLayout()
            cbo.Items.Clear()
            cbo.Items.Add(New ListItem("Today", 1))
            cbo.Items.Add(New ListItem("Week", 2))
            cbo.Items.Add(New ListItem("Month", 3))
            cbo.SelectedIndex = 2
            cbo.ResumeLayout()
            AddDocDateCombo = True
        Catch
            AddDocDateCombo = False
        End Try
    End Function
    ''' <summary>
    ''' Same list plus Range with ID 4, the BETWEEN case of the filter builders, and Today as the
    ''' default.
    ''' </summary>
    Function UpdateDateCombo(ByVal cbo As ComboBox) As Boolean
        Try
            cbo.SuspendLayout()
            cbo.Items.Clear()
            cbo.Items.Add(New ListItem("Today", 1))
            cbo.Items.Add(New ListItem("Week", 2))
            cbo.Items.Add(New ListItem("Month", 3))
            cbo.Items.Add(New ListItem("Range", 4))
            cbo.SelectedIndex = 0
            cbo.ResumeLayout()
            UpdateDateCombo = True
        Catch
            UpdateDateCombo = False
        End Try
    End Function
    ''' <summary>
    ''' Builds an SQL WHERE condition on DateColumn from the ID of cboMode's selected item and the
    ''' picker dates. Dates are written as dd/MMM/yyyy strings quoted by ConvSQLStr, so the month
    ''' abbreviation follows the current culture and the server must be able to parse it. Week and
    ''' month compare only the DATEPART number, with no year term. Range uses BETWEEN, which is
    ''' inclusive at both ends, and unknown IDs behave like 1, an exact date match.
    ''' </summary>
    Public Function getDateFilterStr(ByVal DateColumn As String, ByVal cboMode As ComboBox, ByVal dtpDate As Date, ByVal dtpdate2 As Date) As String
        getDateFilterStr = ""
        Select Case (DranoRix.MTMAN.MTListFunctions.GetSelID(cboMode))
            Case 1
                getDateFilterStr = DateColumn + " = " + ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy"))
            Case 2
                getDateFilterStr = " DATEPART(WEEK, " + DateColumn + ") = DATEPART(WEEK, " + ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy")) + ")"
            Case 3
                getDateFilterStr = " DATEPART(MONTH, " + DateColumn + ") = DATEPART(MONTH, " + ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy")) + ")"
            Case 4
                ' With DateColumn OpenDate and picker dates d1 and d2, this gives OpenDate BETWEEN
                ' 'd1' AND 'd2', with each date in dd/MMM/yyyy form.
                getDateFilterStr = DateColumn + " BETWEEN " + ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy")) + " AND " + ConvSQLStr(Format(dtpdate2, "dd/MMM/yyyy"))
            Case Else
                getDateFilterStr = DateColumn + " = " + ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy"))
        End Select
    End Function
    ''' <summary>
    ''' Returns a complete SELECT over cm_vsldetails rather than a bare condition. The WHERE part
    ''' follows the same rules as getDateFilterStr. A constant SearchRange column shows the range
    ''' searched: the same date twice for Today and the fallback, the week's first and last day for
    ''' Week, the month's first and last day for Month, and the two picker dates for Range. Only
    ''' non-deleted rows are returned, ordered by open date and then by name.
    ''' </summary>
    Public Function getDateFilter2Str(ByVal DateColumn As String, ByVal DateColumn2 As String, ByVal cboMode As ComboBox, ByVal dtpDate As Date, ByVal dtpdate2 As Date) As String
        getDateFilter2Str = "SELECT ct_VslID, ct_DOeMail, ct_VslType, ct_VslName, ct_VslCountry, ct_VslRegion, ct_VslCapacity, ct_VslOpenPort "
        ' VesselRange joins the open and close dates, each cast to varchar(12), with a dash
        ' between them.
        getDateFilter2Str += ",cast(ct_VslOpenDate as varchar(12)) + ' - ' + cast(ct_VslCloseDate as varchar(12)) as VesselRange"
        Dim RangeBegin, RangeEnd As String
        Dim MyDateFilter As String = ""
        Dim MyDateRange As String = ""
        Select Case (DranoRix.MTMAN.MTListFunctions.GetSelID(cboMode))
            Case 1
                MyDateFilter = DateColumn + " = " + ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy"))
                RangeBegin = ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy"))
                RangeEnd = ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy"))
                MyDateRange = ", cast(" + RangeBegin + " as varchar(12)) + ' - ' + cast(" + RangeEnd + " as varchar(12)) as SearchRange "
            Case 2
                MyDateFilter = " DATEPART(WEEK, " + DateColumn + ") = DATEPART(WEEK, " + ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy")) + ")"
                ' getRequiredDate with 0 and 1 gives the Sunday that starts the picker's week and
                ' the Saturday six days later.
                RangeBegin = ConvSQLStr(Format(getRequiredDate(dtpDate, 0), "dd/MMM/yyyy"))
                RangeEnd = ConvSQLStr(Format(getRequiredDate(dtpDate, 1), "dd/MMM/yyyy"))
                MyDateRange = ", cast(" + RangeBegin + " as varchar(12)) + ' - ' + cast(" + RangeEnd + " as varchar(12)) as SearchRange "
            Case 3
                MyDateFilter = " DATEPART(MONTH, " + DateColumn + ") = DATEPART(MONTH, " + ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy")) + ")"
                ' getRequiredDate with 2 and 3 gives the first and last day of the picker's month.
                RangeBegin = ConvSQLStr(Format(getRequiredDate(dtpDate, 2), "dd/MMM/yyyy"))
                RangeEnd = ConvSQLStr(Format(getRequiredDate(dtpDate, 3), "dd/MMM/yyyy"))
                MyDateRange = ", cast(" + RangeBegin + " as varchar(12)) + ' - ' + cast(" + RangeEnd + " as varchar(12)) as SearchRange "
            Case 4
                MyDateFilter = DateColumn + " BETWEEN " + ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy")) + " AND " + ConvSQLStr(Format(dtpdate2, "dd/MMM/yyyy"))
                RangeBegin = ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy"))
                RangeEnd = ConvSQLStr(Format(dtpdate2, "dd/MMM/yyyy"))
                MyDateRange = ", cast(" + RangeBegin + " as varchar(12)) + ' - ' + cast(" + RangeEnd + " as varchar(12)) as SearchRange "
            Case Else
                MyDateFilter = DateColumn + " = " + ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy"))
                RangeBegin = ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy"))
                RangeEnd = ConvSQLStr(Format(dtpDate, "dd/MMM/yyyy"))
                MyDateRange = ", cast(" + RangeBegin + " as varchar(12)) + ' - ' + cast(" + RangeEnd + " as varchar(12)) as SearchRange "
        End Select
        getDateFilter2Str += MyDateRange
        getDateFilter2Str += ", ct_VslRemarks, ct_VsleMail, ct_VslCompany, ct_VslContact, ct_VslLastUpdate "
        getDateFilter2Str += " from cm_vsldetails where ct_VslDeleted = 0 And "
        getDateFilter2Str += MyDateFilter
        getDateFilter2Str += " Order By ct_VslOpenDate asc, ct_VslName asc"
    End Function
    ''' <summary>
    ''' Walks backwards one day at a time and always moves at least one day, so asking for the
    ''' weekday that start already falls on returns the date one week earlier.
    ''' </summary>
    Private Function GetDayBefore(ByVal day As DayOfWeek, ByVal start As DateTime) As DateTime
        Dim ReturnDate As DateTime = New DateTime(start.Ticks)
        Do
            ReturnDate = ReturnDate.Subtract(TimeSpan.FromDays(1))
        Loop While ReturnDate.DayOfWeek <> day
        Return ReturnDate
    End Function
    ''' <summary>
    ''' Forward counterpart of GetDayBefore: a start already on the requested weekday returns the
    ''' same weekday seven days later.
    ''' </summary>
    Private Function GetDayAfter(ByVal day As DayOfWeek, ByVal start As DateTime) As DateTime
        Dim ReturnDate As DateTime = start
        Do
            ReturnDate = ReturnDate.AddDays(1)
        Loop While ReturnDate.DayOfWeek <> day
        Return ReturnDate
    End Function
    ''' <summary>
    ''' Returns a week or month boundary for InDate, with ReqDate choosing which; any other ReqDate
    ''' returns InDate unchanged.
    ''' </summary>
    Public Function getRequiredDate(ByVal InDate As Date, Optional ByVal ReqDate As Integer = 0) As Date
        Try
            Dim RetDate1, RetDate2 As Date
            Select Case (ReqDate)
                Case 0 'First Day of Week for Current Date
                    ' Weekday counts Sunday as 1 through Saturday as 7 by default, so a Wednesday
                    ' (4) moves back 3 days to Sunday; cases 0 and 1 keep InDate's time of day.
                    RetDate2 = InDate.AddDays(-Weekday(InDate) + 1)
                    RetDate1 = RetDate2
                Case 1  'Last Day of Week for Current Date
                    RetDate2 = InDate.AddDays(-Weekday(InDate) + 1)
                    RetDate1 = RetDate2.AddDays(6)
                Case 2 ' First Day of Month 
                    RetDate2 = DateAndTime.DateSerial(InDate.Year, InDate.Month, 1)
                    RetDate1 = RetDate2
                Case 3 ' Last Day of this month 
                    ' The first day of next month minus one day gives the last day whatever the
                    ' month's length, for example the 29th of February in a leap year; cases 2 and
                    ' 3 return midnight.
                    RetDate2 = DateAndTime.DateAdd(DateInterval.Month, 1, DateAndTime.DateSerial(InDate.Year, InDate.Month, 1))
                    RetDate1 = RetDate2.AddDays(-1)
                Case Else
                    RetDate1 = InDate
            End Select
            getRequiredDate = RetDate1
        Catch ex As Exception
            getRequiredDate = ""
        End Try
    End Function
    ' This function will remove space from the string and gives you the string without space in it.
    ' so, that you can use it for the filename conventions.
    Public Function RemoveWhiteSpace(ByVal strValue As String)
        ' \s matches tabs, line breaks and other Unicode whitespace as well as spaces, so a, b and
        ' c separated by a tab and a space become abc. The result is typed Object because no
        ' return type is declared.
        Return Regex.Replace(strValue, "\s*", "")
    End Function
    ' This function will eliminate the special symbols which prohibits the user to save file in windows
    ' example "\/:*?"<>|
    ' all above mentioned special symbols will be removed from the string during runtime.
    ' usage note: please don't add the file type (.jpg, .pdf, .txt) in the strValue because it will end with error.
    Function RemoveFileName(ByVal strvalue As String)
        ' Chr(34) puts the double quote into the character class without doubling it inside the VB
        ' literal; for example, a:b?c becomes abc.
        Dim strPattern As String = "[\\\/:\*\?" + Chr(34) + "<>|]"
        Dim re As New Regex(strPattern)
        Dim result As String = re.Replace(strvalue, "")
        Return result
    End Function
    Function RemoveInvalidChars(ByVal strvalue As String)
        ' Strips only plus signs, colons and apostrophes, so it's 1+1:2 becomes its 112.
        Dim removefilename As String = "[+:']"
        Dim re As New Regex(removefilename)
        Dim result As String = re.Replace(strvalue, "")
        Return result
    End Function
    Function RemoveSpecialCharacters(ByVal strvalue As String)
        ' Keeps letters, digits and underscores (\w, which includes non-English letters), dots and
        ' hyphens, and drops everything else including spaces: my file (1).pdf becomes
        ' myfile1.pdf.
        Dim sreplay As String = "[^\w\.-]"
        Dim re As New Regex(sreplay)
        Dim result As String = re.Replace(strvalue, "")
        Return result
    End Function
    Public Function GetCharacterCount(ByVal strvalue As String, ByVal MatchChr As String) As Integer
        ' MatchChr is a regular expression, not literal text. Counting a in banana gives 3, but .
        ' counts every character, so metacharacters must be escaped, for example with
        ' Regex.Escape. Matches do not overlap, so aa in aaaa counts 2.
        Dim re As Regex = New Regex(MatchChr)
        Dim mc As MatchCollection = re.Matches(strvalue)
        Return mc.Count
    End Function
    Public Function GetMyFormatTime() As String
        ' Shifts now forward by 1353 minutes, that is 22 hours 33 minutes, before formatting in
        ' 24-hour time. GetMyFormatDate applies the same shift, so its date is the next calendar
        ' day whenever the local time is 01:27 or later.
        GetMyFormatTime = Format(Now.AddMinutes(1353), "yyyy-MM-dd HH:mm:ss")
    End Function
    Public Function GetMyFormatDate() As String
        GetMyFormatDate = Format(Now.AddMinutes(1353), "MMddyyyy")
    End Function
    ''' <summary>
    ''' Fills the text box's suggestion list with the ID column of the table GetPortList returns for
    ''' SortMode. Suggest mode shows matches in a drop-down without completing the typed text. If
    ''' GetPortList throws, the error is shown and the previous suggestions stay in place.
    ''' </summary>
    Public Function LoadPortListAuto(ByVal txtBox As TextBox, ByVal SortMode As String)
        Dim dt As New DataTable
        Dim autoTextboxComplete As New AutoCompleteStringCollection
        Try
            dt = DranoRix.MTMAN.MTFunctions.GetPortList(SortMode)
            For Each row As DataRow In dt.Rows
                autoTextboxComplete.Add(row("ID").ToString())
            Next
            txtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtBox.AutoCompleteCustomSource = autoTextboxComplete
            txtBox.AutoCompleteMode = AutoCompleteMode.Suggest
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
        End Try
    End Function
    Public Function GetCboSelID(ByVal cboList As ComboBox) As Integer
        Try
            ' With no selection, the cast gives Nothing and reading ID throws; that case and a
            ' non-ListItem item both give 0. Some lists also use 0 as a real ID, such as the first
            ' entry of AddDragonIDSCombo.
            GetCboSelID = (CType(cboList.SelectedItem, ListItem)).ID
        Catch ex As Exception
            GetCboSelID = 0
        End Try
    End Function
    Public Function CheckCodeExistsStr(ByVal cboList As ComboBox, ByVal fStr As String) As Boolean
        Try
            ' Returns whatever FindItemByCode reports; any exception from it is treated as not
            ' found.
            CheckCodeExistsStr = DranoRix.MTMAN.MTListFunctions.FindItemByCode(cboList, fStr)
        Catch ex As Exception
            CheckCodeExistsStr = False
        End Try
    End Function
    Public Function GetCboSelStr(ByVal cboList As ComboBox) As String
        Try
            ' String counterpart of GetCboSelID for ListString items; no selection or a wrong item
            ' type gives String.Empty.
            GetCboSelStr = (CType(cboList.SelectedItem, ListString)).ID
        Catch ex As Exception
            GetCboSelStr = String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Cuts str into pieces of numOfChar characters. The array's upper bound is Len \ numOfChar,
    ''' which gives one more slot than there are full pieces: abcdefgh with 3 gives abc, def, gh.
    ''' When the length divides exactly, as with abcdef and 3, the last slot stays Nothing. A
    ''' numOfChar of 0 throws on the division.
    ''' </summary>
    Public Function SplitString(ByVal str As String, ByVal numOfChar As Long) As String()
        Dim arStr(Len(str) \ numOfChar) As String
        Dim i As Long
        ' While Len(str) treats any nonzero length as True, so the loop ends once Mid$ has
        ' consumed the whole string.
        While Len(str)
            arStr(i) = Left$(str, numOfChar)
            str = Mid$(str, numOfChar + 1)
            i += 1
        End While
        Return arStr
    End Function
    ''' <summary>
    ''' Returns the button the user clicked, MsgBoxResult.Yes or MsgBoxResult.No.
    ''' </summary>
    Public Function Ask(ByVal Qstr As String) As MsgBoxResult
        Return MsgBox(Qstr, MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Info: DranoRix® 2.21")
    End Function
    ''' <summary>
    ''' Returns the current row's index so that a caller can restore it with SetLastSelectedRow
    ''' after reloading; no rows or no current cell gives 0.
    ''' </summary>
    Public Function GetLastSelectedRow(ByVal dgv As DataGridView) As Integer
        Try
            If (dgv.RowCount <> 0) Then
                GetLastSelectedRow = dgv.CurrentRow.Index
            Else
                GetLastSelectedRow = 0
            End If
        Catch ex As Exception
            GetLastSelectedRow = 0
        End Try
    End Function
    Public Function SetLastSelectedRow(ByVal dgv As DataGridView, ByVal LastSelRow As Integer) As Integer
        Try
            ' An index past the last row after a reload throws and is ignored. This selects the
            ' row but does not move the current cell.
            dgv.Rows(LastSelRow).Selected = True
        Catch ex As Exception
        End Try
    End Function
    Public Function getStr2Date(ByVal inDate As String) As Date
        Try
            ' Parses with the current culture's formats; text it cannot read gives the current
            ' local time rather than an error.
            getStr2Date = DateTime.Parse(inDate)
        Catch ex As Exception
            getStr2Date = Date.Now
        End Try
    End Function
    Public Function getDateTime(ByVal strDate As Date, ByVal strTime As String) As Date
        Try
            ' strDate becomes text through VB's date conversion, which omits the time only at
            ' midnight. A date that carries a time would put two times into the string, fail to
            ' parse and return now, so pass a date-only value.
            getDateTime = DateTime.Parse(strDate & " " & strTime, System.Globalization.CultureInfo.CurrentCulture)
        Catch ex As Exception
            getDateTime = Date.Now
        End Try
    End Function
    Public Function GetSplitWord(ByVal inStr As String, ByVal SplitChar As String, ByVal returnpos As Integer) As String
        Try
            ' Only the first character of SplitChar is used as the separator. a~b~c with ~ and
            ' position 1 gives b, and a position past the last piece gives String.Empty.
            Dim snum As String() = inStr.Split(New [Char]() {SplitChar})
            GetSplitWord = CStr(snum(returnpos))
        Catch
            GetSplitWord = String.Empty
        End Try
    End Function
    ' Use this Function to generate the Patient Name String from the Division of 3 levels from the Object.
    ' Family Name will be Test~1212~moun~mmddyyyy
    Public Function GetEMRPatientName(ByVal Obj As CodeConstants.XLValue, Optional ByVal ProcessDOB As Boolean = False) As String
        GetEMRPatientName = ""
        Try
            Dim AptTime As Date = CDate(Obj.AppointmentTime)
            GetEMRPatientName += (Obj.LastName).ToString().Trim + "~"
            GetEMRPatientName += (Obj.FirstName).ToString().Trim + "~"
            If ProcessDOB Then
                Dim Dob As Date = CDate(Obj.DOB)
                GetEMRPatientName += (Dob.Month.ToString("0#") + Dob.Day.ToString("0#") + Dob.Year.ToString("000#") + "~")
            Else
                GetEMRPatientName += (Obj.DOB.Replace("/", "")).Trim + "~"
            End If
            GetEMRPatientName += (AptTime.Month.ToString("0#") + AptTime.Day.ToString("0#") + AptTime.Year.ToString("000#"))
        Catch
            GetEMRPatientName = ""
        End Try
    End Function
    Public Function URLDecode(ByVal URLtoDecode As String) As String
        ' Decodes only %20 into a space; other escapes such as %2F stay as they are.
        URLDecode = Replace(URLtoDecode, "%20", " ")
    End Function
    Public Function ConvertTicksToDateTime(ByVal lticks As Int64) As DateTime
        ' lticks counts 100-nanosecond intervals from DateTime.MinValue; a count beyond
        ' DateTime.MaxValue throws.
        Return New DateTime(lticks)
    End Function
    Public Function ConvertSecondstoTime(ByVal inSecs As Integer) As TimeSpan
        ' TimeSpan normalizes the seconds, so 3700 becomes 1 hour, 1 minute and 40 seconds.
        Return New TimeSpan(0, 0, inSecs)
    End Function
    Public Function FormatSecondstoMinutes(ByVal inSecs As Integer) As String
        Dim oTime As New TimeSpan()
        oTime = New TimeSpan()
        oTime = ConvertSecondstoTime(inSecs)
        ' Minutes is only the minutes component, 0 to 59, so hours are dropped: 3700 seconds reads
        ' 1 Minutes and 40 Seconds.
        Return oTime.Minutes.ToString & " Minutes and " & oTime.Seconds.ToString & " Seconds "
    End Function
    ''' <summary>
    ''' Prefills the login form with fixed demo values and ticks the admin option.
    ''' </summary>
    Public Function LoadDefault(ByVal frm As frmLogin) As Boolean
        frm.txtLoginName.Text = "demo.user"
        frm.txtPassword.Text = "PASSWORD_PLACEHOLDER"
        frm.ChkAdmin.Checked = True
        Return True
    End Function
    ''' <summary>
    ''' Copies a grid's header texts and cell values into the first sheet of a new Excel workbook
    ''' through COM interop, and saves it under FileName. Grid column i goes to sheet column i + 1
    ''' and grid row r to sheet row r + 2, because Excel cells are 1-based and sheet row 1 holds the
    ''' headers. Afterwards the workbook is closed, Excel is told to quit, and each COM object is
    ''' released so that the Excel process can end.
    ''' </summary>
    Function Export2Excel(ByVal DataGridView1 As DataGridView, ByVal FileName As String)
        Dim MissingValue As Object = System.Reflection.Missing.Value
        Dim excel As New Microsoft.Office.Interop.Excel.Application
        Dim workBook As Microsoft.Office.Interop.Excel.Workbook = excel.Workbooks.Add(MissingValue)
        Dim workSheet As Microsoft.Office.Interop.Excel.Worksheet = CType(workBook.Sheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)


        ' When AllowUserToAddRows is on, the last grid row is the empty new-row placeholder, so it
        ' is skipped: a RowCount of 5 exports rows 0 to 3.
        For row As Integer = 0 To DataGridView1.RowCount - If(DataGridView1.AllowUserToAddRows, 2, 1)
            For col As Integer = 0 To DataGridView1.ColumnCount - 1
                For i As Integer = 1 To DataGridView1.Columns.Count
                    workSheet.Cells(1, i) = DataGridView1.Columns(i - 1).HeaderText
                    workSheet.Cells(row + 2, col + 1) = DataGridView1.Item(col, row).Value.ToString
                Next

            Next
        Next

        ' set the file name you want to you the excel file.
        ' you may set you own file name
        workSheet.SaveAs(FileName)
        workBook.Close()
        excel.Quit()
        releaseObject(excel)
        releaseObject(workBook)
        releaseObject(workSheet)
    End Function
    ''' <summary>
    ''' ReleaseComObject drops the runtime wrapper's hold on the COM object, and the forced
    ''' collection finalizes any wrappers still pending, so Excel can exit. Exceptions, such as
    ''' those from passing a non-COM object, are ignored.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Filters the grid's underlying view by a substring search on one of three columns: the first
    ''' when opt1 is checked, the second when opt2 is, and the third otherwise. Apostrophes in the
    ''' search text are doubled for the RowFilter syntax, so it's on column Name becomes Name Like
    ''' '%it''s%'. Blank text becomes '%%', which matches every non-null value. A nonzero
    ''' AgentPortID adds an equality condition on the AgentPortID column.
    ''' </summary>
    Public Function GetTxtSearchDGV(ByVal dgvDetails As DataGridView, ByVal opt1 As RadioButton, ByVal opt2 As RadioButton, ByVal txtSearch As TextBox, ByVal flName1 As String, ByVal flname2 As String, ByVal flname3 As String, Optional ByVal AgentPortID As Integer = 0) As Boolean
        Try
            dgvDetails.SuspendLayout() 'we will do the rowfilter here based on the row filter selection so for this operation the entire searchlist datasource is used.
            Dim dv As DataView
            Dim rowfilter As String
            If opt1.Checked Then
                rowfilter = flName1 + " Like '%" + txtSearch.Text.Trim.Replace("'", "''") + "%'"
            ElseIf opt2.Checked Then
                rowfilter = flname2 + " Like '%" + txtSearch.Text.Trim.Replace("'", "''") + "%'"
            Else
                rowfilter = flname3 + " Like '%" + txtSearch.Text.Trim.Replace("'", "''") + "%'"
            End If
            If AgentPortID <> 0 Then
                rowfilter += " And AgentPortID = " & AgentPortID
            End If
            dv = DranoRix.MTMAN.MTFunctions.GetDataViewFromDGV(dgvDetails)
            dv.RowFilter = rowfilter
            dgvDetails.DataSource = dv
            ' CurrentRows shows added, unchanged and modified rows but hides deleted ones.
            dv.RowStateFilter = DataViewRowState.CurrentRows
            dgvDetails.ResumeLayout()
            GetTxtSearchDGV = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
            GetTxtSearchDGV = False
        End Try
    End Function
    ''' <summary>
    ''' Same search as GetTxtSearchDGV, without the extra ID condition.
    ''' </summary>
    Public Function GetLstBoxSearchDGV(ByVal dgvDetails As DataGridView, ByVal opt1 As RadioButton, ByVal opt2 As RadioButton, ByVal txtSearch As TextBox, ByVal flName1 As String, ByVal flname2 As String, ByVal flname3 As String, ByVal AgentID As Integer) As Boolean
        Try
            dgvDetails.SuspendLayout() 'we will do the rowfilter here based on the row filter selection so for this operation the entire searchlist datasource is used.
            Dim dv As DataView
            Dim rowfilter As String
            If opt1.Checked Then
                rowfilter = flName1 + " Like '%" + txtSearch.Text.Trim.Replace("'", "''") + "%'"
            ElseIf opt2.Checked Then
                rowfilter = flname2 + " Like '%" + txtSearch.Text.Trim.Replace("'", "''") + "%'"
            Else
                rowfilter = flname3 + " Like '%" + txtSearch.Text.Trim.Replace("'", "''") + "%'"
            End If
            dv = DranoRix.MTMAN.MTFunctions.GetDataViewFromDGV(dgvDetails)
            dv.RowFilter = rowfilter
            dgvDetails.DataSource = dv
            dv.RowStateFilter = DataViewRowState.CurrentRows
            dgvDetails.ResumeLayout()
            GetLstBoxSearchDGV = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error: DranoRix® 2.21")
            GetLstBoxSearchDGV = False
        End Try
    End Function
    Public Function txtBoxLeave(ByVal txtBox As TextBox) As Boolean
        Try
            ' Pairs with txtBoxEnter: restores the white background when focus leaves the box.
            txtBox.BackColor = Color.White
            txtBoxLeave = True
        Catch ex As Exception
            txtBoxLeave = False
        End Try
    End Function
    Public Function txtBoxEnter(ByVal txtBox As TextBox) As Boolean
        Try
            ' Highlights the focused box and selects its text, so typing replaces it.
            txtBox.BackColor = Color.LightGoldenrodYellow
            txtBox.SelectAll()
            txtBoxEnter = True
        Catch ex As Exception
            txtBoxEnter = False
        End Try
    End Function
    ''' <summary>
    ''' Clears the box's previous error mark, then leaves the check to IsValidName with the given
    ''' minimum length. Only an exception cancels validation. e.Cancel is set at run time, so e must
    ''' be the CancelEventArgs of a Validating event; focus then stays in the box with its text
    ''' selected. Returns True in every case.
    ''' </summary>
    Public Function txtBoxValidating(ByVal txtBox As TextBox, ByVal logErr As Object, ByVal e As Object, ByVal minLength As Integer)
        Try
            logErr.SetError(txtBox, String.Empty)
            DranoRix.MTMAN.ClsData.IsValidName(txtBox, CType(logErr, ErrorProvider), minLength)
        Catch ex As Exception
            e.Cancel = True
            txtBox.SelectAll()
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Same pattern as txtBoxValidating, with IsValidNumber and a maximum length.
    ''' </summary>
    Public Function txtBoxDigitsOnly(ByVal txtBox As TextBox, ByVal logErr As Object, ByVal e As Object, ByVal maxLength As Integer) As Boolean
        Try
            logErr.SetError(txtBox, String.Empty)
            DranoRix.MTMAN.ClsData.IsValidNumber(txtBox, CType(logErr, ErrorProvider), maxLength)
        Catch ex As Exception
            e.Cancel = True
            txtBox.SelectAll()
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Shows three address lines in txtr. When the third line is longer than 35 characters, all
    ''' three are joined with spaces, recut into 35-character pieces by SplitString, and only the
    ''' first three pieces are shown. Lines of 10, 10 and 40 characters join to 62, which cuts into
    ''' 35 and 27, so the third line comes out empty. Only the third line's length triggers the
    ''' recut, and the function returns True even after an exception.
    ''' </summary>
    Public Function AddressPreview(ByVal txt1 As TextBox, ByVal txt2 As TextBox, ByVal txt3 As TextBox, ByVal txtr As TextBox) As Boolean
        Try
            Dim line1 As String = txt1.Text.Trim
            Dim line2 As String = txt2.Text.Trim
            Dim line3 As String = txt3.Text.Trim
            Dim arrStr() As String
            If Len(line3) > 35 Then
                arrStr = SplitString(line1.Trim + " " + line2.Trim + " " + line3.Trim, 35)
                line1 = arrStr(0)
                line2 = arrStr(1)
                If arrStr.Length > 2 Then line3 = arrStr(2) Else line3 = ""
                txtr.Text = line1 + vbCrLf + line2 + vbCrLf + line3
            Else
                txtr.Text = line1 + vbCrLf + line2 + vbCrLf + line3
            End If
            AddressPreview = True
        Catch
            AddressPreview = True
        End Try
    End Function
    ''' <summary>
    ''' These fields hold the combo's original left, width and drop-down width, as saved by
    ''' ShowDropDownExtended. The module keeps a single copy, so only one combo can be widened at a
    ''' time, and calling HideDropDownExtended before any Show sets Left and Width to 0.
    ''' </summary>
    Dim oDropDownWidth As Integer
    Dim oWidth As Integer
    Dim oLocation_L As Integer
    ''' <summary>
    ''' Widens a combo so its whole body matches its drop-down. It is moved left by the drop-down
    ''' width, but not past 0, and given the drop-down width plus scrollBarWidth. With Left 300,
    ''' DropDownWidth 200 and a scrollbar width of 17, the combo moves to 100 and becomes 217 wide;
    ''' with Left 150 it stops at 0. On failure it is put back from the saved fields.
    ''' </summary>
    Public Function ShowDropDownExtended(ByVal cboObject As ComboBox, ByVal scrollBarWidth As Integer) As Boolean
        Try
            oLocation_L = cboObject.Left
            oWidth = cboObject.Width
            oDropDownWidth = cboObject.DropDownWidth
            Dim tempLoc As Integer = CInt(IIf(oLocation_L - oDropDownWidth > 0, oLocation_L - oDropDownWidth, 0))
            If tempLoc < 0 Then
                cboObject.Left = 0
            Else
                cboObject.Left = tempLoc
            End If
            cboObject.Width = oDropDownWidth + scrollBarWidth
            cboObject.Refresh()
            ShowDropDownExtended = True
        Catch ex As Exception
            cboObject.Left = oLocation_L
            cboObject.Width = oWidth
            cboObject.Refresh()
            ShowDropDownExtended = False
        End Try
    End Function
    ''' <summary>
    ''' Undoes ShowDropDownExtended from the saved fields, so call it on the same combo that was
    ''' widened last.
    ''' </summary>
    Public Function HideDropDownExtended(ByVal cboObject As ComboBox) As Boolean
        Try
            cboObject.Left = oLocation_L
            cboObject.Width = oWidth
            cboObject.Refresh()
            HideDropDownExtended = True
        Catch ex As Exception
            HideDropDownExtended = False
        End Try
    End Function
    Public Function GetVertScrollbarWidth(ByVal cboObject As ComboBox) As Integer
        Try
            ' The drop-down shows a scrollbar only when there are more items than
            ' MaxDropDownItems, so this returns the system scrollbar width then and 0 otherwise;
            ' 12 items against a maximum of 8 returns the width. The result is meant for
            ' ShowDropDownExtended's scrollBarWidth.
            GetVertScrollbarWidth = CInt(IIf(cboObject.Items.Count > cboObject.MaxDropDownItems, SystemInformation.VerticalScrollBarWidth, 0))
        Catch ex As Exception
            GetVertScrollbarWidth = 0
        End Try
    End Function
End Module
