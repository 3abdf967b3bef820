' Defines plain data classes that Newtonsoft.Json maps to and from JSON objects for transshipper
' details, previous-reference details, master references and supporting documents. Each property
' has a JsonProperty attribute that sets its JSON name and its null rules. Most properties also
' name a JsonConverter class, which takes over reading and writing of that single value in both
' directions. The classes hold no logic, so all checking and shaping happens in the serializer and
' those converters. Every property ignores Nothing on output and rejects an explicit null on
' input, so a field is either present with a value or missing from the JSON.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Schema

Namespace MTMANJSON
    ''' <summary>
    ''' Both codes name the same converter type, so a change to that converter changes how both
    ''' fields, and every other property naming it, are read and written.
    ''' </summary>
    Public Class MastrCnsgmtDecTrnshpr
        <JsonProperty(PropertyName:="trnshprBond", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_010))> Public Property TrnshprBond As String
        <JsonProperty(PropertyName:="trnshprCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_010))> Public Property TrnshprCd As String

    End Class
    ''' <summary>
    ''' Each field is optional, but a field sent as JSON null makes deserialization fail with a
    ''' serialization error because of DisallowNull, rather than leaving Nothing.
    ''' </summary>
    Public Class MastrCnsgmtDecPrevRef
        <JsonProperty(PropertyName:="cinTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_0_004))> Public Property CinTyp As String
        ''' <summary>
        ''' The number is a nullable Double, so a missing csnNmbr leaves Nothing, and Nothing is
        ''' left out of the written JSON instead of being written as zero.
        ''' </summary>
        <JsonProperty(PropertyName:="csnNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(IntegerValueMinMaxValue_1_Six9))> Public Property CsnNmbr As System.Nullable(Of Double)
        <JsonProperty(PropertyName:="csnRptngTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_0_004))> Public Property CsnRptngTyp As String
        <JsonProperty(PropertyName:="csnSbmtdBy", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_0_020))> Public Property CsnSbmtdBy As String
        <JsonProperty(PropertyName:="csnSbmtdTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_0_004))> Public Property CsnSbmtdTyp As String
        <JsonProperty(PropertyName:="csnSiteId", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_0_006))> Public Property CsnSiteId As String
        <JsonProperty(PropertyName:="mcinPcin", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_0_020))> Public Property McinPcin As String

    End Class

    ''' <summary>
    ''' A serializer that reads a JSON object with none of these keys still builds an instance, with
    ''' every property left as Nothing.
    ''' </summary>
    Public Class McRef
        <JsonProperty(PropertyName:="consolidatedIndctr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_004))> Public Property ConsolidatedIndctr As String
        <JsonProperty(PropertyName:="consolidatorPan", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_035))> Public Property ConsolidatorPan As String
        ''' <summary>
        ''' LineNo, MstrBlDt and MstrBlNo name no converter, so the serializer's default handling
        ''' for Nullable Int64 and String applies to them. Unlike their neighbours, they get no
        ''' extra handling on the way in or out.
        ''' </summary>
        <JsonProperty(PropertyName:="lineNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> Public Property LineNo As System.Nullable(Of Int64)
        <JsonProperty(PropertyName:="mstrBlDt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> Public Property MstrBlDt As String
        <JsonProperty(PropertyName:="mstrBlNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> Public Property MstrBlNo As String
        <JsonProperty(PropertyName:="prevDec", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_004))> Public Property PrevDec As String
    End Class

    ''' <summary>
    ''' Every field here is a String handled by a converter, so values such as serial numbers and
    ''' tags are kept as text rather than numbers. The three serial and tag fields share one
    ''' converter type.
    ''' </summary>
    Public Class McSuprtDoc
        <JsonProperty(PropertyName:="bnefcryCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_035))> Public Property BnefcryCd As String
        <JsonProperty(PropertyName:="docRefNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_017))> Public Property DocRefNmbr As String
        <JsonProperty(PropertyName:="docTypCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_006))> Public Property DocTypCd As String
        <JsonProperty(PropertyName:="icegateUserid", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_015))> Public Property IcegateUserid As String
        <JsonProperty(PropertyName:="irnNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_014))> Public Property IrnNmbr As String
        <JsonProperty(PropertyName:="refSerialNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_005))> Public Property RefSerialNo As String
        <JsonProperty(PropertyName:="subSerialNoRef", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_005))> Public Property SubSerialNoRef As String
        <JsonProperty(PropertyName:="tagRef", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)> <JsonConverter(GetType(StringLengthMinMaxValue_1_005))> Public Property TagRef As String

    End Class


End Namespace
