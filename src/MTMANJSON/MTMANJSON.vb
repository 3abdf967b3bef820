' Maps a transport-equipment record to JSON with Newtonsoft.Json and checks string lengths while
' values are read and written. Each property of VoyageTransportEquipment names its JSON key and a
' converter class. Newtonsoft calls that converter's WriteJson when serializing and its ReadJson
' when deserializing, so a value outside the allowed length raises an exception instead of passing
' through. Serialize.ToJson turns a root object into text using the shared settings in Converter.
' Those settings register no converters, so every length check comes from the property attributes.
' Each converter class shown follows one pattern: CanConvert names the accepted types, ReadJson
' and WriteJson test the length, and a shared constructor builds one Singleton instance.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters

Namespace MTMANJSON


''' <summary>
''' Holds one piece of equipment as seventeen independent properties. Each one uses
''' Required.DisallowNull, so a JSON key may be absent but an explicit null for it is rejected when
''' reading.
''' </summary>
Public Class VoyageTransportEquipment
    ''' <summary>
    ''' NullValueHandling.Ignore drops a property left as Nothing from the output. The attached
    ''' converter's WriteJson is therefore only reached for a value that was set, and an unassigned
    ''' property simply does not appear in the JSON.
    ''' </summary>
    <JsonProperty("additionalEquipmentHold", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
    Public Property AdditionalEquipmentHold As String

    <JsonProperty("containerAgentCode", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_017))>
    Public Property ContainerAgentCode As String

    ''' <summary>
    ''' The one-character converter accepts exactly one character here. For example, "A" is written,
    ''' while "" or "AB" throws during both reading and writing.
    ''' </summary>
    <JsonProperty("containerBondFlag", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_001))>
    Public Property ContainerBondFlag As String

    ''' <summary>
    ''' Being Double?, the property stays Nothing when the key is missing from the input. That
    ''' Nothing is then omitted on output because of NullValueHandling.Ignore.
    ''' </summary>
    <JsonProperty("containerWeight", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(IntegerValueMinMaxValue_0_Thirteen9))>
    Public Property ContainerWeight As Double?

    <JsonProperty("equipmentId", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_017))>
    Public Property EquipmentId As String

    <JsonProperty("equipmentLoadStatus", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_003))>
    Public Property EquipmentLoadStatus As String

    ''' <summary>
    ''' Accepts an empty seal number and at most 15 characters. "ABC1234567890123" has 16
    ''' characters, so it throws.
    ''' </summary>
    <JsonProperty("equipmentSealNumber", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_015))>
    Public Property EquipmentSealNumber As String

    <JsonProperty("equipmentSealType", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_005))>
    Public Property EquipmentSealType As String

    <JsonProperty("equipmentSequenceNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(IntegerValueMinMaxValue_1_Four9))>
    Public Property EquipmentSequenceNo As Double?

    <JsonProperty("equipmentSize", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_004))>
    Public Property EquipmentSize As String

    <JsonProperty("equipmentStatus", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_3_000))>
    Public Property EquipmentStatus As String

    <JsonProperty("equipmentType", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_003))>
    Public Property EquipmentType As String

    <JsonProperty("finalDestinationLocation", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_5_010))>
    Public Property FinalDestinationLocation As String

    <JsonProperty("otherEquipmentId", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_LTE_256))>
    Public Property OtherEquipmentId As String

    ''' <summary>
    ''' Shares the exactly-one-character rule with ContainerBondFlag, so an empty flag is rejected
    ''' rather than treated as unset; leave the property as Nothing to omit it.
    ''' </summary>
    <JsonProperty("socFlag", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_001))>
    Public Property SocFlag As String

    <JsonProperty("stowagePositionOfContainer", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_017))>
    Public Property StowagePositionOfContainer As String

    <JsonProperty("totalNumberOfPackages", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(IntegerValueMinMaxValue_0_Eight9))>
    Public Property TotalNumberOfPackages As Double?
End Class

Public Module Serialize
    ''' <summary>
    ''' Serializes with the shared settings rather than defaults. Both options those settings carry
    ''' only affect reading, so the output shape here comes from the attributes on the serialized
    ''' types.
    ''' </summary>
    Public Function ToJson(self As Prinonex23) As String
        Return JsonConvert.SerializeObject(self, Converter.Settings)
    End Function
End Module

Friend Module Converter
    ''' <summary>
    ''' DateParseHandling.None keeps date-looking text as a string token, so a string converter's
    ''' ReadJson gets the original characters rather than a parsed date.
    ''' MetadataPropertyHandling.Ignore stops keys such as $id or $type from being treated as
    ''' metadata when reading.
    ''' </summary>
    Public ReadOnly Settings As JsonSerializerSettings = New JsonSerializerSettings With {
        .MetadataPropertyHandling = MetadataPropertyHandling.Ignore,
        .DateParseHandling = DateParseHandling.None
        }
End Module


''' <summary>
''' Checks only an upper bound of 8 characters, so an empty string passes. "ABCDEFGH" is accepted,
''' while "ABCDEFGHI" (9) throws.
''' </summary>
Friend Class StringLengthMinMaxValue_LTE_008
    Inherits JsonConverter

    ''' <summary>
    ''' Filled once by the shared constructor before the class is first used, giving one reusable
    ''' instance.
    ''' </summary>
    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_LTE_008

    ''' <summary>
    ''' Limits this converter to String targets; a nullable number or any other type is not claimed.
    ''' </summary>
    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    ''' <summary>
    ''' Reads the current token through the serializer as a string, then returns it unchanged when
    ''' it fits. No trimming happens, so leading or trailing spaces count toward the length.
    ''' </summary>
    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length <= 8 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    ''' <summary>
    ''' The accepted value goes back through the serializer as a string, so it is written as a
    ''' quoted, escaped JSON string. An over-long value writes nothing before the exception.
    ''' </summary>
    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length <= 8 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_LTE_008()
    End Sub
End Class

''' <summary>
''' Allows zero or one character. This differs from StringLengthMinMaxValue_001, which rejects the
''' empty string.
''' </summary>
Friend Class StringLengthMinMaxValue_LTE_001
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_LTE_001

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length <= 1 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length <= 1 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_LTE_001()
    End Sub
End Class

''' <summary>
''' Upper bound of 7 only: "ABCDEFG" passes, and any eighth character makes both directions throw.
''' </summary>
Friend Class StringLengthMinMaxValue_LTE_007
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_LTE_007

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length <= 7 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length <= 7 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_LTE_007()
    End Sub
End Class

''' <summary>
''' Upper bound of 30 only, with the empty string accepted. A 31-character value throws on read and
''' on write.
''' </summary>
Friend Class StringLengthMinMaxValue_LTE_030
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_LTE_030

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length <= 30 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length <= 30 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_LTE_030()
    End Sub
End Class

''' <summary>
''' Upper bound of 4 only. "ABCD" passes and "ABCDE" throws; unlike StringLengthMinMaxValue_1_004,
''' "" also passes.
''' </summary>
Friend Class StringLengthMinMaxValue_LTE_004
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_LTE_004

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length <= 4 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length <= 4 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_LTE_004()
    End Sub
End Class

''' <summary>
''' Enforces 3 to 10 characters and is the only converter here that also serves Double? targets. It
''' handles null itself instead of relying on a non-null value.
''' </summary>
Friend Class StringLengthMinMaxValue_3_010
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_3_010

    Public Overrides Function CanConvert(t As Type) As Boolean
        ' Claims both String and Double?, so one rule can be attached to either a text or a
        ' numeric property.
        Return t Is GetType(String) OrElse t Is GetType(Double?)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        ' A JSON null returns Nothing before any length test, so a null value never reaches the
        ' String read or the CDbl conversion.
        If reader.TokenType = JsonToken.Null Then Return Nothing
        Dim value = serializer.Deserialize(Of [String])(reader)
        ' The length is measured on the text form. For example, "123.5" has 5 characters, so it
        ' passes and becomes 123.5 for a Double? target, while "12" is rejected even though it is
        ' numeric.
        If value.Length >= 3 AndAlso value.Length <= 10 Then
            ' For any target other than String, the text is converted with CDbl. Text that is in
            ' range but not numeric, such as "ABC", fails in that conversion rather than in the
            ' length test.
            If t IsNot GetType(String) Then Return CDbl(value)
            Return value
        End If
        Throw New Exception("Cannot unmarshal type String Length 3 and 10 ")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        ' Writes a JSON null for Nothing instead of throwing, which mirrors the null case in
        ' ReadJson.
        If untypedValue Is Nothing Then
            serializer.Serialize(writer, Nothing)
            Return
        End If
        ' ToString lets a Double be checked by its printed length. 1234 becomes "1234" (4
        ' characters) and is written as the quoted string "1234", so numeric properties using this
        ' converter come out as JSON strings.
        Dim value = untypedValue.ToString()
        If value.Length >= 3 AndAlso value.Length <= 10 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type String Length 3 and 10")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_3_010()
    End Sub
End Class

''' <summary>
''' The lower test on a length always holds, so only the limit of 2 rejects values. "" and "AB"
''' pass, while "ABC" throws.
''' </summary>
Friend Class StringLengthMinMaxValue_0_002
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_002

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length >= 0 AndAlso value.Length <= 2 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length >= 0 AndAlso value.Length <= 2 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_0_002()
    End Sub
End Class

''' <summary>
''' Used by EquipmentSealNumber above. It accepts 0 to 15 characters, with only the upper limit able
''' to fail.
''' </summary>
Friend Class StringLengthMinMaxValue_0_015
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_015

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length >= 0 AndAlso value.Length <= 15 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length >= 0 AndAlso value.Length <= 15 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_0_015()
    End Sub
End Class

''' <summary>
''' Accepts 0 to 10 characters. "ABCDEFGHIJ" passes, and an eleventh character throws in either
''' direction.
''' </summary>
Friend Class StringLengthMinMaxValue_0_010
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_010

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length >= 0 AndAlso value.Length <= 10 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length >= 0 AndAlso value.Length <= 10 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_0_010()
    End Sub
End Class

''' <summary>
''' Rejects the empty string and anything over 10 characters. "A" and "ABCDEFGHIJ" are the shortest
''' and longest values accepted.
''' </summary>
Friend Class StringLengthMinMaxValue_1_010
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_010

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length >= 1 AndAlso value.Length <= 10 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length >= 1 AndAlso value.Length <= 10 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_1_010()
    End Sub
End Class

''' <summary>
''' Requires 1 to 30 characters. Its exception messages state both bounds, which makes the failing
''' rule visible to the caller.
''' </summary>
Friend Class StringLengthMinMaxValue_1_030
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_030

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length >= 1 AndAlso value.Length <= 30 Then
            Return value
        End If
        ' Raised for "" as well as for 31 or more characters, since both ends of the range are
        ' enforced.
        Throw New Exception("Cannot unmarshal type string Length 1 and 30")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length >= 1 AndAlso value.Length <= 30 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string Length 1 and 30")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_1_030()
    End Sub
End Class

''' <summary>
''' Requires 1 to 15 characters. A 16-character value such as "ABCDEFGHIJKLMNOP" throws, and so does
''' an empty one.
''' </summary>
Friend Class StringLengthMinMaxValue_1_015
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_015

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length >= 1 AndAlso value.Length <= 15 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string length 1 and 15")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length >= 1 AndAlso value.Length <= 15 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string length 1 and 15")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_1_015()
    End Sub
End Class

''' <summary>
''' Requires 1 to 4 characters. "ABCD" passes, while "" and "ABCDE" both throw with the same length
''' message.
''' </summary>
Friend Class StringLengthMinMaxValue_1_004
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_1_004

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length >= 1 AndAlso value.Length <= 4 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string length 1 and 4")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length >= 1 AndAlso value.Length <= 4 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string  length 1 and 4")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_1_004()
    End Sub
End Class

''' <summary>
''' Both bounds are 1, so exactly one character is accepted. This is the rule behind
''' ContainerBondFlag and SocFlag.
''' </summary>
Friend Class StringLengthMinMaxValue_001
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_001

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        ' Writing ">= 1 AndAlso <= 1" is the same as testing that the length equals 1. For
        ' example, "A" passes, while "" or "AB" falls through to the exception.
        If value.Length >= 1 AndAlso value.Length <= 1 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length >= 1 AndAlso value.Length <= 1 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_001()
    End Sub
End Class

''' <summary>
''' Accepts 0 to 50 characters, with only the upper limit able to fail. A 51-character value throws
''' on read and on write.
''' </summary>
Friend Class StringLengthMinMaxValue_0_050
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_050

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        If value.Length >= 0 AndAlso value.Length <= 50 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length >= 0 AndAlso value.Length <= 50 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_0_050()
    End Sub
End Class

''' <summary>
''' Accepts 0 to 100 characters, the widest limit among these converters. The check counts
''' characters as .NET String.Length reports them, not bytes.
''' </summary>
Friend Class StringLengthMinMaxValue_0_100
    Inherits JsonConverter

    Public Shared ReadOnly Singleton As StringLengthMinMaxValue_0_100

    Public Overrides Function CanConvert(t As Type) As Boolean
        Return t Is GetType(String)
    End Function

    Public Overrides Function ReadJson(reader As JsonReader, t As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim value = serializer.Deserialize(Of [String])(reader)
        ' String.Length counts UTF-16 code units, so a character outside the Basic Multilingual
        ' Plane counts as 2 toward the 100.
        If value.Length >= 0 AndAlso value.Length <= 100 Then
            Return value
        End If
        Throw New Exception("Cannot unmarshal type string")
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, untypedValue As Object, serializer As JsonSerializer)
        Dim value = CType(untypedValue, [String])
        If value.Length >= 0 AndAlso value.Length <= 100 Then
            serializer.Serialize(writer, value)
            Return
        End If
        Throw New Exception("Cannot marshal type string")
    End Sub

    Shared Sub New()
        Singleton = New StringLengthMinMaxValue_0_100()
    End Sub
End Class

End Namespace
