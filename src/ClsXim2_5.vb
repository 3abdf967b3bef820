' Builds a delimited text manifest file from values the caller supplies, and writes it to disk.
' The caller first fills the header, vessel, cargo and trailer fields through MakeMSH, MakeVD,
' MakeCD and MakeMSF. CreateFlatFile then turns each group into text with the Generate functions
' and joins the pieces in a fixed order. The Generate functions read the properties and write
' their text into the class-level str fields. CreateFlatFile reads those same fields, so a
' Generate function must run before its field is joined. Option Strict Off lets the Integer
' LightHouseDues argument be assigned straight into a String property in MakeVD.
Option Strict Off
Imports System
Imports System.Data.SqlClient

Public Class ClsXim2_5
    ''' <summary>
    ''' strDivider and strEndChar are set once in the constructor and used by every Generate
    ''' function. strOut holds the joined text that CreateFlatFile passes to SaveTextToFile.
    ''' </summary>
    Dim strOut, strDivider, strEndChar As String
    ''' <summary>
    ''' Each of these holds the text last produced by its Generate function, and CreateFlatFile
    ''' joins them into strOut. strCD is the only one that is added to rather than replaced, so it
    ''' grows with each GenerateCD call on the same instance.
    ''' </summary>
    Dim strMSH, strMSF, strVD, strCD, strCDStart, strCDEnd, strND, strNDStart, strNDEnd As String
    ''' <summary>
    ''' Backing fields for the twelve header properties, MSH1 to MSH12. They start as Nothing, and
    ''' string concatenation in the Generate functions treats Nothing as an empty field.
    ''' </summary>
    Dim cStrMSH1 As String
    Dim cStrMSH2 As String
    Dim cStrMSH3 As String
    Dim cStrMSH4 As String
    Dim cStrMSH5 As String
    Dim cStrMSH6 As String
    Dim cStrMSH7 As String
    Dim cStrMSH8 As String
    Dim cStrMSH9 As String
    Dim cStrMSH10 As String
    Dim cStrMSH11 As String
    Dim cStrMSH12 As String
    ''' <summary>
    ''' The two trailer fields, filled by MakeMSF and written last by GenerateMSF.
    ''' </summary>
    Dim cStrMSF1 As String
    Dim cStrMSF2 As String
    ''' <summary>
    ''' The 26 vessel fields, filled in argument order by MakeVD and written by GenerateVD as one
    ''' delimited line.
    ''' </summary>
    Dim cStrVD1 As String
    Dim cStrVD2 As String
    Dim cStrVD3 As String
    Dim cStrVD4 As String
    Dim cStrVD5 As String
    Dim cStrVD6 As String
    Dim cStrVD7 As String
    Dim cStrVD8 As String
    Dim cStrVD9 As String
    Dim cStrVD10 As String
    Dim cStrVD11 As String
    Dim cStrVD12 As String
    Dim cStrVD13 As String
    Dim cStrVD14 As String
    Dim cStrVD15 As String
    Dim cStrVD16 As String
    Dim cStrVD17 As String
    Dim cStrVD18 As String
    Dim cStrVD19 As String
    Dim cStrVD20 As String
    Dim cStrVD21 As String
    Dim cStrVD22 As String
    Dim cStrVD23 As String
    Dim cStrVD24 As String
    Dim cStrVD25 As String
    Dim cStrVD26 As String
    ''' <summary>
    ''' The 41 cargo fields, filled by MakeCD and written by GenerateCD as one delimited line per
    ''' call.
    ''' </summary>
    Dim cStrCD1 As String
    Dim cStrCD2 As String
    Dim cStrCD3 As String
    Dim cStrCD4 As String
    Dim cStrCD5 As String
    Dim cStrCD6 As String
    Dim cStrCD7 As String
    Dim cStrCD8 As String
    Dim cStrCD9 As String
    Dim cStrCD10 As String
    Dim cStrCD11 As String
    Dim cStrCD12 As String
    Dim cStrCD13 As String
    Dim cStrCD14 As String
    Dim cStrCD15 As String
    Dim cStrCD16 As String
    Dim cStrCD17 As String
    Dim cStrCD18 As String
    Dim cStrCD19 As String
    Dim cStrCD20 As String
    Dim cStrCD21 As String
    Dim cStrCD22 As String
    Dim cStrCD23 As String
    Dim cStrCD24 As String
    Dim cStrCD25 As String
    Dim cStrCD26 As String
    Dim cStrCD27 As String
    Dim cStrCD28 As String
    Dim cStrCD29 As String
    Dim cStrCD30 As String
    Dim cStrCD31 As String
    Dim cStrCD32 As String
    Dim cStrCD33 As String
    Dim cStrCD34 As String
    Dim cStrCD35 As String
    Dim cStrCD36 As String
    Dim cStrCD37 As String
    Dim cStrCD38 As String
    Dim cStrCD39 As String
    Dim cStrCD40 As String
    Dim cStrCD41 As String


    ''' <summary>
    ''' Every property in this class only reads or writes its matching cStr field, with no checks or
    ''' conversion. The Make methods and Generate functions go through these properties rather than
    ''' the fields, and callers can set single fields the same way before generating.
    ''' </summary>
    Public Property MSH1() As String
        Get
            Return cStrMSH1
        End Get
        Set(ByVal value As String)
            cStrMSH1 = value
        End Set
    End Property

    Public Property MSH2() As String
        Get
            Return cStrMSH2
        End Get
        Set(ByVal value As String)
            cStrMSH2 = value
        End Set
    End Property

    Public Property MSH3() As String
        Get
            Return cStrMSH3
        End Get
        Set(ByVal value As String)
            cStrMSH3 = value
        End Set
    End Property

    Public Property MSH4() As String
        Get
            Return cStrMSH4
        End Get
        Set(ByVal value As String)
            cStrMSH4 = value
        End Set
    End Property

    Public Property MSH5() As String
        Get
            Return cStrMSH5
        End Get
        Set(ByVal value As String)
            cStrMSH5 = value
        End Set
    End Property


    Public Property MSH6() As String
        Get
            Return cStrMSH6
        End Get
        Set(ByVal value As String)
            cStrMSH6 = value
        End Set
    End Property

    Public Property MSH7() As String
        Get
            Return cStrMSH7
        End Get
        Set(ByVal value As String)
            cStrMSH7 = value
        End Set
    End Property


    Public Property MSH8() As String
        Get
            Return cStrMSH8
        End Get
        Set(ByVal value As String)
            cStrMSH8 = value
        End Set
    End Property

    Public Property MSH9() As String
        Get
            Return cStrMSH9
        End Get
        Set(ByVal value As String)
            cStrMSH9 = value
        End Set
    End Property

    Public Property MSH10() As String
        Get
            Return cStrMSH10
        End Get
        Set(ByVal value As String)
            cStrMSH10 = value
        End Set
    End Property

    Public Property MSH11() As String
        Get
            Return cStrMSH11
        End Get
        Set(ByVal value As String)
            cStrMSH11 = value
        End Set
    End Property

    Public Property MSH12() As String
        Get
            Return cStrMSH12
        End Get
        Set(ByVal value As String)
            cStrMSH12 = value
        End Set
    End Property

    Public Property MSF1() As String
        Get
            Return cStrMSF1
        End Get
        Set(ByVal value As String)
            cStrMSF1 = value
        End Set
    End Property

    Public Property MSF2() As String
        Get
            Return cStrMSF2
        End Get
        Set(ByVal value As String)
            cStrMSF2 = value
        End Set
    End Property

    Public Property VD1() As String
        Get
            Return cStrVD1
        End Get
        Set(ByVal value As String)
            cStrVD1 = value
        End Set
    End Property

    Public Property VD2() As String
        Get
            Return cStrVD2
        End Get
        Set(ByVal value As String)
            cStrVD2 = value
        End Set
    End Property

    Public Property VD3() As String
        Get
            Return cStrVD3
        End Get
        Set(ByVal value As String)
            cStrVD3 = value
        End Set
    End Property

    Public Property VD4() As String
        Get
            Return cStrVD4
        End Get
        Set(ByVal value As String)
            cStrVD4 = value
        End Set
    End Property

    Public Property VD5() As String
        Get
            Return cStrVD5
        End Get
        Set(ByVal value As String)
            cStrVD5 = value
        End Set
    End Property

    Public Property VD6() As String
        Get
            Return cStrVD6
        End Get
        Set(ByVal value As String)
            cStrVD6 = value
        End Set
    End Property

    Public Property VD7() As String
        Get
            Return cStrVD7
        End Get
        Set(ByVal value As String)
            cStrVD7 = value
        End Set
    End Property

    Public Property VD8() As String
        Get
            Return cStrVD8
        End Get
        Set(ByVal value As String)
            cStrVD8 = value
        End Set
    End Property

    Public Property VD9() As String
        Get
            Return cStrVD9
        End Get
        Set(ByVal value As String)
            cStrVD9 = value
        End Set
    End Property

    Public Property VD10() As String
        Get
            Return cStrVD10
        End Get
        Set(ByVal value As String)
            cStrVD10 = value
        End Set
    End Property

    Public Property VD11() As String
        Get
            Return cStrVD11
        End Get
        Set(ByVal value As String)
            cStrVD11 = value
        End Set
    End Property

    Public Property VD12() As String
        Get
            Return cStrVD12
        End Get
        Set(ByVal value As String)
            cStrVD12 = value
        End Set
    End Property

    Public Property VD13() As String
        Get
            Return cStrVD13
        End Get
        Set(ByVal value As String)
            cStrVD13 = value
        End Set
    End Property

    Public Property VD14() As String
        Get
            Return cStrVD14
        End Get
        Set(ByVal value As String)
            cStrVD14 = value
        End Set
    End Property

    Public Property VD15() As String
        Get
            Return cStrVD15
        End Get
        Set(ByVal value As String)
            cStrVD15 = value
        End Set
    End Property

    Public Property VD16() As String
        Get
            Return cStrVD16
        End Get
        Set(ByVal value As String)
            cStrVD16 = value
        End Set
    End Property

    Public Property VD17() As String
        Get
            Return cStrVD17
        End Get
        Set(ByVal value As String)
            cStrVD17 = value
        End Set
    End Property

    Public Property VD18() As String
        Get
            Return cStrVD18
        End Get
        Set(ByVal value As String)
            cStrVD18 = value
        End Set
    End Property

    Public Property VD19() As String
        Get
            Return cStrVD19
        End Get
        Set(ByVal value As String)
            cStrVD19 = value
        End Set
    End Property

    Public Property VD20() As String
        Get
            Return cStrVD20
        End Get
        Set(ByVal value As String)
            cStrVD20 = value
        End Set
    End Property

    Public Property VD21() As String
        Get
            Return cStrVD21
        End Get
        Set(ByVal value As String)
            cStrVD21 = value
        End Set
    End Property

    Public Property VD22() As String
        Get
            Return cStrVD22
        End Get
        Set(ByVal value As String)
            cStrVD22 = value
        End Set
    End Property

    Public Property VD23() As String
        Get
            Return cStrVD23
        End Get
        Set(ByVal value As String)
            cStrVD23 = value
        End Set
    End Property

    Public Property VD24() As String
        Get
            Return cStrVD24
        End Get
        Set(ByVal value As String)
            cStrVD24 = value
        End Set
    End Property

    Public Property VD25() As String
        Get
            Return cStrVD25
        End Get
        Set(ByVal value As String)
            cStrVD25 = value
        End Set
    End Property

    Public Property VD26() As String
        Get
            Return cStrVD26
        End Get
        Set(ByVal value As String)
            cStrVD26 = value
        End Set
    End Property

    Public Property CD1() As String
        Get
            Return cStrCD1
        End Get
        Set(ByVal value As String)
            cStrCD1 = value
        End Set
    End Property

    Public Property CD2() As String
        Get
            Return cStrCD2
        End Get
        Set(ByVal value As String)
            cStrCD2 = value
        End Set
    End Property

    Public Property CD3() As String
        Get
            Return cStrCD3
        End Get
        Set(ByVal value As String)
            cStrCD3 = value
        End Set
    End Property

    Public Property CD4() As String
        Get
            Return cStrCD4
        End Get
        Set(ByVal value As String)
            cStrCD4 = value
        End Set
    End Property

    Public Property CD5() As String
        Get
            Return cStrCD5
        End Get
        Set(ByVal value As String)
            cStrCD5 = value
        End Set
    End Property

    Public Property CD6() As String
        Get
            Return cStrCD6
        End Get
        Set(ByVal value As String)
            cStrCD6 = value
        End Set
    End Property

    Public Property CD7() As String
        Get
            Return cStrCD7
        End Get
        Set(ByVal value As String)
            cStrCD7 = value
        End Set
    End Property

    Public Property CD8() As String
        Get
            Return cStrCD8
        End Get
        Set(ByVal value As String)
            cStrCD8 = value
        End Set
    End Property

    Public Property CD9() As String
        Get
            Return cStrCD9
        End Get
        Set(ByVal value As String)
            cStrCD9 = value
        End Set
    End Property

    Public Property CD10() As String
        Get
            Return cStrCD10
        End Get
        Set(ByVal value As String)
            cStrCD10 = value
        End Set
    End Property

    Public Property CD11() As String
        Get
            Return cStrCD11
        End Get
        Set(ByVal value As String)
            cStrCD11 = value
        End Set
    End Property

    Public Property CD12() As String
        Get
            Return cStrCD12
        End Get
        Set(ByVal value As String)
            cStrCD12 = value
        End Set
    End Property

    Public Property CD13() As String
        Get
            Return cStrCD13
        End Get
        Set(ByVal value As String)
            cStrCD13 = value
        End Set
    End Property

    Public Property CD14() As String
        Get
            Return cStrCD14
        End Get
        Set(ByVal value As String)
            cStrCD14 = value
        End Set
    End Property

    Public Property CD15() As String
        Get
            Return cStrCD15
        End Get
        Set(ByVal value As String)
            cStrCD15 = value
        End Set
    End Property

    Public Property CD16() As String
        Get
            Return cStrCD16
        End Get
        Set(ByVal value As String)
            cStrCD16 = value
        End Set
    End Property

    Public Property CD17() As String
        Get
            Return cStrCD17
        End Get
        Set(ByVal value As String)
            cStrCD17 = value
        End Set
    End Property

    Public Property CD18() As String
        Get
            Return cStrCD18
        End Get
        Set(ByVal value As String)
            cStrCD18 = value
        End Set
    End Property

    Public Property CD19() As String
        Get
            Return cStrCD19
        End Get
        Set(ByVal value As String)
            cStrCD19 = value
        End Set
    End Property

    Public Property CD20() As String
        Get
            Return cStrCD20
        End Get
        Set(ByVal value As String)
            cStrCD20 = value
        End Set
    End Property

    Public Property CD21() As String
        Get
            Return cStrCD21
        End Get
        Set(ByVal value As String)
            cStrCD21 = value
        End Set
    End Property

    Public Property CD22() As String
        Get
            Return cStrCD22
        End Get
        Set(ByVal value As String)
            cStrCD22 = value
        End Set
    End Property

    Public Property CD23() As String
        Get
            Return cStrCD23
        End Get
        Set(ByVal value As String)
            cStrCD23 = value
        End Set
    End Property

    Public Property CD24() As String
        Get
            Return cStrCD24
        End Get
        Set(ByVal value As String)
            cStrCD24 = value
        End Set
    End Property

    Public Property CD25() As String
        Get
            Return cStrCD25
        End Get
        Set(ByVal value As String)
            cStrCD25 = value
        End Set
    End Property

    Public Property CD26() As String
        Get
            Return cStrCD26
        End Get
        Set(ByVal value As String)
            cStrCD26 = value
        End Set
    End Property

    Public Property CD27() As String
        Get
            Return cStrCD27
        End Get
        Set(ByVal value As String)
            cStrCD27 = value
        End Set
    End Property

    Public Property CD28() As String
        Get
            Return cStrCD28
        End Get
        Set(ByVal value As String)
            cStrCD28 = value
        End Set
    End Property

    Public Property CD29() As String
        Get
            Return cStrCD29
        End Get
        Set(ByVal value As String)
            cStrCD29 = value
        End Set
    End Property

    Public Property CD30() As String
        Get
            Return cStrCD30
        End Get
        Set(ByVal value As String)
            cStrCD30 = value
        End Set
    End Property

    Public Property CD31() As String
        Get
            Return cStrCD31
        End Get
        Set(ByVal value As String)
            cStrCD31 = value
        End Set
    End Property

    Public Property CD32() As String
        Get
            Return cStrCD32
        End Get
        Set(ByVal value As String)
            cStrCD32 = value
        End Set
    End Property
    Public Property CD33() As String
        Get
            Return cStrCD33
        End Get
        Set(ByVal value As String)
            cStrCD33 = value
        End Set
    End Property

    Public Property CD34() As String
        Get
            Return cStrCD34
        End Get
        Set(ByVal value As String)
            cStrCD34 = value
        End Set
    End Property

    Public Property CD35() As String
        Get
            Return cStrCD35
        End Get
        Set(ByVal value As String)
            cStrCD35 = value
        End Set
    End Property

    Public Property CD36() As String
        Get
            Return cStrCD36
        End Get
        Set(ByVal value As String)
            cStrCD36 = value
        End Set
    End Property

    Public Property CD37() As String
        Get
            Return cStrCD37
        End Get
        Set(ByVal value As String)
            cStrCD37 = value
        End Set
    End Property

    Public Property CD38() As String
        Get
            Return cStrCD38
        End Get
        Set(ByVal value As String)
            cStrCD38 = value
        End Set
    End Property

    Public Property CD39() As String
        Get
            Return cStrCD39
        End Get
        Set(ByVal value As String)
            cStrCD39 = value
        End Set
    End Property

    Public Property CD40() As String
        Get
            Return cStrCD40
        End Get
        Set(ByVal value As String)
            cStrCD40 = value
        End Set
    End Property

    Public Property CD41() As String
        Get
            Return cStrCD41
        End Get
        Set(ByVal value As String)
            cStrCD41 = value
        End Set
    End Property

    ''' <summary>
    ''' Fixes the field separator to the character with code 29 and the line end to carriage return
    ''' plus line feed. Every line that the Generate functions build depends on these two values.
    ''' </summary>
    Public Sub New()
        strDivider = "" & Chr(29) & ""
        strEndChar = vbCrLf
    End Sub

    ''' <summary>
    ''' Fills the twelve header fields. MSH1, MSH2, MSH4 and MSH6 are fixed literals and MSH8 is
    ''' always empty. The other seven come from the arguments in the order they appear in the header
    ''' line. Nothing is checked, so an argument of Nothing becomes an empty field.
    ''' </summary>
    Public Sub MakeMSH(SenderID As String, ReceiverID As String, MessageType As String, MessageID As String, Control_Number As String,
         MessageDate As String, MessageTime As String)

        ' Literal header values are kept as they are here. GenerateMSH writes them in positions 1,
        ' 2, 4 and 6 of the header line.
        MSH1 = "HREC"
        MSH2 = "ZZ"
        MSH3 = SenderID
        MSH4 = "ZZ"
        MSH5 = ReceiverID
        MSH6 = "ICES1_5"
        MSH7 = MessageType
        ' Leaving this empty still keeps its slot. GenerateMSH writes two separators next to each
        ' other, so the later fields stay at their positions.
        MSH8 = String.Empty
        MSH9 = MessageID
        MSH10 = Control_Number
        MSH11 = MessageDate
        MSH12 = MessageTime
    End Sub
    ''' <summary>
    ''' Sets the trailer's fixed literal and the control number. GenerateMSF writes these two after
    ''' the closing manifest tag.
    ''' </summary>
    Public Sub MakeMSF(ControlNo As String)
        MSF1 = "TREC"
        MSF2 = ControlNo

    End Sub


    ''' <summary>
    ''' Copies 26 arguments into VD1 to VD26 in order, so the argument order is the field order of
    ''' the vessel line. Six declaration arguments are cut to their first character.
    ''' </summary>
    Public Sub MakeVD(MessageType As String, CustomHouseCode As String, IGMNo As String, IGMDate As String, IMOCode As String, VesselCode As String,
        VoyageNo As String, ShippingLineCode As String, ShippingAgentCode As String, MasterName As String,
        PortofArrival As String, LastPortCalled As String, PortCalledPriortoSNo12 As String, PortCalledPriortoSNo13 As String,
         VesselType As String, TotalNoOfLines As String, BriefCargoDescription As String, ExpectedDateTimeofAriival As String,
        LightHouseDues As Integer, SameBottomCargo As String, ShipStoresDeclaration As String, CrewListDeclaration As String,
         PassengerList As String, CrewEffectDeclaration As String, MaritimeDeclaration As String, TerminalOperatorCode As String)
        VD1 = MessageType
        VD2 = CustomHouseCode
        VD3 = IGMNo
        VD4 = IGMDate
        VD5 = IMOCode
        VD6 = VesselCode
        VD7 = VoyageNo
        VD8 = ShippingLineCode
        VD9 = ShippingAgentCode
        VD10 = MasterName
        VD11 = PortofArrival
        VD12 = LastPortCalled
        VD13 = PortCalledPriortoSNo12
        VD14 = PortCalledPriortoSNo13
        VD15 = VesselType
        VD16 = TotalNoOfLines
        VD17 = BriefCargoDescription
        VD18 = ExpectedDateTimeofAriival
        ' LightHouseDues is an Integer, and it is turned into text here because Option Strict is
        ' off. A value of 1500 becomes "1500".
        VD19 = LightHouseDues
        ' Only the first character of each of these six flags is kept, so "Yes" becomes "Y". An
        ' empty string makes Substring(0, 1) throw ArgumentOutOfRangeException, and Nothing throws
        ' NullReferenceException. Either one stops MakeVD before VD20 to VD26 are all set.
        VD20 = SameBottomCargo.Substring(0, 1)
        VD21 = ShipStoresDeclaration.Substring(0, 1)
        VD22 = CrewListDeclaration.Substring(0, 1)
        VD23 = PassengerList.Substring(0, 1)
        VD24 = CrewEffectDeclaration.Substring(0, 1)
        VD25 = MaritimeDeclaration.Substring(0, 1)
        VD26 = TerminalOperatorCode

    End Sub

    ''' <summary>
    ''' Copies 41 arguments into CD1 to CD41 in order, so the argument order is the field order of a
    ''' cargo line. Two name fields are cut to 35 characters. The house bill date is blanked when
    ''' the house bill number is empty. One call fills one cargo record, which GenerateCD then
    ''' appends.
    ''' </summary>
    Public Sub MakeCD(MessageType As String, CustomHouseCode As String, IMOCodeofVessel As String, VesselCode As String, VoyageNo As String,
        IGMNo As String, IGMDate As String, LineNo As String, SubLineNo As String, BLNO As String, BLDate As String,
        PortOfLoading As String, PortOfDestination As String, HouseBLNo As String, HouseBLDate As String,
        ImportersName As String, ImpAddress1 As String, ImpAddress2 As String, ImpAddress3 As String, NOPYName As String, NOPYAddress1 As String,
        NOPYAddress2 As String, NOPYAddress3 As String, NatureOfCargo As String, ItemType As String, CargoMovement As String, PortofDischarge As String,
        NumberofPackages As String, TypeofPackages As String, GrossWeight As String, UnitofWeight As String, GrossVolume As String,
        UnitofVolume As String, MarksofNumbers As String, GoodsDescription As String, UNOCode As String, IMOCode As String, TransitBondNo As String,
        CarrierCodeTransporter As String, ModeOfTransport As String, MLOCode As String)

        CD1 = MessageType
        CD2 = CustomHouseCode
        CD3 = IMOCodeofVessel
        CD4 = VesselCode
        CD5 = VoyageNo
        CD6 = IGMNo
        CD7 = IGMDate
        CD8 = LineNo
        CD9 = SubLineNo
        CD10 = BLNO
        CD11 = BLDate
        CD12 = PortOfLoading
        CD13 = PortOfDestination
        CD14 = HouseBLNo
        CD15 = HouseBLDate

        ' Keeps at most 35 characters. A 40-character importer name keeps its first 35 characters,
        ' and a 20-character name is kept whole. Reading .Length on Nothing throws, so
        ' ImportersName must not be Nothing. The .ToString after Substring returns the same text.
        If ImportersName.Length > 35 Then
            CD16 = ImportersName.Substring(0, 35).ToString
        Else
            CD16 = ImportersName
        End If

        CD17 = ImpAddress1
        CD18 = ImpAddress2
        CD19 = ImpAddress3
        ' Same 35-character limit as the importer name, and it has the same rule that NOPYName
        ' must not be Nothing.
        If NOPYName.Length > 35 Then
            CD20 = NOPYName.Substring(0, 35).ToString
        Else
            CD20 = NOPYName
        End If

        CD21 = NOPYAddress1
        CD22 = NOPYAddress2
        CD23 = NOPYAddress3
        CD24 = NatureOfCargo
        CD25 = ItemType
        CD26 = CargoMovement
        CD27 = PortofDischarge
        CD28 = NumberofPackages
        CD29 = TypeofPackages
        CD30 = GrossWeight
        CD31 = UnitofWeight
        CD32 = GrossVolume
        CD33 = UnitofVolume
        CD34 = MarksofNumbers
        CD35 = GoodsDescription
        CD36 = UNOCode
        CD37 = IMOCode
        CD38 = TransitBondNo
        CD39 = CarrierCodeTransporter
        CD40 = ModeOfTransport
        CD41 = MLOCode
        ' This runs after CD15 has been set from HouseBLDate. A date given without a house bill
        ' number is therefore dropped. In Visual Basic a String that is Nothing compares equal to
        ' "", so Nothing also clears the date.
        If CD14 = "" Then
            CD15 = ""
        End If
    End Sub

    ''' <summary>
    ''' Joins the twelve header fields with eleven separators, ends the line, and then adds the
    ''' opening manifest tag on its own line. The result is stored in strMSH, which CreateFlatFile
    ''' reads.
    ''' </summary>
    Public Function GenerateMSH() As String

        strMSH = MSH1 & strDivider & MSH2 & strDivider & MSH3 & strDivider & MSH4 & strDivider & MSH5 & strDivider
        strMSH = strMSH & MSH6 & strDivider & MSH7 & strDivider & MSH8 & strDivider & MSH9 & strDivider & MSH10 & strDivider
        strMSH = strMSH & MSH11 & strDivider & MSH12 & strEndChar
        ' The header line comes before the manifest tag, so the file's first line is the delimited
        ' header and not a tag.
        strMSH = strMSH & "<manifest>" & strEndChar

        Return strMSH
    End Function
    ''' <summary>
    ''' Wraps one delimited line of all 26 vessel fields, with 25 separators, between the opening
    ''' and closing vesinfo tags, each on its own line. The result is stored in strVD for
    ''' CreateFlatFile.
    ''' </summary>
    Public Function GenerateVD() As String

        ' strVD is assigned here and not added to, so each call replaces the text from the
        ' previous call.
        strVD = "<vesinfo>" & strEndChar
        strVD = strVD & VD1 & strDivider & VD2 & strDivider & VD3 & strDivider & VD4 & strDivider & VD5 & strDivider & VD6 & strDivider & VD7 & strDivider & VD8 & strDivider & VD9 & strDivider & VD10
        strVD = strVD & strDivider & VD11 & strDivider & VD12 & strDivider & VD13 & strDivider & VD14 & strDivider & VD15 & strDivider & VD16 & strDivider & VD17 & strDivider & VD18 & strDivider & VD19 & strDivider & VD20
        strVD = strVD & strDivider & VD21 & strDivider & VD22 & strDivider & VD23 & strDivider & VD24 & strDivider & VD25 & strDivider & VD26 & strEndChar
        strVD = strVD & "<END-vesinfo>" & strEndChar

        Return strVD
    End Function

    ''' <summary>
    ''' Returns the opening cargo tag and line end, and stores the same text in strCDStart for
    ''' CreateFlatFile.
    ''' </summary>
    Public Function generateCDStart() As String
        strCDStart = "<cargo>" & strEndChar
        Return strCDStart
    End Function

    ''' <summary>
    ''' Adds one line of all 41 cargo fields, joined by 40 separators, to the end of strCD and
    ''' returns everything collected so far. Calling MakeCD and then GenerateCD for each record
    ''' collects several cargo lines. CreateFlatFile calls GenerateCD once more, which adds the
    ''' fields last set by MakeCD at that point.
    ''' </summary>
    Public Function GenerateCD() As String

        ' The line starts from the current strCD and not from empty. On the first call strCD is
        ' Nothing, which concatenates as empty, so the first line has nothing before it.
        strCD = strCD & CD1 & strDivider & CD2 & strDivider & CD3 & strDivider & CD4 & strDivider & CD5 & strDivider & CD6 & strDivider & CD7 & strDivider & CD8 & strDivider & CD9 & strDivider & CD10
        strCD = strCD & strDivider & CD11 & strDivider & CD12 & strDivider & CD13 & strDivider & CD14 & strDivider & CD15 & strDivider & CD16 & strDivider & CD17 & strDivider & CD18 & strDivider & CD19 & strDivider & CD20
        strCD = strCD & strDivider & CD21 & strDivider & CD22 & strDivider & CD23 & strDivider & CD24 & strDivider & CD25 & strDivider & CD26 & strDivider & CD27 & strDivider & CD28 & strDivider & CD29 & strDivider & CD30
        strCD = strCD & strDivider & CD31 & strDivider & CD32 & strDivider & CD33 & strDivider & CD34 & strDivider & CD35 & strDivider & CD36 & strDivider & CD37 & strDivider & CD38 & strDivider & CD39 & strDivider & CD40
        strCD = strCD & strDivider & CD41 & strEndChar

        Return strCD
    End Function

    ''' <summary>
    ''' Returns the closing cargo tag and line end, and stores it in strCDEnd. CreateFlatFile places
    ''' it after all collected cargo lines.
    ''' </summary>
    Public Function generateCDEnd() As String
        strCDEnd = "<END-cargo>" & strEndChar
        Return strCDEnd
    End Function
    ''' <summary>
    ''' Returns the opening contain tag with a line end and stores it in strNDStart. CreateFlatFile
    ''' does not include this field in strOut.
    ''' </summary>
    Public Function generateNDStart() As String
        strNDStart = "<contain>" & strEndChar
        Return strNDStart
    End Function

    ''' <summary>
    ''' Returns the closing contain tag with a line end and stores it in strNDEnd. CreateFlatFile
    ''' does not include this field either.
    ''' </summary>
    Public Function generateNDEnd() As String
        strNDEnd = "<END-contain>" & strEndChar
        Return strNDEnd
    End Function
    ''' <summary>
    ''' Produces the file's tail: the closing manifest tag on its own line, then the two trailer
    ''' fields joined by one separator. No line end follows, so the file ends right after MSF2. With
    ''' MSF2 set to "123", the tail is the closing tag, a line break, then TREC, the separator and
    ''' 123.
    ''' </summary>
    Public Function GenerateMSF() As String
        strMSF = "<END-manifest>" & strEndChar
        ' This line has no strEndChar, unlike every other line the class builds.
        strMSF = strMSF & MSF1 & strDivider & MSF2

        Return strMSF
    End Function

    ''' <summary>
    ''' Calls each Generate function for its side effect on the str fields, ignoring the return
    ''' values, then joins them in order: header, vessel block, cargo block, trailer. The Make
    ''' methods must already have run, or unset fields come out empty. A Substring call in
    ''' GenerateCD or the Make methods is not guarded here. The Boolean only reports whether the
    ''' write succeeded.
    ''' </summary>
    Public Function CreateFlatFile(strFileName As String) As Boolean
        GenerateMSH()
        GenerateVD()
        generateCDStart()
        GenerateCD()
        generateCDEnd()
        GenerateMSF()
        ' Fixes the file order. Header and manifest tag come first, then the vessel block, the
        ' cargo tags around the collected cargo lines, and the closing manifest tag with the
        ' trailer. Neither contain tag is placed anywhere in this order.
        strOut = strMSH & strVD & strCDStart & strCD & strCDEnd & strMSF

        ' The result of SaveTextToFile is passed straight through: True only when the text was
        ' written and the file closed without an exception.
        If SaveTextToFile(strOut, strFileName) Then
            CreateFlatFile = True
        Else
            CreateFlatFile = False
        End If

    End Function

    ''' <summary>
    ''' Writes strData to FullPath and returns True on success, or False if any exception is raised
    ''' while opening, writing or closing. The exception is caught here, so callers see only the
    ''' Boolean.
    ''' </summary>
    Public Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String,
    Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Dim objReader As System.IO.StreamWriter
        Try
            ' This StreamWriter constructor creates the file or overwrites an existing one,
            ' writing UTF-8 by default. A missing folder, a bad path or no write permission throws
            ' here, which ends in the catch.
            objReader = New System.IO.StreamWriter(FullPath)
            objReader.Write(strData)
            objReader.Close()
            bAns = True
        Catch Ex As Exception
            ' The message goes only into the local ErrInfo parameter. Because it is ByVal, the
            ' caller's variable does not change.
            ErrInfo = Ex.Message
        End Try
        ' bAns stays False unless Close has returned, so a partial write is reported as a failure.
        Return bAns
    End Function
End Class
