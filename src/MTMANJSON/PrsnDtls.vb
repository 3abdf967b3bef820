' Carries the personal details of one person on board for the manifest JSON, mapped key by key
' with Newtonsoft.Json. DisallowNull with NullValueHandling.Ignore means absent keys are accepted,
' explicit nulls make deserialization throw, and properties left as Nothing are dropped from
' output. PrsnOnBoard holds an instance of this class under its prsnDtls key.
Imports Newtonsoft.Json


Namespace MTMANJSON
Public Class PrsnDtls

	''' <summary>
	''' Only the JsonProperty string ties this property to the JSON key. Renaming the VB property
	''' leaves the wire format unchanged, but editing the string changes it.
	''' </summary>
	<JsonProperty("crewmemberRankOrRatingCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_010))>
	Public Property CrewmemberRankOrRatingCdd As String

	<JsonProperty("crewmemberRankOrRatingName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_070))>
	Public Property CrewmemberRankOrRatingName As String

	<JsonProperty("prsnCntryOfBirthCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_002))>
	Public Property PrsnCntryOfBirthCdd As String

	''' <summary>
	''' PrsnDtOfBirth carries no converter, so its length and format are not checked here and the
	''' text passes through as read.
	''' </summary>
	<JsonProperty("prsnDtOfBirth", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
	Public Property PrsnDtOfBirth As String

	<JsonProperty("prsnFamilyName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
	Public Property PrsnFamilyName As String

	<JsonProperty("prsnGenderCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_003))>
	Public Property PrsnGenderCdd As String

	<JsonProperty("prsnGivenName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
	Public Property PrsnGivenName As String

	<JsonProperty("prsnNatnltyCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_002))>
	Public Property PrsnNatnltyCdd As String

	<JsonProperty("prsnPlaceOfBirthName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_035))>
	Public Property PrsnPlaceOfBirthName As String

	<JsonProperty("prsnTypCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_003))>
	Public Property PrsnTypCdd As String

	''' <summary>
	''' Kept as a nullable Double read through its own converter. Nothing means the key was absent
	''' or never set, and the key is then omitted on output.
	''' </summary>
	<JsonProperty("psngrInTransitIndctr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(IntegerValueMinMaxValue_ONE))>
	Public Property PsngrInTransitIndctr As System.Nullable(Of Double)

	''' <summary>
	''' Port code and port name are separate properties, and nothing in this class keeps them
	''' consistent with each other. Callers must set both when both are wanted.
	''' </summary>
	<JsonProperty("psngrPrtOfDsmbrktnCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_005))>
	Public Property PsngrPrtOfDsmbrktnCdd As String

	<JsonProperty("psngrPrtOfDsmbrktnName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
	Public Property PsngrPrtOfDsmbrktnName As String

	<JsonProperty("psngrPrtOfEmbrktnCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_005))>
	Public Property PsngrPrtOfEmbrktnCdd As String

	<JsonProperty("psngrPrtOfEmbrktnName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
	Public Property PsngrPrtOfEmbrktnName As String

End Class
End Namespace
