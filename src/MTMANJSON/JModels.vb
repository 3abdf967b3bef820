' Models the JSON shape of a master consignment declaration for Newtonsoft.Json. MastrCnsgmtDec is
' the root, and it holds an array of HouseCargoDec entries that repeat many of its sections under
' their own types; these bottom out in leaf classes such as AdtnlDec, CrgoSuprtDoc and HcRef that
' carry strings and one number. Data moves only through property getters and setters over private
' backing fields, and the serializer walks the graph from the root down, using each
' JsonPropertyAttribute name as the key. No class keeps shared state or needs its members called
' in a given order. Every property allows its key to be missing but rejects an explicit JSON null
' on read, and it is left out on write while it is Nothing, so a partly filled object yields a
' smaller document instead of null entries.
Namespace MTMANJSON
    ''' <summary>
    ''' Root object of the document. Each section is a reference that stays Nothing until it is
    ''' assigned or read from JSON. Because NullValueHandling.Ignore applies to every property here,
    ''' a new instance with nothing set serializes to an empty object {}. Sections typed as arrays
    ''' can repeat, and the rest appear at most once. Most section types are specific to this level
    ''' (names prefixed MastrCnsgmtDec or Mc) and are separate from the HouseCargoDec versions, so a
    ''' field added to one level does not show up in the other.
    ''' </summary>
    Public Class MastrCnsgmtDec

        ''' <summary>
        ''' Backing field for the nested house-level declarations. Each element is a complete
        ''' HouseCargoDec with its own item details, itinerary and equipment, so the master and
        ''' house levels are kept in separate objects and are not merged.
        ''' </summary>
        Private _HouseCargoDec As HouseCargoDec()

        Private _ItemDtls As MastrCnsgmtDecItemDtl()

        Private _Itnry As MastrCnsgmtDecItnry()

        Private _LocCstm As MastrCnsgmtDecLocCstm

        Private _McAdtnlDec As McAdtnlDec()

        Private _McRef As McRef

        Private _McSuprtDocs As McSuprtDoc()

        Private _PrevRef As MastrCnsgmtDecPrevRef

        Private _Trnshpr As MastrCnsgmtDecTrnshpr

        Private _TrnsprtDoc As MastrCnsgmtDecTrnsprtDoc

        Private _TrnsprtDocMsr As MastrCnsgmtDecTrnsprtDocMsr

        Private _TrnsprtEqmt As MastrCnsgmtDecTrnsprtEqmt()
        ''' <summary>
        ''' The attribute pair used on every property in this file works this way: on read, a
        ''' missing "houseCargoDec" key is accepted and leaves the field Nothing, but
        ''' "houseCargoDec": null raises a serialization error because of DisallowNull. On write,
        ''' Nothing is omitted entirely. An empty array is not Nothing, so it is still written as
        ''' [].
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("houseCargoDec", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property HouseCargoDec As HouseCargoDec()
            Get
                ' Returns the stored array reference itself, so callers that change elements are
                ' changing the object that will be serialized.
                Return Me._HouseCargoDec
            End Get
            Set(ByVal value As HouseCargoDec())
                Me._HouseCargoDec = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same JSON key "itemDtls" as HouseCargoDec.ItemDtls, but the element type is
        ''' MastrCnsgmtDecItemDtl, so the two levels can differ in what each item carries.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("itemDtls", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property ItemDtls As MastrCnsgmtDecItemDtl()
            Get
                Return Me._ItemDtls
            End Get
            Set(ByVal value As MastrCnsgmtDecItemDtl())
                Me._ItemDtls = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("itnry", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property Itnry As MastrCnsgmtDecItnry()
            Get
                Return Me._Itnry
            End Get
            Set(ByVal value As MastrCnsgmtDecItnry())
                Me._Itnry = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("locCstm", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property LocCstm As MastrCnsgmtDecLocCstm
            Get
                Return Me._LocCstm
            End Get
            Set(ByVal value As MastrCnsgmtDecLocCstm)
                Me._LocCstm = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("mcAdtnlDec", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property McAdtnlDec As McAdtnlDec()
            Get
                Return Me._McAdtnlDec
            End Get
            Set(ByVal value As McAdtnlDec())
                Me._McAdtnlDec = value
            End Set
        End Property

        ''' <summary>
        ''' The key is "MCRef" in capitals, unlike the camelCase keys around it. Newtonsoft writes
        ''' exactly "MCRef" on output, and on input it falls back to a case-insensitive match, so
        ''' "mcRef" would still bind when no exact key is present.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("MCRef", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property McRef As McRef
            Get
                Return Me._McRef
            End Get
            Set(ByVal value As McRef)
                Me._McRef = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("mcSuprtDocs", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property McSuprtDocs As McSuprtDoc()
            Get
                Return Me._McSuprtDocs
            End Get
            Set(ByVal value As McSuprtDoc())
                Me._McSuprtDocs = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("prevRef", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property PrevRef As MastrCnsgmtDecPrevRef
            Get
                Return Me._PrevRef
            End Get
            Set(ByVal value As MastrCnsgmtDecPrevRef)
                Me._PrevRef = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("trnshpr", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property Trnshpr As MastrCnsgmtDecTrnshpr
            Get
                Return Me._Trnshpr
            End Get
            Set(ByVal value As MastrCnsgmtDecTrnshpr)
                Me._Trnshpr = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("trnsprtDoc", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property TrnsprtDoc As MastrCnsgmtDecTrnsprtDoc
            Get
                Return Me._TrnsprtDoc
            End Get
            Set(ByVal value As MastrCnsgmtDecTrnsprtDoc)
                Me._TrnsprtDoc = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("trnsprtDocMsr", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property TrnsprtDocMsr As MastrCnsgmtDecTrnsprtDocMsr
            Get
                Return Me._TrnsprtDocMsr
            End Get
            Set(ByVal value As MastrCnsgmtDecTrnsprtDocMsr)
                Me._TrnsprtDocMsr = value
            End Set
        End Property

        ''' <summary>
        ''' Last section of the root. Like the other array sections, it has no size limit at this
        ''' level, and a JSON array with zero elements produces a zero-length array, not Nothing.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("trnsprtEqmt", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property TrnsprtEqmt As MastrCnsgmtDecTrnsprtEqmt()
            Get
                Return Me._TrnsprtEqmt
            End Get
            Set(ByVal value As MastrCnsgmtDecTrnsprtEqmt())
                Me._TrnsprtEqmt = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' One house-level declaration nested inside MastrCnsgmtDec.HouseCargoDec. It repeats most root
    ''' sections under its own types. Where the root has McAdtnlDec, McRef and McSuprtDoc, it has
    ''' AdtnlDec, HcRef and CrgoSuprtDoc, and it has no further nested declaration array, so the
    ''' nesting is two levels deep.
    ''' </summary>
    Public Class HouseCargoDec

        Private _AdtnlDec As AdtnlDec()

        Private _CrgoSuprtDocs As CrgoSuprtDoc()

        Private _HcRef As HcRef

        Private _ItemDtls As HouseCargoDecItemDtl()

        Private _Itnry As HouseCargoDecItnry()

        Private _LocCstm As HouseCargoDecLocCstm

        Private _PrevRef As HouseCargoDecPrevRef

        Private _Trnshpr As HouseCargoDecTrnshpr

        Private _TrnsprtDoc As HouseCargoDecTrnsprtDoc

        Private _TrnsprtDocMsr As HouseCargoDecTrnsprtDocMsr

        Private _TrnsprtEqmt As HouseCargoDecTrnsprtEqmt()
        ''' <summary>
        ''' Additional declaration lines for this house entry. Each element is an AdtnlDec, and that
        ''' class attaches its own converters to several string fields.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("adtnlDec", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property AdtnlDec As AdtnlDec()
            Get
                Return Me._AdtnlDec
            End Get
            Set(ByVal value As AdtnlDec())
                Me._AdtnlDec = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("crgoSuprtDocs", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property CrgoSuprtDocs As CrgoSuprtDoc()
            Get
                Return Me._CrgoSuprtDocs
            End Get
            Set(ByVal value As CrgoSuprtDoc())
                Me._CrgoSuprtDocs = value
            End Set
        End Property

        ''' <summary>
        ''' Also uses a capitalised key, "HCRef", which is written exactly as given and matched
        ''' case-insensitively on read, in the same way as the root's "MCRef".
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("HCRef", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property HcRef As HcRef
            Get
                Return Me._HcRef
            End Get
            Set(ByVal value As HcRef)
                Me._HcRef = value
            End Set
        End Property

        ''' <summary>
        ''' The house-level items live under the same JSON key as the root items. Their element type
        ''' is HouseCargoDecItemDtl, however, so code that walks items must handle the two arrays as
        ''' different types.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("itemDtls", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property ItemDtls As HouseCargoDecItemDtl()
            Get
                Return Me._ItemDtls
            End Get
            Set(ByVal value As HouseCargoDecItemDtl())
                Me._ItemDtls = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("itnry", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property Itnry As HouseCargoDecItnry()
            Get
                Return Me._Itnry
            End Get
            Set(ByVal value As HouseCargoDecItnry())
                Me._Itnry = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("locCstm", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property LocCstm As HouseCargoDecLocCstm
            Get
                Return Me._LocCstm
            End Get
            Set(ByVal value As HouseCargoDecLocCstm)
                Me._LocCstm = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("prevRef", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property PrevRef As HouseCargoDecPrevRef
            Get
                Return Me._PrevRef
            End Get
            Set(ByVal value As HouseCargoDecPrevRef)
                Me._PrevRef = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("trnshpr", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property Trnshpr As HouseCargoDecTrnshpr
            Get
                Return Me._Trnshpr
            End Get
            Set(ByVal value As HouseCargoDecTrnshpr)
                Me._Trnshpr = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("trnsprtDoc", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property TrnsprtDoc As HouseCargoDecTrnsprtDoc
            Get
                Return Me._TrnsprtDoc
            End Get
            Set(ByVal value As HouseCargoDecTrnsprtDoc)
                Me._TrnsprtDoc = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("trnsprtDocMsr", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property TrnsprtDocMsr As HouseCargoDecTrnsprtDocMsr
            Get
                Return Me._TrnsprtDocMsr
            End Get
            Set(ByVal value As HouseCargoDecTrnsprtDocMsr)
                Me._TrnsprtDocMsr = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("trnsprtEqmt", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property TrnsprtEqmt As HouseCargoDecTrnsprtEqmt()
            Get
                Return Me._TrnsprtEqmt
            End Get
            Set(ByVal value As HouseCargoDecTrnsprtEqmt())
                Me._TrnsprtEqmt = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Leaf record of free-form additional information. The setters store values without any
    ''' checks. Checks attached through JsonConverterAttribute take effect only when Newtonsoft
    ''' reads or writes the property, so a value assigned in code is not examined until
    ''' serialization.
    ''' </summary>
    Public Class AdtnlDec

        Private _InfoCd As String

        Private _InfoDt As String

        Private _InfoMsr As String

        Private _InfoQualifier As String

        Private _InfoText As String

        Private _InfoTyp As String

        Private _RefSerialNo As String

        Private _TagRef As String
        ''' <summary>
        ''' InfoCd is read and written through the StringLengthMinMaxValue_0_035 converter instead
        ''' of the default string handling. Because NullValueHandling.Ignore is set, a Nothing value
        ''' is dropped before the converter is reached on write.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("infoCd", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_0_035))>
        Public Property InfoCd As String
            Get
                Return Me._InfoCd
            End Get
            Set(ByVal value As String)
                Me._InfoCd = value
            End Set
        End Property

        ''' <summary>
        ''' InfoDt is a plain String with no converter, so a date is passed through as whatever text
        ''' the JSON holds, and no parsing or format check happens at this level.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("infoDt", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property InfoDt As String
            Get
                Return Me._InfoDt
            End Get
            Set(ByVal value As String)
                Me._InfoDt = value
            End Set
        End Property

        ''' <summary>
        ''' InfoMsr is typed as String and not as a number, so a measure keeps its exact textual
        ''' form, including any leading zeros or decimal places.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("infoMsr", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property InfoMsr As String
            Get
                Return Me._InfoMsr
            End Get
            Set(ByVal value As String)
                Me._InfoMsr = value
            End Set
        End Property

        ''' <summary>
        ''' InfoQualifier and InfoTyp below share the StringLengthMinMaxValue_1_010 converter, so a
        ''' change to that converter type affects both properties, along with any others that name
        ''' it.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("infoQualifier", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_1_010))>
        Public Property InfoQualifier As String
            Get
                Return Me._InfoQualifier
            End Get
            Set(ByVal value As String)
                Me._InfoQualifier = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("infoText", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_0_100))>
        Public Property InfoText As String
            Get
                Return Me._InfoText
            End Get
            Set(ByVal value As String)
                Me._InfoText = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("infoTyp", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_1_010))>
        Public Property InfoTyp As String
            Get
                Return Me._InfoTyp
            End Get
            Set(ByVal value As String)
                Me._InfoTyp = value
            End Set
        End Property

        ''' <summary>
        ''' RefSerialNo has no converter, unlike TagRef next to it, so any string is accepted here
        ''' on read.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("refSerialNo", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property RefSerialNo As String
            Get
                Return Me._RefSerialNo
            End Get
            Set(ByVal value As String)
                Me._RefSerialNo = value
            End Set
        End Property

        ''' <summary>
        ''' TagRef uses StringLengthMinMaxValue_1_005, the same converter CrgoSuprtDoc.TagRef uses,
        ''' so the two classes handle this key the same way.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("tagRef", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_1_005))>
        Public Property TagRef As String
            Get
                Return Me._TagRef
            End Get
            Set(ByVal value As String)
                Me._TagRef = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Leaf record for one supporting document attached to a house declaration. Its fields mix
    ''' converter-bound strings (BnefcryCd, DocTypCd, IcegateUserid, TagRef) with plain strings that
    ''' the serializer passes through unchanged.
    ''' </summary>
    Public Class CrgoSuprtDoc

        Private _BnefcryCd As String

        Private _DocRefNmbr As String

        Private _DocTypCd As String

        Private _IcegateUserid As String

        Private _IrnNmbr As String

        Private _RefSerialNo As String

        Private _SubSerialNoRef As String

        Private _TagRef As String
        ''' <summary>
        ''' BnefcryCd goes through StringLengthMinMaxValue_1_035, the converter that
        ''' HcRef.ConsolidatorPan also uses.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("bnefcryCd", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_1_035))>
        Public Property BnefcryCd As String
            Get
                Return Me._BnefcryCd
            End Get
            Set(ByVal value As String)
                Me._BnefcryCd = value
            End Set
        End Property

        ''' <summary>
        ''' DocRefNmbr is a String and not a number, so identifiers with letters or leading zeros
        ''' survive a round trip unchanged.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("docRefNmbr", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property DocRefNmbr As String
            Get
                Return Me._DocRefNmbr
            End Get
            Set(ByVal value As String)
                Me._DocRefNmbr = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("docTypCd", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_1_006))>
        Public Property DocTypCd As String
            Get
                Return Me._DocTypCd
            End Get
            Set(ByVal value As String)
                Me._DocTypCd = value
            End Set
        End Property

        ''' <summary>
        ''' IcegateUserid is bound to StringLengthMinMaxValue_1_015, a converter that no other
        ''' property in this file uses.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("icegateUserid", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_1_015))>
        Public Property IcegateUserid As String
            Get
                Return Me._IcegateUserid
            End Get
            Set(ByVal value As String)
                Me._IcegateUserid = value
            End Set
        End Property

        ''' <summary>
        ''' IrnNmbr, RefSerialNo and SubSerialNoRef below carry no converter, so on read they accept
        ''' any string, including an empty one.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("irnNmbr", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property IrnNmbr As String
            Get
                Return Me._IrnNmbr
            End Get
            Set(ByVal value As String)
                Me._IrnNmbr = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("refSerialNo", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property RefSerialNo As String
            Get
                Return Me._RefSerialNo
            End Get
            Set(ByVal value As String)
                Me._RefSerialNo = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("subSerialNoRef", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property SubSerialNoRef As String
            Get
                Return Me._SubSerialNoRef
            End Get
            Set(ByVal value As String)
                Me._SubSerialNoRef = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("tagRef", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_1_005))>
        Public Property TagRef As String
            Get
                Return Me._TagRef
            End Get
            Set(ByVal value As String)
                Me._TagRef = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Reference block for a house declaration. It holds five strings and one optional number.
    ''' HouseCargoDec.HcRef points to one instance, or to none when the "HCRef" key is missing.
    ''' </summary>
    Public Class HcRef

        Private _BlDt As String

        Private _BlNo As String

        Private _ConsolidatedIndctr As String

        Private _ConsolidatorPan As String

        Private _PrevDec As String

        ''' <summary>
        ''' Nullable(Of Double) lets "no sub-line number" (Nothing, omitted from output) be told
        ''' apart from an actual value. A plain Double would default to 0 and would always be
        ''' written.
        ''' </summary>
        Private _SubLineNo As Nullable(Of Double)
        <Newtonsoft.Json.JsonPropertyAttribute("blDt", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property BlDt As String
            Get
                Return Me._BlDt
            End Get
            Set(ByVal value As String)
                Me._BlDt = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("blNo", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property BlNo As String
            Get
                Return Me._BlNo
            End Get
            Set(ByVal value As String)
                Me._BlNo = value
            End Set
        End Property

        ''' <summary>
        ''' ConsolidatedIndctr and PrevDec below share the StringLengthMinMaxValue_1_004 converter,
        ''' so changing it changes how both keys are read and written.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("consolidatedIndctr", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_1_004))>
        Public Property ConsolidatedIndctr As String
            Get
                Return Me._ConsolidatedIndctr
            End Get
            Set(ByVal value As String)
                Me._ConsolidatedIndctr = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("consolidatorPan", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_1_035))>
        Public Property ConsolidatorPan As String
            Get
                Return Me._ConsolidatorPan
            End Get
            Set(ByVal value As String)
                Me._ConsolidatorPan = value
            End Set
        End Property

        <Newtonsoft.Json.JsonPropertyAttribute("prevDec", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(StringLengthMinMaxValue_1_004))>
        Public Property PrevDec As String
            Get
                Return Me._PrevDec
            End Get
            Set(ByVal value As String)
                Me._PrevDec = value
            End Set
        End Property

        ''' <summary>
        ''' subLineNo is read and written through IntegerValueMinMaxValue_1_Four9, while the
        ''' property type is Nullable(Of Double). The value therefore reaches callers as a Double,
        ''' even when the JSON holds a whole number such as 3, which arrives as 3.0.
        ''' </summary>
        <Newtonsoft.Json.JsonPropertyAttribute("subLineNo", Required:=Newtonsoft.Json.Required.DisallowNull, NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        <Newtonsoft.Json.JsonConverterAttribute(GetType(IntegerValueMinMaxValue_1_Four9))>
        Public Property SubLineNo As Nullable(Of Double)
            Get
                ' Returns Nothing when subLineNo was absent from the input, so callers should
                ' check HasValue before using Value, which would otherwise throw
                ' InvalidOperationException.
                Return Me._SubLineNo
            End Get
            Set(ByVal value As Nullable(Of Double))
                Me._SubLineNo = value
            End Set
        End Property
    End Class

End Namespace
