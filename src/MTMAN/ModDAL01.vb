' Wraps SQL Server stored procedures for login tracking, document queues, reports and record
' saving, so the rest of the program never builds a command itself. Every function opens its own
' SqlConnection, from PbConnectionString or from a connection string the caller passes, runs one
' procedure and closes the connection in its Finally block, so no connection or transaction
' outlives a call. Readers become DataTables with a fixed set of columns, and list queries become
' whole DataSets. Failure is reported in several ways: Boolean False, the exception text returned
' as the result, a rethrown exception with a tag, or a message box. The chk* wrappers turn these
' results into DataSets whose DataSetName carries the status string the callers test, such as
' "LOGINSUCCESS".
#Region "Imports"

Imports System.Data.SqlClient

Imports System.Deployment.Application

#End Region

Namespace MTMAN
''' <summary>
''' Holds no state of its own; every connection, command and table is local to a call, and the
''' shared inputs are PbConnectionString, PbisClient and the file names pbOpenFileName and
''' pbOpenFileName1 read by SendDocument.
''' </summary>
Public Module ModDAL01

    'http://stackoverflow.com/a/14126856 - Fix
    'VIP: https://msdn.microsoft.com/en-us/library/454f648w(v=vs.110).aspx

    Public Function GetLogInfo(ByVal nUserName As String, ByVal npassword As String, _
                            ByVal LogMode As Int16, ByVal StationName As String, _
                            ByRef Returntable As DataTable) As String

        ' Starts at 0 and stays 0 when the procedure returns no row, and that 0 is what skips the
        ' login history insert further down.
        Dim UserID As Integer
        ' Set from mtCategory on a match; on no match the Integer 0 assigned below becomes the
        ' string "0".
        Dim UserCode As String

        Dim cn As New SqlConnection
        Dim cmd As New SqlCommand
        Dim rd As SqlDataReader
        Dim param As SqlParameter

        ' All eight columns are typed String, so numeric values stored later are kept as text: a
        ' UserID of 42 is read back as "42" and callers must convert it themselves.
        Dim outTable As New DataTable("TemplateTable")

        outTable.Columns.Add("FullName", Type.GetType("System.String"))
        outTable.Columns.Add("UserName", Type.GetType("System.String"))
        outTable.Columns.Add("Category", Type.GetType("System.String"))
        outTable.Columns.Add("UserID", Type.GetType("System.String"))
        outTable.Columns.Add("LoginID", Type.GetType("System.String"))
        outTable.Columns.Add("ExtRights", Type.GetType("System.String"))
        outTable.Columns.Add("is_SecEnabled", Type.GetType("System.String"))
        outTable.Columns.Add("Default_ID", Type.GetType("System.String"))

        ' One row is built for both branches and added to the table only after the optional
        ' history insert, so LoginID can still be filled from the output parameter before the row
        ' is committed.
        Dim row As DataRow = outTable.NewRow()

        Try

            ' Replaces the connection created at the declaration; the Finally block always acts on
            ' whichever object cn holds at that point.
            cn = New SqlConnection(PbConnectionString)
            cn.Open()
            'create command object 

            cmd = New SqlCommand("SP_GetUserDetails", cn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Each value reaches the procedure through the .Value assignment that follows
            ' AddWithValue, so @UserName and @Password carry the caller's strings.
            cmd.Parameters.AddWithValue("@UserName", SqlDbType.VarChar).Value = nUserName
            cmd.Parameters.AddWithValue("@Password", SqlDbType.VarChar).Value = npassword

            ' Only the first row is read; if the procedure returned several matches, the rest are
            ' ignored.
            rd = cmd.ExecuteReader

            ' A row means the name and password matched a user record; its columns are copied into
            ' the single output row.
            If rd.Read Then
                UserID = chkNull0(rd("mtUser_ID"))
                UserCode = chkNull(rd("mtCategory"))

                row("FullName") = chkNull(rd("FullName"))
                row("UserName") = chkNull(rd("mtUserName"))
                row("ExtRights") = chkNull0(rd("ExtRights"))
                row("is_SecEnabled") = chkNull0(rd("is_SecEnabled"))
                row("Default_ID") = chkNull0(rd("Default_ID"))

                ' Category keeps the raw mtCategory text, while the same value is passed through
                ' chkRCategory before it is sent as @Logas in the history insert.
                row("Category") = UserCode
                row("UserID") = UserID

            Else

                ' With no match the numeric columns become 0 and FullName, UserName and Category
                ' stay DBNull, yet the function still returns "LOGINSUCCESS", so callers detect a
                ' wrong login by UserID being "0".
                row("UserID") = 0
                row("LoginID") = 0

                row("ExtRights") = 0
                row("is_SecEnabled") = 0
                row("Default_ID") = 0

                ' VB converts the Integer 0 to the string "0" here; UserCode is not used again on
                ' this path because UserID is 0.
                UserCode = 0

            End If
            ' The reader is closed before the next command runs on the same connection, because a
            ' SqlConnection allows only one open reader unless MARS is enabled; moving
            ' SP_AddLogDetails above this point would make ExecuteNonQuery throw.
            cmd.Dispose()
            rd.Close()

            'Create the Login Detail History
            If UserID <> 0 Then
                ' The login history row is written only for a matched user; it records the station
                ' name, the client build string, the category passed through chkRCategory and the
                ' log mode.
                cmd = New SqlCommand("SP_AddLogDetails", cn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.AddWithValue("@UserID", UserID)
                cmd.Parameters.AddWithValue("@ComputerName", StationName)
                ' The build string is hard-coded here and is not read from the deployment, so it
                ' has to be edited by hand when the client is rebuilt.
                cmd.Parameters.AddWithValue("@LogVersion", "2.21.2207.29p")
                cmd.Parameters.AddWithValue("@Logas", chkRCategory(UserCode))
                ' LogMode is already Int16, so the conversion leaves the value unchanged; it just
                ' fixes the boxed type handed to AddWithValue.
                cmd.Parameters.AddWithValue("@LogMode", Convert.ToInt16(LogMode))
                ' The procedure returns the new login record's id through this output parameter;
                ' its Value is only meaningful after ExecuteNonQuery has run.
                param = cmd.Parameters.AddWithValue("@Loginid", SqlDbType.Int)
                param.Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()

                ' LoginID is what ChkLogout later needs to close the session; for an unmatched
                ' user it keeps the 0 set in the Else branch.
                row("LoginID") = param.Value
            End If
            ' AcceptChanges marks the row Unchanged, and Copy gives the caller a separate table
            ' with the same schema and data, so the ByRef argument does not share rows with the
            ' local table.
            outTable.Rows.Add(row)
            outTable.AcceptChanges()
            Returntable = outTable.Copy
            cn.Close()
            ' ChkGetLogInfo compares against this exact string, so it must not change without
            ' changing that check.
            GetLogInfo = "LOGINSUCCESS"


        Catch sqlexp As SqlException
            ' The raw server message becomes the return value; ChkGetLogInfo classifies it by its
            ' first 12 characters, so messages raised by the procedures decide whether the caller
            ' sees LOGINFAILED, ALREADYLOGGED or a connection error. Returntable keeps whatever
            ' the caller passed in.
            GetLogInfo = sqlexp.Message
        Catch exp As Exception
            GetLogInfo = exp.Message
        Finally
            ' Runs on success, on failure and on early exit alike; cmd may be a second command
            ' object here if the history insert was reached.
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If

        End Try

    End Function
    ''' <summary>
    ''' Closes the session row for a LoginID returned by GetLogInfo. It returns True whenever the
    ''' procedure runs without an exception, whatever number of rows it changed, and returns False
    ''' on any error without reporting which one.
    ''' </summary>
    Public Function ChkLogout(ByVal LoginID As Integer, ByVal SESSIONID As Object, _
                             ByVal LogMode As Int16) As Boolean

        Dim cn As New SqlConnection()
        Dim cmd As New SqlCommand()

        Try

            cn = New SqlConnection(PbConnectionString)
            cn.Open()

            cmd = New SqlCommand("SP_UpdateLogDEtails", cn)
            cmd.CommandType = CommandType.StoredProcedure

            cmd.Parameters.AddWithValue("@LoginID", SqlDbType.VarChar).Value = LoginID
            cmd.Parameters.AddWithValue("@LogMode", SqlDbType.VarChar).Value = LogMode
            ' @Logtype is sent only when PbisClient is True; otherwise the procedure runs without
            ' that parameter and so depends on its own default for it.
            If PbisClient = True Then cmd.Parameters.AddWithValue("@Logtype", SqlDbType.VarChar).Value = 1

            ' The affected row count is not checked, so an unknown LoginID still counts as a
            ' successful logout.
            cmd.ExecuteNonQuery()

            cn.Close()

            ChkLogout = True

        Catch sqlexp As SqlException
            ChkLogout = False
        Catch exp As Exception
            ChkLogout = False
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If

        End Try

    End Function
    ''' <summary>
    ''' Records an idle period for a user and document. Unlike the other Boolean functions it shows
    ''' a modal message box on failure, so the calling code is blocked until the user closes it
    ''' before False comes back.
    ''' </summary>
    Public Function ChkIdleDetails(ByVal UserID As Integer, ByVal ComputerName As String, _
                                  ByVal IdleTime As Integer, _
                                  ByVal idleReason As String, ByVal docFileId As Integer) As Boolean


        Dim cn As New SqlConnection()
        Dim cmd As New SqlCommand()

        Try

            cn = New SqlConnection(PbConnectionString)
            cn.Open()

            cmd = New SqlCommand("SP_AddIdleDetails", cn)
            cmd.CommandType = CommandType.StoredProcedure

            ' The integer arguments are bound through the same pattern as the strings, so the
            ' procedure receives the user id, idle time and document id as the values themselves
            ' rather than as converted text.
            cmd.Parameters.AddWithValue("@UserID", SqlDbType.VarChar).Value = UserID
            cmd.Parameters.AddWithValue("@Computername", SqlDbType.VarChar).Value = ComputerName
            cmd.Parameters.AddWithValue("@IdleTime", SqlDbType.VarChar).Value = IdleTime
            cmd.Parameters.AddWithValue("@IdleReason", SqlDbType.VarChar).Value = idleReason
            cmd.Parameters.AddWithValue("@docFileId", SqlDbType.VarChar).Value = docFileId

            cmd.ExecuteNonQuery()

            cn.Close()

            ChkIdleDetails = True

        Catch sqlexp As SqlException
            ' The box is titled "Login Error:" for any SQL failure, even though this call is about
            ' idle tracking and not logging in.
            MsgBox(sqlexp.Message, MsgBoxStyle.Information, "Login Error:")
            ChkIdleDetails = False
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "General Error")
            ChkIdleDetails = False
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If

        End Try

    End Function

    ''' <summary>
    ''' Asks the server to assign the next new document to the user and returns one row in
    ''' ResultTable. True means only that no exception occurred: when the procedure returns no row,
    ''' ResultTable is left exactly as the caller passed it.
    ''' </summary>
    Public Function GetNewFile(ByVal UserID As Integer, ByRef ResultTable As DataTable, _
                                    ByVal LogId As Integer, ByVal UserMode As String) As Boolean

        Dim cn As New SqlConnection()
        Dim cmd As New SqlCommand()
        Dim rd As SqlDataReader

        Try
            cn = New SqlConnection(PbConnectionString)
            cn.Open()
            ' chkGetDocument calls this with UserMode fixed to "RMT", which arrives here as
            ' @LogAs.
            cmd = New SqlCommand("SP_GetDocumentNewAuto", cn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@UserID", SqlDbType.Int).Value = UserID
            cmd.Parameters.AddWithValue("@LogAs", SqlDbType.VarChar).Value = UserMode
            cmd.Parameters.AddWithValue("@LogId", SqlDbType.VarChar).Value = LogId
            rd = cmd.ExecuteReader

            ' No row: the table-building block is skipped, the connection is closed and True is
            ' returned with ResultTable untouched.
            If rd.Read Then
                ' These eight columns exist in every result; the five template columns added below
                ' exist only when the status is not one of the early-exit values.
                Dim Outtable As New DataTable("TemplateTable")

                Outtable.Columns.Add("TemplateStatus", Type.GetType("System.String"))
                Outtable.Columns.Add("VoiceFileName", Type.GetType("System.String"))
                Outtable.Columns.Add("VoiceFileExt", Type.GetType("System.String"))
                Outtable.Columns.Add("DocumentID", Type.GetType("System.String"))
                Outtable.Columns.Add("TemplateID", Type.GetType("System.String"))
                Outtable.Columns.Add("TemplateLines", Type.GetType("System.String"))
                Outtable.Columns.Add("HL7_ID", Type.GetType("System.String"))
                Outtable.Columns.Add("phy_pnstyle", Type.GetType("System.String"))

                Dim outrow As DataRow

                'At base level, get only doc and vf details. since getdocument have only two tables unlike earlier.
                If rd("templatestatus") = "NoDocument" Or rd("templatestatus") = "NoTemplate" Or rd("templatestatus") = "AlreadyOneDocument" Or rd("templatestatus") = "ReadFeedBack" Or rd("templatestatus") = "UnEthicalUse" Or rd("templatestatus") = "ImportantMsg" Then
                    ' For these six statuses the row carries only TemplateStatus, plus document
                    ' details in the NoTemplate case; all other columns stay DBNull, and callers
                    ' must test TemplateStatus before reading anything else.
                    outrow = Outtable.NewRow
                    outrow("TemplateStatus") = rd("templatestatus")

                    ' NoTemplate still names a voice file and a document id, but TemplateID,
                    ' TemplateLines and phy_pnstyle are forced to 0 and HL7_ID stays DBNull.
                    If rd("templatestatus") = "NoTemplate" Then
                        outrow("VoiceFileName") = rd("vf_fileno")
                        outrow("VoiceFileExt") = rd("vf_ext")
                        outrow("DocumentID") = rd("df_id")
                        outrow("TemplateID") = 0
                        outrow("TemplateLines") = 0
                        outrow("phy_pnstyle") = 0
                    End If

                    Outtable.Rows.Add(outrow)
                    Outtable.AcceptChanges()

                    ' The caller receives an independent copy; clearing and disposing the local
                    ' table afterwards does not affect it.
                    ResultTable = Outtable.Copy
                    Outtable.Clear()
                    Outtable.Dispose()

                    GetNewFile = True
                    ' Exit Function inside Try still runs the Finally block, which disposes the
                    ' command and closes the connection, since cn.Close is not reached on this
                    ' path.
                    Exit Function
                End If

                ' Adding these columns only on the full path means that reading tmp_File or
                ' Physician from an early-exit result throws an ArgumentException for a missing
                ' column.
                Outtable.Columns.Add("tmp_Desc", Type.GetType("System.String"))
                Outtable.Columns.Add("tmp_File", Type.GetType("System.Byte[]"))
                Outtable.Columns.Add("Physician", Type.GetType("System.String"))
                Outtable.Columns.Add("Client", Type.GetType("System.String"))
                Outtable.Columns.Add("Company", Type.GetType("System.String"))

                outrow = Outtable.NewRow()

                ' Column lookups by name in a DataTable ignore case when the match is unique, so
                ' "Tmp_Desc" finds the "tmp_Desc" column; adding a second column that differs only
                ' in case would break these lookups.
                outrow("Tmp_Desc") = rd("tmp_Desc")
                ' tmp_File is typed Byte[], so the template body is carried as raw bytes in the
                ' row.
                outrow("Tmp_File") = rd("tmp_File")

                ' Only the first name is trimmed before the space is added: a first name "Abc  "
                ' and a last name "Def" give "Abc Def", while trailing spaces on the last name are
                ' kept.
                outrow("Physician") = Trim(rd("phy_fname")) & " " & rd("phy_lname")
                ' Built the same way, from the hospital name trimmed on the right side and the
                ' city as stored.
                outrow("Client") = Trim(rd("hs_name")) & " " & rd("hs_city")
                outrow("Company") = rd("cn_name")

                outrow("VoiceFileName") = rd("vf_fileno")
                outrow("VoiceFileExt") = rd("vf_ext")

                outrow("TemplateStatus") = rd("templatestatus")
                outrow("DocumentID") = rd("df_id")

                outrow("TemplateID") = rd("tmp_id")
                outrow("TemplateLines") = rd("tmp_Lines")
                ' Only HL7_ID and phy_pnstyle go through chkNull0; the other fields are copied as
                ' they are, so a NULL in, for example, tmp_Lines is stored as DBNull.
                outrow("HL7_ID") = chkNull0(rd("HL7_ID"))
                outrow("phy_pnstyle") = chkNull0(rd("phy_pnstyle"))
                Outtable.Rows.Add(outrow)
                Outtable.AcceptChanges()
                ResultTable = Outtable.Copy
                Outtable.Clear()
                Outtable.Dispose()

            End If

            cn.Close()

            ' Reached for the full template row and for the no-row case alike.
            GetNewFile = True
            Exit Function

        Catch sqlexp As SqlException
            ' Every failure, including a missing column in the reader, is reduced to False with
            ' ResultTable unchanged; the message is discarded.
            GetNewFile = False
        Catch exp As Exception
            GetNewFile = False
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If

                cn = Nothing
            End If
        End Try


    End Function

    ''' <summary>
    ''' Fetches the document the user already has open, or the next one in the user's queue, through
    ''' SP_GetDocumentOpenAuto. Unlike GetNewFile, all thirteen columns are created on every path,
    ''' and only the fields that get filled depend on the status.
    ''' </summary>
    Public Function GetOpenFile(ByVal UserID As Integer, ByVal OpenMode As String, _
                                ByRef ResultTable As DataTable, _
                                ByVal LogId As Integer) As Boolean


        Dim cn As New SqlConnection()
        Dim cmd As New SqlCommand()
        Dim rd As SqlDataReader

        Try
            cn = New SqlConnection(PbConnectionString)
            cn.Open()
            cmd = New SqlCommand("SP_GetDocumentOpenAuto", cn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@UserID", SqlDbType.Int).Value = UserID
            cmd.Parameters.AddWithValue("@LogAs", SqlDbType.VarChar).Value = OpenMode
            cmd.Parameters.AddWithValue("@LogId", SqlDbType.VarChar).Value = LogId
            ' As in GetNewFile, no row returned means True with ResultTable left as the caller
            ' passed it.
            rd = cmd.ExecuteReader

            If rd.Read Then
                Dim Outtable As New DataTable("TemplateTable")

                Outtable.Columns.Add("TemplateStatus", Type.GetType("System.String"))
                Outtable.Columns.Add("TemplateID", Type.GetType("System.String"))
                Outtable.Columns.Add("dfid", Type.GetType("System.String"))
                Outtable.Columns.Add("dfname", Type.GetType("System.String"))
                Outtable.Columns.Add("dffileno", Type.GetType("System.String"))
                Outtable.Columns.Add("vffileExt", Type.GetType("System.String"))
                Outtable.Columns.Add("dffile", Type.GetType("System.Byte[]"))
                Outtable.Columns.Add("dfStatus2", Type.GetType("System.String"))
                Outtable.Columns.Add("df_NOSD", Type.GetType("System.String"))
                Outtable.Columns.Add("df_isDNS", Type.GetType("System.String"))
                Outtable.Columns.Add("TemplateLines", Type.GetType("System.String"))
                Outtable.Columns.Add("HL7_ID", Type.GetType("System.String"))
                Outtable.Columns.Add("phy_pnStyle", Type.GetType("System.String"))

                ' The row is created before the branch, so both outcomes fill the same row and
                ' share the add and copy steps below.
                Dim outrow As DataRow = Outtable.NewRow

                'col names are weired
                If rd("templatestatus") = "AVAILABLE" Then 'dfid check not enough


                    outrow("TemplateStatus") = rd("templatestatus")
                    ' dfid holds the document id used later by chkSendDocument, which reads a
                    ' column of the same name from the DataSet sent back to it.
                    outrow("dfid") = rd("df_id")
                    outrow("dfname") = rd("df_name")
                    ' df_file is kept as bytes in the Byte[] column so the document body can be
                    ' opened without a second query.
                    outrow("dffile") = rd("df_file")

                    outrow("dffileno") = rd("df_fileno")
                    ' The key "vffileext" matches the column "vffileExt" because the lookup
                    ' ignores case.
                    outrow("vffileext") = rd("vf_ext")

                    outrow("dfstatus2") = rd("df_status2")

                    ' df_NOSD and df_isDNS are copied without null handling, so a NULL arrives as
                    ' DBNull and the caller has to test it before converting.
                    outrow("df_NOSD") = rd("df_NOSD")
                    outrow("df_isDNS") = rd("df_isDNS")

                    outrow("TemplateID") = rd("tmp_id")
                    outrow("TemplateLines") = rd("tmp_Lines")
                    outrow("HL7_ID") = chkNull0(rd("HL7_ID"))
                    outrow("phy_pnstyle") = chkNull0(rd("phy_pnstyle"))
                Else
                    'no document available on server that is in my queq
                    outrow("TemplateStatus") = rd("templatestatus")
                    ' Any status other than AVAILABLE still reads HL7_ID and phy_pnstyle from the
                    ' reader, so the procedure must return those columns on every path, or the
                    ' lookup throws and the function returns False.
                    outrow("TemplateID") = 0
                    outrow("HL7_ID") = chkNull0(rd("HL7_ID"))

                    outrow("phy_pnstyle") = chkNull0(rd("phy_pnstyle"))
                End If

                Outtable.Rows.Add(outrow)
                Outtable.AcceptChanges()

                ResultTable = Outtable.Copy
                Outtable.Clear()
                Outtable.Dispose()

            End If

            ' True also covers the non-AVAILABLE case; the status column, not the Boolean result,
            ' tells the caller whether a document is open.
            cn.Close()
            GetOpenFile = True
        Catch sqlexp As SqlException
            GetOpenFile = False
        Catch exp As Exception
            GetOpenFile = False

        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If

                cn = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same contract as GetOpenFile, but it asks SP_GetDocumentOpenWID for one document named by
    ''' DocID. The row mapping is duplicated here, so a column added to either function has to be
    ''' added to both.
    ''' </summary>
    Public Function GetOpenFileWID(ByVal UserID As Integer, ByVal OpenMode As String, _
                                   ByRef ResultTable As DataTable, _
                                   ByVal LogId As Integer, ByVal DocID As Integer) As Boolean


        Dim cn As New SqlConnection()
        Dim cmd As New SqlCommand()
        Dim rd As SqlDataReader

        Try
            cn = New SqlConnection(PbConnectionString)
            cn.Open()
            cmd = New SqlCommand("SP_GetDocumentOpenWID", cn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@UserID", SqlDbType.Int).Value = UserID
            cmd.Parameters.AddWithValue("@LogAs", SqlDbType.VarChar).Value = OpenMode
            cmd.Parameters.AddWithValue("@LogId", SqlDbType.VarChar).Value = LogId
            ' DocID is sent as @DocId next to the same user, mode and login id that GetOpenFile
            ' sends.
            cmd.Parameters.AddWithValue("@DocId", SqlDbType.VarChar).Value = DocID
            rd = cmd.ExecuteReader

            If rd.Read Then
                Dim Outtable As New DataTable("TemplateTable")

                Outtable.Columns.Add("TemplateStatus", Type.GetType("System.String"))
                Outtable.Columns.Add("TemplateID", Type.GetType("System.String"))
                Outtable.Columns.Add("dfid", Type.GetType("System.String"))
                Outtable.Columns.Add("dfname", Type.GetType("System.String"))
                Outtable.Columns.Add("dffileno", Type.GetType("System.String"))
                Outtable.Columns.Add("vffileExt", Type.GetType("System.String"))
                Outtable.Columns.Add("dffile", Type.GetType("System.Byte[]"))
                Outtable.Columns.Add("dfStatus2", Type.GetType("System.String"))
                Outtable.Columns.Add("df_NOSD", Type.GetType("System.String"))
                Outtable.Columns.Add("df_isDNS", Type.GetType("System.String"))

                Outtable.Columns.Add("TemplateLines", Type.GetType("System.String"))
                Outtable.Columns.Add("HL7_ID", Type.GetType("System.String"))
                Outtable.Columns.Add("phy_pnStyle", Type.GetType("System.String"))

                Dim outrow As DataRow = Outtable.NewRow

                'col names are weired
                If rd("templatestatus") = "AVAILABLE" Then 'dfid check not enough


                    outrow("TemplateStatus") = rd("templatestatus")
                    outrow("dfid") = rd("df_id")
                    outrow("dfname") = rd("df_name")
                    outrow("dffile") = rd("df_file")

                    outrow("dffileno") = rd("df_fileno")
                    outrow("vffileext") = rd("vf_ext")

                    outrow("dfstatus2") = rd("df_status2")

                    outrow("TemplateID") = rd("tmp_id")
                    outrow("df_NOSD") = rd("df_NOSD")
                    outrow("df_isDNS") = rd("df_isDNS")

                    outrow("TemplateLines") = rd("tmp_Lines")
                    outrow("HL7_ID") = chkNull0(rd("HL7_ID"))

                    outrow("phy_pnstyle") = chkNull0(rd("phy_pnstyle"))

                Else
                    'no document available on server that is in my queq
                    outrow("TemplateStatus") = rd("templatestatus")
                    ' Outside AVAILABLE only the status, a TemplateID of 0, HL7_ID and phy_pnstyle
                    ' are filled.
                    outrow("TemplateID") = 0
                    outrow("HL7_ID") = chkNull0(rd("HL7_ID"))
                    outrow("phy_pnstyle") = chkNull0(rd("phy_pnstyle"))
                End If

                Outtable.Rows.Add(outrow)
                Outtable.AcceptChanges()

                ResultTable = Outtable.Copy
                Outtable.Clear()
                Outtable.Dispose()

            End If

            cn.Close()
            GetOpenFileWID = True
        Catch sqlexp As SqlException
            GetOpenFileWID = False
        Catch exp As Exception
            GetOpenFileWID = False

        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If

                cn = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Runs a caller-named list procedure for a day and year and returns the first result set as a
    ''' DataTable. The command is built outside the Try block, so only the fill and copy are covered
    ''' by the error handling.
    ''' </summary>
    Public Function GetDocTable(ByVal connection As String, ByVal spName As String, _
                           ByVal ndate As Int16, ByVal nYear As Int16, ByVal Mode As String, _
                           Optional ByVal FileStatus As String = "ALL") As DataTable


        ' Uses the connection string passed in, not PbConnectionString, so the same helper can
        ' query another database.
        Dim cn As New SqlConnection(connection)

        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure
        ' ndate and nYear arrive as Int16 and are widened to Int parameters; chkGetDocDetails
        ' passes its Integer day into ndate, so values above 32767 fail at the call before
        ' reaching this point.
        cmd.Parameters.Add("@nDate", SqlDbType.Int).Value = ndate
        cmd.Parameters.Add("@nYear", SqlDbType.Int).Value = nYear

        cmd.Parameters.Add("@Mode", SqlDbType.VarChar).Value = Mode
        ' FileStatus defaults to "ALL" when the caller omits it.
        cmd.Parameters.Add("@FileStatus", SqlDbType.VarChar).Value = FileStatus

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            ' Fill opens the connection itself when it is closed and closes it again afterwards,
            ' so no explicit Open is needed and the State check in Finally usually finds it
            ' already closed.
            da.Fill(ds)
            'destination.xsd
            outTable = ds.Tables(0).Copy
            ' Tables(0) takes only the first result set; a procedure that returns none makes this
            ' throw. The Namespace value is written into the table's XML form when it is
            ' serialized.
            outTable.Namespace = "TABLE"
            outTable.AcceptChanges()

            GetDocTable = outTable

        Catch ex As Exception
            ' Rethrowing a new Exception keeps only the message, so callers see a plain Exception
            ' without the SqlException type or the original stack trace.
            Throw New Exception(ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Same command shape as GetDocTable, but the whole filled DataSet is returned so that
    ''' procedures with several result sets keep all of them. Errors are rethrown with the tag
    ''' "[Documentdetails]" in front of the original message.
    ''' </summary>
    Public Function GetDocDataSet(ByVal connection As String, ByVal spName As String, _
                           ByVal ndate As Int16, ByVal nYear As Int16, ByVal Mode As String, _
                           Optional ByVal FileStatus As String = "ALL") As DataSet


        Dim cn As New SqlConnection(connection)

        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@nDate", SqlDbType.Int).Value = ndate
        cmd.Parameters.Add("@nYear", SqlDbType.Int).Value = nYear

        cmd.Parameters.Add("@Mode", SqlDbType.VarChar).Value = Mode
        cmd.Parameters.Add("@FileStatus", SqlDbType.VarChar).Value = FileStatus

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            ' Each result set becomes its own table in ds, named by the adapter's default naming
            ' and not by the procedure.
            da.Fill(ds)

            GetDocDataSet = ds

        Catch ex As Exception
            Throw New Exception("Error: [Documentdetails] " & ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Fills a DataSet from a user-scoped list procedure. SortMode defaults to "CODE", and the
    ''' procedure itself decides what other values mean; errors are rethrown with the tag
    ''' "[GetListDataSet]".
    ''' </summary>
    Public Function GetListDataSet(ByVal connection As String, ByVal spName As String, _
                           ByVal UserID As Integer, ByVal LogMode As String, _
                        Optional ByVal SortMode As String = "CODE") As DataSet


        Dim cn As New SqlConnection(connection)

        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@UserID", SqlDbType.Int).Value = UserID
        cmd.Parameters.Add("@LogMode", SqlDbType.VarChar).Value = LogMode
        cmd.Parameters.Add("@SortMode", SqlDbType.VarChar).Value = SortMode

        ' The connection stays closed until Fill opens and closes it, so nothing is held open
        ' between calls.
        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            da.Fill(ds)

            GetListDataSet = ds

        Catch ex As Exception
            Throw New Exception("Error: [GetListDataSet] " & ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try

    End Function
    ''' <summary>
    ''' Fills a DataSet of line counts for a user, mode and date. It is the only query here that
    ''' raises CommandTimeout, so long-running counts get their own time limit.
    ''' </summary>
    Public Function GetLineCountDataSet(ByVal connection As String, ByVal spName As String, _
                             ByVal UserID As Integer, ByVal LogMode As String, ByVal SelDate As Date) As DataSet


        Dim cn As New SqlConnection(connection)

        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure
        ' 600 seconds, ten minutes, instead of the 30-second default; a shorter value would make
        ' long counts end with a timeout exception, which is rethrown with the "[LineCountList]"
        ' tag.
        cmd.CommandTimeout = 600
        cmd.Parameters.Add("@UserID", SqlDbType.Int).Value = UserID
        cmd.Parameters.Add("@Mode", SqlDbType.VarChar).Value = LogMode
        ' SmallDateTime rounds to the minute and covers a narrower year range than Date, so a
        ' SelDate outside that range fails when the command runs.
        cmd.Parameters.Add("@Seldate", SqlDbType.SmallDateTime).Value = SelDate

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            da.Fill(ds)

            GetLineCountDataSet = ds

        Catch ex As Exception
            Throw New Exception("Error: [LineCountList] " & ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Searches by first and last name with a caller-supplied mode and condition for one document
    ''' id, and returns every result set; failures are rethrown tagged "[RPhyList]".
    ''' </summary>
    Public Function GetRPhyDataSet(ByVal connection As String, ByVal spName As String, _
                         ByVal firstname As String, ByVal lastname As String, ByVal Mode As String, _
                         ByVal condition As String, ByVal df_id As Integer) As DataSet


        Dim cn As New SqlConnection(connection)

        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure
        ' The names and condition are bound as parameters, not joined into SQL text, so quotes in
        ' them reach the procedure as data.
        cmd.Parameters.Add("@nFirstName", SqlDbType.VarChar).Value = firstname
        cmd.Parameters.Add("@nLastName", SqlDbType.VarChar).Value = lastname

        cmd.Parameters.Add("@Mode", SqlDbType.VarChar).Value = Mode
        cmd.Parameters.Add("@nCondition", SqlDbType.VarChar).Value = condition
        cmd.Parameters.Add("@nDoc_id", SqlDbType.Int).Value = df_id

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            da.Fill(ds)

            GetRPhyDataSet = ds

        Catch ex As Exception
            Throw New Exception("Error: [RPhyList] " & ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Fills a DataSet from a procedure selected by spName using a mode, a condition string and a
    ''' document id; failures are rethrown tagged "[PatXLList]".
    ''' </summary>
    Public Function GetPatXLListDataSet(ByVal connection As String, ByVal spName As String, _
                    ByVal Mode As String, ByVal condition As String, ByVal df_id As Integer) As DataSet


        Dim cn As New SqlConnection(connection)

        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@Mode", SqlDbType.VarChar).Value = Mode
        cmd.Parameters.Add("@nCondition", SqlDbType.VarChar).Value = condition
        ' df_id goes to @nDoc_id as Int, the same parameter name and type GetRPhyDataSet uses.
        cmd.Parameters.Add("@nDoc_id", SqlDbType.Int).Value = df_id

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            da.Fill(ds)

            GetPatXLListDataSet = ds

        Catch ex As Exception
            Throw New Exception("Error: [PatXLList] " & ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Like GetPatXLListDataSet but sends a free-form varList string in place of the document id.
    ''' It uses the same "[PatXLList]" tag when rethrowing, so the tag alone does not tell the two
    ''' functions apart.
    ''' </summary>
    Public Function GetDocumentListDataSet(ByVal connection As String, ByVal spName As String, _
                    ByVal Mode As String, ByVal condition As String, ByVal varList As String) As DataSet


        Dim cn As New SqlConnection(connection)

        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@Mode", SqlDbType.VarChar).Value = Mode
        cmd.Parameters.Add("@nCondition", SqlDbType.VarChar).Value = condition
        ' varList is a single VarChar value; any list format inside it is parsed by the procedure,
        ' not here.
        cmd.Parameters.Add("@varList", SqlDbType.VarChar).Value = varList

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            da.Fill(ds)

            GetDocumentListDataSet = ds

        Catch ex As Exception
            Throw New Exception("Error: [PatXLList] " & ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Runs a procedure that takes no parameters and returns all of its result sets;
    ''' chkGetDocDetails uses it for the current-status view, and failures are rethrown tagged
    ''' "[NutShellDetails]".
    ''' </summary>
    Public Function GetNutShellDataSet(ByVal connection As String, ByVal spName As String) As DataSet


        Dim cn As New SqlConnection(connection)

        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            da.Fill(ds)

            GetNutShellDataSet = ds

        Catch ex As Exception
            Throw New Exception("Error: [NutShellDetails] " & ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Uploads a finished document and its status fields in a transaction through SP_SendDocument.
    ''' The two file bodies are not passed in; they are read inside this call through GetDocument
    ''' from the module-level names pbOpenFileName and pbOpenFileName1, so those must point at the
    ''' right files before the call.
    ''' </summary>
    Public Function SendDocument(ByVal df_id As Integer, ByVal df_name As String, _
        ByVal df_status1 As Boolean, ByVal df_status2 As Int16, ByVal vf_endjob As Int16, _
        ByVal mtuser_id As Integer, ByVal df_linecount As Integer, ByVal df_pagecount As Integer, _
        ByVal df_accuracy As Int16, ByVal Ret2General As Boolean, ByVal SDStatus As Boolean, _
        ByVal FbRemarks As String) As Boolean

        Dim cn As New SqlConnection(PbConnectionString)
        Dim cmd As New SqlCommand

        Try


            ' The connection is opened here and the transaction is begun on it; every later step
            ' depends on both.
            cn.Open()
            Dim myTrans As SqlTransaction
            myTrans = cn.BeginTransaction

            cmd.Connection = cn
            ' A command on a connection with an open transaction must be enlisted in it, or
            ' ExecuteNonQuery throws.
            cmd.Transaction = myTrans

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SendDocument"

            cmd.Parameters.Add("@df_id", SqlDbType.Int).Value = df_id
            cmd.Parameters.Add("@df_name", SqlDbType.VarChar).Value = df_name
            cmd.Parameters.Add("@df_status1", SqlDbType.Bit).Value = df_status1

            cmd.Parameters.Add("@df_status2", SqlDbType.SmallInt).Value = df_status2
            cmd.Parameters.Add("@vf_endjob", SqlDbType.SmallInt).Value = vf_endjob

            cmd.Parameters.Add("@mtuser_id", SqlDbType.Int).Value = mtuser_id

            cmd.Parameters.Add("@df_lines", SqlDbType.Int).Value = df_linecount
            cmd.Parameters.Add("@df_pagecount", SqlDbType.Int).Value = df_pagecount
            ' TinyInt holds 0 to 255, so an accuracy outside that range fails when the command
            ' runs, which lands in the Catch block and returns False.
            cmd.Parameters.Add("@df_accuracy", SqlDbType.TinyInt).Value = df_accuracy

            ' GetDocument turns each named file into the value bound to the Image parameter; an
            ' exception there happens before the procedure runs, so nothing is written.
            cmd.Parameters.Add("@Image", SqlDbType.Image).Value = GetDocument(pbOpenFileName)

            cmd.Parameters.Add("@Image1", SqlDbType.Image).Value = GetDocument(pbOpenFileName1)

            cmd.Parameters.Add("@Ret2General", SqlDbType.Bit).Value = Ret2General
            cmd.Parameters.Add("@SDStatus", SqlDbType.Bit).Value = SDStatus

            cmd.Parameters.Add("@FBRemarks", SqlDbType.VarChar).Value = FbRemarks


            ' The commit happens only when the procedure reports more than zero affected rows; 0,
            ' or -1 when row counts are turned off, rolls back and returns False. AddDocumentToDB
            ' uses a different test (non-zero).
            If cmd.ExecuteNonQuery > 0 Then
                myTrans.Commit()
                myTrans.Dispose()
                SendDocument = True

            Else
                myTrans.Rollback()
                myTrans.Dispose()
                SendDocument = False

            End If


        Catch exp As Exception

            ' Only an exception whose message is exactly "Status Changed." gets the explanatory
            ' dialog; every other failure returns False with no message.
            If exp.Message = "Status Changed." Then
                MsgBox("This Document is already uploaded or the status has been changed." & vbNewLine & vbNewLine & "Tip: " & vbTab & " Kindly call the helpline!", MsgBoxStyle.Critical, "Document Status Changed:")
            End If

            SendDocument = False

        Finally

            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If


        End Try

    End Function

    ''' <summary>
    ''' Stores a new document file and its allotment and count fields through SP_SaveDNSDocument in
    ''' one transaction. The file body comes from the DocFileName passed in, not from module state
    ''' as in SendDocument.
    ''' </summary>
    Public Function AddDocumentToDB(ByVal df_name As String, ByVal df_fileno As String, _
       ByVal mtuser_id As Integer, ByVal df_allotqa As Integer, ByVal df_allotqa2 As Integer, _
       ByVal df_linecount As Integer, ByVal df_pagecount As Integer, ByVal df_accuracy As Integer, _
       ByVal df_status2 As Integer, ByVal DocFileName As String) As Boolean


        Dim cn As New SqlConnection(PbConnectionString)
        Dim cmd As New SqlCommand

        Try


            cn.Open()
            Dim myTrans As SqlTransaction
            myTrans = cn.BeginTransaction

            cmd.Connection = cn
            cmd.Transaction = myTrans

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SaveDNSDocument"

            cmd.Parameters.Add("@df_filename", SqlDbType.VarChar).Value = df_name
            cmd.Parameters.Add("@df_fileno", SqlDbType.VarChar).Value = df_fileno

            cmd.Parameters.Add("@mtuser_id", SqlDbType.Int).Value = mtuser_id

            cmd.Parameters.Add("@df_allotqa", SqlDbType.Int).Value = df_allotqa
            cmd.Parameters.Add("@df_allotqa2", SqlDbType.Int).Value = df_allotqa2

            cmd.Parameters.Add("@df_lines", SqlDbType.Int).Value = df_linecount
            cmd.Parameters.Add("@df_pagecount", SqlDbType.Int).Value = df_pagecount

            cmd.Parameters.Add("@df_accuracy", SqlDbType.TinyInt).Value = df_accuracy
            cmd.Parameters.Add("@df_status2", SqlDbType.Int).Value = df_status2

            ' The file is read while the parameters are being built, inside the transaction but
            ' before the procedure runs, so a read failure only leaves an uncommitted transaction
            ' for the closing connection.
            cmd.Parameters.Add("@Image", SqlDbType.Image).Value = GetDocument(DocFileName)


            ' Commits on any non-zero count, so -1 from a procedure with row counts turned off is
            ' treated as success, unlike SendDocument, where -1 rolls back.
            If cmd.ExecuteNonQuery <> 0 Then
                myTrans.Commit()
                myTrans.Dispose()
                AddDocumentToDB = True

            Else
                myTrans.Rollback()
                myTrans.Dispose()
                AddDocumentToDB = False

            End If

        Catch exp As Exception
            AddDocumentToDB = False

        Finally

            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If


        End Try

    End Function


    ''' <summary>
    ''' Uploads a patient list file for a client id through SP_SavePatientList in one transaction,
    ''' with the same commit rule as AddDocumentToDB: any non-zero row count commits.
    ''' </summary>
    Public Function SendPatientList(ByVal hs_id As Integer, ByVal pl_filename As String, _
        ByVal mtuser_id As Integer, ByVal pl_Remarks As String, ByVal FullFilePath As String) As Boolean

        Dim cn As New SqlConnection(PbConnectionString)
        Dim cmd As New SqlCommand

        Try

            cn.Open()
            Dim myTrans As SqlTransaction
            myTrans = cn.BeginTransaction
            cmd.Connection = cn
            cmd.Transaction = myTrans
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SavePatientList"

            cmd.Parameters.Add("@hs_id", SqlDbType.Int).Value = hs_id
            cmd.Parameters.Add("@pl_filename", SqlDbType.VarChar).Value = pl_filename
            cmd.Parameters.Add("@pl_Remarks", SqlDbType.VarChar).Value = pl_Remarks

            cmd.Parameters.Add("@mtuser_id", SqlDbType.Int).Value = mtuser_id
            ' The whole file at FullFilePath is read into the Image parameter; pl_filename is sent
            ' separately, so the stored name need not match the path on disk.
            cmd.Parameters.Add("@Image", SqlDbType.Image).Value = GetDocument(FullFilePath)

            If cmd.ExecuteNonQuery <> 0 Then
                myTrans.Commit()
                myTrans.Dispose()
                SendPatientList = True

            Else
                myTrans.Rollback()
                myTrans.Dispose()
                SendPatientList = False

            End If

        Catch exp As Exception
            SendPatientList = False

        Finally

            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If


        End Try

    End Function

    ''' <summary>
    ''' Inserts or updates a customer record through SP_SaveClientDetails in one transaction and
    ''' returns True only when the procedure reports a non-zero row count; all errors return False
    ''' silently.
    ''' </summary>
    Public Function SaveCustDetails(ByVal ctCustType As String, ByVal ctid As Integer, ByVal ctcode As String, _
                                    ByVal ctName As String, ByVal ctContact As String, _
                                    ByVal ctPhone As String, _
                                    ByVal ctMailID As String, ByVal ctAddress1 As String, _
                                    ByVal ctAddress2 As String, _
                                    ByVal ctAddress3 As String) As Boolean

        Dim cn As New SqlConnection(PbConnectionString)
        Dim cmd As New SqlCommand

        Try

            cn.Open()
            Dim myTrans As SqlTransaction
            myTrans = cn.BeginTransaction
            cmd.Connection = cn
            cmd.Transaction = myTrans
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SaveClientDetails"

            ' ctid is passed as @ID; the procedure decides from it whether the record is new or an
            ' existing one.
            cmd.Parameters.Add("@ID", SqlDbType.Int).Value = ctid
            cmd.Parameters.Add("@Code", SqlDbType.VarChar).Value = ctcode
            cmd.Parameters.Add("@Name", SqlDbType.VarChar).Value = ctName

            cmd.Parameters.Add("@ContactName", SqlDbType.VarChar).Value = ctContact
            cmd.Parameters.Add("@Phone", SqlDbType.VarChar).Value = ctPhone

            cmd.Parameters.Add("@EmailID", SqlDbType.VarChar).Value = ctMailID
            cmd.Parameters.Add("@Address1", SqlDbType.VarChar).Value = ctAddress1
            cmd.Parameters.Add("@Address2", SqlDbType.VarChar).Value = ctAddress2
            cmd.Parameters.Add("@Address3", SqlDbType.VarChar).Value = ctAddress3
            ' The customer type is what the procedure receives as @Mode, so the same procedure
            ' serves more than one kind of customer.
            cmd.Parameters.Add("@Mode", SqlDbType.VarChar).Value = ctCustType

            If cmd.ExecuteNonQuery <> 0 Then
                myTrans.Commit()
                myTrans.Dispose()
                SaveCustDetails = True

            Else
                myTrans.Rollback()
                myTrans.Dispose()
                SaveCustDetails = False

            End If

        Catch exp As Exception
            SaveCustDetails = False

        Finally

            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If


        End Try

    End Function

    ''' <summary>
    ''' Saves a vessel record through SP_SaveVesselDetails and returns the procedure's own status
    ''' text. There is no client-side transaction, and an exception's message is returned in place
    ''' of a status, so callers must compare against the status values they expect.
    ''' </summary>
    Public Function SaveShipDetails(ByVal Vessel_ID As Integer, ByVal IMOCode As String, _
                        ByVal VesselCallSign As String, ByVal VesselName As String, _
                        ByVal VesselFlag As String, ByVal VesselYBLT As String, _
                        ByVal VesselClass As String, _
                        ByVal VesselType As String, ByVal VesselOwnerName As String, _
                        ByVal VesselOwnerEmailID As String, _
                        ByVal VesselMobile As String, ByVal VesselTelNo As String, _
                        ByVal VesselMasterName As String, ByVal VesselMasterNationality As String, _
                        ByVal VesselMasterEmailID As String, ByVal VesselMasterContact As String, _
                        ByVal PortofOrigin As String, ByVal PortofArrival As String, _
                        ByVal LastPortCalled As String, ByVal PortCalledSNo12 As String, _
                        ByVal PortCalledSNo13 As String, ByVal NextPortCalled As String, _
                        ByVal CargoDesc As String, _
                        ByVal VesselGRT As Integer, ByVal VesselNRT As Integer, ByVal VesselDWT As Integer, _
                        ByVal VesselPortDraft As String, ByVal VesselHSDraft As String, ByVal VesselECAP As String, _
                        ByVal VesselRFPT As String, ByVal VesselSpeed As String) As String

        Dim cn As New SqlConnection(PbConnectionString)
        Dim cmd As New SqlCommand
        Dim rd As SqlDataReader

        Dim ReturnStatus As String = ""

        Try
            cn.Open()

            cmd.Connection = cn
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SaveVesselDetails"

            cmd.Parameters.Add("@Vessel_ID", SqlDbType.Int).Value = Vessel_ID

            cmd.Parameters.Add("@IMOCode", SqlDbType.VarChar).Value = IMOCode
            cmd.Parameters.Add("@VesselCallSign", SqlDbType.VarChar).Value = VesselCallSign
            cmd.Parameters.Add("@VesselName", SqlDbType.VarChar).Value = VesselName
            cmd.Parameters.Add("@VesselFlag", SqlDbType.VarChar).Value = VesselFlag
            cmd.Parameters.Add("@VesselYBLT", SqlDbType.VarChar).Value = VesselYBLT
            cmd.Parameters.Add("@VesselClass", SqlDbType.VarChar).Value = VesselClass
            cmd.Parameters.Add("@VesselType", SqlDbType.VarChar).Value = VesselType

            cmd.Parameters.Add("@VesselOwnerName", SqlDbType.VarChar).Value = VesselOwnerName
            cmd.Parameters.Add("@VesselOwnerEmailID", SqlDbType.VarChar).Value = VesselOwnerEmailID
            cmd.Parameters.Add("@VesselMobile", SqlDbType.VarChar).Value = VesselMobile
            cmd.Parameters.Add("@VesselTelNo", SqlDbType.VarChar).Value = VesselTelNo

            cmd.Parameters.Add("@VesselMasterName", SqlDbType.VarChar).Value = VesselMasterName
            cmd.Parameters.Add("@VesselMasterNationality", SqlDbType.VarChar).Value = VesselMasterNationality
            cmd.Parameters.Add("@VesselMasterEmailID", SqlDbType.VarChar).Value = VesselMasterEmailID
            cmd.Parameters.Add("@VesselMasterContact", SqlDbType.VarChar).Value = VesselMasterContact

            cmd.Parameters.Add("@PortofOrigin", SqlDbType.VarChar).Value = PortofOrigin
            cmd.Parameters.Add("@PortofArrival", SqlDbType.VarChar).Value = PortofArrival
            cmd.Parameters.Add("@LastPortCalled", SqlDbType.VarChar).Value = LastPortCalled
            cmd.Parameters.Add("@PortCalledSNo12", SqlDbType.VarChar).Value = PortCalledSNo12
            cmd.Parameters.Add("@PortCalledSNo13", SqlDbType.VarChar).Value = PortCalledSNo13
            cmd.Parameters.Add("@NextPortCalled", SqlDbType.VarChar).Value = NextPortCalled
            cmd.Parameters.Add("@CargoDesc", SqlDbType.VarChar).Value = CargoDesc

            ' The three tonnage figures are the only numeric fields; the drafts, speed and the
            ' rest are sent as text exactly as the caller supplies them.
            cmd.Parameters.Add("@VesselGRT", SqlDbType.Int).Value = VesselGRT
            cmd.Parameters.Add("@VesselNRT", SqlDbType.Int).Value = VesselNRT
            cmd.Parameters.Add("@VesselDWT", SqlDbType.Int).Value = VesselDWT

            cmd.Parameters.Add("@VesselPortDraft", SqlDbType.VarChar).Value = VesselPortDraft
            cmd.Parameters.Add("@VesselHSDraft", SqlDbType.VarChar).Value = VesselHSDraft
            cmd.Parameters.Add("@VesselECAP", SqlDbType.VarChar).Value = VesselECAP
            cmd.Parameters.Add("@VesselRFPT", SqlDbType.VarChar).Value = VesselRFPT
            cmd.Parameters.Add("@VesselSpeed", SqlDbType.VarChar).Value = VesselSpeed

            ' The procedure is expected to answer with a row holding a retstatus column; only the
            ' first row is read.
            rd = cmd.ExecuteReader
            If rd.Read Then
                ReturnStatus = rd("retstatus")
            Else
                ' No result row becomes "UNSPECIFIEDERROR", so an empty answer is not mistaken for
                ' success.
                ReturnStatus = "UNSPECIFIEDERROR"
            End If

            ' Closing the connection also ends the reader that was left open above.
            cn.Close()
            SaveShipDetails = ReturnStatus

        Catch exp As Exception
            ' Any exception text, from SQL or from a conversion, comes back as the result string,
            ' so an error has the same type as a normal status.
            SaveShipDetails = exp.Message

        Finally

            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If


        End Try

    End Function
    ''' <summary>
    ''' Saves an IGM and voyage header through SP_SaveVoyageDetails and returns the status and the
    ''' record id as one string joined by "|". Several arguments are strings bound to numeric or
    ''' date parameters, so bad text fails when the command runs and its message is returned
    ''' instead.
    ''' </summary>
    Public Function SaveVoyageDetails(ByVal igmID As String, ByVal AgentPortID As Integer, ByVal JobNo As Integer, _
                        ByVal JobDate As String, _
                        ByVal CustCode As String, ByVal IGMNo As Integer, ByVal IGMDate As String, _
                        ByVal IMOVesselCode As String, ByVal VesselCode As String, _
                        ByVal VoyageNo As String, ByVal ShipLineCode As String, _
                        ByVal ShipAgentCode As String, ByVal MasterName As String, _
                        ByVal PortOfArrival As String, ByVal PortOfOrigin As String, _
                        ByVal LastPortCalled As String, ByVal PortCalledSNo12 As String, _
                        ByVal PortCalledSNo13 As String, _
                        ByVal VesselType As String, ByVal TotalNoLines As String, _
                        ByVal CargoDesc As String, ByVal ExpArrDate As String, _
                        ByVal LightHouseDues As Integer, ByVal SBCargo As String, _
                        ByVal ShipStoreDecl As String, ByVal CrewListDecl As String, _
                        ByVal PassengerList As String, ByVal CrewEffectDecl As String, _
                        ByVal MaritimeDecl As String, ByVal CargoDecl As String, _
                        ByVal TerminalOCode As String, ByVal IceGateID As String, ByVal MultiVoyage As Integer, ByVal Igm_Ready As Integer) As String

        Dim cn As New SqlConnection(PbConnectionString)
        Dim cmd As New SqlCommand
        Dim rd As SqlDataReader

        Dim ReturnStatus As String = ""

        Try
            cn.Open()

            cmd.Connection = cn
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SaveVoyageDetails"

            ' igmID is a String bound as Int; it is converted when the command runs, so "15" works
            ' while an empty or non-numeric value throws and the exception text is returned.
            cmd.Parameters.Add("@igmID", SqlDbType.Int).Value = igmID
            cmd.Parameters.Add("@AgentPortID", SqlDbType.Int).Value = AgentPortID
            cmd.Parameters.Add("@JobNo", SqlDbType.Int).Value = JobNo
            cmd.Parameters.Add("@LightHouseDues", SqlDbType.Int).Value = LightHouseDues
            cmd.Parameters.Add("@TotalNoLines", SqlDbType.Int).Value = TotalNoLines

            ' JobDate and ExpArrDate are strings converted to dates when the command runs, so
            ' their format has to be one the conversion accepts.
            cmd.Parameters.Add("@JobDate", SqlDbType.Date).Value = JobDate

            cmd.Parameters.Add("@CustCode", SqlDbType.VarChar).Value = CustCode
            cmd.Parameters.Add("@IMOVesselCode", SqlDbType.VarChar).Value = IMOVesselCode
            cmd.Parameters.Add("@VesselCode", SqlDbType.VarChar).Value = VesselCode
            cmd.Parameters.Add("@VoyageNo", SqlDbType.VarChar).Value = VoyageNo
            cmd.Parameters.Add("@VesselType", SqlDbType.VarChar).Value = VesselType
            cmd.Parameters.Add("@ShipLineCode", SqlDbType.VarChar).Value = ShipLineCode
            cmd.Parameters.Add("@ShipAgentCode", SqlDbType.VarChar).Value = ShipAgentCode
            cmd.Parameters.Add("@MasterName", SqlDbType.VarChar).Value = MasterName
            cmd.Parameters.Add("@PortOfArrival", SqlDbType.VarChar).Value = PortOfArrival
            cmd.Parameters.Add("@PortOfOrigin", SqlDbType.VarChar).Value = PortOfOrigin
            cmd.Parameters.Add("@LastPortCalled", SqlDbType.VarChar).Value = LastPortCalled
            cmd.Parameters.Add("@PortCalledSNo12", SqlDbType.VarChar).Value = PortCalledSNo12
            cmd.Parameters.Add("@PortCalledSNo13", SqlDbType.VarChar).Value = PortCalledSNo13
            cmd.Parameters.Add("@CargoDesc", SqlDbType.VarChar).Value = CargoDesc
            cmd.Parameters.Add("@ExpArrDate", SqlDbType.DateTime).Value = ExpArrDate
            cmd.Parameters.Add("@SBCargo", SqlDbType.VarChar).Value = SBCargo
            cmd.Parameters.Add("@ShipStoreDecl", SqlDbType.VarChar).Value = ShipStoreDecl
            cmd.Parameters.Add("@CrewListDecl", SqlDbType.VarChar).Value = CrewListDecl
            cmd.Parameters.Add("@PassengerList", SqlDbType.VarChar).Value = PassengerList
            cmd.Parameters.Add("@MaritimeDecl", SqlDbType.VarChar).Value = MaritimeDecl
            cmd.Parameters.Add("@CrewEffectDecl", SqlDbType.VarChar).Value = CrewEffectDecl
            cmd.Parameters.Add("@CargoDecl", SqlDbType.VarChar).Value = CargoDecl
            cmd.Parameters.Add("@TerminalOCode", SqlDbType.VarChar).Value = TerminalOCode
            cmd.Parameters.Add("@IceGateID", SqlDbType.VarChar).Value = IceGateID
            cmd.Parameters.Add("@MultiVoyage", SqlDbType.Int).Value = MultiVoyage

            cmd.Parameters.Add("@Igm_Ready", SqlDbType.Int).Value = Igm_Ready
            ' An IGM number is sent with its date only when it is positive; otherwise @igmno is 0
            ' and @IgmDate is DBNull, so IGMDate is ignored and may be empty.
            If IGMNo > 0 Then
                cmd.Parameters.Add("@IgmNo", SqlDbType.Int).Value = IGMNo
                cmd.Parameters.Add("@IgmDate", SqlDbType.Date).Value = IGMDate
            Else
                cmd.Parameters.Add("@igmno", SqlDbType.Int).Value = 0
                cmd.Parameters.Add("@IgmDate", SqlDbType.Date).Value = DBNull.Value
            End If


            rd = cmd.ExecuteReader
            If rd.Read Then
                ' With retstatus S and IgmID 15 the result is "S|15"; callers split on "|" to get
                ' the new or existing id.
                ReturnStatus = rd("retstatus") & "|" & rd("IgmID")
            Else
                ' The no-row case keeps the same two-part shape with id 0, so a caller splitting
                ' on "|" still gets two parts.
                ReturnStatus = "UNSPECIFIEDERROR|0"
            End If

            cn.Close()
            SaveVoyageDetails = ReturnStatus

        Catch exp As Exception
            SaveVoyageDetails = exp.Message

        Finally

            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If


        End Try

    End Function
    Public Function SaveVoyageDetailsJson(ByVal igmID As String, ByVal AgentPortID As Integer, ByVal JobNo As Integer, _
                        ByVal JobDate As String, _
                        ByVal CustCode As String, ByVal IGMNo As String, ByVal IGMDate As String, _
                        ByVal IMOVesselCode As String, ByVal VesselCode As String, _
                        ByVal VoyageNo As String, ByVal ShipLineCode As String, _
                        ByVal ShipAgentCode As String, ByVal MasterName As String, _
                        ByVal PortOfArrival As String, ByVal PortOfOrigin As String, _
                        ByVal LastPortCalled As String, ByVal PortCalledSNo12 As String, _
                        ByVal PortCalledSNo13 As String, _
                        ByVal VesselType As String, ByVal TotalNoLines As String, _
                        ByVal CargoDesc As String, ByVal ExpArrDate As String, _
                        ByVal LightHouseDues As Integer, ByVal SBCargo As String, _
                        ByVal ShipStoreDecl As String, ByVal CrewListDecl As String, _
                        ByVal PassengerList As String, ByVal CrewEffectDecl As String, _
                        ByVal MaritimeDecl As String, ByVal CargoDecl As String, _
                        ByVal TerminalOCode As String, ByVal IceGateID As String, ByVal MultiVoyage As Integer) As String

        Dim cn As New SqlConnection(PbConnectionString)
        Dim cmd As New SqlCommand
        Dim rd As SqlDataReader

        Dim ReturnStatus As String = ""

        Try
            cn.Open()

            cmd.Connection = cn
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SaveVoyageDetails"

            ' The same string-to-Int and string-to-date conversions as in SaveVoyageDetails apply
            ' when the command runs.
            cmd.Parameters.Add("@igmID", SqlDbType.Int).Value = igmID
            cmd.Parameters.Add("@AgentPortID", SqlDbType.Int).Value = AgentPortID
            cmd.Parameters.Add("@JobNo", SqlDbType.Int).Value = JobNo
            cmd.Parameters.Add("@LightHouseDues", SqlDbType.Int).Value = LightHouseDues
            cmd.Parameters.Add("@TotalNoLines", SqlDbType.Int).Value = TotalNoLines

            cmd.Parameters.Add("@JobDate", SqlDbType.Date).Value = JobDate

            cmd.Parameters.Add("@CustCode", SqlDbType.VarChar).Value = CustCode
            cmd.Parameters.Add("@IMOVesselCode", SqlDbType.VarChar).Value = IMOVesselCode
            cmd.Parameters.Add("@VesselCode", SqlDbType.VarChar).Value = VesselCode
            cmd.Parameters.Add("@VoyageNo", SqlDbType.VarChar).Value = VoyageNo
            cmd.Parameters.Add("@VesselType", SqlDbType.VarChar).Value = VesselType

            cmd.Parameters.Add("@ShipLineCode", SqlDbType.VarChar).Value = ShipLineCode
            cmd.Parameters.Add("@ShipAgentCode", SqlDbType.VarChar).Value = ShipAgentCode

            cmd.Parameters.Add("@MasterName", SqlDbType.VarChar).Value = MasterName
            cmd.Parameters.Add("@PortOfArrival", SqlDbType.VarChar).Value = PortOfArrival
            cmd.Parameters.Add("@PortOfOrigin", SqlDbType.VarChar).Value = PortOfOrigin
            cmd.Parameters.Add("@LastPortCalled", SqlDbType.VarChar).Value = LastPortCalled
            cmd.Parameters.Add("@PortCalledSNo12", SqlDbType.VarChar).Value = PortCalledSNo12
            cmd.Parameters.Add("@PortCalledSNo13", SqlDbType.VarChar).Value = PortCalledSNo13

            cmd.Parameters.Add("@CargoDesc", SqlDbType.VarChar).Value = CargoDesc
            cmd.Parameters.Add("@ExpArrDate", SqlDbType.DateTime).Value = ExpArrDate
            cmd.Parameters.Add("@SBCargo", SqlDbType.VarChar).Value = SBCargo

            cmd.Parameters.Add("@ShipStoreDecl", SqlDbType.VarChar).Value = ShipStoreDecl

            cmd.Parameters.Add("@CrewListDecl", SqlDbType.VarChar).Value = CrewListDecl
            cmd.Parameters.Add("@PassengerList", SqlDbType.VarChar).Value = PassengerList

            cmd.Parameters.Add("@MaritimeDecl", SqlDbType.VarChar).Value = MaritimeDecl
            cmd.Parameters.Add("@CrewEffectDecl", SqlDbType.VarChar).Value = CrewEffectDecl

            cmd.Parameters.Add("@CargoDecl", SqlDbType.VarChar).Value = CargoDecl
            cmd.Parameters.Add("@TerminalOCode", SqlDbType.VarChar).Value = TerminalOCode
            cmd.Parameters.Add("@IceGateID", SqlDbType.VarChar).Value = IceGateID
            cmd.Parameters.Add("@MultiVoyage", SqlDbType.Int).Value = MultiVoyage

            ' The result follows the same "retstatus|IgmID" format and the same
            ' "UNSPECIFIEDERROR|0" fallback, so callers of either function can share one parser.
            rd = cmd.ExecuteReader
            If rd.Read Then
                ReturnStatus = rd("retstatus") & "|" & rd("IgmID")
            Else
                ReturnStatus = "UNSPECIFIEDERROR|0"
            End If

            cn.Close()
            SaveVoyageDetailsJson = ReturnStatus

        Catch exp As Exception
            SaveVoyageDetailsJson = exp.Message

        Finally

            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If


        End Try

    End Function
    ''' <summary>
    ''' Saves one cargo line of an IGM through SP_SaveCargoDetails and returns the procedure's
    ''' retstatus text, or the exception message. CargoLineID and igmID identify which line and
    ''' header the procedure updates or inserts.
    ''' </summary>
    Public Function SaveCargoLine(ByVal CargoLineID As Integer, ByVal igmID As Integer, ByVal JobNo As Integer, _
                        ByVal JobDate As String, _
                        ByVal CustCode As String, ByVal IMOVesselCode As String, _
                        ByVal VesselCode As String, ByVal VoyageNo As String, _
                        ByVal IGMNo As String, ByVal IGMDate As Date, ByVal LineNo As Integer, _
                        ByVal SubLineNo As Integer, ByVal BLNo As String, ByVal BLDate As String, _
                        ByVal PortLoad As String, ByVal PortDest As String, ByVal HouseBLNo As String, _
                        ByVal HouseBLDate As String, ByVal ImporterCode As String, ByVal ImporterName As String, _
                        ByVal ImpAddress1 As String, ByVal ImpAddress2 As String, ByVal ImpAddress3 As String, _
                        ByVal NOPYCode As String, ByVal NameOfParty As String, _
                        ByVal PartyAddress1 As String, ByVal PartyAddress2 As String, ByVal PartyAddress3 As String, _
                        ByVal NatureOfCargo As String, ByVal ItemType As String, _
                        ByVal CargoMove As String, ByVal PortDischarge As String, _
                        ByVal NumberPack As Integer, ByVal TypePack As String, ByVal GrossWeight As Decimal, ByVal UnitOfWeight As String, ByVal GrossVolume As Decimal, ByVal UnitVolume As String, _
                        ByVal MarksNum As String, ByVal GoodsDesc As String, ByVal UNOCode As String, ByVal IMOCode As String, ByVal TransitBondNo As String, ByVal CarrierCode As String, ByVal MT As String, ByVal MLOCode As String, ByVal igmCLimporter As Integer, ByVal igmCLconsignee As Integer) As String

        Dim cn As New SqlConnection(PbConnectionString)
        Dim cmd As New SqlCommand
        Dim rd As SqlDataReader

        Dim ReturnStatus As String = ""


        Try
            cn.Open()

            cmd.Connection = cn
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SaveCargoDetails"

            cmd.Parameters.Add("@CargoLineID", SqlDbType.Int).Value = CargoLineID

            cmd.Parameters.Add("@igmID", SqlDbType.Int).Value = igmID
            cmd.Parameters.Add("@JobNo", SqlDbType.Int).Value = JobNo
            cmd.Parameters.Add("@JobDate", SqlDbType.Date).Value = JobDate
            cmd.Parameters.Add("@CustCode", SqlDbType.VarChar).Value = CustCode
            cmd.Parameters.Add("@IMOVesselCode", SqlDbType.VarChar).Value = IMOVesselCode
            cmd.Parameters.Add("@VesselCode", SqlDbType.VarChar).Value = VesselCode
            cmd.Parameters.Add("@VoyageNo", SqlDbType.VarChar).Value = VoyageNo
            cmd.Parameters.Add("@IGMNo", SqlDbType.VarChar).Value = IGMNo
            cmd.Parameters.Add("@IGMDate", SqlDbType.Date).Value = IGMDate

            cmd.Parameters.Add("@LineNo", SqlDbType.Int).Value = LineNo
            cmd.Parameters.Add("@SubLineNo", SqlDbType.Int).Value = SubLineNo
            cmd.Parameters.Add("@BLNo", SqlDbType.VarChar).Value = BLNo
            ' BLDate and HouseBLDate are strings bound as Date and converted when the command
            ' runs, so an empty or malformed date raises an exception whose message becomes the
            ' result.
            cmd.Parameters.Add("@BLDate", SqlDbType.Date).Value = BLDate
            cmd.Parameters.Add("@PortLoad", SqlDbType.VarChar).Value = PortLoad
            cmd.Parameters.Add("@PortDest", SqlDbType.VarChar).Value = PortDest
            cmd.Parameters.Add("@HouseBLNo", SqlDbType.VarChar).Value = HouseBLNo
            cmd.Parameters.Add("@HouseBLDate", SqlDbType.Date).Value = HouseBLDate

            cmd.Parameters.Add("@ImporterCode", SqlDbType.VarChar).Value = ImporterCode
            cmd.Parameters.Add("@ImporterName", SqlDbType.VarChar).Value = ImporterName
            cmd.Parameters.Add("@ImpAddress1", SqlDbType.VarChar).Value = ImpAddress1
            cmd.Parameters.Add("@ImpAddress2", SqlDbType.VarChar).Value = ImpAddress2
            cmd.Parameters.Add("@ImpAddress3", SqlDbType.VarChar).Value = ImpAddress3

            cmd.Parameters.Add("@NOPYCode", SqlDbType.VarChar).Value = NOPYCode
            cmd.Parameters.Add("@NameOfParty", SqlDbType.VarChar).Value = NameOfParty
            cmd.Parameters.Add("@PartyAddress1", SqlDbType.VarChar).Value = PartyAddress1
            cmd.Parameters.Add("@PartyAddress2", SqlDbType.VarChar).Value = PartyAddress2
            cmd.Parameters.Add("@PartyAddress3", SqlDbType.VarChar).Value = PartyAddress3

            cmd.Parameters.Add("@NatureOfCargo", SqlDbType.VarChar).Value = NatureOfCargo
            cmd.Parameters.Add("@ItemType", SqlDbType.VarChar).Value = ItemType
            cmd.Parameters.Add("@CargoMove", SqlDbType.VarChar).Value = CargoMove
            cmd.Parameters.Add("@PortDischarge", SqlDbType.VarChar).Value = PortDischarge

            cmd.Parameters.Add("@NumberPack", SqlDbType.Int).Value = NumberPack
            cmd.Parameters.Add("@TypePack", SqlDbType.VarChar).Value = TypePack
            ' GrossWeight and GrossVolume are Decimal values bound as VarChar, so the procedure
            ' receives them as text produced by that conversion.
            cmd.Parameters.Add("@GrossWeight", SqlDbType.VarChar).Value = GrossWeight
            cmd.Parameters.Add("@UnitOfWeight", SqlDbType.VarChar).Value = UnitOfWeight
            cmd.Parameters.Add("@GrossVolume", SqlDbType.VarChar).Value = GrossVolume
            cmd.Parameters.Add("@UnitVolume", SqlDbType.VarChar).Value = UnitVolume
            cmd.Parameters.Add("@MarksNum", SqlDbType.VarChar).Value = MarksNum
            cmd.Parameters.Add("@GoodsDesc", SqlDbType.VarChar).Value = GoodsDesc
            cmd.Parameters.Add("@UNOCode", SqlDbType.VarChar).Value = UNOCode
            cmd.Parameters.Add("@IMOCode", SqlDbType.VarChar).Value = IMOCode
            cmd.Parameters.Add("@TransitBondNo", SqlDbType.VarChar).Value = TransitBondNo
            cmd.Parameters.Add("@CarrierCode", SqlDbType.VarChar).Value = CarrierCode
            cmd.Parameters.Add("@MT", SqlDbType.VarChar).Value = MT
            cmd.Parameters.Add("@MLOCode", SqlDbType.VarChar).Value = MLOCode
            ' The two Integer flags are bound as VarChar as well, so the procedure receives their
            ' digits as text.
            cmd.Parameters.Add("@igmCLimporter", SqlDbType.VarChar).Value = igmCLimporter
            cmd.Parameters.Add("@igmCLconsignee", SqlDbType.VarChar).Value = igmCLconsignee

            rd = cmd.ExecuteReader
            ' Like SaveShipDetails, only the first row's retstatus is used, and no row gives
            ' "UNSPECIFIEDERROR".
            If rd.Read Then
                ReturnStatus = rd("retstatus")
            Else
                ReturnStatus = "UNSPECIFIEDERROR"
            End If

            cn.Close()
            SaveCargoLine = ReturnStatus

        Catch exp As Exception
            SaveCargoLine = exp.Message

        Finally

            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If


        End Try

    End Function

    ''' <summary>
    ''' Turns GetLogInfo's string result into a DataSet whose DataSetName is the status. Only
    ''' LOGINSUCCESS carries the user table; the other outcomes are empty DataSets whose name alone
    ''' tells the caller what happened.
    ''' </summary>
    Public Function ChkGetLogInfo(ByVal Username As String, ByVal password As String, _
                                  ByVal Logstatus As Int16, ByVal StationName As String) As DataSet

        Dim ds As New DataTable
        Dim result As New DataSet

        ' The table argument is filled only on success; on failure it stays the empty table
        ' created above and is not used.
        Dim strStatus As String = GetLogInfo(Username, password, Logstatus, StationName, ds)

        ' Success here includes an unknown name and password, because GetLogInfo returns
        ' "LOGINSUCCESS" with UserID "0" in that case.
        If strStatus = "LOGINSUCCESS" Then
            result.DataSetName = strStatus
            result.Tables.Add(ds)
            result.AcceptChanges()
            ChkGetLogInfo = result
        ElseIf Trim(Left(strStatus, 12)).ToUpper = "LOGIN FAILED" Then
            ' The first 12 characters of the message are trimmed and upper-cased, so a message
            ' starting "Login failed for user" becomes "LOGIN FAILED" and is classed here; the
            ' next test matches messages starting "Already logg".
            ChkGetLogInfo = New DataSet("LOGINFAILED")
        ElseIf Trim(Left(strStatus, 12)).ToUpper = "ALREADY LOGG" Then
            ChkGetLogInfo = New DataSet("ALREADYLOGGED")
        Else
            ' Any other text, including connection errors and timeouts, is reported as a
            ' connection failure.
            ChkGetLogInfo = New DataSet("LOGERRCONNECTIONFAILED")
        End If

    End Function


    ''' <summary>
    ''' Checks a name and password through SP_GetUserValidate and turns the count returned by
    ''' ExecuteNonQuery into a Boolean; errors return False.
    ''' </summary>
    Public Function ChkLogin(ByVal UserName As String, ByVal Password As String) As Boolean

        Dim cn As New SqlConnection
        Dim cmd As New SqlCommand

        Try
            cn = New SqlConnection(PbConnectionString)
            cn.Open()
            cmd = New SqlCommand("SP_GetUserValidate", cn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@username", SqlDbType.VarChar).Value = UserName
            cmd.Parameters.Add("@Password", SqlDbType.VarChar).Value = Password
            ' Any non-zero count converts to True, so both 1 and -1 (row counts turned off) mean
            ' valid, and only 0 means invalid.
            Dim iRet As Boolean = cmd.ExecuteNonQuery
            cn.Close()
            ChkLogin = iRet

        Catch exp As Exception
            ChkLogin = False

        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If

        End Try

    End Function

    ''' <summary>
    ''' Checks the ClickOnce deployment for a newer version and installs it. Optional updates are
    ''' confirmed by the user, required ones are installed without asking, and the application
    ''' restarts after a successful update; every problem is reported in a message box.
    ''' </summary>
    Public Function InstallUpdateSyncWithInfo() As Boolean
        Dim info As UpdateCheckInfo = Nothing

        ' Outside a ClickOnce network install there is no CurrentDeployment to query, so the
        ' function only warns and returns.
        If ApplicationDeployment.IsNetworkDeployed Then
            Dim ad As ApplicationDeployment = ApplicationDeployment.CurrentDeployment

            Try
                ' CheckForDetailedUpdate contacts the deployment server; a download failure and a
                ' non-ClickOnce context each get their own message, and both return False at once.
                info = ad.CheckForDetailedUpdate()

            Catch dde As DeploymentDownloadException
                MessageBox.Show("The new version of the application cannot be downloaded at this time. " & vbLf & vbLf _
                + "Please check your network connection, or try again later. Error: " + dde.Message, _
                        "Error: DranoRix® 2.21", MessageBoxButtons.OK, MessageBoxIcon.Error)
                InstallUpdateSyncWithInfo = False
                Exit Function

            Catch ioe As InvalidOperationException
                MessageBox.Show("This application cannot be updated. It is likely not a ClickOnce application. Error: " & ioe.Message, "Error: DranoRix® 2.21", MessageBoxButtons.OK, MessageBoxIcon.Error)
                InstallUpdateSyncWithInfo = False
                Exit Function
            End Try

            ' info is set only when the check succeeded, because both failure branches exit before
            ' this line.
            If info.UpdateAvailable Then
                Dim doUpdate As Boolean = True

                ' When the update is marked required, the prompt is skipped and doUpdate stays
                ' True, so the user cannot refuse it.
                If Not info.IsUpdateRequired Then
                    Dim dr As DialogResult = MessageBox.Show("An update is available. Would you like to update the application now?", "Update Available", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                    If Not DialogResult.OK = dr Then
                        doUpdate = False

                    End If
                End If

                If doUpdate Then
                    Try
                        ' Update downloads and installs synchronously, so the UI thread is blocked
                        ' until it finishes or throws.
                        ad.Update()

                        MessageBox.Show("The application has been upgraded, and will now restart.", _
                            "Info: DranoRix® 2.21", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Restart relaunches the application so the new version runs; code after
                        ' this call must not expect to keep its state.
                        Application.Restart()

                    Catch dde As DeploymentDownloadException
                        MessageBox.Show("Cannot install the latest version of the application. " & vbLf & vbLf _
                            + "Please check your network connection, or try again later.", _
                            "Error: DranoRix® 2.21", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        InstallUpdateSyncWithInfo = False
                        Exit Function

                    End Try
                End If
            Else
                ' Shown whenever the check succeeds without an update, so calling this at startup
                ' always shows a dialog.
                MessageBox.Show("There is no New Updates Available for this Application Now! " & vbLf & vbLf + _
                    "Please check Again Later.", "Info: DranoRix® 2.21", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else
            MessageBox.Show("The Application is not Network Deployed! " & vbLf & vbLf + _
            "To Install the application as Network Deployed Contact your Network Administrator!", _
            "Error: DranoRix® 2.21", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


    End Function

    'Saving of the HL7 BASIC INFO 
    Public Function SaveHL7Info(ByVal inths_id As Integer, _
                                ByVal strDICTATION_ID As String, _
                                ByVal strAUTHOR_ID As String, _
                                ByVal strAUTHOR_CODE As String, _
                                ByVal strAUTHOR_LAST As String, _
                                ByVal strAUTHOR_FIRST As String, _
                                ByVal strAUTHOR_MIDDLE As String, _
                                ByVal strOUTBOUND_ID As String, _
                                ByVal strDICTATION_DATETIME As String, _
                                ByVal strDICTATION_SIZE As String, _
                                ByVal strDOCUMENT_CODE As String, _
                                ByVal strDOCUMENT_NAME As String, _
                                ByVal strPRIORITY As String, _
                                ByVal strDESTINATION As String, _
                                ByVal strDICTATION_MARKER As String, _
                                ByVal strINTERNAL_ID As String, _
                                ByVal strPATIENT_MRN As String, _
                                ByVal strPATIENT_EMRN As String, _
                                ByVal strPATIENT_LAST As String, _
                                ByVal strPATIENT_FIRST As String, _
                                ByVal strPATIENT_MIDDLE As String, _
                                ByVal strPATIENT_SSN As String, _
                                ByVal strPATIENT_DOB As String, _
                                ByVal strPATIENT_SEX As String, _
                                ByVal strPATIENT_OTHER_NUMBER As String, _
                                ByVal strENCOUNTER_ID As String, _
                                ByVal strSITE As String, _
                                ByVal strSITE_NAME As String, _
                                ByVal strSITE_CODE As String, _
                                ByVal strAPPT_NUMBER_EXT As String, _
                                ByVal strDATETIME_SERVICE As String, _
                                ByVal strDEPARTMENT As String, _
                                ByVal strLOCATION As String, _
                                ByVal strVISIT_ID As String, _
                                ByVal strHOSPITAL_ORGID As String, _
                                ByVal strADMIT_DATETIME As String, _
                                ByVal strDISCHARGE_DATETIME As String, _
                                ByVal strVISIT_LOCATION As String, _
                                ByVal strROOM_NUMBER As String, _
                                ByVal strVISIT_NUMBER_EXT As String, _
                                ByVal strREFER_PROV_ID As String, _
                                ByVal strREFER_PROV_CODE As String, _
                                ByVal strREFER_PROV_NAME As String, _
                                ByRef intHL7_ID As Integer) As Boolean

        ' Stores one HL7 header record through SP_SaveHL7File in a transaction and hands the new
        ' record id back through intHL7_ID. Every field is sent as text, and a failure shows a
        ' message box and returns False, leaving intHL7_ID unchanged.
        Dim cn As New SqlConnection(PbConnectionString)
        Dim cmd As New SqlCommand

        Dim param As SqlParameter

        Try


            cn.Open()
            Dim myTrans As SqlTransaction
            myTrans = cn.BeginTransaction

            cmd.Connection = cn
            cmd.Transaction = myTrans

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_SaveHL7File"

            ' The client id is an Integer bound as VarChar, so the procedure receives its digits
            ' as text.
            cmd.Parameters.Add("@hs_id", SqlDbType.VarChar).Value = inths_id

            cmd.Parameters.Add("@DICTATION_ID", SqlDbType.VarChar).Value = strDICTATION_ID
            cmd.Parameters.Add("@AUTHOR_ID", SqlDbType.VarChar).Value = strAUTHOR_ID
            cmd.Parameters.Add("@AUTHOR_CODE", SqlDbType.VarChar).Value = strAUTHOR_CODE
            cmd.Parameters.Add("@AUTHOR_LAST", SqlDbType.VarChar).Value = strAUTHOR_LAST
            cmd.Parameters.Add("@AUTHOR_FIRST", SqlDbType.VarChar).Value = strAUTHOR_FIRST
            cmd.Parameters.Add("@AUTHOR_MIDDLE", SqlDbType.VarChar).Value = strAUTHOR_MIDDLE
            cmd.Parameters.Add("@OUTBOUND_ID", SqlDbType.VarChar).Value = strOUTBOUND_ID
            cmd.Parameters.Add("@DICTATION_DATETIME", SqlDbType.VarChar).Value = strDICTATION_DATETIME
            cmd.Parameters.Add("@DICTATION_SIZE", SqlDbType.VarChar).Value = strDICTATION_SIZE
            cmd.Parameters.Add("@DOCUMENT_CODE", SqlDbType.VarChar).Value = strDOCUMENT_CODE
            cmd.Parameters.Add("@DOCUMENT_NAME", SqlDbType.VarChar).Value = strDOCUMENT_NAME
            cmd.Parameters.Add("@PRIORITY", SqlDbType.VarChar).Value = strPRIORITY
            cmd.Parameters.Add("@DESTINATION", SqlDbType.VarChar).Value = strDESTINATION
            cmd.Parameters.Add("@DICTATION_MARKER", SqlDbType.VarChar).Value = strDICTATION_MARKER
            cmd.Parameters.Add("@INTERNAL_ID", SqlDbType.VarChar).Value = strINTERNAL_ID
            cmd.Parameters.Add("@PATIENT_MRN", SqlDbType.VarChar).Value = strPATIENT_MRN
            cmd.Parameters.Add("@PATIENT_EMRN", SqlDbType.VarChar).Value = strPATIENT_EMRN
            cmd.Parameters.Add("@PATIENT_LAST", SqlDbType.VarChar).Value = strPATIENT_LAST
            cmd.Parameters.Add("@PATIENT_FIRST", SqlDbType.VarChar).Value = strPATIENT_FIRST
            cmd.Parameters.Add("@PATIENT_MIDDLE", SqlDbType.VarChar).Value = strPATIENT_MIDDLE
            cmd.Parameters.Add("@PATIENT_SSN", SqlDbType.VarChar).Value = strPATIENT_SSN
            cmd.Parameters.Add("@PATIENT_DOB", SqlDbType.VarChar).Value = strPATIENT_DOB
            cmd.Parameters.Add("@PATIENT_SEX", SqlDbType.VarChar).Value = strPATIENT_SEX
            cmd.Parameters.Add("@PATIENT_OTHER_NUMBER", SqlDbType.VarChar).Value = strPATIENT_OTHER_NUMBER
            cmd.Parameters.Add("@ENCOUNTER_ID", SqlDbType.VarChar).Value = strENCOUNTER_ID
            cmd.Parameters.Add("@SITE", SqlDbType.VarChar).Value = strSITE
            cmd.Parameters.Add("@SITE_NAME", SqlDbType.VarChar).Value = strSITE_NAME
            cmd.Parameters.Add("@SITE_CODE", SqlDbType.VarChar).Value = strSITE_CODE
            cmd.Parameters.Add("@APPT_NUMBER_EXT", SqlDbType.VarChar).Value = strAPPT_NUMBER_EXT
            cmd.Parameters.Add("@DATETIME_SERVICE", SqlDbType.VarChar).Value = strDATETIME_SERVICE
            cmd.Parameters.Add("@DEPARTMENT", SqlDbType.VarChar).Value = strDEPARTMENT
            cmd.Parameters.Add("@LOCATION", SqlDbType.VarChar).Value = strLOCATION
            cmd.Parameters.Add("@VISIT_ID", SqlDbType.VarChar).Value = strVISIT_ID
            cmd.Parameters.Add("@HOSPITAL_ORGID", SqlDbType.VarChar).Value = strHOSPITAL_ORGID
            cmd.Parameters.Add("@ADMIT_DATETIME", SqlDbType.VarChar).Value = strADMIT_DATETIME
            cmd.Parameters.Add("@DISCHARGE_DATETIME", SqlDbType.VarChar).Value = strDISCHARGE_DATETIME
            cmd.Parameters.Add("@VISIT_LOCATION", SqlDbType.VarChar).Value = strVISIT_LOCATION
            cmd.Parameters.Add("@ROOM_NUMBER", SqlDbType.VarChar).Value = strROOM_NUMBER
            cmd.Parameters.Add("@VISIT_NUMBER_EXT", SqlDbType.VarChar).Value = strVISIT_NUMBER_EXT
            cmd.Parameters.Add("@REFER_PROV_ID", SqlDbType.VarChar).Value = strREFER_PROV_ID
            cmd.Parameters.Add("@REFER_PROV_CODE", SqlDbType.VarChar).Value = strREFER_PROV_CODE
            cmd.Parameters.Add("@REFER_PROV_NAME", SqlDbType.VarChar).Value = strREFER_PROV_NAME
            ' An output parameter; its Value is valid only after the command has run and is read
            ' before the transaction ends.
            param = cmd.Parameters.AddWithValue("@outHL7_ID", SqlDbType.Int)
            param.Direction = ParameterDirection.Output

            ' A non-zero row count commits; the id is copied out before the commit so it is
            ' available to the caller.
            If cmd.ExecuteNonQuery <> 0 Then
                intHL7_ID = param.Value
                myTrans.Commit()
                myTrans.Dispose()
                SaveHL7Info = True
            Else
                ' The output value is copied even on rollback, so intHL7_ID can hold an id for a
                ' row that was never committed; callers should rely on the Boolean result, not on
                ' the id.
                intHL7_ID = param.Value
                myTrans.Rollback()
                myTrans.Dispose()
                SaveHL7Info = False
            End If
        Catch exp As Exception
            ' The message box is shown before False is returned, so the caller only continues
            ' after the user closes it.
            MsgBox(exp.Message, MsgBoxStyle.Critical, "Error: SaveHl7Info")
            SaveHL7Info = False
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try

    End Function
    ''' <summary>
    ''' Fills a DataSet from a caller-named procedure for a user, a document, a mode and a filter
    ''' string; failures are rethrown tagged "[InfoDataSet]".
    ''' </summary>
    Public Function GetInfoDataSet(ByVal connection As String, ByVal spName As String, _
                      ByVal UserId As Integer, ByVal DocID As Integer, ByVal Mode As String, _
                      ByVal StrFilter As String) As DataSet

        Dim cn As New SqlConnection(connection)
        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@UserID", SqlDbType.Int).Value = UserId
        cmd.Parameters.Add("@DocID", SqlDbType.Int).Value = DocID
        cmd.Parameters.Add("@Mode", SqlDbType.VarChar).Value = Mode
        ' StrFilter is sent as one VarChar parameter, so any filter syntax inside it is read by
        ' the procedure, not built into SQL text here.
        cmd.Parameters.Add("@StrFilter", SqlDbType.VarChar).Value = StrFilter

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            da.Fill(ds)

            GetInfoDataSet = ds

        Catch ex As Exception
            Throw New Exception("Error: [InfoDataSet] " & ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try

    End Function

    ''' <summary>
    ''' Applies a status change through SP_UpdateFileStatus in one transaction and returns True only
    ''' when at least one row was affected; errors return False silently.
    ''' </summary>
    Public Function UpdateDocStatus(ByVal LogMode As String, ByVal statuscode As Integer, ByVal StatusId As Int32, _
                                    ByVal allotid As Int32, ByVal varList As String) As Boolean

        Dim cn As New SqlConnection(PbConnectionString)
        Dim cmd As New SqlCommand

        Try
            cn.Open()
            Dim myTrans As SqlTransaction
            myTrans = cn.BeginTransaction

            cmd.Connection = cn
            cmd.Transaction = myTrans

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_UpdateFileStatus"
            cmd.Parameters.Add("@Logmode", SqlDbType.VarChar).Value = LogMode
            cmd.Parameters.Add("@statuscode", SqlDbType.Int).Value = statuscode
            cmd.Parameters.Add("@StatusID", SqlDbType.Int).Value = StatusId
            cmd.Parameters.Add("@allotid", SqlDbType.Int).Value = allotid
            cmd.Parameters.Add("@varlist", SqlDbType.VarChar).Value = varList

            ' Zero or negative counts roll back, so a procedure that turns row counts off (-1)
            ' always ends in rollback and False.
            If cmd.ExecuteNonQuery <= 0 Then
                myTrans.Rollback()
                myTrans.Dispose()
                UpdateDocStatus = False
            Else
                myTrans.Commit()
                myTrans.Dispose()
                UpdateDocStatus = True
            End If

        Catch exp As Exception
            UpdateDocStatus = False
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same procedure, parameters and commit rule as UpdateDocStatus; the two are kept as separate
    ''' entry points, so any change has to be made to both.
    ''' </summary>
    Public Function UpdateAuditStatus(ByVal LogMode As String, ByVal statuscode As Integer, ByVal StatusId As Int32, _
                                    ByVal allotid As Int32, ByVal varList As String) As Boolean

        Dim cn As New SqlConnection(PbConnectionString)
        Dim cmd As New SqlCommand

        Try
            cn.Open()
            Dim myTrans As SqlTransaction
            myTrans = cn.BeginTransaction

            cmd.Connection = cn
            cmd.Transaction = myTrans

            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "SP_UpdateFileStatus"
            cmd.Parameters.Add("@Logmode", SqlDbType.VarChar).Value = LogMode
            cmd.Parameters.Add("@statuscode", SqlDbType.Int).Value = statuscode
            cmd.Parameters.Add("@StatusID", SqlDbType.Int).Value = StatusId
            cmd.Parameters.Add("@allotid", SqlDbType.Int).Value = allotid
            cmd.Parameters.Add("@varlist", SqlDbType.VarChar).Value = varList

            If cmd.ExecuteNonQuery <= 0 Then
                myTrans.Rollback()
                myTrans.Dispose()
                UpdateAuditStatus = False
            Else
                myTrans.Commit()
                myTrans.Dispose()
                UpdateAuditStatus = True
            End If

        Catch exp As Exception
            UpdateAuditStatus = False
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If

            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Picks the list query for a view mode and returns its DataSet renamed "LOGINSUCCESS". An
    ''' unknown mode gives an empty DataSet named "UNSPECIFIEDERROR", and any exception from a
    ''' query, including the rethrown ones, is turned into a new DataSet with that same name.
    ''' </summary>
    Public Function chkGetDocDetails(ByVal Logdate As Integer, ByVal logyear As Int16, _
                                 ByVal Logmode As Int16, ByVal OptStatus As String) As DataSet

        Dim ds As New DataSet

        Try

            ' Logmode is compared with LogDocMode members; each case passes its own procedure name
            ' and a fixed mode string.
            Select Case Logmode

                'RMTList ds;
                Case LogDocMode.DOCRMT
                    ' This mode always asks for status "ALL" and ignores OptStatus, while the next
                    ' two pass OptStatus through.
                    ds = GetDocDataSet(PbConnectionString, "SP_GetDocumentList", Logdate, logyear, "DOC", "ALL")
                    ds.DataSetName = "LOGINSUCCESS"
                    ds.AcceptChanges()
                    'vocrmtlist ds;
                Case LogDocMode.VOCRMT
                    ' Logdate is an Integer passed to the Int16 ndate parameter; VB narrows it
                    ' implicitly, so a value above 32767 throws an OverflowException and the
                    ' result becomes UNSPECIFIEDERROR.
                    ds = GetDocDataSet(PbConnectionString, "SP_GetDocumentList", Logdate, logyear, "VOC", OptStatus)
                    ds.DataSetName = "LOGINSUCCESS"
                    ds.AcceptChanges()
                    'WEBList ds;
                Case LogDocMode.WEB
                    ' Uses the same procedure with mode "USER" and the caller's status filter.
                    ds = GetDocDataSet(PbConnectionString, "SP_GetDocumentList", Logdate, logyear, "USER", OptStatus)
                    ds.DataSetName = "LOGINSUCCESS"
                    ds.AcceptChanges()
                    'TEMPDocDataSet ds;
                Case LogDocMode.TEMPPHY
                    ' Goes through ClsData.GetTempDocDataSet with only the day value; logyear and
                    ' OptStatus are not used by this mode.
                    ds = ClsData.GetTempDocDataSet(PbConnectionString, "SP_GetTemplateList", Logdate)
                    ds.DataSetName = "LOGINSUCCESS"
                    ds.AcceptChanges()
                Case LogDocMode.DOCHOSPITAL
                    ' The client list modes send "DOC1", "VOC1", "DOC2" and "VOC2" to
                    ' SP_GetClientList, always with status "ALL".
                    ds = GetDocDataSet(PbConnectionString, "SP_GetClientList", Logdate, logyear, "DOC1", "ALL")
                    ds.DataSetName = "LOGINSUCCESS"
                    ds.AcceptChanges()
                    'hospitalvocrmtlist ds;
                Case LogDocMode.VOCHOSPITAL
                    ds = GetDocDataSet(PbConnectionString, "SP_GetClientList", Logdate, logyear, "VOC1", "ALL")
                    ds.DataSetName = "LOGINSUCCESS"
                    ds.AcceptChanges()
                Case LogDocMode.DOCOTHERS
                    ds = GetDocDataSet(PbConnectionString, "SP_GetClientList", Logdate, logyear, "DOC2", "ALL")
                    ds.DataSetName = "LOGINSUCCESS"
                    ds.AcceptChanges()
                    'hospitalvocrmtlist ds;
                Case LogDocMode.VOCOTHERS
                    ds = GetDocDataSet(PbConnectionString, "SP_GetClientList", Logdate, logyear, "VOC2", "ALL")
                    ds.DataSetName = "LOGINSUCCESS"
                    ds.AcceptChanges()
                Case LogDocMode.CurrentStatus
                    ' The current-status view takes no date, so Logdate and logyear are ignored in
                    ' this mode.
                    ds = GetNutShellDataSet(PbConnectionString, "SP_GetCurrentStatus")
                    ds.DataSetName = "LOGINSUCCESS"
                    ds.AcceptChanges()
                Case Else
                    ' The empty DataSet created at the top is returned renamed, so the caller gets
                    ' no tables.
                    ds.DataSetName = "UNSPECIFIEDERROR"
                    ds.AcceptChanges()

            End Select

            chkGetDocDetails = ds

        Catch exp As Exception
            ' A fresh DataSet is returned because ds may already hold part of a result from the
            ' failed branch.
            chkGetDocDetails = New DataSet("UNSPECIFIEDERROR")
        End Try

    End Function

    ''' <summary>
    ''' Fetches the document data for a mode and wraps it in a DataSet named by outcome. New and
    ''' open documents come from GetNewFile and GetOpenFile, while template and voice data come from
    ''' ClsData.GetTempDocDataSet.
    ''' </summary>
    Public Function chkGetDocument(ByVal UserID As Integer, _
                                   ByVal Logmode As Int16, ByVal UserMode As String, _
                                   ByVal LogId As Integer) As DataSet

        Dim ds As New DataSet

        Try

            Select Case Logmode

                'RMTList ds;
                Case LogDocMode.DOCRMT
                    Dim ResultTable As New DataTable
                    ' The mode is sent as the fixed "RMT", not the UserMode argument. If
                    ' GetNewFile returns True without a row, the empty DataTable created above is
                    ' added, so the caller gets a "LOGINSUCCESS" DataSet with a table that has no
                    ' columns.
                    If GetNewFile(UserID, ResultTable, LogId, "RMT") = True Then
                        ds.DataSetName = "LOGINSUCCESS"
                        ' The table handed back has been replaced by GetNewFile's copy, so it is
                        ' not owned by any DataSet and can be added here.
                        ds.Tables.Add(ResultTable)
                        ds.AcceptChanges()
                    Else
                        ds.DataSetName = "LOGINFAILED"
                        ds.AcceptChanges()
                    End If
                    'vocrmtlist ds;
                Case LogDocMode.VOCRMT
                    Dim ResultTable As New DataTable
                    Try
                        ' GetOpenFile reports its own errors as False, which becomes
                        ' "LOGINFAILED"; the inner Catch only sees exceptions raised while
                        ' building the DataSet.
                        If GetOpenFile(UserID, UserMode, ResultTable, LogId) = True Then
                            ds.DataSetName = "LOGINSUCCESS"
                            ds.Tables.Add(ResultTable)
                            ds.AcceptChanges()
                        Else
                            ds.DataSetName = "LOGINFAILED"
                            ds.AcceptChanges()
                        End If
                    Catch ex As Exception
                        ds.DataSetName = "UNSPECIFIEDERROR"
                        ds.AcceptChanges()
                    End Try
                    'Template document
                Case LogDocMode.WEB
                    Try
                        ' The template document query gets the user id and login id.
                        ds = ClsData.GetTempDocDataSet(PbConnectionString, "SP_GetTemplateDocument", UserID, LogId)
                        ds.DataSetName = "LOGINSUCCESS"
                        ds.AcceptChanges()
                    Catch ex As Exception
                        ds.DataSetName = "UNSPECIFIEDERROR"
                        ds.AcceptChanges()
                    End Try
                    'Voice file
                Case LogDocMode.TEMPPHY
                    Try
                        ' The voice file query gets only the user id; LogId is not sent in this
                        ' mode.
                        ds = ClsData.GetTempDocDataSet(PbConnectionString, "SP_GetVoiceFile", UserID)
                        ds.DataSetName = "LOGINSUCCESS"
                        ds.AcceptChanges()
                    Catch ex As Exception
                        ds.DataSetName = "UNSPECIFIEDERROR"
                        ds.AcceptChanges()
                    End Try
                Case Else
                    ds.DataSetName = "UNSPECIFIEDERROR"
                    ds.AcceptChanges()

            End Select

            ' Each branch has already set the DataSetName, so the caller decides success from that
            ' name and not from the number of tables.
            chkGetDocument = ds
        Catch exp As Exception
            chkGetDocument = New DataSet("UNSPECIFIEDERROR")
        End Try

    End Function

    ''' <summary>
    ''' Unpacks the first row of a DataSet sent by the client and passes its fields to SendDocument.
    ''' The DataSet must be named "SENDFILE", its first table must be named "TemplateTable" and hold
    ''' at least one row; anything else returns False without touching the database.
    ''' </summary>
    Public Function chkSendDocument(ByVal ds As DataSet) As Boolean

        Try
            ' The name check comes first, so a DataSet meant for another call is turned away
            ' before its tables are read.
            If ds.DataSetName <> "SENDFILE" Then
                chkSendDocument = False
                Exit Function
            End If

            Try
                ' Copying the table lets the row be read without touching the caller's DataSet; a
                ' DataSet with no tables throws here and the inner Catch returns False.
                Dim dt As DataTable = ds.Tables(0).Copy
                Dim dtName As String = dt.TableName

                ' The table name has to match the name GetNewFile and GetOpenFile give their
                ' results, so the client must send back a table with that same name.
                If dtName = "TemplateTable" Then
                    If dt.Rows.Count > 0 Then
                        ' Only the first row is sent; further rows are ignored.
                        Dim dr As DataRow = dt.Rows(0)

                        Dim i_df_id As Integer
                        Dim i_mtuser_id As Integer
                        Dim i_df_linecount As Integer
                        Dim i_df_pagecount As Integer
                        Dim i_df_status1 As Boolean
                        Dim i_df_status2 As Int16
                        Dim i_vf_endjob As Int16

                        Dim s_df_name As String
                        Dim obj As Object

                        Dim i_df_accuracy As Int16
                        Dim FBRemarks As String
                        Dim Ret2General As Boolean
                        Dim SDStatus As Boolean

                        ' Convert.ToInt32 and the other conversions throw on DBNull or non-numeric
                        ' text, so every one of these columns must hold a value, or the whole send
                        ' returns False.
                        i_df_id = Convert.ToInt32(dr("dfid"))
                        i_mtuser_id = Convert.ToInt32(dr("mtuserid"))
                        i_df_linecount = Convert.ToInt32(dr("dflinecount"))
                        i_df_pagecount = Convert.ToInt32(dr("dfpagecount"))
                        i_df_status1 = Convert.ToBoolean(dr("dfstatus1"))

                        s_df_name = Convert.ToString(dr("dfname"))

                        i_df_status2 = Convert.ToInt16(dr("dfstatus2"))
                        i_vf_endjob = Convert.ToInt16(dr("vfendjob"))

                        i_df_accuracy = Convert.ToInt16(dr("dfaccuracy"))
                        obj = dr("dffile")

                        ' CStr and CBool also throw on DBNull, so FBRemarks, ret2general and
                        ' df_NOSD must be present and filled.
                        FBRemarks = CStr(dr("FBRemarks"))
                        Ret2General = CBool(dr("ret2general"))
                        ' The df_NOSD column is passed to SendDocument as its SDStatus flag.
                        SDStatus = CBool(dr("df_NOSD"))
                        ' The document bytes SendDocument uploads come from the files named by
                        ' pbOpenFileName and pbOpenFileName1, not from the dffile column of this
                        ' row.
                        If SendDocument(i_df_id, s_df_name, i_df_status1, _
                            i_df_status2, i_vf_endjob, i_mtuser_id, _
                            i_df_linecount, i_df_pagecount, i_df_accuracy, _
                            Ret2General, SDStatus, FBRemarks) = True Then
                            chkSendDocument = True
                        Else
                            chkSendDocument = False
                        End If
                    Else
                        chkSendDocument = False
                    End If
                Else
                    chkSendDocument = False
                End If
            Catch exp As Exception
                chkSendDocument = False
            End Try

        Catch exp As Exception
            chkSendDocument = False

        End Try
    End Function

    'Get the Table of all current status
    Public Function GetCurStatusTable(ByVal connection As String, ByVal spName As String) As DataTable

        ' Returns the first result set of a parameterless procedure as a DataTable with Namespace
        ' "TABLE"; unlike the similar helpers, its Finally disposes the connection directly
        ' instead of checking its state.
        Dim cn As New SqlConnection(connection)
        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            da.Fill(ds)

            outTable = ds.Tables(0).Copy
            outTable.Namespace = "TABLE"
            outTable.AcceptChanges()

            GetCurStatusTable = outTable

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' Disposing a SqlConnection also closes it, so no separate close is needed even if
            ' Fill failed while it was open.
            cmd.Dispose()
            da.Dispose()
            cn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the first result set of a user-scoped list procedure, filtered by a date, as a
    ''' DataTable; errors are rethrown with only their message.
    ''' </summary>
    Public Function GetCustTable(ByVal connection As String, ByVal spName As String, _
                      ByVal nUserID As Integer, ByVal LogMode As String, ByVal SortMode As String, ByVal SelDate As Date) As DataTable

        Dim cn As New SqlConnection(connection)
        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@UserID", SqlDbType.Int).Value = nUserID
        cmd.Parameters.Add("@Logmode", SqlDbType.VarChar).Value = LogMode
        cmd.Parameters.Add("@SortMode", SqlDbType.VarChar).Value = SortMode
        ' The date goes in as SmallDateTime, so it is rounded to the minute and must fall within
        ' that type's range.
        cmd.Parameters.Add("@SelDate", SqlDbType.SmallDateTime).Value = SelDate

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            da.Fill(ds)

            outTable = ds.Tables(0).Copy
            outTable.Namespace = "TABLE"
            outTable.AcceptChanges()

            GetCustTable = outTable

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try
    End Function

#Region "New function - 100816 - Updated List"

    Public Function GetUpdateTable(ByVal connection As String, ByVal spName As String, _
                      ByVal nUserID As Integer, ByVal LogMode As String, ByVal SortMode As String, ByVal SelStr As String) As DataTable

        Dim cn As New SqlConnection(connection)
        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@UserID", SqlDbType.Int).Value = nUserID
        cmd.Parameters.Add("@Logmode", SqlDbType.VarChar).Value = LogMode
        cmd.Parameters.Add("@SortMode", SqlDbType.VarChar).Value = SortMode
        ' SelStr is a single VarChar value; any list or filter format inside it is parsed on the
        ' server.
        cmd.Parameters.Add("@SelString", SqlDbType.VarChar).Value = SelStr

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            da.Fill(ds)

            outTable = ds.Tables(0).Copy
            outTable.Namespace = "TABLE"
            outTable.AcceptChanges()

            GetUpdateTable = outTable

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try
    End Function
#End Region

    Public Function GetCustTableStr(ByVal connection As String, ByVal spName As String, _
                      ByVal nUserID As String, ByVal LogMode As String, ByVal SortMode As String, ByVal SelDate As Date) As DataTable

        Dim cn As New SqlConnection(connection)
        Dim da As New SqlDataAdapter()
        Dim outTable As New DataTable()
        Dim ds As New DataSet()
        Dim cmd As New SqlCommand

        cmd.CommandText = spName
        cmd.CommandType = CommandType.StoredProcedure
        ' Sending the id as VarChar lets a caller pass a value that is not one integer, for
        ' example a list, if the procedure supports it.
        cmd.Parameters.Add("@UserID", SqlDbType.VarChar).Value = nUserID
        cmd.Parameters.Add("@Logmode", SqlDbType.VarChar).Value = LogMode
        cmd.Parameters.Add("@SortMode", SqlDbType.VarChar).Value = SortMode
        cmd.Parameters.Add("@SelDate", SqlDbType.SmallDateTime).Value = SelDate

        cmd.Connection = cn
        da.SelectCommand = cmd

        Try
            da.Fill(ds)

            outTable = ds.Tables(0).Copy
            outTable.Namespace = "TABLE"
            outTable.AcceptChanges()

            GetCustTableStr = outTable

        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If cmd IsNot Nothing Then
                cmd.Dispose()
                cmd = Nothing
            End If
            If da IsNot Nothing Then
                da.Dispose()
                da = Nothing
            End If
            If cn IsNot Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn = Nothing
            End If
        End Try
    End Function

End Module
End Namespace
