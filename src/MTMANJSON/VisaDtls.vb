' Holds visa and booking reference strings for one person on board, nested under PrsnOnBoard's
' visaDtls key. Both strings follow the same null rules as the other manifest classes.
Imports Newtonsoft.Json


Namespace MTMANJSON
Public Class VisaDtls

	<JsonProperty("pnrNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_020))>
	Public Property PnrNmbr As String

	<JsonProperty("prsnVisa", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
	Public Property PrsnVisa As String

End Class
End Namespace
