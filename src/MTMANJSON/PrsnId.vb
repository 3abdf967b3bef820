' Holds the identity or travel document of one person on board, nested under PrsnOnBoard's prsnId
' key. Absent keys are allowed, explicit nulls throw on reading, and Nothing values are omitted on
' writing.
Imports Newtonsoft.Json


Namespace MTMANJSON
Public Class PrsnId

	''' <summary>
	''' No converter is attached, so the expiry date text is not checked here.
	''' </summary>
	<JsonProperty("prsnIdDocExpiryDt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
	Public Property PrsnIdDocExpiryDt As String

	<JsonProperty("prsnIdOrTravelDocIssuingNationCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_002))>
	Public Property PrsnIdOrTravelDocIssuingNationCdd As String

	<JsonProperty("prsnIdOrTravelDocNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
	Public Property PrsnIdOrTravelDocNmbr As String

	<JsonProperty("prsnIdOrTravelDocTypCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_003))>
	Public Property PrsnIdOrTravelDocTypCdd As String

End Class
End Namespace
