' Models a declaration message as a tree of classes that Newtonsoft.Json reads and writes. Master
' is the root and holds four single nested objects plus arrays of detail records. AmendDet,
' AuthPrsn, DecRef and ErrCd are flat records of strings and nullable numbers. Except for one
' field, every property here may be missing from the JSON but fails deserialization if given an
' explicit null. A property left as Nothing is skipped on output, so a partly filled object writes
' only the keys that were set. DecRef's manifest or rotation number is the exception and must be
' present.
Imports Newtonsoft.Json


Namespace MTMANJSON

    ''' <summary>
    ''' Master DataContract Class Implementation 
    ''' </summary>
    ''' <remarks></remarks>
    Public Class Master

        ''' <summary>
        ''' Private variable for decRef
        ''' </summary>
        ''' <remarks></remarks>
        Private _DecRef As DecRef

        ''' <summary>
        ''' Get/Set decRef 
        ''' </summary>
        ''' <value>this is optional field</value>
        ''' <returns>field decRef</returns>
        ''' <remarks></remarks>
        <JsonProperty("decRef", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property DecRef() As DecRef
            Get
                ' The getter hands back the stored DecRef object itself, so changes made through
                ' the returned reference are seen by this Master and by the next serialization.
                Return _DecRef
            End Get
            Set(ByVal value As DecRef)
                ' Assigning Nothing is allowed in code; DisallowNull only rejects a JSON null
                ' while reading, and on writing NullValueHandling.Ignore drops the decRef key
                ' instead of writing null.
                _DecRef = value
            End Set
        End Property

        ''' <summary>
        ''' Private variable for authPrsn
        ''' </summary>
        ''' <remarks></remarks>
        Private _AuthPrsn As AuthPrsn

        ''' <summary>
        ''' Get/Set authPrsn 
        ''' </summary>
        ''' <value>this is optional field</value>
        ''' <returns>field authPrsn</returns>
        ''' <remarks></remarks>
        <JsonProperty("authPrsn", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property AuthPrsn() As AuthPrsn
            Get
                ' Returns the same AuthPrsn instance that was set or deserialized; nothing is
                ' created lazily, so a new Master yields Nothing here.
                Return _AuthPrsn
            End Get
            Set(ByVal value As AuthPrsn)
                _AuthPrsn = value
            End Set
        End Property

        ''' <summary>
        ''' Private variable for vesselDtls
        ''' </summary>
        ''' <remarks></remarks>
        Private _VesselDtls As VesselDtls

        ''' <summary>
        ''' Get/Set vesselDtls 
        ''' </summary>
        ''' <value>this is optional field</value>
        ''' <returns>field vesselDtls</returns>
        ''' <remarks></remarks>
        <JsonProperty("vesselDtls", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property VesselDtls() As VesselDtls
            Get
                Return _VesselDtls
            End Get
            Set(ByVal value As VesselDtls)
                ' No Master property sets Order, so keys are written in the serializer's default
                ' member order rather than a fixed sequence like HeaderField's.
                _VesselDtls = value
            End Set
        End Property

        ''' <summary>
        ''' Private variable for voyageDtls
        ''' </summary>
        ''' <remarks></remarks>
        Private _VoyageDtls As VoyageDtls

        ''' <summary>
        ''' Get/Set voyageDtls 
        ''' </summary>
        ''' <value>this is optional field</value>
        ''' <returns>field voyageDtls</returns>
        ''' <remarks></remarks>
        <JsonProperty("voyageDtls", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property VoyageDtls() As VoyageDtls
            Get
                Return _VoyageDtls
            End Get
            Set(ByVal value As VoyageDtls)
                _VoyageDtls = value
            End Set
        End Property

        ''' <summary>
        ''' Private variable for Amend_det
        ''' </summary>
        ''' <remarks></remarks>
        Private _AmendDet As AmendDet()

        ''' <summary>
        ''' Get/Set Amend_det 
        ''' </summary>
        ''' <value>this is optional field</value>
        ''' <returns>field Amend_det</returns>
        ''' <remarks></remarks>
        <JsonProperty("Amend_det", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property AmendDet() As AmendDet()
            Get
                ' The array is returned by reference, so callers can replace its elements in
                ' place; an empty array is written as [] while Nothing omits Amend_det entirely.
                Return _AmendDet
            End Get
            Set(ByVal value As AmendDet())
                ' The JSON key Amend_det differs in casing and punctuation from the property name;
                ' the JsonProperty name is the one written out.
                _AmendDet = value
            End Set
        End Property

        ''' <summary>
        ''' Private variable for errCD
        ''' </summary>
        ''' <remarks></remarks>
        Private _ErrCd As ErrCd()

        ''' <summary>
        ''' Get/Set errCD 
        ''' </summary>
        ''' <value>this is optional field</value>
        ''' <returns>field errCD</returns>
        ''' <remarks></remarks>
        <JsonProperty("errCD", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property ErrCd() As ErrCd()
            Get
                ' errCD holds ErrCd records whose fields are all optional, so an element with
                ' nothing set serializes as an empty object.
                Return _ErrCd
            End Get
            Set(ByVal value As ErrCd())
                _ErrCd = value
            End Set
        End Property

        ''' <summary>
        ''' Private variable for mastrCnsgmtDec
        ''' </summary>
        ''' <remarks></remarks>
        Private _MastrCnsgmtDec As MastrCnsgmtDec()

        ''' <summary>
        ''' Get/Set mastrCnsgmtDec 
        ''' </summary>
        ''' <value>this is optional field</value>
        ''' <returns>field mastrCnsgmtDec</returns>
        ''' <remarks></remarks>
        <JsonProperty("mastrCnsgmtDec", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property MastrCnsgmtDec() As MastrCnsgmtDec()
            Get
                ' Each element is serialized by the rules of its own type; DisallowNull applies to
                ' the property's own value, not to individual null items inside the array.
                Return _MastrCnsgmtDec
            End Get
            Set(ByVal value As MastrCnsgmtDec())
                _MastrCnsgmtDec = value
            End Set
        End Property

        ''' <summary>
        ''' Private variable for prsnOnBoard
        ''' </summary>
        ''' <remarks></remarks>
        Private _PrsnOnBoard As PrsnOnBoard()

        ''' <summary>
        ''' Get/Set prsnOnBoard 
        ''' </summary>
        ''' <value>this is optional field</value>
        ''' <returns>field prsnOnBoard</returns>
        ''' <remarks></remarks>
        <JsonProperty("prsnOnBoard", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property PrsnOnBoard() As PrsnOnBoard()
            Get
                ' Deserializing a JSON array under prsnOnBoard builds a new array sized to the
                ' input, replacing whatever array was held before.
                Return _PrsnOnBoard
            End Get
            Set(ByVal value As PrsnOnBoard())
                _PrsnOnBoard = value
            End Set
        End Property

        ''' <summary>
        ''' Private variable for tmAdtnlDec
        ''' </summary>
        ''' <remarks></remarks>
        Private _TmAdtnlDec As TmAdtnlDec()

        ''' <summary>
        ''' Get/Set tmAdtnlDec 
        ''' </summary>
        ''' <value>this is optional field</value>
        ''' <returns>field tmAdtnlDec</returns>
        ''' <remarks></remarks>
        <JsonProperty("tmAdtnlDec", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property TmAdtnlDec() As TmAdtnlDec()
            Get
                ' An empty JSON array under tmAdtnlDec yields a zero-length array, not Nothing, so
                ' callers checking for absence must test both.
                Return _TmAdtnlDec
            End Get
            Set(ByVal value As TmAdtnlDec())
                _TmAdtnlDec = value
            End Set
        End Property

        ''' <summary>
        ''' Private variable for tmSuprtDocs
        ''' </summary>
        ''' <remarks></remarks>
        Private _TmSuprtDocs As TmSuprtDoc()

        ''' <summary>
        ''' Get/Set tmSuprtDocs 
        ''' </summary>
        ''' <value>this is optional field</value>
        ''' <returns>field tmSuprtDocs</returns>
        ''' <remarks></remarks>
        <JsonProperty("tmSuprtDocs", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property TmSuprtDocs() As TmSuprtDoc()
            Get
                ' The property and key are plural while the element type is TmSuprtDoc, one
                ' instance per array item.
                Return _TmSuprtDocs
            End Get
            Set(ByVal value As TmSuprtDoc())
                _TmSuprtDocs = value
            End Set
        End Property

        ''' <summary>
        ''' Private variable for voyageTransportEquipment
        ''' </summary>
        ''' <remarks></remarks>
        Private _VoyageTransportEquipment As VoyageTransportEquipment()

        ''' <summary>
        ''' Get/Set voyageTransportEquipment 
        ''' </summary>
        ''' <value>this is optional field</value>
        ''' <returns>field voyageTransportEquipment</returns>
        ''' <remarks></remarks>
        <JsonProperty("voyageTransportEquipment", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property VoyageTransportEquipment() As VoyageTransportEquipment()
            Get
                Return _VoyageTransportEquipment
            End Get
            Set(ByVal value As VoyageTransportEquipment())
                ' Setting this replaces the whole array; earlier contents are not merged.
                _VoyageTransportEquipment = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One element of Master's Amend_det array; its keys begin with capitals, unlike most keys
    ''' here, and are written exactly as the JsonProperty names give them.
    ''' </summary>
    Public Class AmendDet

        <JsonConverter(GetType(StringLengthMinMaxValue_0_002))>
        <JsonProperty("AmendFlag", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property AmendFlag As String

        <JsonConverter(GetType(StringLengthMinMaxValue_0_015))>
        <JsonProperty("AmendRefNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property AmendRefNo As String

        <JsonConverter(GetType(StringLengthMinMaxValue_0_010))>
        <JsonProperty("AmendType", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property AmendType As String


    End Class

    ''' <summary>
    ''' Groups eight codes and names under Master's authPrsn key; each is an optional string passed
    ''' through a converter chosen per field.
    ''' </summary>
    Public Class AuthPrsn


        <JsonConverter(GetType(StringLengthMinMaxValue_1_010))>
        <JsonProperty("authReprsntvCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property AuthReprsntvCd As String

        <JsonConverter(GetType(StringLengthMinMaxValue_1_010))>
        <JsonProperty("authSeaCarrierCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property AuthSeaCarrierCd As String

        <JsonConverter(GetType(StringLengthMinMaxValue_1_030))>
        <JsonProperty("masterName", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property MasterName As String

        <JsonConverter(GetType(StringLengthMinMaxValue_1_015))>
        <JsonProperty("sbmtrCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property SbmtrCd As String

        <JsonConverter(GetType(StringLengthMinMaxValue_1_004))>
        <JsonProperty("sbmtrTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property SbmtrTyp As String

        ''' <summary>
        ''' This is the only AuthPrsn field whose converter type name begins with 0 rather than 1.
        ''' </summary>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_010))>
        <JsonProperty("shpngLineBondNmbr", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property ShpngLineBondNmbr As String

        <JsonConverter(GetType(StringLengthMinMaxValue_1_010))>
        <JsonProperty("shpngLineCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property ShpngLineCd As String

        <JsonConverter(GetType(StringLengthMinMaxValue_1_010))>
        <JsonProperty("trmnlOprtrCd", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property TrmnlOprtrCd As String

    End Class

    ''' <summary>
    ''' Reference data under Master's decRef key, mixing strings with nullable Double numbers; the
    ''' three date fields are plain strings with no converter.
    ''' </summary>
    Public Class DecRef

        <JsonConverter(GetType(StringLengthMinMaxValue_001))>
        <JsonProperty("msgTyp", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property MsgTyp As String

        <JsonConverter(GetType(StringLengthMinMaxValue_5_006))>
        <JsonProperty("prtofRptng", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property PrtofRptng As String

        ''' <summary>
        ''' JobNo is a nullable Double, so leaving it unset omits the key; the same converter type
        ''' is attached to the string SequenceOrControlNumber in HeaderField, so it receives both
        ''' strings and numbers.
        ''' </summary>
        <JsonConverter(GetType(StringLengthMinMaxValue_3_010))>
        <JsonProperty("jobNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property JobNo As Double?

        <JsonProperty("jobDt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property JobDt As String

        <JsonConverter(GetType(StringLengthMinMaxValue_1_004))>
        <JsonProperty("rptngEvent", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property RptngEvent As String

        ''' <summary>
        ''' Required.Always makes this key mandatory: JSON lacking it or giving null fails to
        ''' deserialize, and writing an object whose value is Nothing throws, since no
        ''' NullValueHandling.Ignore is set to skip it.
        ''' </summary>
        <JsonConverter(GetType(StringLengthMinMaxValue_3_010))>
        <JsonProperty("mnfstNoRotnNo", Required:=Required.Always)>
        Public Property MnfstNoRotnNo As Double?

        <JsonProperty("mnfstDtRotnDt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property MnfstDtRotnDt As String

        <JsonConverter(GetType(StringLengthMinMaxValue_0_002))>
        <JsonProperty("vesselTypMvmt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property VesselTypMvmt As String

        ''' <summary>
        ''' DptrMnfstNo shares JobNo's nullable Double type and converter but, unlike MnfstNoRotnNo,
        ''' may be left out.
        ''' </summary>
        <JsonConverter(GetType(StringLengthMinMaxValue_3_010))>
        <JsonProperty("dptrMnfstNo", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property DptrMnfstNo As Double?

        <JsonProperty("dptrMnfstDt", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property DptrMnfstDt As String

    End Class

    ''' <summary>
    ''' One element of Master's errCD array, made of three optional strings.
    ''' </summary>
    Public Class ErrCd

        <JsonConverter(GetType(StringLengthMinMaxValue_0_050))>
        <JsonProperty("errorcode", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property Errorcode As String

        ''' <summary>
        ''' Errormessage and Pathname share one converter type, different from the one on Errorcode.
        ''' </summary>
        <JsonConverter(GetType(StringLengthMinMaxValue_0_100))>
        <JsonProperty("errormessage", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property Errormessage As String

        <JsonConverter(GetType(StringLengthMinMaxValue_0_100))>
        <JsonProperty("pathname", Required:=Required.DisallowNull, NullValueHandling:=NullValueHandling.Ignore)>
        Public Property Pathname As String

    End Class

End Namespace
