' Groups one person on board by nesting PrsnDtls, PrsnId and VisaDtls objects, which
' Newtonsoft.Json builds from the prsnDtls, prsnId and visaDtls keys. An explicit null for any
' nested object throws on reading, while a missing one leaves the property Nothing.
Imports Newtonsoft.Json

Namespace MTMANJSON
Public Class PrsnOnBoard

	<JsonProperty("prsnDtls", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
	Public Property PrsnDtls As PrsnDtls

	<JsonProperty("prsnId", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
	Public Property PrsnId As PrsnId

	<JsonProperty("prsnOnBoardSeqNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(IntegerValueMinMaxValue_1_Five9))>
	Public Property PrsnOnBoardSeqNmbr As System.Nullable(Of Double)

	<JsonProperty("visaDtls", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
	Public Property VisaDtls As VisaDtls

End Class
End Namespace
