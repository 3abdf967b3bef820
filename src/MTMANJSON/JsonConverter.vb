' Defines Newtonsoft.Json converters that enforce inclusive bounds whenever a value is read from
' or written to JSON. String converters bound the character count, and numeric converters bound
' the value of a Double. Each converter first lets the serializer produce a plain String or
' Double, then compares it against fixed limits. A value inside the limits passes through
' unchanged; any other value causes a System.Exception. Reading and writing use the same limits,
' so a value a converter accepts on input it also accepts on output, and the numeric converters
' let a JSON null or Nothing pass through as null.
Imports Newtonsoft.Json

Namespace MTMANJSON
    ''' <summary>
    ''' Accepts strings of 1 through 35 characters inclusive. The empty string is rejected on both
    ''' read and write, so a property bound to this converter can never round-trip as "".
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_035
        Inherits JsonConverter
        ''' <summary>
        ''' A shared instance for this converter. The class has no instance fields, so one object
        ''' can be handed to a serializer wherever this rule is needed.
        ''' </summary>
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_035 = New StringLengthMinMaxValue_1_035()

        Public Overrides Function CanConvert(t As Type) As Boolean
            ' Limits this converter to String, so it never claims Double or any other type a
            ' serializer asks about.
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            ' Lets the serializer turn the current token into a String first, and the length check
            ' then runs on that result.
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' Length counts UTF-16 code units. Thirty-five ASCII letters pass, but 18 characters
            ' outside the Basic Multilingual Plane take 36 units and fail.
            If strValue.Length >= 1 AndAlso strValue.Length <= 35 Then
                Return strValue
            End If

            ' Input of length 0, or of length 36 and above, ends here.
            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            ' CStr hands a boxed String back as a String. The same 1–35 bound as ReadJson then
            ' applies, so output follows the same rule as input.
            Dim value = CStr(untypedValue)
            If value.Length >= 1 AndAlso value.Length <= 35 Then
                serializer.Serialize(writer, value)
                Return
            End If

            ' The throw comes before serializer.Serialize, so no value token is written for an
            ' out-of-range string.
            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts Double or nullable Double values from 1 through 9999 inclusive. Only the magnitude
    ''' is tested, so 12.5 passes just as 12 does.
    ''' </summary>
    Friend Class IntegerValueMinMaxValue_1_Four9
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As IntegerValueMinMaxValue_1_Four9 = New IntegerValueMinMaxValue_1_Four9()

        Public Overrides Function CanConvert(t As Type) As Boolean
            ' Including Double? lets nullable properties carry null through the early returns in
            ' ReadJson and WriteJson.
            Return t = GetType(Double) OrElse t = GetType(Double?)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            ' A null token returns Nothing before Deserialize(Of Double) runs, because a
            ' non-nullable Double cannot take a null token.
            If reader.TokenType = JsonToken.Null Then Return Nothing
            Dim doubleValue = serializer.Deserialize(Of Double)(reader)
            ' Both ends are inclusive: 1 and 9999 pass, while 0.999 and 9999.5 fail. NaN also
            ' fails, because every comparison with NaN is false.
            If doubleValue >= 1 AndAlso doubleValue <= 9999 Then
                Return doubleValue
            End If

            Throw New Exception("Cannot unmarshal type double")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            ' Nothing is written as JSON null and skips the range test, which matches the null
            ' handling in ReadJson.
            If untypedValue Is Nothing Then
                serializer.Serialize(writer, Nothing)
                Return
            End If
            ' CDbl converts other boxed numbers, such as Integer or Decimal, to Double before the
            ' range test. For example, a boxed Integer 10000 becomes 10000.0 and is then rejected.
            Dim value = CDbl(untypedValue)
            If value >= 1 AndAlso value <= 9999 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type double")
        End Sub
    End Class

    ''' <summary>
    ''' Has the same shape as the 1–35 converter, but with a lower bound of 0. The empty string is
    ''' therefore accepted, and only lengths above 35 are rejected.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_0_035
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_035 = New StringLengthMinMaxValue_0_035()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' A string length is never negative, so the first test always holds and the upper
            ' bound alone decides: 35 passes and 36 throws.
            If strValue.Length >= 0 AndAlso strValue.Length <= 35 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            ' The same 0–35 limit applies here as on input, so "" is written as an empty JSON
            ' string.
            Dim value = CStr(untypedValue)
            If value.Length >= 0 AndAlso value.Length <= 35 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 1 to 5 characters. "ABCDE" passes; "" and "ABCDEF" throw, both when read
    ''' and when written.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_005
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_005 = New StringLengthMinMaxValue_1_005()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' Both lengths must hold: a length of 5 returns the string unchanged, and a length of
            ' 6 falls through to the throw.
            If strValue.Length >= 1 AndAlso strValue.Length <= 5 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 1 AndAlso value.Length <= 5 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 1 to 6 characters. "123456" passes, while "" and "1234567" throw.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_006
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_006 = New StringLengthMinMaxValue_1_006()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            If strValue.Length >= 1 AndAlso strValue.Length <= 6 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            ' This mirrors the ReadJson limit, so a value that was read successfully can always be
            ' written back.
            If value.Length >= 1 AndAlso value.Length <= 6 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 1 to 256 characters, with the empty string rejected.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_256
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_256 = New StringLengthMinMaxValue_1_256()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' A length of 256 passes and 257 fails. The limit counts UTF-16 units, not bytes in
            ' any particular encoding.
            If strValue.Length >= 1 AndAlso strValue.Length <= 256 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 1 AndAlso value.Length <= 256 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts Double or nullable Double values from 1 through 99999 inclusive. Its messages state
    ''' the accepted range.
    ''' </summary>
    Friend Class IntegerValueMinMaxValue_1_Five9
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As IntegerValueMinMaxValue_1_Five9 = New IntegerValueMinMaxValue_1_Five9()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(Double) OrElse t = GetType(Double?)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            ' This null shortcut keeps nullable properties readable; all other tokens go through
            ' the range test below.
            If reader.TokenType = JsonToken.Null Then Return Nothing
            Dim doubleValue = serializer.Deserialize(Of Double)(reader)
            ' 99999 passes and 100000 fails. 0 also fails, because the lower bound is 1, not 0.
            If doubleValue >= 1 AndAlso doubleValue <= 99999 Then
                Return doubleValue
            End If

            Throw New Exception("Cannot unmarshal type double 1 and 99999")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            If untypedValue Is Nothing Then
                serializer.Serialize(writer, Nothing)
                Return
            End If
            ' After the Nothing case is handled, the boxed value is converted and checked against
            ' the same 1–99999 range used on input.
            Dim value = CDbl(untypedValue)
            If value >= 1 AndAlso value <= 99999 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type double 1 and 99999")
        End Sub
    End Class


    ''' <summary>
    ''' Accepts strings of 1 to 8 characters. "12345678" passes, while "" and "123456789" throw.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_008
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_008 = New StringLengthMinMaxValue_1_008()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            If strValue.Length >= 1 AndAlso strValue.Length <= 8 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 1 AndAlso value.Length <= 8 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class


    ''' <summary>
    ''' Accepts Double or nullable Double values from 0 through 99999999 inclusive. Unlike the
    ''' 1–99999999 converter further down, zero is allowed.
    ''' </summary>
    Friend Class IntegerValueMinMaxValue_0_Eight9
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As IntegerValueMinMaxValue_0_Eight9 = New IntegerValueMinMaxValue_0_Eight9()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(Double) OrElse t = GetType(Double?)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            If reader.TokenType = JsonToken.Null Then Return Nothing
            Dim doubleValue = serializer.Deserialize(Of Double)(reader)
            ' 99999999 passes and 100000000 fails. Negative values such as -1 fail the lower
            ' bound, and fractions like 0.5 pass.
            If doubleValue >= 0 AndAlso doubleValue <= 99999999 Then
                Return doubleValue
            End If

            Throw New Exception("Cannot unmarshal type double Value 0 and 99999999")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            If untypedValue Is Nothing Then
                serializer.Serialize(writer, Nothing)
                Return
            End If
            Dim value = CDbl(untypedValue)
            ' The same 0–99999999 range as on input, so 0 is written out as a number, not
            ' rejected.
            If value >= 0 AndAlso value <= 99999999 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type double Value 0 and 99999999")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 0 to 3 characters, so the empty string is allowed.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_0_003
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_003 = New StringLengthMinMaxValue_0_003()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' "", "A" and "ABC" pass. "ABCD" reaches the throw, whose message names the 0–3 range.
            If strValue.Length >= 0 AndAlso strValue.Length <= 3 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string length 0 and 3")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            ' Writing uses the same 0–3 limit, so a four-character value is refused before
            ' anything is emitted.
            If value.Length >= 0 AndAlso value.Length <= 3 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string length 0 and 3")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 5 to 10 characters. Because the lower bound is above zero, short
    ''' non-empty values such as "1234" are rejected as well as "".
    ''' </summary>
    Friend Class StringLengthMinMaxValue_5_010
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_5_010 = New StringLengthMinMaxValue_5_010()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' Lengths 5 and 10 pass; lengths 4 and 11 fail.
            If strValue.Length >= 5 AndAlso strValue.Length <= 10 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            ' Output follows the same 5–10 window, so a value shortened below 5 elsewhere in the
            ' program cannot be written.
            If value.Length >= 5 AndAlso value.Length <= 10 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 0 to 256 characters. This is the empty-string-tolerant counterpart of the
    ''' 1–256 converter.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_0_256
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_256 = New StringLengthMinMaxValue_0_256()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' The first test always holds, so only lengths of 257 and above reach the throw.
            If strValue.Length >= 0 AndAlso strValue.Length <= 256 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 0 AndAlso value.Length <= 256 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 1 or 2 characters only.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_002
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_002 = New StringLengthMinMaxValue_1_002()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' "A" and "AB" pass. "" and "ABC" fail.
            If strValue.Length >= 1 AndAlso strValue.Length <= 2 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 1 AndAlso value.Length <= 2 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 5 or 6 characters; no other length passes.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_5_006
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_5_006 = New StringLengthMinMaxValue_5_006()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' "12345" and "123456" pass. Both "1234" and "1234567" throw.
            If strValue.Length >= 5 AndAlso strValue.Length <= 6 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 5 AndAlso value.Length <= 6 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 0 to 4 characters, including the empty string.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_0_004
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_004 = New StringLengthMinMaxValue_0_004()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' "ABCD" passes and "ABCDE" throws.
            If strValue.Length >= 0 AndAlso strValue.Length <= 4 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 0 AndAlso value.Length <= 4 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts Double or nullable Double values from 0 through 9999999 inclusive, and lets null
    ''' pass through.
    ''' </summary>
    Friend Class IntegerValueMinMaxValue_0_Seven9
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As IntegerValueMinMaxValue_0_Seven9 = New IntegerValueMinMaxValue_0_Seven9()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(Double) OrElse t = GetType(Double?)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            If reader.TokenType = JsonToken.Null Then Return Nothing
            Dim doubleValue = serializer.Deserialize(Of Double)(reader)
            ' 9999999 passes and 10000000 fails. Zero passes, because the lower bound is
            ' inclusive.
            If doubleValue >= 0 AndAlso doubleValue <= 9999999 Then
                Return doubleValue
            End If

            Throw New Exception("Cannot unmarshal type double Value 0 and 9999999")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            ' A Nothing value becomes JSON null without reaching CDbl or the range test.
            If untypedValue Is Nothing Then
                serializer.Serialize(writer, Nothing)
                Return
            End If
            Dim value = CDbl(untypedValue)
            If value >= 0 AndAlso value <= 9999999 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type double Value 0 and 9999999")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 0 to 20 characters.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_0_020
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_020 = New StringLengthMinMaxValue_0_020()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' Twenty characters pass and 21 throw; "" passes.
            If strValue.Length >= 0 AndAlso strValue.Length <= 20 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 0 AndAlso value.Length <= 20 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 0 to 6 characters. It differs from the 1–6 converter only in allowing "".
    ''' </summary>
    Friend Class StringLengthMinMaxValue_0_006
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_006 = New StringLengthMinMaxValue_0_006()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' "" and "123456" pass. "1234567" throws.
            If strValue.Length >= 0 AndAlso strValue.Length <= 6 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 0 AndAlso value.Length <= 6 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 1 to 70 characters, with the empty string rejected.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_070
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_070 = New StringLengthMinMaxValue_1_070()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' A length of 70 passes, and 0 or 71 falls through to the throw.
            If strValue.Length >= 1 AndAlso strValue.Length <= 70 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 1 AndAlso value.Length <= 70 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 0 to 9 characters.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_0_009
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_009 = New StringLengthMinMaxValue_0_009()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' "123456789" passes and "1234567890" throws.
            If strValue.Length >= 0 AndAlso strValue.Length <= 9 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 0 AndAlso value.Length <= 9 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts strings of 0 to 17 characters.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_0_017
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_017 = New StringLengthMinMaxValue_0_017()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' Seventeen characters pass and 18 throw; the empty string passes.
            If strValue.Length >= 0 AndAlso strValue.Length <= 17 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 0 AndAlso value.Length <= 17 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class
    ''' <summary>
    ''' Accepts strings of 1 to 512 characters, with the empty string rejected.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_512
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_512 = New StringLengthMinMaxValue_1_512()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim strValue = serializer.Deserialize(Of String)(reader)
            ' A length of 512 passes and 513 fails. Because Length counts UTF-16 units, 256
            ' characters outside the Basic Multilingual Plane already reach the limit.
            If strValue.Length >= 1 AndAlso strValue.Length <= 512 Then
                Return strValue
            End If

            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CStr(untypedValue)
            If value.Length >= 1 AndAlso value.Length <= 512 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts Double or nullable Double values from 0 up to 999999999999.999 inclusive, allowing
    ''' fractional amounts.
    ''' </summary>
    Friend Class DoubleValueMinMaxValue_0_Twelve9_Three9
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As DoubleValueMinMaxValue_0_Twelve9_Three9 = New DoubleValueMinMaxValue_0_Twelve9_Three9()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(Double) OrElse t = GetType(Double?)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            If reader.TokenType = JsonToken.Null Then Return Nothing
            Dim doubleValue = serializer.Deserialize(Of Double)(reader)
            ' The upper literal is stored as the nearest Double. At this magnitude, adjacent
            ' doubles are about 0.000122 apart. A value written with extra digits just past the
            ' bound can therefore round onto it and pass.
            If doubleValue >= 0 AndAlso doubleValue <= 999999999999.999 Then
                Return doubleValue
            End If

            ' Negative values such as -0.01 land here as well as values above the bound. The
            ' message states the range.
            Throw New Exception("Cannot unmarshal type double value 0 and 999999999999.999")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            If untypedValue Is Nothing Then
                serializer.Serialize(writer, Nothing)
                Return
            End If
            Dim value = CDbl(untypedValue)
            ' Writing applies the same limit to the converted Double, so any value accepted on
            ' input is accepted here.
            If value >= 0 AndAlso value <= 999999999999.999 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type double value 0 and 999999999999.999")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts Double or nullable Double values from 0 through 10000000000000000 inclusive.
    ''' </summary>
    Friend Class DoubleValueMinMaxValue_0_1SixteenZero
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As DoubleValueMinMaxValue_0_1SixteenZero = New DoubleValueMinMaxValue_0_1SixteenZero()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(Double) OrElse t = GetType(Double?)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            If reader.TokenType = JsonToken.Null Then Return Nothing
            Dim doubleValue = serializer.Deserialize(Of Double)(reader)
            ' The integer literal converts to Double exactly, because 10^16 equals 2^16 times 5^16
            ' and 5^16 fits in the 53-bit mantissa. Above 2^53, adjacent doubles are 2 apart, so
            ' 10000000000000002 is the next larger value and fails.
            If doubleValue >= 0 AndAlso doubleValue <= 10000000000000000 Then
                Return doubleValue
            End If

            Throw New Exception("Cannot unmarshal type double")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            ' Null passes through as JSON null, as in the other numeric converters.
            If untypedValue Is Nothing Then
                serializer.Serialize(writer, Nothing)
                Return
            End If
            Dim value = CDbl(untypedValue)
            ' The same 0 to 10^16 range as on input; 10^16 itself is written and 10000000000000002
            ' throws.
            If value >= 0 AndAlso value <= 10000000000000000 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type double")
        End Sub
    End Class

    ''' <summary>
    ''' Accepts Double or nullable Double values from 1 through 99999999 inclusive. It is the
    ''' zero-excluding counterpart of the 0–99999999 converter.
    ''' </summary>
    Friend Class IntegerValueMinMaxValue_1_Eight9
        Inherits JsonConverter
        Public Shared ReadOnly Singleton As IntegerValueMinMaxValue_1_Eight9 = New IntegerValueMinMaxValue_1_Eight9()

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t = GetType(Double) OrElse t = GetType(Double?)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            ' A null token returns Nothing here, so only real numbers reach the range test.
            If reader.TokenType = JsonToken.Null Then Return Nothing
            Dim doubleValue = serializer.Deserialize(Of Double)(reader)
            ' 1 and 99999999 pass. 0 and 100000000 fail, and so does 0.5, because it is below the
            ' lower bound.
            If doubleValue >= 1 AndAlso doubleValue <= 99999999 Then
                Return doubleValue
            End If

            Throw New Exception("Cannot unmarshal type double")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            ' Nothing is written as JSON null before CDbl runs.
            If untypedValue Is Nothing Then
                serializer.Serialize(writer, Nothing)
                Return
            End If
            Dim value = CDbl(untypedValue)
            ' This is the same 1–99999999 range as ReadJson, so zero is refused on output too.
            If value >= 1 AndAlso value <= 99999999 Then
                serializer.Serialize(writer, value)
                Return
            End If

            Throw New Exception("Cannot marshal type double")
        End Sub
    End Class
End Namespace
