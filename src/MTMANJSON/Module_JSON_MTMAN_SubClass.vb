' Plain data classes describe nested JSON objects for Newtonsoft.Json, so they hold values and
' have no behaviour of their own. Each property's JsonProperty attribute fixes its JSON key, so
' renaming a Visual Basic property leaves the JSON unchanged, while editing a PropertyName string
' changes it. Required.DisallowNull lets a member be absent but rejects an explicit JSON null, and
' NullValueHandling.Ignore leaves Nothing-valued members out of the output. Nearly every property
' also has a custom JsonConverter, and its rules live in that converter class, not here.
Imports Newtonsoft.Json

Namespace MTMANJSON
''' <summary>
''' Describes one cargo item. A freshly created instance has all seven members Nothing, so
''' serializing it untouched gives an empty JSON object.
''' </summary>
Public Class HouseCargoDecItemDtl

  ''' <summary>
  ''' The JsonProperty and JsonConverter attributes work as a pair, so keep both when copying a
  ''' property.
  ''' </summary>
  <JsonProperty(PropertyName:="crgoItemDesc", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_1_256))>
  Public Property CrgoItemDesc As String

  ''' <summary>
  ''' Numeric members are nullable Double so that Nothing, which is skipped on output, stays
  ''' distinct from zero, which is written.
  ''' </summary>
  <JsonProperty(PropertyName:="crgoItemSeqNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(IntegerValueMinMaxValue_1_Five9))>
  Public Property CrgoItemSeqNmbr As Double?

  <JsonProperty(PropertyName:="hsCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_1_008))>
  Public Property HsCd As String

  <JsonProperty(PropertyName:="imdgCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_1_004))>
  Public Property ImdgCd As String

  ''' <summary>
  ''' The JSON key and converter here match NmbrOfPkgs in HouseCargoDecPrevRef, so a change to that
  ''' converter affects both classes.
  ''' </summary>
  <JsonProperty(PropertyName:="nmbrOfPkgs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(IntegerValueMinMaxValue_0_Eight9))>
  Public Property NmbrOfPkgs As Double?

  <JsonProperty(PropertyName:="typOfPkgs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_0_003))>
  Public Property TypOfPkgs As String

  <JsonProperty(PropertyName:="unoCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_1_005))>
  Public Property UnoCd As String
End Class

''' <summary>
''' Describes one port of call in an itinerary, ordered by PrtOfCallSeqNmbr.
''' </summary>
Public Class HouseCargoDecItnry
  <JsonProperty(PropertyName:="modeOfTrnsprt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_001))>
  Public Property ModeOfTrnsprt As String

  ''' <summary>
  ''' The JSON key ends in "Cdd", and the property name mirrors it as it stands. Correcting either
  ''' spelling would change which JSON member binds here.
  ''' </summary>
  <JsonProperty(PropertyName:="nxtPrtOfCallCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_5_010))>
  Public Property NxtPrtOfCallCdd As String

  <JsonProperty(PropertyName:="nxtPrtOfCallName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
  Public Property NxtPrtOfCallName As String

  ''' <summary>
  ''' Uses the same converter as NxtPrtOfCallCdd, so current-port and next-port codes follow one
  ''' rule.
  ''' </summary>
  <JsonProperty(PropertyName:="prtOfCallCdd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_5_010))>
  Public Property PrtOfCallCdd As String

  <JsonProperty(PropertyName:="prtOfCallName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_0_256))>
  Public Property PrtOfCallName As String

  ''' <summary>
  ''' Unlike the other members of this class, this one is numeric, so it is held as a nullable
  ''' Double and left out when Nothing.
  ''' </summary>
  <JsonProperty(PropertyName:="prtOfCallSeqNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(IntegerValueMinMaxValue_1_Four9))>
  Public Property PrtOfCallSeqNmbr As Double?
End Class
''' <summary>
''' Groups the cargo-movement members. All of them are optional strings.
''' </summary>
Public Class HouseCargoDecLocCstm
  <JsonProperty(PropertyName:="crgoMvmt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_1_002))>
  Public Property CrgoMvmt As String

  ''' <summary>
  ''' DestPrt uses a different converter from FirstPrtOfEntry and NxtPrtOfUnlading, so do not merge
  ''' these attributes assuming the port fields share one rule.
  ''' </summary>
  <JsonProperty(PropertyName:="destPrt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_5_010))>
  Public Property DestPrt As String

  <JsonProperty(PropertyName:="firstPrtOfEntry", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_5_006))>
  Public Property FirstPrtOfEntry As String

  <JsonProperty(PropertyName:="itemTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_1_002))>
  Public Property ItemTyp As String

  <JsonProperty(PropertyName:="natrOfCrgo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_1_004))>
  Public Property NatrOfCrgo As String

  <JsonProperty(PropertyName:="nxtPrtOfUnlading", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_5_006))>
  Public Property NxtPrtOfUnlading As String

  <JsonProperty(PropertyName:="typOfCrgo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_1_002))>
  Public Property TypOfCrgo As String

End Class

''' <summary>
''' Holds a reference to an earlier declaration. It has eleven optional members.
''' </summary>
Public Class HouseCargoDecPrevRef

  <JsonProperty(PropertyName:="cinTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_0_004))>
  Public Property CinTyp As String

  ''' <summary>
  ''' CsnDt is the only property in the file without a converter, so the default serializer writes
  ''' any string here unchecked.
  ''' </summary>
  <JsonProperty(PropertyName:="csnDt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  Public Property CsnDt As String

  ''' <summary>
  ''' CsnNmbr's converter differs from the ones on the package counts, so its numeric range rule is
  ''' separate.
  ''' </summary>
  <JsonProperty(PropertyName:="csnNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(IntegerValueMinMaxValue_0_Seven9))>
  Public Property CsnNmbr As Double?

  <JsonProperty(PropertyName:="csnRptngTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_0_004))>
  Public Property CsnRptngTyp As String

  <JsonProperty(PropertyName:="csnSbmtdBy", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_0_020))>
  Public Property CsnSbmtdBy As String

  <JsonProperty(PropertyName:="csnSbmtdTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_0_004))>
  Public Property CsnSbmtdTyp As String

  <JsonProperty(PropertyName:="csnSiteId", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_0_006))>
  Public Property CsnSiteId As String

  <JsonProperty(PropertyName:="mcinPcin", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_0_020))>
  Public Property McinPcin As String

  ''' <summary>
  ''' Shares its JSON key and converter with NmbrOfPkgs in HouseCargoDecItemDtl.
  ''' </summary>
  <JsonProperty(PropertyName:="nmbrOfPkgs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(IntegerValueMinMaxValue_0_Eight9))>
  Public Property NmbrOfPkgs As Double?

  <JsonProperty(PropertyName:="splitIndctr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_0_002))>
  Public Property SplitIndctr As String

  <JsonProperty(PropertyName:="typOfPackage", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_0_004))>
  Public Property TypOfPackage As String

End Class
''' <summary>
''' Holds the two transhipper strings. Both use the same converter, so one rule covers both.
''' </summary>
Public Class HouseCargoDecTrnshpr
  <JsonProperty(PropertyName:="trnshprBond", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_1_010))>
  Public Property TrnshprBond As String

  <JsonProperty(PropertyName:="trnshprCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
  <JsonConverter(GetType(StringLengthMinMaxValue_1_010))>
  Public Property TrnshprCd As String
End Class
End Namespace
