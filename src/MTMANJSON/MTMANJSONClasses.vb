Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters
Imports Newtonsoft.Json.Schema

Namespace MTMANJSON


''' <summary>
''' Party, port and goods fields of one house bill of lading. Each JSON key comes from PropertyName,
''' not from the VB property name. A property can be renamed without changing the output, but its
''' PropertyName string must stay as the filing expects it.
''' </summary>
Public Class HouseCargoDecTrnsprtDoc
    ''' <summary>
    ''' Every field repeats this attribute pattern. NullValueHandling.Ignore leaves a property that
    ''' is Nothing out of the written JSON, so its converter is never called. Required.DisallowNull
    ''' makes reading reject an explicit JSON null but still accept a missing key. A field can
    ''' therefore be absent, but never null.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgneCity", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
    Public Property CnsgneCity As String

    ''' <summary>
    ''' Newtonsoft writes properties in their declaration order when no Order is given. Moving a
    ''' property here changes the key order in the output, but reading matches by key and is
    ''' unaffected. This country code uses the converter type ending _1_002, while NotfdPartyCntryCd
    ''' uses _0_002, so copying attributes between them changes which converter runs.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgneCntryCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_002))>
    Public Property CnsgneCntryCd As String

    ''' <summary>
    ''' Ignore drops only Nothing. An empty string is not Nothing, so "" is passed to the converter
    ''' rather than skipped. Set a field to Nothing to leave it out.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgneCntrySubDiv", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
    Public Property CnsgneCntrySubDiv As String

    ''' <summary>
    ''' Each party's subdivision has a code field and a name field. The name always uses the _0_035
    ''' converter type, which UcrCd shares, so changing that converter affects all four fields.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgneCntrySubDivName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_035))>
    Public Property CnsgneCntrySubDivName As String

    ''' <summary>
    ''' Postcodes use the same _0_009 converter type as the subdivision codes. Any change to that
    ''' class reaches every party's postcode and subdivision code at once.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgnePstcd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
    Public Property CnsgnePstcd As String

    ''' <summary>
    ''' The key is spelled "cnsgnesCd", with an extra "s" after cnsgne, unlike keys such as
    ''' "cnsgneCity". When reading, Newtonsoft tolerates a difference in letter case but not in
    ''' spelling, so the extra letter must stay.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgnesCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_017))>
    Public Property CnsgnesCd As String

    ''' <summary>
    ''' CnsgnesName shares the "cnsgnes" spelling with CnsgnesCd. It uses the same _1_070 converter
    ''' type as the city and street address fields.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgnesName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
    Public Property CnsgnesName As String

    ''' <summary>
    ''' The street address is a single string, with no separate keys for further address lines.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgneStreetAddress", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
    Public Property CnsgneStreetAddress As String

    ''' <summary>
    ''' Only the consignor has a code-type key of its own in this class. The other type keys are the
    ''' unprefixed "typOfCd" and "typOfNotfdPartyCd".
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgnrCdTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
    Public Property CnsgnrCdTyp As String

    ''' <summary>
    ''' The consignor fields mirror the consignee fields and use the same converter type for each
    ''' matching field. The exception is the subdivision code key, which takes a "Cd" suffix here.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgnrCity", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
    Public Property CnsgnrCity As String

    ''' <summary>
    ''' This uses the same converter type as CnsgneCntryCd, so both country codes are handled alike
    ''' when written or read.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgnrCntryCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_002))>
    Public Property CnsgnrCntryCd As String

    ''' <summary>
    ''' The key is "cnsgnrCntrySubDivCd", while the matching consignee and notified party keys end
    ''' in "SubDiv". A mapper that builds keys from one pattern would produce the wrong name for one
    ''' of them.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgnrCntrySubDivCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
    Public Property CnsgnrCntrySubDivCd As String

    <JsonProperty(PropertyName:="cnsgnrCntrySubDivName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_035))>
    Public Property CnsgnrCntrySubDivName As String

    <JsonProperty(PropertyName:="cnsgnrPstcd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
    Public Property CnsgnrPstcd As String

    ''' <summary>
    ''' Party codes for consignor and consignee share the _0_017 converter type with
    ''' PanOfNotfdParty.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgnrsCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_017))>
    Public Property CnsgnrsCd As String

    ''' <summary>
    ''' As with the consignee, the key carries an "s" after the party prefix ("cnsgnrsName"). The
    ''' address keys below drop it.
    ''' </summary>
    <JsonProperty(PropertyName:="cnsgnrsName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
    Public Property CnsgnrsName As String

    <JsonProperty(PropertyName:="cnsgnrStreetAddress", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
    Public Property CnsgnrStreetAddress As String

    ''' <summary>
    ''' In this class only the goods description uses the _1_512 converter type. MarksNoOnPkgs in
    ''' the measurement class shares it, so one change to that converter touches both.
    ''' </summary>
    <JsonProperty(PropertyName:="goodsDescAsPerBl", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_512))>
    Public Property GoodsDescAsPerBl As String

    ''' <summary>
    ''' This key does not start with the notfdParty prefix that the other notified party keys share.
    ''' Searching by that prefix will miss it.
    ''' </summary>
    <JsonProperty(PropertyName:="nameOfAnyOtherNotfdParty", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
    Public Property NameOfAnyOtherNotfdParty As String

    <JsonProperty(PropertyName:="notfdPartyCity", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
    Public Property NotfdPartyCity As String

    ''' <summary>
    ''' The notified party's country code uses _0_002 rather than the _1_002 used for consignee and
    ''' consignor, so the three country codes are not handled by one converter.
    ''' </summary>
    <JsonProperty(PropertyName:="notfdPartyCntryCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_002))>
    Public Property NotfdPartyCntryCd As String

    <JsonProperty(PropertyName:="notfdPartyCntrySubDiv", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
    Public Property NotfdPartyCntrySubDiv As String

    <JsonProperty(PropertyName:="notfdPartyCntrySubDivName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_035))>
    Public Property NotfdPartyCntrySubDivName As String

    <JsonProperty(PropertyName:="notfdPartyPstcd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_009))>
    Public Property NotfdPartyPstcd As String

    <JsonProperty(PropertyName:="notfdPartyStreetAddress", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_070))>
    Public Property NotfdPartyStreetAddress As String

    ''' <summary>
    ''' PanOfNotfdParty is written under "panOfNotfdParty" and goes through the same converter type
    ''' as the party code fields.
    ''' </summary>
    <JsonProperty(PropertyName:="panOfNotfdParty", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_017))>
    Public Property PanOfNotfdParty As String

    ''' <summary>
    ''' The key ends in "Cdd" and must keep that spelling. Acceptance and receipt codes use
    ''' different converter types, _5_006 and _5_010.
    ''' </summary>
    <JsonProperty(PropertyName:="prtOfAcptCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_5_006))>
    Public Property PrtOfAcptCdd As String

    ''' <summary>
    ''' The port of acceptance and port of receipt names share the _0_256 converter type. Each name
    ''' is independent of its code field, so either can be written without the other.
    ''' </summary>
    <JsonProperty(PropertyName:="prtOfAcptName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
    Public Property PrtOfAcptName As String

    <JsonProperty(PropertyName:="prtOfReceiptCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_5_010))>
    Public Property PrtOfReceiptCdd As String

    <JsonProperty(PropertyName:="prtOfReceiptName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
    Public Property PrtOfReceiptName As String

    ''' <summary>
    ''' This key has no party prefix. Nothing in this class ties it to a particular party's code
    ''' field.
    ''' </summary>
    <JsonProperty(PropertyName:="typOfCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
    Public Property TypOfCd As String

    <JsonProperty(PropertyName:="typOfNotfdPartyCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
    Public Property TypOfNotfdPartyCd As String

    ''' <summary>
    ''' UcrCd and UcrTyp form a pair, but each is omitted or written on its own. Setting one does
    ''' not require the other.
    ''' </summary>
    <JsonProperty(PropertyName:="ucrCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_035))>
    Public Property UcrCd As String

    <JsonProperty(PropertyName:="ucrTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
    Public Property UcrTyp As String

End Class

''' <summary>
''' Measurement and value fields for the same bill. The numeric fields are nullable so that an unset
''' value stays Nothing and is omitted. With a plain Double, an unset field would hold 0 and would
''' always be written.
''' </summary>
Public Class HouseCargoDecTrnsprtDocMsr
    ''' <summary>
    ''' The currency code is a separate string from InvoiceValueOfCnsgmt. A value set without a
    ''' currency is still written, because nothing here links the two.
    ''' </summary>
    <JsonProperty(PropertyName:="crncyCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
    Public Property CrncyCd As String

    ''' <summary>
    ''' Here 0 counts as a real value, not as unset. GrossVolume = 0 is written, while GrossVolume =
    ''' Nothing is left out.
    ''' </summary>
    <JsonProperty(PropertyName:="grossVolume", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(DoubleValueMinMaxValue_0_Twelve9_Three9))>
    Public Property GrossVolume As Double?

    ''' <summary>
    ''' On reading, a JSON null for this key fails under DisallowNull even though the property type
    ''' is nullable. Only a missing key leaves the property as Nothing.
    ''' </summary>
    <JsonProperty(PropertyName:="grossWeight", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(DoubleValueMinMaxValue_0_Twelve9_Three9))>
    Public Property GrossWeight As Double?

    ''' <summary>
    ''' The invoice value uses its own converter type, distinct from the one shared by GrossVolume,
    ''' GrossWeight and NetWeight.
    ''' </summary>
    <JsonProperty(PropertyName:="invoiceValueOfCnsgmt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(DoubleValueMinMaxValue_0_1SixteenZero))>
    Public Property InvoiceValueOfCnsgmt As Double?

    <JsonProperty(PropertyName:="marksNoOnPkgs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_512))>
    Public Property MarksNoOnPkgs As String

    ''' <summary>
    ''' NetWeight shares its converter type with GrossWeight. No code in this class compares the
    ''' two, so a net weight above the gross weight is written as given.
    ''' </summary>
    <JsonProperty(PropertyName:="netWeight", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(DoubleValueMinMaxValue_0_Twelve9_Three9))>
    Public Property NetWeight As Double?

    ''' <summary>
    ''' The package count and TypsOfPkgs are independent properties. A count set without a package
    ''' type is still written with no type key beside it.
    ''' </summary>
    <JsonProperty(PropertyName:="nmbrOfPkgs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(IntegerValueMinMaxValue_1_Eight9))>
    Public Property NmbrOfPkgs As Double?

    ''' <summary>
    ''' TypsOfPkgs uses _1_003, while the unit and currency codes use _0_003, so these three-letter
    ''' codes pass through different converters.
    ''' </summary>
    <JsonProperty(PropertyName:="typsOfPkgs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_1_003))>
    Public Property TypsOfPkgs As String

    ''' <summary>
    ''' UnitOfVolume is not tied to GrossVolume. Leaving the unit Nothing while setting the volume
    ''' writes the number with no unit key.
    ''' </summary>
    <JsonProperty(PropertyName:="unitOfVolume", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
    Public Property UnitOfVolume As String

    ''' <summary>
    ''' UnitOfWeight applies to both GrossWeight and NetWeight, since each weight has no unit field
    ''' of its own. Setting it to Nothing omits the unit for both.
    ''' </summary>
    <JsonProperty(PropertyName:="unitOfWeight", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
    <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
    Public Property UnitOfWeight As String

End Class

End Namespace
