' Defines plain data classes that Newtonsoft.Json maps to and from JSON objects, each property
' bound to the short key named in its JsonProperty attribute. Most properties follow one pattern.
' Required.DisallowNull lets a key be missing but rejects an explicit JSON null when reading.
' NullValueHandling.Ignore leaves a property that is Nothing out of the written JSON, so Nothing
' stands for an absent key in both directions. Most properties also name a converter type that
' Newtonsoft runs in place of its default handling whenever that property is read or written. The
' classes hold no logic and do not refer to one another in this file.
Imports Newtonsoft.Json

Namespace MTMANJSON
#Region "HCDEC"

    ''' <summary>
    ''' Every property here is a string using the shared pattern. Each value passes through its own
    ''' named converter, so changing an attribute's type argument changes how that key is parsed and
    ''' written while the property type stays String.
    ''' </summary>
    Public Class MastrCnsgmtDecLocCstm
        <JsonProperty("crgoMvmt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_004))> _
        Public Property CrgoMvmt As String
        <JsonProperty("destPrt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_010))> _
        Public Property DestPrt As String
        <JsonProperty("firstPrtOfEntry", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_006))> _
        Public Property FirstPrtOfEntry As String
        <JsonProperty("itemTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_002))> _
        Public Property ItemTyp As String
        <JsonProperty("natrOfCrgo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_004))> _
        Public Property NatrOfCrgo As String
        <JsonProperty("nxtPrtOfUnlading", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_006))> _
        Public Property NxtPrtOfUnlading As String
        <JsonProperty("typOfCrgo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_002))> _
        Public Property TypOfCrgo As String
    End Class

    ''' <summary>
    ''' Mixes converter-bound strings and a sequence number with two keys that are configured
    ''' differently. A caller filling an instance should leave unused fields as Nothing rather than
    ''' empty strings, because only Nothing is dropped from the output.
    ''' </summary>
    Public Class MastrCnsgmtDecItemDtl
        <JsonProperty("crgoItemDesc", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_256))> _
        Public Property CrgoItemDesc As String
        ''' <summary>
        ''' The number is Nullable(Of Double), not a plain value type, so that a missing key stays
        ''' Nothing and is skipped on write; its JSON form is left to the named converter.
        ''' </summary>
        <JsonProperty("crgoItemSeqNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(IntegerValueMinMaxValue_1_Five9))> _
        Public Property CrgoItemSeqNmbr As System.Nullable(Of Double)
        <JsonProperty("hsCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_008))> _
        Public Property HsCd As String
        ''' <summary>
        ''' UnoCd and ImdgCd carry only a key name, so they fall back to serializer defaults. An
        ''' explicit null is accepted on read, no converter runs, and Nothing is written as null
        ''' unless the serializer's own settings ignore nulls.
        ''' </summary>
        <JsonProperty("unoCd")>
        Public Property UnoCd As String
        <JsonProperty("imdgCd")>
        Public Property ImdgCd As String
    End Class

    ''' <summary>
    ''' The largest class here: mostly converter-bound strings, plus three Nullable(Of Double)
    ''' fields (weight, sequence number, package count) and one string with no converter. Every
    ''' member uses the shared DisallowNull/Ignore pairing, so any subset of keys may appear in the
    ''' JSON.
    ''' </summary>
    Public Class HouseCargoDecTrnsprtEqmt
        <JsonProperty("adtnlEqmtHold", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_256))> _
        Public Property AdtnlEqmtHold As String
        <JsonProperty("cntrAgntCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_017))> _
        Public Property CntrAgntCd As String
        ''' <summary>
        ''' The Nullable(Of Double) type lets weight be absent, which is distinct from a weight of
        ''' zero. Zero is a real value and is always written, while Nothing is omitted.
        ''' </summary>
        <JsonProperty("cntrWeight", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(IntegerValueMinMaxValue_0_Thirteen9))> _
        Public Property CntrWeight As System.Nullable(Of Double)
        <JsonProperty("eqmtId", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_017))> _
        Public Property EqmtId As String
        <JsonProperty("eqmtLoadStatus", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_003))> _
        Public Property EqmtLoadStatus As String
        <JsonProperty("eqmtSealNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_015))> _
        Public Property EqmtSealNmbr As String
        <JsonProperty("eqmtSealTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_005))> _
        Public Property EqmtSealTyp As String
        <JsonProperty("eqmtSeqNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(IntegerValueMinMaxValue_1_Five9))> _
        Public Property EqmtSeqNo As System.Nullable(Of Double)
        <JsonProperty("eqmtSize", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_004))> _
        Public Property EqmtSize As String
        <JsonProperty("eqmtStatus", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_003))> _
        Public Property EqmtStatus As String
        <JsonProperty("eqmtTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_003))> _
        Public Property EqmtTyp As String
        ''' <summary>
        ''' EventDt has no converter, so this class checks no format or length for it. It is read
        ''' and written through Newtonsoft's ordinary string handling.
        ''' </summary>
        <JsonProperty("eventDt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property EventDt As String
        <JsonProperty("finalDestLoc", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_5_010))> _
        Public Property FinalDestLoc As String
        <JsonProperty("otherEqmtId", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_256))> _
        Public Property OtherEqmtId As String
        ''' <summary>
        ''' SocFlag is a single string handled by its named converter, like ModeOfTrnsprt further
        ''' down. Both stay strings in memory, so any comparison against them by other code is a
        ''' string comparison.
        ''' </summary>
        <JsonProperty("socFlag", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_001))> _
        Public Property SocFlag As String
        <JsonProperty("totalNmbrOfPkgs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(IntegerValueMinMaxValue_1_Eight9))> _
        Public Property TotalNmbrOfPkgs As System.Nullable(Of Double)
    End Class

    ''' <summary>
    ''' Holds code and name pairs together with a Nullable(Of Double) sequence number. All six
    ''' properties use the shared pattern, so a partly filled instance serializes to only the keys
    ''' that were set.
    ''' </summary>
    Public Class MastrCnsgmtDecItnry
        <JsonProperty("modeOfTrnsprt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_001))> _
        Public Property ModeOfTrnsprt As String
        <JsonProperty("nxtPrtOfCallCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_5_010))> _
        Public Property NxtPrtOfCallCdd As String
        <JsonProperty("nxtPrtOfCallName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_256))> _
        Public Property NxtPrtOfCallName As String
        <JsonProperty("prtOfCallCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_5_010))> _
        Public Property PrtOfCallCdd As String
        <JsonProperty("prtOfCallName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_256))> _
        Public Property PrtOfCallName As String
        ''' <summary>
        ''' The sequence number being Nothing and being zero are different cases. Only Nothing drops
        ''' the key, so code that orders these records by it must decide how to treat a missing
        ''' value.
        ''' </summary>
        <JsonProperty("prtOfCallSeqNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(IntegerValueMinMaxValue_1_Four9))> _
        Public Property PrtOfCallSeqNmbr As System.Nullable(Of Double)
    End Class

    ''' <summary>
    ''' Every member uses the shared pattern. All except InfoDt go through a named converter.
    ''' </summary>
    Public Class McAdtnlDec
        <JsonProperty("infoCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_035))> _
        Public Property InfoCd As String
        ''' <summary>
        ''' InfoDt is a plain string with no converter, so any date format the receiver expects must
        ''' be produced by the caller before assignment.
        ''' </summary>
        <JsonProperty("infoDt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property InfoDt As String
        <JsonProperty("infoMsr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_005))> _
        Public Property InfoMsr As String
        <JsonProperty("infoQualifier", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_010))> _
        Public Property InfoQualifier As String
        <JsonProperty("infoText", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_100))> _
        Public Property InfoText As String
        <JsonProperty("infoTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_010))> _
        Public Property InfoTyp As String
        ''' <summary>
        ''' RefSerialNo and TagRef use the same converter type, so both keys are held to the same
        ''' handling on read and write.
        ''' </summary>
        <JsonProperty("refSerialNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_005))> _
        Public Property RefSerialNo As String
        <JsonProperty("tagRef", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_005))> _
        Public Property TagRef As String
    End Class
#End Region

End Namespace
