' Stands in for Microsoft SQL Server for the DranoRix program: one client connection. Logs the client in
' against the users in PostgreSQL and hands its SQL batches, RPC calls and transaction requests to
' PostgreSQL over a connection of its own.
Public Class TdsSession
    Private Shared lastTransactionId As Long
    Private ReadOnly client As TcpClient
    Private ReadOnly net As NetworkStream
    Private pg As NpgsqlConnection
    Private tx As NpgsqlTransaction
    Private transactionId As Long
    Private packetSize As Integer = 4096

    Public Sub New(c As TcpClient)
        client = c
        net = c.GetStream()
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim data = ReadMessage(type)
                If data Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Send(PreloginReply())
                    Case &H10 : If Not Login(data) Then Exit Do
                    Case &H1 : Send(Batch(data))
                    Case &H3 : Send(Rpc(data))
                    Case &HE : Send(TransactionRequest(data))
                    Case &H6                                    ' attention: the request is already answered
                        Dim m As New TdsMessage
                        m.Done(&HFD, &H20, 0, 0)
                        Send(m)
                    Case Else : Throw New InvalidDataException("TDS message type " & type & " is not supported.")
                End Select
            Loop
        Catch ex As Exception
            Console.WriteLine("Connection dropped: " & ex.Message)
        Finally
            If pg IsNot Nothing Then pg.Dispose()
            client.Close()
        End Try
    End Sub

    ' The payload of one message (all its packets); Nothing when the client has gone.
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim body As New MemoryStream
        Dim header(7) As Byte
        Do
            If net.ReadAtLeast(header, 8, False) < 8 Then Return Nothing
            type = header(0)
            Dim payload(CInt(header(2)) * 256 + header(3) - 9) As Byte
            If net.ReadAtLeast(payload, payload.Length, False) < payload.Length Then Return Nothing
            body.Write(payload, 0, payload.Length)
        Loop Until (header(1) And 1) = 1
        Return body.ToArray()
    End Function

    ' Sends a reply as packets of type 4 no larger than the packet size agreed at login.
    Private Sub Send(m As TdsMessage)
        Dim data = m.ToArray()
        Dim pos = 0, id = 1
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos)
            Dim last = pos + n = data.Length
            Dim packet(n + 7) As Byte
            packet(0) = 4
            packet(1) = If(last, 1, 0)
            packet(2) = (n + 8) >> 8
            packet(3) = (n + 8) And &HFF
            packet(6) = id Mod 256
            Buffer.BlockCopy(data, pos, packet, 8, n)
            net.Write(packet, 0, packet.Length)
            pos += n
            id += 1
            If last Then Exit Do
        Loop
    End Sub

    Private Function PreloginReply() As TdsMessage
        Dim m As New TdsMessage
        ' Options (token, offset, length): VERSION, ENCRYPTION, INSTOPT, THREADID (empty), MARS; then their data.
        m.Bytes(0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF)
        m.Bytes(15, 0, 7, &HD0, 0, 0)   ' version 15.0.2000
        m.Bytes(2)                       ' encryption not supported: no TLS
        m.Bytes(0, 0)                    ' instance ok, MARS off
        Return m
    End Function

    ' LOGIN7: the name and password must match an active row of mtuser.
    Private Function Login(d As Byte()) As Boolean
        packetSize = BitConverter.ToInt32(d, 8)
        Dim user = LoginText(d, 40)
        Dim database = LoginText(d, 68)
        Dim at = BitConverter.ToUInt16(d, 44)
        Dim pwd(BitConverter.ToUInt16(d, 46) * 2 - 1) As Byte
        For i = 0 To pwd.Length - 1
            Dim b = d(at + i) Xor &HA5
            pwd(i) = ((b << 4) Or (b >> 4)) And &HFF
        Next
        pg = New NpgsqlConnection(PgConnectionString)
        pg.Open()
        Dim known As Boolean
        Using cmd As New NpgsqlCommand("SELECT count(*) FROM mtuser WHERE lower(mtusername) = lower($1) AND mtpassword = $2 AND active", pg)
            cmd.Parameters.AddWithValue(user)
            cmd.Parameters.AddWithValue(Encoding.Unicode.GetString(pwd))
            known = CLng(cmd.ExecuteScalar()) > 0
        End Using
        Dim m As New TdsMessage
        If Not known Then
            Console.WriteLine("Login failed for user '" & user & "'.")
            m.ErrorToken(18456, 1, 14, "Login failed for user '" & user & "'.")
            m.Done(&HFD, 2, 0, 0)
            Send(m)
            Return False
        End If
        If database = "" Then database = "master"
        m.EnvChange(1, database, "master")
        m.EnvChange(7, TdsMessage.Collation, New Byte() {})
        m.LoginAck()
        m.EnvChange(4, packetSize.ToString(), packetSize.ToString())
        m.Done(&HFD, 0, 0, 0)
        Send(m)
        Return True
    End Function

    Private Shared Function LoginText(d As Byte(), field As Integer) As String
        Return Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, field), BitConverter.ToUInt16(d, field + 2) * 2)
    End Function

    ' SQL batch: ALL_HEADERS, then the SQL text.
    Private Function Batch(d As Byte()) As TdsMessage
        Dim start = BitConverter.ToInt32(d, 0)
        Dim sql = Encoding.Unicode.GetString(d, start, d.Length - start)
        Dim m As New TdsMessage
        If Not Guarded(m, Sub() RunSql(m, sql, Nothing, &HFD)) Then m.Done(&HFD, 2, 0, 0)
        Return m
    End Function

    ' RPC: sp_executesql (procedure id 10) or a stored procedure by name.
    Private Function Rpc(d As Byte()) As TdsMessage
        Dim m As New TdsMessage
        Dim r As New TdsReader(d, BitConverter.ToInt32(d, 0))
        While r.Pos < d.Length
            Dim name As String = Nothing, procId = 0
            Dim len = r.U16()
            If len = &HFFFF Then procId = r.U16() Else name = r.Chars(len)
            r.U16()                                         ' option flags
            Dim params As New List(Of RpcParam)
            While r.Pos < d.Length AndAlso d(r.Pos) <> &H80 AndAlso d(r.Pos) <> &HFF
                params.Add(r.Param())
            End While
            r.Pos += 1                                      ' batch separator, if any
            Dim ok = Guarded(m, Sub()
                                    If procId = 10 OrElse String.Equals(name, "sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                                        RunSql(m, CStr(params(0).Value), params.Skip(2).ToList(), &HFF)
                                        m.ReturnStatus(0)
                                        m.Done(&HFE, 0, &HE0, 0)
                                    ElseIf name IsNot Nothing Then
                                        RunProcedure(m, name, params)
                                    Else
                                        Throw New NotSupportedException("RPC procedure id " & procId & " is not supported.")
                                    End If
                                End Sub)
            If Not ok Then m.Done(&HFE, 2, &HE0, 0)
        End While
        Return m
    End Function

    ' Runs one request. In a client transaction a savepoint keeps PostgreSQL's transaction usable after
    ' an error, as SQL Server's is. An error becomes an ERROR token; False then.
    Private Function Guarded(m As TdsMessage, work As Action) As Boolean
        If tx IsNot Nothing Then tx.Save("tds")
        Try
            work()
            If tx IsNot Nothing Then tx.Release("tds")
            Return True
        Catch ex As Exception When pg.State = ConnectionState.Open
            If tx IsNot Nothing Then tx.Rollback("tds")
            Dim message = If(TypeOf ex Is PostgresException, CType(ex, PostgresException).MessageText, ex.Message)
            Console.WriteLine("Error: " & message)
            m.ErrorToken(50000, 1, 16, message)
            Return False
        End Try
    End Function

    ' SQL text after the T-SQL rewrites; each result set, then the affected row count. doneToken is
    ' DONE for a batch, DONEINPROC inside sp_executesql (whose DONEPROC ends the reply).
    Private Sub RunSql(m As TdsMessage, sql As String, params As List(Of RpcParam), doneToken As Byte)
        Dim rewrite As New SqlRewrite(sql)
        Using cmd As New NpgsqlCommand(rewrite.Text, pg, tx)
            If params IsNot Nothing Then
                For Each p In params
                    cmd.Parameters.Add(p.ToNpgsql(p.Name.TrimStart("@"c)))
                Next
            End If
            Using rd = cmd.ExecuteReader()
                Dim last = If(doneToken = &HFD, 0, 1)       ' DONE_MORE stays set inside a procedure
                Dim pending As Long = -1                    ' rows of the result set whose DONE is not yet written
                Do
                    If rd.FieldCount > 0 Then
                        If pending >= 0 Then m.Done(doneToken, &H11, &HC1, pending)
                        pending = SendRows(m, rd, AddressOf rewrite.Spell)
                    End If
                Loop While rd.NextResult()
                Dim affected = rd.RecordsAffected
                If pending >= 0 Then m.Done(doneToken, If(affected >= 0, 1, last) Or &H10, &HC1, pending)
                If affected >= 0 Then m.Done(doneToken, last Or &H10, &HC3, affected)
                If pending < 0 AndAlso affected < 0 Then m.Done(doneToken, last, 0, 0)
            End Using
        End Using
    End Sub

    ' COLMETADATA and the ROWs of the reader's current result set; returns the row count.
    Private Function SendRows(m As TdsMessage, rd As NpgsqlDataReader, spell As Func(Of String, String)) As Long
        Dim rows As New List(Of Object())
        While rd.Read()
            Dim values(rd.FieldCount - 1) As Object
            rd.GetValues(values)
            rows.Add(values)
        End While
        Dim cols(rd.FieldCount - 1) As TdsColumn
        For i = 0 To cols.Length - 1
            Dim col = i
            cols(i) = TdsColumn.ForValues(rd.GetFieldType(i), rd.GetDataTypeName(i), rows.Select(Function(r) r(col)))
            cols(i).Name = spell(rd.GetName(i))
        Next
        m.ColMetadata(cols)
        For Each r In rows
            m.Row(cols, r)
        Next
        Return rows.Count
    End Function

    ' A stored procedure is the PostgreSQL function of the same name, called with named arguments (the
    ' parameters that are not OUTPUT). OUTPUT parameters come back from the result column of the same
    ' name; otherwise the function's rows are the result set. DONEPROC counts the rows.
    Private Sub RunProcedure(m As TdsMessage, name As String, params As List(Of RpcParam))
        name = name.Replace("[", "").Replace("]", "")
        If name.StartsWith("dbo.", StringComparison.OrdinalIgnoreCase) Then name = name.Substring(4)
        Dim outputs = params.Where(Function(p) p.IsOutput).ToList()
        Dim count As Long = 0
        Using cmd As New NpgsqlCommand("", pg, tx)
            Dim args As New List(Of String)
            For Each p In params.Where(Function(x) Not x.IsOutput)
                cmd.Parameters.Add(p.ToNpgsql(""))
                args.Add("""" & p.Name.TrimStart("@"c).ToLowerInvariant() & """ => $" & cmd.Parameters.Count)
            Next
            cmd.CommandText = "SELECT * FROM " & name & "(" & String.Join(", ", args) & ")"
            Using rd = cmd.ExecuteReader()
                If rd.FieldCount = 1 AndAlso rd.GetDataTypeName(0) = "void" Then
                    m.ReturnStatus(0)
                ElseIf outputs.Count = 0 Then
                    count = SendRows(m, rd, Function(n) n)
                    m.Done(&HFF, &H11, &HC1, count)
                    m.ReturnStatus(0)
                Else
                    Dim row(rd.FieldCount - 1) As Object
                    While rd.Read()
                        If count = 0 Then rd.GetValues(row)
                        count += 1
                    End While
                    m.ReturnStatus(0)
                    For Each p In outputs
                        For i = 0 To rd.FieldCount - 1
                            If String.Equals(rd.GetName(i), p.Name.TrimStart("@"c), StringComparison.OrdinalIgnoreCase) Then
                                Dim value = If(count = 0, DBNull.Value, row(i))
                                m.ReturnValue(params.IndexOf(p), p.Name, TdsColumn.ForValues(rd.GetFieldType(i), rd.GetDataTypeName(i), {value}), value)
                            End If
                        Next
                    Next
                End If
            End Using
        End Using
        m.Done(&HFE, &H10, &HE0, count)
    End Sub

    ' TransactionManager request: 5 begin, 7 commit, 8 rollback; ENVCHANGE 8/9/10 carries the descriptor.
    Private Function TransactionRequest(d As Byte()) As TdsMessage
        Dim m As New TdsMessage
        Dim kind = BitConverter.ToUInt16(d, BitConverter.ToInt32(d, 0))
        Try
            Select Case kind
                Case 5
                    tx = pg.BeginTransaction()
                    transactionId = Interlocked.Increment(lastTransactionId)
                    m.EnvChange(8, BitConverter.GetBytes(transactionId), New Byte() {})
                Case 7, 8
                    If tx Is Nothing Then Throw New InvalidOperationException("There is no transaction to end.")
                    Try
                        If kind = 7 Then tx.Commit() Else tx.Rollback()
                    Finally
                        tx.Dispose()
                        tx = Nothing
                    End Try
                    m.EnvChange(If(kind = 7, 9, 10), New Byte() {}, BitConverter.GetBytes(transactionId))
                Case Else
                    Throw New NotSupportedException("Transaction request " & kind & " is not supported.")
            End Select
            m.Done(&HFD, 0, 0, 0)
        Catch ex As Exception When pg.State = ConnectionState.Open
            m.ErrorToken(50000, 1, 16, ex.Message)
            m.Done(&HFD, 2, 0, 0)
        End Try
        Return m
    End Function
End Class
