' Declares a SOAP contract for a remote service and a client class that calls it through WCF. The
' interface fixes each operation's SOAP action, parameter list and XmlSerializer formatting. The
' class inherits ClientBase, which builds a channel either from the application configuration or
' from a binding and address given to a constructor. Each method hands its arguments unchanged to
' that channel and returns the reply. Every operation takes a user name and password as its first
' two ordinary parameters; two return a String and the rest return a DataSet. Option Strict and
' Option Explicit mean callers must convert argument types explicitly and declare every name.
Option Strict On
Option Explicit On


Namespace VelmeFen
    
    ''' <summary>
    ''' ConfigurationName is the key that a client endpoint's contract attribute must match.
    ''' Namespace is the XML namespace of the request and reply body elements. Each Action below is
    ''' written out in full as this namespace plus the operation name, so changing Namespace does
    ''' not update them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService", ConfigurationName:="VelmeFen.PrivaNoServiceSoap")>  _
    Public Interface PrivaNoServiceSoap
        
        ''' <summary>
        ''' The Action string goes out as the SOAP action header and tells the service which
        ''' operation to run. ReplyAction "*" accepts a reply carrying any action. SupportFaults
        ''' makes XmlSerializer read fault messages as well. Parameter names become body element
        ''' names, and XML names are case-sensitive, so renaming Username or password changes what
        ''' is sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/GetLogin", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetLogin(ByVal Username As String, ByVal password As String, ByVal StationName As String, ByVal LogStatus As Short, ByVal Mode As Short, ByVal LogId As Integer, ByVal CurVersion As Integer) As System.Data.DataSet
        
        ''' <summary>
        ''' LogDate and LogYear are Integers and LogMode is a Short here. GetDocDetailschk takes
        ''' LogYear as a Short and LogMode as a String, so values moved between the two calls need
        ''' conversions, which Option Strict requires to be written out.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/GetDocDetails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDocDetails(ByVal Username As String, ByVal password As String, ByVal LogDate As Integer, ByVal LogYear As Integer, ByVal LogMode As Short, ByVal OptStatus As String) As System.Data.DataSet
        
        ''' <summary>
        ''' Fifteen parameters, all Strings except id. So many adjacent Strings mean swapped
        ''' arguments still compile, for example Phone and MailID. Named arguments such as
        ''' Address3:= keep the order right.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/SaveDocDetails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SaveDocDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal CustType As String, ByVal id As Integer, ByVal code As String, ByVal Name As String, ByVal Contact As String, ByVal Phone As String, ByVal MailID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String) As System.Data.DataSet
        
        ''' <summary>
        ''' VesselGRT, VesselNRT and VesselDWT are Integers while the drafts and VesselSpeed are
        ''' Strings. A tonnage of 1234.6 has to pass through CInt first, which rounds it to 1235.
        ''' Note that PortofOrigin comes before PortofArrival here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/SaveVesselDetails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SaveVesselDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal Vessel_ID As Integer, ByVal IMOCode As String, ByVal VesselCallSign As String, ByVal VesselName As String, ByVal VesselFlag As String, ByVal VesselYBLT As String, ByVal VesselClass As String, ByVal VesselType As String, ByVal VesselOwnerName As String, ByVal VesselOwnerEmailID As String, ByVal VesselMobile As String, ByVal VesselTelNo As String, ByVal VesselMasterName As String, ByVal VesselMasterNationality As String, ByVal VesselMasterEmailID As String, ByVal VesselMasterContact As String, ByVal PortofOrigin As String, ByVal PortofArrival As String, ByVal LastPortCalled As String, ByVal PortCalledSNo12 As String, ByVal PortCalledSNo13 As String, ByVal NextPortCalled As String, ByVal CargoDesc As String, ByVal VesselGRT As Integer, ByVal VesselNRT As Integer, ByVal VesselDWT As Integer, ByVal VesselPortDraft As String, ByVal VesselHSDraft As String, ByVal VesselECAP As String, ByVal VesselRFPT As String, ByVal VesselSpeed As String) As System.Data.DataSet
        
        ''' <summary>
        ''' igmID is a String here but an Integer in SaveCargoLineDetails, so an id taken from one
        ''' call must be converted for the other. PortOfArrival precedes PortOfOrigin, the reverse
        ''' of SaveVesselDetails, so copying those arguments across by position swaps them.
        ''' MultiVoyage is the trailing Integer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/SaveIgmDetails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SaveIgmDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal igmID As String, ByVal AgentPortID As Integer, ByVal JobNo As Integer, ByVal JobDate As String, ByVal CustCode As String, ByVal IGMNo As String, ByVal IGMDate As String, ByVal IMOVesselCode As String, ByVal VesselCode As String, ByVal VoyageNo As String, ByVal ShipLineCode As String, ByVal ShipAgentCode As String, ByVal MasterName As String, ByVal PortOfArrival As String, ByVal PortOfOrigin As String, ByVal LastPortCalled As String, ByVal PortCalledSNo12 As String, ByVal PortCalledSNo13 As String, ByVal VesselType As String, ByVal TotalNoLines As String, ByVal CargoDesc As String, ByVal ExpArrDate As String, ByVal LightHouseDues As Integer, ByVal SBCargo As String, ByVal ShipStoreDecl As String, ByVal CrewListDecl As String, ByVal PassengerList As String, ByVal CrewEffectDecl As String, ByVal MaritimeDecl As String, ByVal CargoDecl As String, ByVal TerminalOCode As String, ByVal IceGateID As String, ByVal MultiVoyage As Integer) As System.Data.DataSet
        
        ''' <summary>
        ''' Forty-eight parameters. IGMDate is a Date here, so it travels as an XML dateTime, while
        ''' in SaveIgmDetails it is a String, as JobDate, BLDate and HouseBLDate are here.
        ''' GrossWeight and GrossVolume are Decimals with free-text unit Strings beside them.
        ''' IMOVesselCode and IMOCode are separate elements.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/SaveCargoLineDetails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SaveCargoLineDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal CargoLineID As Integer, ByVal igmID As Integer, ByVal JobNo As Integer, ByVal JobDate As String, ByVal CustCode As String, ByVal IMOVesselCode As String, ByVal VesselCode As String, ByVal VoyageNo As String, ByVal IGMNo As String, ByVal IGMDate As Date, ByVal LineNo As Integer, ByVal SubLineNo As Integer, ByVal BLNo As String, ByVal BLDate As String, ByVal PortLoad As String, ByVal PortDest As String, ByVal HouseBLNo As String, ByVal HouseBLDate As String, ByVal ImporterName As String, ByVal ImpAddress1 As String, ByVal ImpAddress2 As String, ByVal ImpAddress3 As String, ByVal NameOfParty As String, ByVal PartyAddress1 As String, ByVal PartyAddress2 As String, ByVal PartyAddress3 As String, ByVal NatureOfCargo As String, ByVal ItemType As String, ByVal CargoMove As String, ByVal PortDischarge As String, ByVal NumberPack As Integer, ByVal TypePack As String, ByVal GrossWeight As Decimal, ByVal UnitOfWeight As String, ByVal GrossVolume As Decimal, ByVal UnitVolume As String, ByVal MarksNum As String, ByVal GoodsDesc As String, ByVal UNOCode As String, ByVal IMOCode As String, ByVal TransitBondNo As String, ByVal CarrierCode As String, ByVal MT As String, ByVal MLOCode As String) As System.Data.DataSet
        
        ''' <summary>
        ''' The parameter is spelled optStatus here, with a lower-case o, where the other operations
        ''' use OptStatus. Because the element name comes from the parameter name, the two spellings
        ''' are different XML elements.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/GetStatusDetails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetStatusDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal statuscode As Integer, ByVal StatusId As Integer, ByVal allotid As Integer, ByVal optStatus As String) As System.Data.DataSet
        
        ''' <summary>
        ''' OptID is an Integer here but a String in GetPatXLListDetails. Condition is plain text
        ''' passed straight to the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/GetRPhyDetails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetRPhyDetails(ByVal Username As String, ByVal password As String, ByVal Firstname As String, ByVal LastName As String, ByVal LogMode As String, ByVal Condition As String, ByVal OptID As Integer, ByVal OptStatus As String) As System.Data.DataSet
        
        ''' <summary>
        ''' Every parameter is a String, so the compiler checks nothing about their order. A numeric
        ''' id has to be sent as text, for example 42 as "42".
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/GetPatXLListDetails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetPatXLListDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal Condition As String, ByVal OptID As String, ByVal OptStatus As String) As System.Data.DataSet
        
        ''' <summary>
        ''' GetDocument and GetDocumentchk declare the same seven parameters with the same types.
        ''' Only the Action separates them, so calling the wrong one compiles without complaint.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/GetDocument", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDocument(ByVal Username As String, ByVal password As String, ByVal UserId As Integer, ByVal DocMode As Short, ByVal OptStatus As String, ByVal UserMode As String, ByVal LogId As Integer) As System.Data.DataSet
        
        ''' <summary>
        ''' The DataSet argument is serialized into the request, so the service works on its own
        ''' copy. Anything it produces reaches the caller only through the returned DataSet, never
        ''' through ds.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/SendDocument", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendDocument(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet
        
        ''' <summary>
        ''' SendDocument, SendDocumentFB, SendDetails and SendDocumentchk share one signature. The
        ''' method name chosen decides which Action, and so which service operation, is used.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/SendDocumentFB", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendDocumentFB(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet
        
        ''' <summary>
        ''' A large DataSet makes a large message, and a reply bigger than the binding's
        ''' maxReceivedMessageSize is rejected before it reaches this method's caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/SendDetails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendDetails(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet
        
        ''' <summary>
        ''' GetLoginchk has GetLogin's first six parameters in the same order and types, but no
        ''' CurVersion, and it uses its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/GetLoginchk", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetLoginchk(ByVal Username As String, ByVal password As String, ByVal StationName As String, ByVal LogStatus As Short, ByVal Mode As Short, ByVal LogId As Integer) As System.Data.DataSet
        
        ''' <summary>
        ''' Adds dateMode and OptID to the GetDocDetails parameters. LogYear is a Short here, so a
        ''' year held in an Integer needs CShort, which throws OverflowException above 32767.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/GetDocDetailschk", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDocDetailschk(ByVal Username As String, ByVal password As String, ByVal LogDate As Integer, ByVal LogYear As Short, ByVal LogMode As String, ByVal OptStatus As String, ByVal dateMode As String, ByVal OptID As Integer) As System.Data.DataSet
        
        ''' <summary>
        ''' DocMode is a Short while UserMode is a String, so the two mode values take different
        ''' kinds of input.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/GetDocumentchk", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDocumentchk(ByVal Username As String, ByVal password As String, ByVal UserId As Integer, ByVal DocMode As Short, ByVal OptStatus As String, ByVal UserMode As String, ByVal LogId As Integer) As System.Data.DataSet
        
        ''' <summary>
        ''' Another DataSet-in, DataSet-out operation. Its only output is the returned DataSet.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/SendDocumentchk", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendDocumentchk(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet
        
        ''' <summary>
        ''' Returns a single String rather than a DataSet, and callers must parse it themselves. All
        ''' 20 parameters are Strings, PatientDOB included, so the date is sent in whatever text
        ''' form the caller writes.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/GetPatientInfo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetPatientInfo(ByVal Username As String, ByVal password As String, ByVal Clid As String, ByVal PatientMRN As String, ByVal PatientDOB As String, ByVal PatientFlag As String, ByVal PatientFirstName As String, ByVal PatientLastName As String, ByVal PatientMiddleName As String, ByVal PatientAddress1 As String, ByVal PatientAddress2 As String, ByVal PatientCity As String, ByVal PatientState As String, ByVal PatientZipCode As String, ByVal PatientPhoneHome As String, ByVal PatientPhoneOffice As String, ByVal PatientSex As String, ByVal PatientMotherMaidenName As String, ByVal patientSSN As String, ByVal PatientStatus As String) As String
        
        ''' <summary>
        ''' Also returns a String. Its first six parameters match GetPatientInfo's in name and
        ''' order, Username through PatientFlag. The rest are visit and physician values, all
        ''' Strings.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://dranorix.renlevia.example/PrivaNoService/PrivaNoService/GetADTUpdate", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetADTUpdate(ByVal Username As String, ByVal password As String, ByVal Clid As String, ByVal PatientMRN As String, ByVal PatientDOB As String, ByVal PatientFlag As String, ByVal PatientVisitDate As String, ByVal PatientVisitID As String, ByVal PatientAdmitDate As String, ByVal PatientDischargeDate As String, ByVal ConsultPhyID As String, ByVal ConsultPhyName As String, ByVal ReferencePhyID As String, ByVal ReferencePhyName As String) As String
        
    End Interface
    
    ''' <summary>
    ''' ClientBase owns the channel and its lifetime. Implements lets callers hold the client as
    ''' PrivaNoServiceSoap, so a fake implementation can stand in for it. DebuggerStepThrough makes
    ''' the debugger step over these one-line wrappers. If the channel enters the Faulted state, for
    ''' example after a communication error, later calls and Close throw, so the client must be
    ''' aborted and replaced.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class PrivaNoServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DranoRix.VelmeFen.PrivaNoServiceSoap)
        Implements DranoRix.VelmeFen.PrivaNoServiceSoap
        
        ''' <summary>
        ''' This uses the single config endpoint whose contract is "VelmeFen.PrivaNoServiceSoap".
        ''' It throws InvalidOperationException if there is no such endpoint or more than one.
        ''' </summary>
        Public Sub New()
            ' With no arguments, the binding, address and behaviors all come from the client
            ' section of the application configuration.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' endpointConfigurationName selects one named endpoint element. This settles the case the
        ''' parameterless constructor rejects, where several endpoints use this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' A name with no matching endpoint element makes this base constructor throw
            ' InvalidOperationException.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The String address replaces only the address of the named endpoint, while binding and
        ''' behaviors still come from configuration. The base builds a Uri from it, so a relative or
        ''' malformed string throws UriFormatException.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the previous overload, but it takes a ready EndpointAddress, which can also
        ''' carry an identity or headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' No configuration is read: the binding and address given here make up the whole endpoint.
        ''' The binding must therefore match the service's transport and SOAP version, for example a
        ''' BasicHttpBinding with an http address.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function GetLogin(ByVal Username As String, ByVal password As String, ByVal StationName As String, ByVal LogStatus As Short, ByVal Mode As Short, ByVal LogId As Integer, ByVal CurVersion As Integer) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.GetLogin
            ' Channel is the proxy kept by the base class, and the first access creates it. The
            ' call blocks until the reply arrives, or throws TimeoutException when the binding's
            ' send timeout runs out.
            Return MyBase.Channel.GetLogin(Username, password, StationName, LogStatus, Mode, LogId, CurVersion)
        End Function
        
        Public Function GetDocDetails(ByVal Username As String, ByVal password As String, ByVal LogDate As Integer, ByVal LogYear As Integer, ByVal LogMode As Short, ByVal OptStatus As String) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.GetDocDetails
            ' No argument is checked or converted here. Values such as LogMode reach the service
            ' exactly as passed.
            Return MyBase.Channel.GetDocDetails(Username, password, LogDate, LogYear, LogMode, OptStatus)
        End Function
        
        Public Function SaveDocDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal CustType As String, ByVal id As Integer, ByVal code As String, ByVal Name As String, ByVal Contact As String, ByVal Phone As String, ByVal MailID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.SaveDocDetails
            ' A SOAP fault in the reply surfaces as a FaultException thrown from this call instead
            ' of a DataSet.
            Return MyBase.Channel.SaveDocDetails(Username, password, LogMode, OptStatus, CustType, id, code, Name, Contact, Phone, MailID, Address1, Address2, Address3, Address4)
        End Function
        
        Public Function SaveVesselDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal Vessel_ID As Integer, ByVal IMOCode As String, ByVal VesselCallSign As String, ByVal VesselName As String, ByVal VesselFlag As String, ByVal VesselYBLT As String, ByVal VesselClass As String, ByVal VesselType As String, ByVal VesselOwnerName As String, ByVal VesselOwnerEmailID As String, ByVal VesselMobile As String, ByVal VesselTelNo As String, ByVal VesselMasterName As String, ByVal VesselMasterNationality As String, ByVal VesselMasterEmailID As String, ByVal VesselMasterContact As String, ByVal PortofOrigin As String, ByVal PortofArrival As String, ByVal LastPortCalled As String, ByVal PortCalledSNo12 As String, ByVal PortCalledSNo13 As String, ByVal NextPortCalled As String, ByVal CargoDesc As String, ByVal VesselGRT As Integer, ByVal VesselNRT As Integer, ByVal VesselDWT As Integer, ByVal VesselPortDraft As String, ByVal VesselHSDraft As String, ByVal VesselECAP As String, ByVal VesselRFPT As String, ByVal VesselSpeed As String) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.SaveVesselDetails
            ' Arguments are forwarded positionally. If parameters are added, this list must stay
            ' aligned with the interface, because adjacent Strings can shift without a compile
            ' error.
            Return MyBase.Channel.SaveVesselDetails(Username, password, LogMode, OptStatus, Vessel_ID, IMOCode, VesselCallSign, VesselName, VesselFlag, VesselYBLT, VesselClass, VesselType, VesselOwnerName, VesselOwnerEmailID, VesselMobile, VesselTelNo, VesselMasterName, VesselMasterNationality, VesselMasterEmailID, VesselMasterContact, PortofOrigin, PortofArrival, LastPortCalled, PortCalledSNo12, PortCalledSNo13, NextPortCalled, CargoDesc, VesselGRT, VesselNRT, VesselDWT, VesselPortDraft, VesselHSDraft, VesselECAP, VesselRFPT, VesselSpeed)
        End Function
        
        Public Function SaveIgmDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal igmID As String, ByVal AgentPortID As Integer, ByVal JobNo As Integer, ByVal JobDate As String, ByVal CustCode As String, ByVal IGMNo As String, ByVal IGMDate As String, ByVal IMOVesselCode As String, ByVal VesselCode As String, ByVal VoyageNo As String, ByVal ShipLineCode As String, ByVal ShipAgentCode As String, ByVal MasterName As String, ByVal PortOfArrival As String, ByVal PortOfOrigin As String, ByVal LastPortCalled As String, ByVal PortCalledSNo12 As String, ByVal PortCalledSNo13 As String, ByVal VesselType As String, ByVal TotalNoLines As String, ByVal CargoDesc As String, ByVal ExpArrDate As String, ByVal LightHouseDues As Integer, ByVal SBCargo As String, ByVal ShipStoreDecl As String, ByVal CrewListDecl As String, ByVal PassengerList As String, ByVal CrewEffectDecl As String, ByVal MaritimeDecl As String, ByVal CargoDecl As String, ByVal TerminalOCode As String, ByVal IceGateID As String, ByVal MultiVoyage As Integer) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.SaveIgmDetails
            ' Only Integer positions such as LightHouseDues and MultiVoyage are checked by the
            ' compiler. Two Strings in the wrong order, such as IGMNo and IGMDate, are sent as
            ' they stand.
            Return MyBase.Channel.SaveIgmDetails(Username, password, LogMode, OptStatus, igmID, AgentPortID, JobNo, JobDate, CustCode, IGMNo, IGMDate, IMOVesselCode, VesselCode, VoyageNo, ShipLineCode, ShipAgentCode, MasterName, PortOfArrival, PortOfOrigin, LastPortCalled, PortCalledSNo12, PortCalledSNo13, VesselType, TotalNoLines, CargoDesc, ExpArrDate, LightHouseDues, SBCargo, ShipStoreDecl, CrewListDecl, PassengerList, CrewEffectDecl, MaritimeDecl, CargoDecl, TerminalOCode, IceGateID, MultiVoyage)
        End Function
        
        Public Function SaveCargoLineDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal CargoLineID As Integer, ByVal igmID As Integer, ByVal JobNo As Integer, ByVal JobDate As String, ByVal CustCode As String, ByVal IMOVesselCode As String, ByVal VesselCode As String, ByVal VoyageNo As String, ByVal IGMNo As String, ByVal IGMDate As Date, ByVal LineNo As Integer, ByVal SubLineNo As Integer, ByVal BLNo As String, ByVal BLDate As String, ByVal PortLoad As String, ByVal PortDest As String, ByVal HouseBLNo As String, ByVal HouseBLDate As String, ByVal ImporterName As String, ByVal ImpAddress1 As String, ByVal ImpAddress2 As String, ByVal ImpAddress3 As String, ByVal NameOfParty As String, ByVal PartyAddress1 As String, ByVal PartyAddress2 As String, ByVal PartyAddress3 As String, ByVal NatureOfCargo As String, ByVal ItemType As String, ByVal CargoMove As String, ByVal PortDischarge As String, ByVal NumberPack As Integer, ByVal TypePack As String, ByVal GrossWeight As Decimal, ByVal UnitOfWeight As String, ByVal GrossVolume As Decimal, ByVal UnitVolume As String, ByVal MarksNum As String, ByVal GoodsDesc As String, ByVal UNOCode As String, ByVal IMOCode As String, ByVal TransitBondNo As String, ByVal CarrierCode As String, ByVal MT As String, ByVal MLOCode As String) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.SaveCargoLineDetails
            ' IGMDate is forwarded as a Date. XmlSerializer writes its time part, plus an offset
            ' or Z depending on its DateTimeKind, into the dateTime text.
            Return MyBase.Channel.SaveCargoLineDetails(Username, password, LogMode, OptStatus, CargoLineID, igmID, JobNo, JobDate, CustCode, IMOVesselCode, VesselCode, VoyageNo, IGMNo, IGMDate, LineNo, SubLineNo, BLNo, BLDate, PortLoad, PortDest, HouseBLNo, HouseBLDate, ImporterName, ImpAddress1, ImpAddress2, ImpAddress3, NameOfParty, PartyAddress1, PartyAddress2, PartyAddress3, NatureOfCargo, ItemType, CargoMove, PortDischarge, NumberPack, TypePack, GrossWeight, UnitOfWeight, GrossVolume, UnitVolume, MarksNum, GoodsDesc, UNOCode, IMOCode, TransitBondNo, CarrierCode, MT, MLOCode)
        End Function
        
        Public Function GetStatusDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal statuscode As Integer, ByVal StatusId As Integer, ByVal allotid As Integer, ByVal optStatus As String) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.GetStatusDetails
            ' The wire element name comes from the interface's parameter name, not from this
            ' method's parameter.
            Return MyBase.Channel.GetStatusDetails(Username, password, LogMode, statuscode, StatusId, allotid, optStatus)
        End Function
        
        Public Function GetRPhyDetails(ByVal Username As String, ByVal password As String, ByVal Firstname As String, ByVal LastName As String, ByVal LogMode As String, ByVal Condition As String, ByVal OptID As Integer, ByVal OptStatus As String) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.GetRPhyDetails
            ' Firstname and LastName pass through without trimming or case changes.
            Return MyBase.Channel.GetRPhyDetails(Username, password, Firstname, LastName, LogMode, Condition, OptID, OptStatus)
        End Function
        
        Public Function GetPatXLListDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal Condition As String, ByVal OptID As String, ByVal OptStatus As String) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.GetPatXLListDetails
            ' All six values are forwarded as text, matching the interface's all-String signature.
            Return MyBase.Channel.GetPatXLListDetails(Username, password, LogMode, Condition, OptID, OptStatus)
        End Function
        
        Public Function GetDocument(ByVal Username As String, ByVal password As String, ByVal UserId As Integer, ByVal DocMode As Short, ByVal OptStatus As String, ByVal UserMode As String, ByVal LogId As Integer) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.GetDocument
            ' DocMode is a Short, so a value held in an Integer needs CShort at the call site
            ' under Option Strict.
            Return MyBase.Channel.GetDocument(Username, password, UserId, DocMode, OptStatus, UserMode, LogId)
        End Function
        
        Public Function SendDocument(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.SendDocument
            ' This wrapper does not call AcceptChanges or GetChanges. Whatever rows and row states
            ' ds holds at the call are what gets serialized.
            Return MyBase.Channel.SendDocument(Username, password, OptStatus, ds)
        End Function
        
        Public Function SendDocumentFB(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.SendDocumentFB
            ' Identical forwarding to SendDocument; only the interface method, and so its Action,
            ' differs.
            Return MyBase.Channel.SendDocumentFB(Username, password, OptStatus, ds)
        End Function
        
        Public Function SendDetails(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.SendDetails
            ' The returned DataSet is a new object built from the reply and is separate from ds.
            Return MyBase.Channel.SendDetails(Username, password, OptStatus, ds)
        End Function
        
        Public Function GetLoginchk(ByVal Username As String, ByVal password As String, ByVal StationName As String, ByVal LogStatus As Short, ByVal Mode As Short, ByVal LogId As Integer) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.GetLoginchk
            ' CurVersion is not part of this call, unlike GetLogin.
            Return MyBase.Channel.GetLoginchk(Username, password, StationName, LogStatus, Mode, LogId)
        End Function
        
        Public Function GetDocDetailschk(ByVal Username As String, ByVal password As String, ByVal LogDate As Integer, ByVal LogYear As Short, ByVal LogMode As String, ByVal OptStatus As String, ByVal dateMode As String, ByVal OptID As Integer) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.GetDocDetailschk
            ' All eight arguments are forwarded unchanged, including the Short LogYear and String
            ' LogMode.
            Return MyBase.Channel.GetDocDetailschk(Username, password, LogDate, LogYear, LogMode, OptStatus, dateMode, OptID)
        End Function
        
        Public Function GetDocumentchk(ByVal Username As String, ByVal password As String, ByVal UserId As Integer, ByVal DocMode As Short, ByVal OptStatus As String, ByVal UserMode As String, ByVal LogId As Integer) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.GetDocumentchk
            ' Forwards to GetDocumentchk, whose signature matches GetDocument's, so this method's
            ' name alone picks the Action.
            Return MyBase.Channel.GetDocumentchk(Username, password, UserId, DocMode, OptStatus, UserMode, LogId)
        End Function
        
        Public Function SendDocumentchk(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet Implements DranoRix.VelmeFen.PrivaNoServiceSoap.SendDocumentchk
            ' Same DataSet forwarding as the other Send methods, under the GetDocument-style chk
            ' Action.
            Return MyBase.Channel.SendDocumentchk(Username, password, OptStatus, ds)
        End Function
        
        Public Function GetPatientInfo(ByVal Username As String, ByVal password As String, ByVal Clid As String, ByVal PatientMRN As String, ByVal PatientDOB As String, ByVal PatientFlag As String, ByVal PatientFirstName As String, ByVal PatientLastName As String, ByVal PatientMiddleName As String, ByVal PatientAddress1 As String, ByVal PatientAddress2 As String, ByVal PatientCity As String, ByVal PatientState As String, ByVal PatientZipCode As String, ByVal PatientPhoneHome As String, ByVal PatientPhoneOffice As String, ByVal PatientSex As String, ByVal PatientMotherMaidenName As String, ByVal patientSSN As String, ByVal PatientStatus As String) As String Implements DranoRix.VelmeFen.PrivaNoServiceSoap.GetPatientInfo
            ' The String result is returned without parsing, and callers decide what it means.
            Return MyBase.Channel.GetPatientInfo(Username, password, Clid, PatientMRN, PatientDOB, PatientFlag, PatientFirstName, PatientLastName, PatientMiddleName, PatientAddress1, PatientAddress2, PatientCity, PatientState, PatientZipCode, PatientPhoneHome, PatientPhoneOffice, PatientSex, PatientMotherMaidenName, patientSSN, PatientStatus)
        End Function
        
        Public Function GetADTUpdate(ByVal Username As String, ByVal password As String, ByVal Clid As String, ByVal PatientMRN As String, ByVal PatientDOB As String, ByVal PatientFlag As String, ByVal PatientVisitDate As String, ByVal PatientVisitID As String, ByVal PatientAdmitDate As String, ByVal PatientDischargeDate As String, ByVal ConsultPhyID As String, ByVal ConsultPhyName As String, ByVal ReferencePhyID As String, ByVal ReferencePhyName As String) As String Implements DranoRix.VelmeFen.PrivaNoServiceSoap.GetADTUpdate
            ' Fourteen Strings are forwarded. Dates such as PatientAdmitDate are text, so the
            ' caller's formatting is exactly what the service receives.
            Return MyBase.Channel.GetADTUpdate(Username, password, Clid, PatientMRN, PatientDOB, PatientFlag, PatientVisitDate, PatientVisitID, PatientAdmitDate, PatientDischargeDate, ConsultPhyID, ConsultPhyName, ReferencePhyID, ReferencePhyName)
        End Function
    End Class
End Namespace
