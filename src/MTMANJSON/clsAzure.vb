Imports Newtonsoft.Json
Namespace MTMANJSON
    ''' <summary>
    ''' Bounds check for string values in JSON: reading passes a string through only when it has 1
    ''' to 3 characters, and writing applies the same check before emitting it, so this converter
    ''' never writes a value it would refuse to read back. Out-of-range values throw a plain
    ''' Exception on either side.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_003
        Inherits JsonConverter

        ''' <summary>
        ''' The class holds no instance fields, so this one shared instance can serve every use.
        ''' </summary>
        Public Shared ReadOnly Singleton As New StringLengthMinMaxValue_1_003

        ''' <summary>
        ''' Only the exact String type is claimed; this answer decides applicability when the
        ''' converter sits in a serializer's converter list.
        ''' </summary>
        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t Is GetType(String)
        End Function

        ''' <summary>
        ''' t and existingValue are ignored, and the result is the string itself, never a trimmed
        ''' copy, so over-long input fails instead of being shortened.
        ''' </summary>
        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            ' A JSON null gives Nothing here, and since there is no null branch the Length test
            ' below then raises a NullReferenceException rather than the message below.
            Dim value = serializer.Deserialize(Of String)(reader)
            ' Length counts UTF-16 code units, so a character outside the Basic Multilingual Plane
            ' counts as two; "AB" plus one emoji has length 4 and is rejected. "ABC" passes, while
            ' "" and "ABCD" throw.
            If (value.Length >= 1 AndAlso value.Length <= 3) Then
                Return value
            End If
            ' The message carries neither the offending value nor the limit; it only tells a read
            ' failure from a write failure.
            Throw New Exception("Cannot unmarshal type string")
        End Function

        ''' <summary>
        ''' Mirrors ReadJson so both directions enforce the same 1 to 3 limit.
        ''' </summary>
        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            ' A Nothing value stays Nothing through this conversion, so the same null rule as in
            ' ReadJson applies.
            Dim value = CType(untypedValue, String)
            If (value.Length >= 1 AndAlso value.Length <= 3) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Numeric counterpart: Double or nullable Double values must lie between 0 and 9999999999999
    ''' inclusive, while a JSON null passes through as Nothing in both directions.
    ''' </summary>
    Friend Class IntegerValueMinMaxValue_0_Thirteen9
        Inherits JsonConverter

        Public Shared ReadOnly Singleton As New IntegerValueMinMaxValue_0_Thirteen9

        Public Overrides Function CanConvert(t As Type) As Boolean
            ' Both Double and Double? are claimed, which is why both methods carry a null branch.
            Return t Is GetType(Double) OrElse t Is GetType(Double?)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            ' The null token is checked before deserializing because Deserialize(Of Double)
            ' targets a value type and cannot yield a null; returning Nothing lets a Double?
            ' property stay empty.
            If (reader.TokenType = JsonToken.Null) Then
                Return Nothing
            End If
            Dim value = serializer.Deserialize(Of Double)(reader)
            ' Bounds are inclusive and only the range is compared, so 0, 12.5 and 9999999999999
            ' pass, while -0.01 and 10000000000000 throw.
            If (value >= 0.0 AndAlso value <= 9999999999999) Then
                Return value
            End If
            Throw New Exception("Cannot unmarshal type double")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            ' An empty Double? arrives as Nothing and is written as JSON null, matching the read
            ' side.
            If untypedValue Is Nothing Then
                serializer.Serialize(writer, Nothing)
                Return
            End If
            ' A boxed Double? with a value arrives as a plain boxed Double, so this one conversion
            ' covers both declared types.
            Dim value = CType(untypedValue, Double)
            If (value >= 0.0 AndAlso value <= 9999999999999) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type double")
        End Sub
    End Class

    ''' <summary>
    ''' Same pattern as the 1 to 3 string check, with an upper limit of 17 characters; an
    ''' 18-character string is rejected on read and on write.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_017
        Inherits JsonConverter

        Public Shared ReadOnly Singleton As New StringLengthMinMaxValue_1_017

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t Is GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim value = serializer.Deserialize(Of String)(reader)
            ' An empty string fails the lower bound of 1, and 17 characters is the longest
            ' accepted.
            If (value.Length >= 1 AndAlso value.Length <= 17) Then
                Return value
            End If
            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CType(untypedValue, String)
            If (value.Length >= 1 AndAlso value.Length <= 17) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Length limit of at most 5 characters, with the empty string allowed.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_0_005
        Inherits JsonConverter

        Public Shared ReadOnly Singleton As New StringLengthMinMaxValue_0_005

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t Is GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim value = serializer.Deserialize(Of String)(reader)
            ' Length is never negative, so the first test always holds and only the upper limit of
            ' 5 decides; "" passes and "ABCDEF" throws.
            If (value.Length >= 0 AndAlso value.Length <= 5) Then
                Return value
            End If
            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CType(untypedValue, String)
            If (value.Length >= 0 AndAlso value.Length <= 5) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' String check for 1 to 14 characters, with the same read and write symmetry as the other
    ''' string checks.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_014
        Inherits JsonConverter

        Public Shared ReadOnly Singleton As New StringLengthMinMaxValue_1_014

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t Is GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim value = serializer.Deserialize(Of String)(reader)
            If (value.Length >= 1 AndAlso value.Length <= 14) Then
                Return value
            End If
            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CType(untypedValue, String)
            If (value.Length >= 1 AndAlso value.Length <= 14) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Double or nullable Double between 1 and 999999 inclusive, with null passed through as
    ''' Nothing; unlike the other numeric checks, its messages state the accepted range.
    ''' </summary>
    Friend Class IntegerValueMinMaxValue_1_Six9
        Inherits JsonConverter

        Public Shared ReadOnly Singleton As New IntegerValueMinMaxValue_1_Six9

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t Is GetType(Double) OrElse t Is GetType(Double?)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            If (reader.TokenType = JsonToken.Null) Then
                Return Nothing
            End If
            Dim value = serializer.Deserialize(Of Double)(reader)
            ' 0 and 0.5 fall below the lower bound and throw; 999999 passes, while 999999.5 and
            ' 1000000 throw.
            If (value >= 1.0 AndAlso value <= 999999) Then
                Return value
            End If
            Throw New Exception("Cannot unmarshal type double Value 1 and 999999")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            If untypedValue Is Nothing Then
                serializer.Serialize(writer, Nothing)
                Return
            End If
            Dim value = CType(untypedValue, Double)
            If (value >= 1.0 AndAlso value <= 999999) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type double Value 1 and 999999")
        End Sub
    End Class

    ''' <summary>
    ''' String of at most 70 characters, with the empty string allowed.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_0_070
        Inherits JsonConverter

        Public Shared ReadOnly Singleton As New StringLengthMinMaxValue_0_070

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t Is GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim value = serializer.Deserialize(Of String)(reader)
            ' As with the five-character limit, the zero lower bound is always met, so "" passes
            ' and a 71-character value throws.
            If (value.Length >= 0 AndAlso value.Length <= 70) Then
                Return value
            End If
            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CType(untypedValue, String)
            If (value.Length >= 0 AndAlso value.Length <= 70) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Equal lower and upper bounds mean only the number 1, or null, is accepted in either
    ''' direction.
    ''' </summary>
    Friend Class IntegerValueMinMaxValue_ONE
        Inherits JsonConverter

        Public Shared ReadOnly Singleton As New IntegerValueMinMaxValue_ONE

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t Is GetType(Double) OrElse t Is GetType(Double?)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            If (reader.TokenType = JsonToken.Null) Then
                Return Nothing
            End If
            Dim value = serializer.Deserialize(Of Double)(reader)
            ' JSON 1 and 1.0 both deserialize to the same Double and pass; 0.9999, 1.0001 and 2
            ' throw.
            If (value >= 1 AndAlso value <= 1) Then
                Return value
            End If
            Throw New Exception("Cannot unmarshal type double")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            If untypedValue Is Nothing Then
                serializer.Serialize(writer, Nothing)
                Return
            End If
            Dim value = CType(untypedValue, Double)
            If (value >= 1 AndAlso value <= 1) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type double")
        End Sub
    End Class

    ''' <summary>
    ''' String check for 1 to 20 characters: a 21-character value and the empty string both throw.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_020
        Inherits JsonConverter

        Public Shared ReadOnly Singleton As New StringLengthMinMaxValue_1_020

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t Is GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim value = serializer.Deserialize(Of String)(reader)
            If (value.Length >= 1 AndAlso value.Length <= 20) Then
                Return value
            End If
            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CType(untypedValue, String)
            If (value.Length >= 1 AndAlso value.Length <= 20) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' String check for 1 to 25 characters, with the same symmetric read and write tests.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_1_025
        Inherits JsonConverter

        Public Shared ReadOnly Singleton As New StringLengthMinMaxValue_1_025

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t Is GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim value = serializer.Deserialize(Of String)(reader)
            If (value.Length >= 1 AndAlso value.Length <= 25) Then
                Return value
            End If
            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CType(untypedValue, String)
            If (value.Length >= 1 AndAlso value.Length <= 25) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Only a minimum applies here: strings of 3 characters or more pass, with no upper limit.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_3_000
        Inherits JsonConverter

        Public Shared ReadOnly Singleton As New StringLengthMinMaxValue_3_000

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t Is GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim value = serializer.Deserialize(Of String)(reader)
            ' "AB" and "" throw, and a string of any length from 3 upward passes.
            If (value.Length >= 3) Then
                Return value
            End If
            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CType(untypedValue, String)
            If (value.Length >= 3) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class

    ''' <summary>
    ''' Only a maximum applies here: up to 256 characters, including the empty string.
    ''' </summary>
    Friend Class StringLengthMinMaxValue_LTE_256
        Inherits JsonConverter

        Public Shared ReadOnly Singleton As New StringLengthMinMaxValue_LTE_256

        Public Overrides Function CanConvert(t As Type) As Boolean
            Return t Is GetType(String)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim value = serializer.Deserialize(Of String)(reader)
            ' With no lower bound, "" passes; 256 characters pass and 257 throw.
            If (value.Length <= 256) Then
                Return value
            End If
            Throw New Exception("Cannot unmarshal type string")
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
            Dim value = CType(untypedValue, String)
            If (value.Length <= 256) Then
                serializer.Serialize(writer, value)
                Return
            End If
            Throw New Exception("Cannot marshal type string")
        End Sub
    End Class
End Namespace
