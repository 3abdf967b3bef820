' Describes a message header as nine string properties that Newtonsoft.Json maps to JSON keys.
' Each property may be missing from the input, but an explicit JSON null makes deserialization
' fail, and a property left as Nothing is dropped on output. The Order values fix the key sequence
' when writing, from senderID first to reportingEvent last. All but Time pass their value through
' a named converter type.
Imports Newtonsoft.Json

Namespace MTMANJSON

    Public Class HeaderField

        ''' <summary>
        ''' The converter attribute hands reading and writing of this value to the named type
        ''' instead of default string handling; ReceiverId uses the same type.
        ''' </summary>
        <JsonConverter(GetType(StringLengthMinMaxValue_LTE_030))>
        <JsonProperty("senderID", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore, Order:=1)>
        Public Property SenderId As String

        <JsonConverter(GetType(StringLengthMinMaxValue_LTE_030))>
        <JsonProperty("receiverID", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore, Order:=2)>
        Public Property ReceiverId As String


        <JsonConverter(GetType(StringLengthMinMaxValue_LTE_007))>
        <JsonProperty("versionNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore, Order:=3)>
        Public Property VersionNo As String

        <JsonConverter(GetType(StringLengthMinMaxValue_LTE_001))>
        <JsonProperty("indicator", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore, Order:=4)>
        Public Property Indicator As String

        <JsonConverter(GetType(StringLengthMinMaxValue_LTE_007))>
        <JsonProperty("messageID", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore, Order:=5)>
        Public Property MessageId As String

        <JsonConverter(GetType(StringLengthMinMaxValue_3_010))>
        <JsonProperty("sequenceOrControlNumber", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore, Order:=6)>
        Public Property SequenceOrControlNumber As String

        ''' <summary>
        ''' Date is bracketed because it is a Visual Basic keyword; the JSON key is still date.
        ''' </summary>
        <JsonConverter(GetType(StringLengthMinMaxValue_LTE_008))>
        <JsonProperty("date", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore, Order:=7)>
        Public Property [Date] As String

        ''' <summary>
        ''' Time has no converter attribute, so the serializer's default string handling applies.
        ''' </summary>
        <JsonProperty("time", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore, Order:=8)>
        Public Property Time As String

        <JsonConverter(GetType(StringLengthMinMaxValue_LTE_004))>
        <JsonProperty("reportingEvent", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore, Order:=9)>
        Public Property ReportingEvent As String


    End Class

End Namespace
