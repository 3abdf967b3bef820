' Stands in for Microsoft SQL Server for the DranoRix program: reads the parameters of the client's RPC
' requests so they can be handed to PostgreSQL.
Public Class TdsReader
    Public ReadOnly D As Byte()
    Public Pos As Integer

    Public Sub New(data As Byte(), start As Integer)
        D = data
        Pos = start
    End Sub

    Public Function U8() As Integer
        Pos += 1
        Return D(Pos - 1)
    End Function

    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(D, Pos - 2)
    End Function

    Public Function I32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(D, Pos - 4)
    End Function

    Public Function Take(n As Integer) As Byte()
        Dim b(n - 1) As Byte
        Array.Copy(D, Pos, b, 0, n)
        Pos += n
        Return b
    End Function

    Public Function Chars(n As Integer) As String
        Return Encoding.Unicode.GetString(Take(n * 2))
    End Function

    Public Function Param() As RpcParam
        Dim p As New RpcParam
        p.Name = Chars(U8())
        ' Only bit 0 of the status byte is read, so the default-value flag is ignored and whatever
        ' value follows is used; SQL Server would use the procedure's default for such a
        ' parameter.
        p.IsOutput = (U8() And 1) = 1
        p.Value = Value()
        Return p
    End Function

    ' TYPE_INFO followed by the value; NULL comes back as DBNull.Value.
    Public Function Value() As Object
        Dim type = U8()
        Select Case type
            Case &H26, &H68, &H6D, &H6E, &H6F, &H24      ' INTN, BITN, FLTN, MONEYN, DATETIMN, GUID
                U8()
                Dim len = U8()
                If len = 0 Then Return DBNull.Value
                Dim b = Take(len)
                Select Case type
                    Case &H26
                        Select Case len
                            Case 1 : Return b(0)
                            Case 2 : Return BitConverter.ToInt16(b, 0)
                            Case 4 : Return BitConverter.ToInt32(b, 0)
                            Case Else : Return BitConverter.ToInt64(b, 0)
                        End Select
                    Case &H68 : Return b(0) <> 0
                    Case &H6D : Return If(len = 4, BitConverter.ToSingle(b, 0), BitConverter.ToDouble(b, 0))
                    Case &H6E
                        If len = 4 Then Return BitConverter.ToInt32(b, 0) / 10000D
                        Return ((CLng(BitConverter.ToInt32(b, 0)) << 32) Or BitConverter.ToUInt32(b, 4)) / 10000D
                    Case &H6F
                        If len = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2))
                        Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(b, 4) * 10 / 3.0))
                    Case Else : Return New Guid(b)
                End Select
            Case &H6A, &H6C                                 ' DECIMALN, NUMERICN
                U8() : U8()
                Dim scale = U8()
                Dim len = U8()
                If len = 0 Then Return DBNull.Value
                Dim positive = U8() = 1
                Dim m(15) As Byte
                Array.Copy(Take(len - 1), m, len - 1)
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), Not positive, CByte(scale))
            Case &H28                                       ' DATEN
                If U8() = 0 Then Return DBNull.Value
                Return DateOnly.FromDayNumber(Days())
            Case &H2A                                       ' DATETIME2N
                Dim scale = U8()
                Dim len = U8()
                If len = 0 Then Return DBNull.Value
                Dim units As Long = 0
                For i = 0 To len - 4
                    units = units Or (CLng(D(Pos + i)) << (8 * i))
                Next
                Pos += len - 3
                Return DateTime.MinValue.AddDays(Days()).AddTicks(units * CLng(10 ^ (7 - scale)))
            Case &HE7, &HA7, &HEF, &HAF, &HA5, &HAD        ' NVARCHAR, VARCHAR, NCHAR, CHAR, VARBINARY, BINARY
                Dim max = U16()
                If type <> &HA5 AndAlso type <> &HAD Then Pos += 5      ' collation
                Dim b As Byte()
                If max = &HFFFF Then
                    b = Plp()
                Else
                    Dim len = U16()
                    b = If(len = &HFFFF, Nothing, Take(len))
                End If
                Return Decode(type, b)
            Case &H63, &H23, &H22                           ' NTEXT, TEXT, IMAGE
                I32()
                If type <> &H22 Then Pos += 5
                Dim len = I32()
                Return Decode(type, If(len = -1, Nothing, Take(len)))
            Case Else
                ' TIME, DATETIMEOFFSET, XML, sql_variant and table-valued parameters all throw
                ' here, while SQL Server accepts them.
                Throw New NotSupportedException("TDS parameter type 0x" & type.ToString("X2") & " is not supported.")
        End Select
    End Function

    Private Shared Function Decode(type As Integer, b As Byte()) As Object
        If b Is Nothing Then Return DBNull.Value
        Select Case type
            Case &HE7, &HEF, &H63 : Return Encoding.Unicode.GetString(b)
            ' VARCHAR, CHAR and TEXT are always decoded as code page 1252, because the collation
            ' skipped above is never read; SQL Server decodes them by the code page of that
            ' collation.
            Case &HA7, &HAF, &H23 : Return Encoding.GetEncoding(1252).GetString(b)
            Case Else : Return b
        End Select
    End Function

    Private Function Days() As Integer
        Dim b = Take(3)
        Return b(0) Or (CInt(b(1)) << 8) Or (CInt(b(2)) << 16)
    End Function

    ' Partially length-prefixed value: total length, then chunks up to a zero-length one.
    Private Function Plp() As Byte()
        Dim total = BitConverter.ToUInt64(D, Pos)
        Pos += 8
        If total = ULong.MaxValue Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim n = I32()
            If n = 0 Then Exit Do
            ms.Write(D, Pos, n)
            Pos += n
        Loop
        Return ms.ToArray()
    End Function
End Class

' One parameter of an RPC request.
Public Class RpcParam
    Public Name As String
    Public IsOutput As Boolean
    Public Value As Object

    ' PostgreSQL gets the value as text of unknown type, so the column or function argument it meets
    ' decides its type (as SQL Server converts implicitly); binary values go as bytea.
    Public Function ToNpgsql(paramName As String) As NpgsqlParameter
        Dim p As New NpgsqlParameter With {.ParameterName = paramName, .NpgsqlDbType = NpgsqlDbType.Unknown}
        Select Case True
            Case TypeOf Value Is Byte() : p.NpgsqlDbType = NpgsqlDbType.Bytea : p.Value = Value
            Case Value Is DBNull.Value : p.Value = DBNull.Value
            Case TypeOf Value Is Boolean : p.Value = If(CBool(Value), "1", "0")
            Case TypeOf Value Is DateOnly : p.Value = CType(Value, DateOnly).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            Case TypeOf Value Is DateTime : p.Value = CDate(Value).ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF", CultureInfo.InvariantCulture)
            Case Else : p.Value = TdsColumn.AsText(Value)
        End Select
        Return p
    End Function
End Class
