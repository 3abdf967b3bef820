' Holds one transport-equipment entry of a master consignment declaration, mapping each camelCase
' JSON key to a property for Newtonsoft.Json. Every property uses Required.DisallowNull with
' NullValueHandling.Ignore. A key may be absent from the JSON, but an explicit JSON null throws a
' JsonSerializationException on reading. A property left as Nothing is left out of the written
' JSON. Most properties name a JsonConverter type, which reads and writes that value in place of
' the default handling.
Imports Newtonsoft.Json

Namespace MTMANJSON
Public Class MastrCnsgmtDecTrnsprtEqmt

	<JsonProperty("adtnlEqmtHold", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
	Public Property AdtnlEqmtHold As String

	<JsonProperty("cntrAgntCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_017))>
	Public Property CntrAgntCd As String

	''' <summary>
	''' Nullable Double lets an unset value stay Nothing and be omitted on output, instead of being
	''' written as 0. The value is read and written through the named converter.
	''' </summary>
	<JsonProperty("cntrWeight", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(IntegerValueMinMaxValue_0_Thirteen9))>
	Public Property CntrWeight As System.Nullable(Of Double)

	<JsonProperty("eqmtId", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_017))>
	Public Property EqmtId As String

	<JsonProperty("eqmtLoadStatus", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_003))>
	Public Property EqmtLoadStatus As String

	<JsonProperty("eqmtSealNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_015))>
	Public Property EqmtSealNmbr As String

	<JsonProperty("eqmtSealTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_005))>
	Public Property EqmtSealTyp As String

	<JsonProperty("eqmtSeqNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(IntegerValueMinMaxValue_1_Five9))>
	Public Property EqmtSeqNo As System.Nullable(Of Double)

	<JsonProperty("eqmtSize", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_004))>
	Public Property EqmtSize As String

	<JsonProperty("eqmtStatus", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
	Public Property EqmtStatus As String

	<JsonProperty("eqmtTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_003))>
	Public Property EqmtTyp As String

	''' <summary>
	''' EventDt has no converter, so its text is stored as read, with no length or format check in
	''' this class. Any date format must be kept by the code that fills it.
	''' </summary>
	<JsonProperty("eventDt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
	Public Property EventDt As String

	<JsonProperty("finalDestLoc", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_5_010))>
	Public Property FinalDestLoc As String

	<JsonProperty("otherEqmtId", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
	Public Property OtherEqmtId As String

	<JsonProperty("socFlag", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_001))>
	Public Property SocFlag As String

	''' <summary>
	''' TotalNmbrOfPkgs uses the same converter type as CntrWeight, so a change to that converter
	''' affects both fields.
	''' </summary>
	<JsonProperty("totalNmbrOfPkgs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(IntegerValueMinMaxValue_0_Thirteen9))>
	Public Property TotalNmbrOfPkgs As System.Nullable(Of Double)

End Class
End Namespace
