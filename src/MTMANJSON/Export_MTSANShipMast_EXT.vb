' Defines two JSON shapes that Newtonsoft.Json maps to and from camel-case keys. One holds text
' about the parties, places and description of a consignment, and the other holds its measures and
' values. Neither class has logic of its own, and every property carries the same attribute pair.
' When writing, a property left as Nothing is dropped; when reading, an explicit JSON null is
' rejected while an absent key is accepted. Each non-null value passes through the converter type
' named on its property, so that converter decides how the value is checked and written.
Imports EximTrn.OUT_Mapping.VBT
Imports Newtonsoft.Json
Imports System.Runtime.ExceptionServices

Namespace MTMANJSON

    ''' <summary>
    ''' Holds only string properties. The JSON key for each comes from its JsonProperty attribute
    ''' rather than the VB name, so renaming a property leaves the output unchanged, but editing an
    ''' attribute string changes it. The properties fall into groups by key prefix (cnsgne, cnsgnr,
    ''' notfdParty, prtOf), plus a few standalone codes.
    ''' </summary>
    Public Class MastrCnsgmtDecTrnsprtDoc

        ''' <summary>
        ''' Set only CnsgneCity on a new instance and serialize it, and the output object's sole key
        ''' is cnsgneCity. Every other property is Nothing, and NullValueHandling.Ignore skips it.
        ''' </summary>
        <JsonProperty("cnsgneCity", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
        Public Property CnsgneCity As String

        <JsonProperty("cnsgneCntryCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_002))>
        Public Property CnsgneCntryCd As String

        <JsonProperty("cnsgneCntrySubDiv", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
        Public Property CnsgneCntrySubDiv As String

        <JsonProperty("cnsgneCntrySubDivName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_035))>
        Public Property CnsgneCntrySubDivName As String

        <JsonProperty("cnsgnePstcd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
        Public Property CnsgnePstcd As String

        ''' <summary>
        ''' Nothing and an empty string behave differently here. Nothing omits the key entirely,
        ''' whereas an empty string is a non-null value that reaches the attached converter, which
        ''' then decides whether to accept it.
        ''' </summary>
        <JsonProperty("cnsgnesCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_017))>
        Public Property CnsgnesCd As String

        <JsonProperty("cnsgnesName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
        Public Property CnsgnesName As String

        <JsonProperty("cnsgneStreetAddress", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
        Public Property CnsgneStreetAddress As String

        <JsonProperty("cnsgnrCdTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
        Public Property CnsgnrCdTyp As String

        <JsonProperty("cnsgnrCity", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
        Public Property CnsgnrCity As String

        ''' <summary>
        ''' The consignor keys mirror the consignee block above, but the spellings differ: the
        ''' subdivision key here ends in Cd (cnsgnrCntrySubDivCd) and the code key is cnsgnrsCd.
        ''' Keep each key string exactly as written, since the key is what appears in the JSON.
        ''' </summary>
        <JsonProperty("cnsgnrCntryCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_002))>
        Public Property CnsgnrCntryCd As String

        <JsonProperty("cnsgnrCntrySubDivCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
        Public Property CnsgnrCntrySubDivCd As String

        <JsonProperty("cnsgnrCntrySubDivName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_035))>
        Public Property CnsgnrCntrySubDivName As String

        <JsonProperty("cnsgnrPstcd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
        Public Property CnsgnrPstcd As String

        <JsonProperty("cnsgnrsCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_017))>
        Public Property CnsgnrsCd As String

        <JsonProperty("cnsgnrsName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
        Public Property CnsgnrsName As String

        <JsonProperty("cnsgnrStreetAddress", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
        Public Property CnsgnrStreetAddress As String

        <JsonProperty("goodsDescAsPerBl", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_512))>
        Public Property GoodsDescAsPerBl As String

        <JsonProperty("nameOfAnyOtherNotfdParty", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
        Public Property NameOfAnyOtherNotfdParty As String

        <JsonProperty("notfdPartyCity", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
        Public Property NotfdPartyCity As String

        ''' <summary>
        ''' This country code uses a different converter type from the consignee and consignor
        ''' country codes, so the notified party block is not a straight copy of the other two.
        ''' Check the converter before reusing settings across blocks.
        ''' </summary>
        <JsonProperty("notfdPartyCntryCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_002))>
        Public Property NotfdPartyCntryCd As String

        <JsonProperty("notfdPartyCntrySubDiv", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
        Public Property NotfdPartyCntrySubDiv As String

        <JsonProperty("notfdPartyCntrySubDivName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_035))>
        Public Property NotfdPartyCntrySubDivName As String

        <JsonProperty("notfdPartyPstcd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
        Public Property NotfdPartyPstcd As String

        <JsonProperty("notfdPartyStreetAddress", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
        Public Property NotfdPartyStreetAddress As String

        <JsonProperty("panOfNotfdParty", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_017))>
        Public Property PanOfNotfdParty As String

        ''' <summary>
        ''' The two port code properties use different converter types from each other, so a value
        ''' accepted for one is not necessarily accepted for the other. Their name companions share
        ''' a single converter type.
        ''' </summary>
        <JsonProperty("prtOfAcptCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_5_006))>
        Public Property PrtOfAcptCdd As String

        <JsonProperty("prtOfAcptName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
        Public Property PrtOfAcptName As String

        <JsonProperty("prtOfReceiptCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_5_010))>
        Public Property PrtOfReceiptCdd As String

        <JsonProperty("prtOfReceiptName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
        Public Property PrtOfReceiptName As String

        <JsonProperty("typOfCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
        Public Property TypOfCd As String

        <JsonProperty("typOfNotfdPartyCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
        Public Property TypOfNotfdPartyCd As String

        <JsonProperty("ucrCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_035))>
        Public Property UcrCd As String

        <JsonProperty("ucrTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
        Public Property UcrTyp As String

    End Class


    ''' <summary>
    ''' Mixes string and nullable Double properties. The Double? type lets a measure stay unset, so
    ''' its key is omitted rather than written as zero; a plain Double would always hold a value and
    ''' always be serialized.
    ''' </summary>
    Public Class MastrCnsgmtDecTrnsprtDocMsr

        <JsonProperty("crncyCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
        Public Property CrncyCd As String

        ''' <summary>
        ''' GrossVolume, GrossWeight and NetWeight share one converter type, while
        ''' InvoiceValueOfCnsgmt uses another. Changing how the weights are handled therefore does
        ''' not affect the invoice value.
        ''' </summary>
        <JsonProperty("grossVolume", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(DoubleValueMinMaxValue_0_Twelve9_Three9))>
        Public Property GrossVolume As Double?

        <JsonProperty("grossWeight", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(DoubleValueMinMaxValue_0_Twelve9_Three9))>
        Public Property GrossWeight As Double?

        <JsonProperty("invoiceValueOfCnsgmt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(DoubleValueMinMaxValue_0_1SixteenZero))>
        Public Property InvoiceValueOfCnsgmt As Double?

        <JsonProperty("marksNoOnPkgs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_512))>
        Public Property MarksNoOnPkgs As String

        <JsonProperty("netWeight", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(DoubleValueMinMaxValue_0_Twelve9_Three9))>
        Public Property NetWeight As Double?

        ''' <summary>
        ''' Held as Double? like the measures above, but paired with its own converter type. A
        ''' change to the weight or invoice converters does not touch the package count, and vice
        ''' versa.
        ''' </summary>
        <JsonProperty("nmbrOfPkgs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(IntegerValueMinMaxValue_1_Eight9))>
        Public Property NmbrOfPkgs As Double?

        <JsonProperty("typsOfPkgs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_1_003))>
        Public Property TypsOfPkgs As String

        ''' <summary>
        ''' Nothing here links a unit to its measure. A caller can set GrossVolume without
        ''' UnitOfVolume, or a weight without UnitOfWeight, and each property is then serialized or
        ''' omitted on its own.
        ''' </summary>
        <JsonProperty("unitOfVolume", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
        Public Property UnitOfVolume As String

        <JsonProperty("unitOfWeight", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
        Public Property UnitOfWeight As String

    End Class

End Namespace
