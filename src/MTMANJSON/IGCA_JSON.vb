' Defines plain data classes that Newtonsoft.Json maps to and from camelCase JSON objects
' describing additional declarations, supporting documents, vessel details, voyage details and a
' ship itinerary. VoyageDtls holds an array of ShipItnry, and the other classes stand alone here.
' Every property uses the same pair of settings: the key may be absent on input but may not be an
' explicit null, and a property left as Nothing is omitted on output. Many properties also route
' their reading and writing through a named custom converter. Properties without a converter use
' the serializer's default handling.
Imports Newtonsoft.Json

Namespace MTMANJSON

    ''' <summary>
    ''' Each property's wire name comes from its JsonProperty attribute and not from the VB name, so
    ''' renaming a VB property is harmless, but changing the quoted name changes the JSON contract.
    ''' </summary>
    Public Class TmAdtnlDec
        ''' <summary>
        ''' Required.DisallowNull accepts input with "infoCd" missing but raises a serialization
        ''' error for "infoCd": null. NullValueHandling.Ignore leaves the key out of output while
        ''' InfoCd is Nothing, so a freshly constructed object serializes as {}.
        ''' </summary>
        <JsonProperty("infoCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_035))>
        Public Property InfoCd As String
        ''' <summary>
        ''' InfoDt has no converter, so any JSON string is stored as is and the date text is not
        ''' parsed or checked here.
        ''' </summary>
        <JsonProperty("infoDt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property InfoDt As String
        <JsonProperty("infoMsr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_005))>
        Public Property InfoMsr As String
        <JsonProperty("infoQualifier", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_010))>
        Public Property InfoQualifier As String
        <JsonProperty("infoText", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_100))>
        Public Property InfoText As String
        <JsonProperty("infoTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_010))>
        Public Property InfoTyp As String
        ''' <summary>
        ''' RefSerialNo and TagRef are kept as strings with their own converters, so any linking
        ''' between records by these values happens in code outside this class.
        ''' </summary>
        <JsonProperty("refSerialNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_005))>
        Public Property RefSerialNo As String
        <JsonProperty("tagRef", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_005))>
        Public Property TagRef As String
    End Class

    ''' <summary>
    ''' TmSuprtDoc follows the same null rules as TmAdtnlDec. Its tagRef shares the same converter
    ''' as TmAdtnlDec.TagRef.
    ''' </summary>
    Public Class TmSuprtDoc
        <JsonProperty("bnefcryCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_035))>
        Public Property BnefcryCd As String
        ''' <summary>
        ''' DocRefNmbr, IrnNmbr, RefSerialNo and SubSerialNoRef carry no converter, so their strings
        ''' pass through the default handling unchanged.
        ''' </summary>
        <JsonProperty("docRefNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property DocRefNmbr As String
        <JsonProperty("docTypCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_006))>
        Public Property DocTypCd As String
        <JsonProperty("icegateUserid", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_015))>
        Public Property IcegateUserid As String
        <JsonProperty("irnNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property IrnNmbr As String
        <JsonProperty("refSerialNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property RefSerialNo As String
        <JsonProperty("subSerialNoRef", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property SubSerialNoRef As String
        <JsonProperty("tagRef", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_005))>
        Public Property TagRef As String
    End Class

    ''' <summary>
    ''' VesselDtls holds only strings, each read and written through the converter named on its
    ''' property.
    ''' </summary>
    Public Class VesselDtls
        <JsonProperty("modeOfTrnsprt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_004))>
        Public Property ModeOfTrnsprt As String
        <JsonProperty("purposeOfCall", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_003))>
        Public Property PurposeOfCall As String
        <JsonProperty("shipTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
        Public Property ShipTyp As String
        <JsonProperty("trnsprtMeansId", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_025))>
        Public Property TrnsprtMeansId As String
        <JsonProperty("typOfTrnsprtMeans", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_025))>
        Public Property TypOfTrnsprtMeans As String
    End Class

    ''' <summary>
    ''' VoyageDtls mixes strings, nullable numbers and a nested array. Each part obeys the same
    ''' rule: absent or Nothing means omitted, never written as null.
    ''' </summary>
    Public Class VoyageDtls
        <JsonProperty("briefCrgoDesc", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_030))>
        Public Property BriefCrgoDesc As String
        <JsonProperty("cnvnceRefNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_035))>
        Public Property CnvnceRefNmbr As String
        <JsonProperty("crgoDescCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_003))>
        Public Property CrgoDescCdd As String
        <JsonProperty("exptdDtAndTimeOfArvl", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property ExptdDtAndTimeOfArvl As String
        ''' <summary>
        ''' The counts are Nullable(Of Double) so that an unset count stays Nothing and is omitted,
        ''' instead of defaulting to 0 and being written. The converter reads and writes the value.
        ''' </summary>
        <JsonProperty("nmbrOfCrewMnfsted", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(IntegerValueMinMaxValue_1_Four9))>
        Public Property NmbrOfCrewMnfsted As Nullable(Of Double)
        <JsonProperty("nmbrOfPsngrsMnfsted", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(IntegerValueMinMaxValue_1_Four9))>
        Public Property NmbrOfPsngrsMnfsted As Nullable(Of Double)
        ''' <summary>
        ''' Each element of "shipItnry" is deserialized as a ShipItnry. Nothing omits the key, while
        ''' an empty array is still written as [].
        ''' </summary>
        <JsonProperty("shipItnry", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property ShipItnry As ShipItnry()
        <JsonProperty("totalNmbrOfLines", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(IntegerValueMinMaxValue_1_Five9))>
        Public Property TotalNmbrOfLines As Nullable(Of Double)
        ''' <summary>
        ''' Unlike the counts above, this total is typed String, so code that adds or compares it
        ''' must parse it first.
        ''' </summary>
        <JsonProperty("totalNoOfTrnsprtEqmtMnfsted", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_005))>
        Public Property TotalNoOfTrnsprtEqmtMnfsted As String
        <JsonProperty("voyageNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_010))>
        Public Property VoyageNo As String
    End Class

    ''' <summary>
    ''' ShipItnry objects appear only as elements of VoyageDtls.ShipItnry in this file.
    ''' </summary>
    Public Class ShipItnry
        <JsonProperty("prtOfCallCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_006))>
        Public Property PrtOfCallCdd As String
        <JsonProperty("prtOfCallName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
        Public Property PrtOfCallName As String
        ''' <summary>
        ''' ShipItnrySeq is text, so sorting the itinerary by it compares characters, and "10"
        ''' orders before "9" unless it is parsed as a number first.
        ''' </summary>
        <JsonProperty("shipItnrySeq", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_006))>
        Public Property ShipItnrySeq As String
    End Class

End Namespace
