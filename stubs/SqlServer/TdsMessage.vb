' Stands in for Microsoft SQL Server for the DranoRix program: builds the TDS tokens of a reply to the
' client from what PostgreSQL answered.
Public Class TdsMessage
    ' SQL collation sent with the login and with every character column: LCID 0x0409, case-insensitive, sort 52.
    Public Shared ReadOnly Collation As Byte() = {9, 4, &HD0, 0, &H34}
    Private ReadOnly ms As New MemoryStream
    Private ReadOnly w As New BinaryWriter(ms)

    Public Function ToArray() As Byte()
        Return ms.ToArray()
    End Function

    Public Sub Bytes(ParamArray b As Byte())
        w.Write(b)
    End Sub

    Private Sub BVarChar(s As String)
        w.Write(CByte(s.Length))
        w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ' A token whose body starts with its length (2 bytes): fill writes the body, the length is put in after.
    Private Sub Token(type As Byte, fill As Action)
        w.Write(type)
        Dim at = ms.Position
        w.Write(CUShort(0))
        fill()
        ms.Position = at
        w.Write(CUShort(ms.Length - at - 2))
        ms.Position = ms.Length
    End Sub

    Public Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        Token(&HE3, Sub()
                        w.Write(type)
                        BVarChar(newValue)
                        BVarChar(oldValue)
                    End Sub)
    End Sub

    Public Sub EnvChange(type As Byte, newValue As Byte(), oldValue As Byte())
        Token(&HE3, Sub()
                        w.Write(type)
                        w.Write(CByte(newValue.Length))
                        w.Write(newValue)
                        w.Write(CByte(oldValue.Length))
                        w.Write(oldValue)
                    End Sub)
    End Sub

    Public Sub LoginAck()
        Token(&HAD, Sub()
                        w.Write(CByte(1))                ' T-SQL interface
                        ' TDS 7.4 and version 15.0.2000 are fixed here, where SQL Server answers
                        ' with the TDS version agreed with the client and its own build.
                        Bytes(&H74, 0, 0, 4)             ' TDS 7.4
                        BVarChar("Microsoft SQL Server")
                        Bytes(15, 0, 7, &HD0)            ' version 15.0.2000
                    End Sub)
    End Sub

    Public Sub ErrorToken(number As Integer, state As Byte, severity As Byte, message As String)
        Token(&HAA, Sub()
                        w.Write(number)
                        w.Write(state)
                        w.Write(severity)
                        w.Write(CUShort(message.Length))
                        w.Write(Encoding.Unicode.GetBytes(message))
                        ' Server and procedure names stay empty and the line is always 1, where
                        ' SQL Server names itself, the procedure and the failing line.
                        BVarChar("")   ' server
                        BVarChar("")   ' procedure
                        w.Write(1)     ' line
                    End Sub)
    End Sub

    ' DONE (&HFD), DONEPROC (&HFE) or DONEINPROC (&HFF). Status: 1 more, 2 error, &H10 count, &H20 attention.
    Public Sub Done(token As Byte, status As Integer, curCmd As Integer, count As Long)
        w.Write(token)
        w.Write(CUShort(status))
        w.Write(CUShort(curCmd))
        w.Write(count)
    End Sub

    Public Sub ReturnStatus(value As Integer)
        w.Write(CByte(&H79))
        w.Write(value)
    End Sub

    Public Sub ColMetadata(cols As TdsColumn())
        w.Write(CByte(&H81))
        w.Write(CUShort(cols.Length))
        For Each c In cols
            w.Write(0)              ' user type
            ' Each column is flagged only as nullable, where SQL Server sends its real nullability
            ' and flags such as identity or updatable.
            w.Write(CUShort(1))     ' nullable
            c.WriteTypeInfo(w)
            BVarChar(c.Name)
        Next
    End Sub

    Public Sub Row(cols As TdsColumn(), values As Object())
        w.Write(CByte(&HD1))
        For i = 0 To cols.Length - 1
            cols(i).WriteValue(w, values(i))
        Next
    End Sub

    Public Sub ReturnValue(ordinal As Integer, name As String, col As TdsColumn, value As Object)
        w.Write(CByte(&HAC))
        w.Write(CUShort(ordinal))
        BVarChar(name)
        w.Write(CByte(1))           ' output parameter
        w.Write(0)                  ' user type
        w.Write(CUShort(1))         ' nullable
        col.WriteTypeInfo(w)
        col.WriteValue(w, value)
    End Sub
End Class

' A result column (or output value) with the TDS type chosen for PostgreSQL's type.
Public Class TdsColumn
    Public Name As String = ""
    Public Type As Byte
    Public Size As Integer      ' bytes of INTN/FLTN/DATETIMN, or the maximum length of NVARCHAR/VARBINARY (&HFFFF = max)
    Public Scale As Integer

    Public Shared Function ForValues(clr As Type, pgType As String, values As IEnumerable(Of Object)) As TdsColumn
        Dim c As New TdsColumn
        values = values.Where(Function(v) v IsNot DBNull.Value).ToList()
        ' The type follows the .NET type Npgsql returned and, for text, binary and decimal, this
        ' result's values, with decimal precision always 38. So one query may declare
        ' nvarchar(4000) or nvarchar(max), or a different decimal scale, from call to call, where
        ' SQL Server declares each column from its definition.
        Select Case True
            Case clr Is GetType(Short) : c.Type = &H26 : c.Size = 2
            Case clr Is GetType(Integer) : c.Type = &H26 : c.Size = 4
            Case clr Is GetType(Long) : c.Type = &H26 : c.Size = 8
            Case clr Is GetType(Boolean) : c.Type = &H68 : c.Size = 1
            Case clr Is GetType(Single) : c.Type = &H6D : c.Size = 4
            Case clr Is GetType(Double) : c.Type = &H6D : c.Size = 8
            Case clr Is GetType(Decimal)
                c.Type = &H6A
                c.Scale = values.Select(Function(v) CInt(CDec(v).Scale)).DefaultIfEmpty(0).Max()
            Case clr Is GetType(DateOnly), pgType = "date" : c.Type = &H28
            Case clr Is GetType(DateTime) : c.Type = &H6F : c.Size = 8
            Case clr Is GetType(Byte())
                c.Type = &HA5
                c.Size = If(values.Any(Function(v) CType(v, Byte()).Length > 8000), &HFFFF, 8000)
            Case Else
                c.Type = &HE7
                c.Size = If(values.Any(Function(v) AsText(v).Length > 4000), &HFFFF, 8000)
        End Select
        Return c
    End Function

    Public Sub WriteTypeInfo(w As BinaryWriter)
        w.Write(Type)
        Select Case Type
            Case &H26, &H68, &H6D, &H6F : w.Write(CByte(Size))
            Case &H6A : Bytes(w, 17, 38, Scale)
            Case &HA5 : w.Write(CUShort(Size))
            Case &HE7
                w.Write(CUShort(Size))
                w.Write(TdsMessage.Collation)
        End Select
    End Sub

    Public Sub WriteValue(w As BinaryWriter, v As Object)
        If v Is Nothing OrElse v Is DBNull.Value Then
            If Size = &HFFFF Then
                w.Write(ULong.MaxValue)
            ElseIf Type = &HA5 OrElse Type = &HE7 Then
                w.Write(UShort.MaxValue)
            Else
                w.Write(CByte(0))
            End If
            Return
        End If
        Select Case Type
            Case &H26
                w.Write(CByte(Size))
                If Size = 2 Then w.Write(CShort(v)) Else If Size = 4 Then w.Write(CInt(v)) Else w.Write(CLng(v))
            Case &H68 : Bytes(w, 1, If(CBool(v), 1, 0))
            Case &H6D
                w.Write(CByte(Size))
                If Size = 4 Then w.Write(CSng(v)) Else w.Write(CDbl(v))
            Case &H6A
                Dim d = CDec(v)
                Dim digits = Math.Abs(d).ToString("F" & Scale, CultureInfo.InvariantCulture).Replace(".", "")
                Dim mantissa(15) As Byte
                Dim b = BigInteger.Parse(digits).ToByteArray()
                Array.Copy(b, mantissa, Math.Min(b.Length, 16))
                Bytes(w, 17, If(d < 0, 0, 1))
                w.Write(mantissa)
            Case &H28
                Dim day = DateOnly.FromDateTime(AsDate(v)).DayNumber
                Bytes(w, 3, day And &HFF, (day >> 8) And &HFF, day >> 16)
            Case &H6F
                Dim d = AsDate(v)
                Dim days = (d.Date - New DateTime(1900, 1, 1)).Days
                Dim ticks = CLng(Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond))   ' 1/300 s
                If ticks >= 300L * 86400 Then days += 1 : ticks = 0
                w.Write(CByte(8))
                w.Write(days)
                w.Write(CUInt(ticks))
            Case &HA5 : WriteVar(w, CType(v, Byte()))
            Case Else : WriteVar(w, Encoding.Unicode.GetBytes(AsText(v)))
        End Select
    End Sub

    ' Length-prefixed bytes, or PLP chunks for a max column.
    Private Sub WriteVar(w As BinaryWriter, b As Byte())
        If Size = &HFFFF Then
            w.Write(CULng(b.Length))
            If b.Length > 0 Then
                w.Write(b.Length)
                w.Write(b)
            End If
            w.Write(0)
        Else
            w.Write(CUShort(b.Length))
            w.Write(b)
        End If
    End Sub

    Private Shared Sub Bytes(w As BinaryWriter, ParamArray b As Byte())
        w.Write(b)
    End Sub

    Private Shared Function AsDate(v As Object) As DateTime
        If TypeOf v Is DateOnly Then Return CType(v, DateOnly).ToDateTime(TimeOnly.MinValue)
        Dim d = CDate(v)
        Return If(d.Kind = DateTimeKind.Utc, d.ToLocalTime(), d)
    End Function

    Public Shared Function AsText(v As Object) As String
        Return Convert.ToString(v, CultureInfo.InvariantCulture)
    End Function
End Class
