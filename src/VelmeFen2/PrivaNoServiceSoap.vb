' Declares a second SOAP contract with the same operation names as the VelmeFen one, but a
' different XML namespace and set of action URIs. Apart from SaveIgmDetails, every parameter list
' and return type matches its VelmeFen counterpart, so calling code moves across by switching the
' interface type. A VelmeFen SaveIgmDetails argument list with PortOfOrigin and MultiVoyage taken
' out lines up position for position with the one here. Callers get a proxy from ChannelFactory(Of
' PrivaNoServiceSoap) or a ClientBase subclass, and each operation uses XmlSerializer formatting
' with the credentials as its first two parameters.
Option Strict On
Option Explicit On


Namespace VelmeFen2

    ''' <summary>
    ''' This is a separate contract with its own namespace and ConfigurationName
    ''' "VelmeFen2.PrivaNoServiceSoap". Endpoints meant for it must name that contract. The
    ''' interface shares its simple name with the VelmeFen one, so code importing both namespaces
    ''' must qualify it. The Global. prefix makes System resolve from the root namespace even if a
    ''' nested namespace named System exists.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     Global.System.ServiceModel.ServiceContractAttribute([Namespace]:="http://renlevia2.example/PrivaNoService2/PrivaNoService", ConfigurationName:="VelmeFen2.PrivaNoServiceSoap")> _
    Public Interface PrivaNoServiceSoap

        ''' <summary>
        ''' The operation names match the VelmeFen contract, but every Action starts with this
        ''' contract's namespace. The two contracts therefore send different action headers for the
        ''' same call and are not interchangeable against one endpoint.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/GetLogin", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetLogin(ByVal Username As String, ByVal password As String, ByVal StationName As String, ByVal LogStatus As Short, ByVal Mode As Short, ByVal LogId As Integer, ByVal CurVersion As Integer) As System.Data.DataSet

        ''' <summary>
        ''' Same types as VelmeFen's GetDocDetails, including LogMode as a Short. Only the action
        ''' URI differs, so the service must expose this operation under this contract's namespace.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/GetDocDetails", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetDocDetails(ByVal Username As String, ByVal password As String, ByVal LogDate As Integer, ByVal LogYear As Integer, ByVal LogMode As Short, ByVal OptStatus As String) As System.Data.DataSet

        ''' <summary>
        ''' The body elements are named after these parameters within this contract's XML namespace.
        ''' Elements written under the VelmeFen namespace therefore do not match them, even though
        ''' the names are the same.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/SaveDocDetails", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function SaveDocDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal CustType As String, ByVal id As Integer, ByVal code As String, ByVal Name As String, ByVal Contact As String, ByVal Phone As String, ByVal MailID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String) As System.Data.DataSet

        ''' <summary>
        ''' The 35 parameters match VelmeFen's SaveVesselDetails one for one, so an argument list
        ''' can be reused between the two contracts unchanged.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/SaveVesselDetails", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function SaveVesselDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal Vessel_ID As Integer, ByVal IMOCode As String, ByVal VesselCallSign As String, ByVal VesselName As String, ByVal VesselFlag As String, ByVal VesselYBLT As String, ByVal VesselClass As String, ByVal VesselType As String, ByVal VesselOwnerName As String, ByVal VesselOwnerEmailID As String, ByVal VesselMobile As String, ByVal VesselTelNo As String, ByVal VesselMasterName As String, ByVal VesselMasterNationality As String, ByVal VesselMasterEmailID As String, ByVal VesselMasterContact As String, ByVal PortofOrigin As String, ByVal PortofArrival As String, ByVal LastPortCalled As String, ByVal PortCalledSNo12 As String, ByVal PortCalledSNo13 As String, ByVal NextPortCalled As String, ByVal CargoDesc As String, ByVal VesselGRT As Integer, ByVal VesselNRT As Integer, ByVal VesselDWT As Integer, ByVal VesselPortDraft As String, ByVal VesselHSDraft As String, ByVal VesselECAP As String, ByVal VesselRFPT As String, ByVal VesselSpeed As String) As System.Data.DataSet

        ''' <summary>
        ''' This SaveIgmDetails has 35 parameters. There is no PortOfOrigin between PortOfArrival
        ''' and LastPortCalled, and no MultiVoyage at the end. Arguments written for the
        ''' 37-parameter VelmeFen form will not compile as they stand. Dropping only MultiVoyage
        ''' still compiles, but it shifts every String from PortOfOrigin onward into the next
        ''' element.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/SaveIgmDetails", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function SaveIgmDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal igmID As String, ByVal AgentPortID As Integer, ByVal JobNo As Integer, ByVal JobDate As String, ByVal CustCode As String, ByVal IGMNo As String, ByVal IGMDate As String, ByVal IMOVesselCode As String, ByVal VesselCode As String, ByVal VoyageNo As String, ByVal ShipLineCode As String, ByVal ShipAgentCode As String, ByVal MasterName As String, ByVal PortOfArrival As String, ByVal LastPortCalled As String, ByVal PortCalledSNo12 As String, ByVal PortCalledSNo13 As String, ByVal VesselType As String, ByVal TotalNoLines As String, ByVal CargoDesc As String, ByVal ExpArrDate As String, ByVal LightHouseDues As Integer, ByVal SBCargo As String, ByVal ShipStoreDecl As String, ByVal CrewListDecl As String, ByVal PassengerList As String, ByVal CrewEffectDecl As String, ByVal MaritimeDecl As String, ByVal CargoDecl As String, ByVal TerminalOCode As String, ByVal IceGateID As String) As System.Data.DataSet

        ''' <summary>
        ''' The 48 parameters also match the VelmeFen form. igmID is an Integer here while
        ''' SaveIgmDetails above takes it as a String, and IGMDate is a Date here but a String
        ''' there.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/SaveCargoLineDetails", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function SaveCargoLineDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal CargoLineID As Integer, ByVal igmID As Integer, ByVal JobNo As Integer, ByVal JobDate As String, ByVal CustCode As String, ByVal IMOVesselCode As String, ByVal VesselCode As String, ByVal VoyageNo As String, ByVal IGMNo As String, ByVal IGMDate As Date, ByVal LineNo As Integer, ByVal SubLineNo As Integer, ByVal BLNo As String, ByVal BLDate As String, ByVal PortLoad As String, ByVal PortDest As String, ByVal HouseBLNo As String, ByVal HouseBLDate As String, ByVal ImporterName As String, ByVal ImpAddress1 As String, ByVal ImpAddress2 As String, ByVal ImpAddress3 As String, ByVal NameOfParty As String, ByVal PartyAddress1 As String, ByVal PartyAddress2 As String, ByVal PartyAddress3 As String, ByVal NatureOfCargo As String, ByVal ItemType As String, ByVal CargoMove As String, ByVal PortDischarge As String, ByVal NumberPack As Integer, ByVal TypePack As String, ByVal GrossWeight As Decimal, ByVal UnitOfWeight As String, ByVal GrossVolume As Decimal, ByVal UnitVolume As String, ByVal MarksNum As String, ByVal GoodsDesc As String, ByVal UNOCode As String, ByVal IMOCode As String, ByVal TransitBondNo As String, ByVal CarrierCode As String, ByVal MT As String, ByVal MLOCode As String) As System.Data.DataSet

        ''' <summary>
        ''' Keeps the lower-case optStatus, which becomes its own element name, unlike the OptStatus
        ''' used elsewhere.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/GetStatusDetails", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetStatusDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal statuscode As Integer, ByVal StatusId As Integer, ByVal allotid As Integer, ByVal optStatus As String) As System.Data.DataSet

        ''' <summary>
        ''' Firstname, with a lower-case n, and LastName are separate elements, and OptID is an
        ''' Integer, as in the VelmeFen form.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/GetRPhyDetails", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetRPhyDetails(ByVal Username As String, ByVal password As String, ByVal Firstname As String, ByVal LastName As String, ByVal LogMode As String, ByVal Condition As String, ByVal OptID As Integer, ByVal OptStatus As String) As System.Data.DataSet

        ''' <summary>
        ''' OptID stays a String here, so a numeric id is sent as text.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/GetPatXLListDetails", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetPatXLListDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal Condition As String, ByVal OptID As String, ByVal OptStatus As String) As System.Data.DataSet

        ''' <summary>
        ''' The seven parameters are identical to GetDocumentchk's, so only the action URI routes
        ''' the call.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/GetDocument", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetDocument(ByVal Username As String, ByVal password As String, ByVal UserId As Integer, ByVal DocMode As Short, ByVal OptStatus As String, ByVal UserMode As String, ByVal LogId As Integer) As System.Data.DataSet

        ''' <summary>
        ''' DataSet-in, DataSet-out, like the three operations that follow. With XmlSerializer
        ''' formatting, the DataSet is written as XML inside the body.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/SendDocument", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function SendDocument(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet

        ''' <summary>
        ''' Same signature as SendDocument; only the action URI tells the two apart on the service
        ''' side.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/SendDocumentFB", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function SendDocumentFB(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet

        ''' <summary>
        ''' Again the same shape, so choosing the wrong one of these four methods still compiles.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/SendDetails", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function SendDetails(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet

        ''' <summary>
        ''' No CurVersion here either, matching VelmeFen's GetLoginchk rather than GetLogin.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/GetLoginchk", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetLoginchk(ByVal Username As String, ByVal password As String, ByVal StationName As String, ByVal LogStatus As Short, ByVal Mode As Short, ByVal LogId As Integer) As System.Data.DataSet

        ''' <summary>
        ''' LogYear is a Short and LogMode a String here as well. A Short LogMode of 1 from
        ''' GetDocDetails becomes "1" through CStr before it can be passed.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/GetDocDetailschk", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetDocDetailschk(ByVal Username As String, ByVal password As String, ByVal LogDate As Integer, ByVal LogYear As Short, ByVal LogMode As String, ByVal OptStatus As String, ByVal dateMode As String, ByVal OptID As Integer) As System.Data.DataSet

        ''' <summary>
        ''' DocMode is a Short and UserMode a String, the same as in GetDocument.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/GetDocumentchk", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetDocumentchk(ByVal Username As String, ByVal password As String, ByVal UserId As Integer, ByVal DocMode As Short, ByVal OptStatus As String, ByVal UserMode As String, ByVal LogId As Integer) As System.Data.DataSet

        ''' <summary>
        ''' The fourth DataSet sender. Its result comes back only as the returned DataSet.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/SendDocumentchk", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function SendDocumentchk(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet

        ''' <summary>
        ''' Returns a String. All patient fields are text, the date of birth included.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/GetPatientInfo", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetPatientInfo(ByVal Username As String, ByVal password As String, ByVal Clid As String, ByVal PatientMRN As String, ByVal PatientDOB As String, ByVal PatientFlag As String, ByVal PatientFirstName As String, ByVal PatientLastName As String, ByVal PatientMiddleName As String, ByVal PatientAddress1 As String, ByVal PatientAddress2 As String, ByVal PatientCity As String, ByVal PatientState As String, ByVal PatientZipCode As String, ByVal PatientPhoneHome As String, ByVal PatientPhoneOffice As String, ByVal PatientSex As String, ByVal PatientMotherMaidenName As String, ByVal patientSSN As String, ByVal PatientStatus As String) As String

        ''' <summary>
        ''' Returns a String. It shares Clid, PatientMRN, PatientDOB and PatientFlag with
        ''' GetPatientInfo, in the same order after the credentials.
        ''' </summary>
        <Global.System.ServiceModel.OperationContractAttribute(Action:="http://renlevia2.example/PrivaNoService2/PrivaNoService/GetADTUpdate", ReplyAction:="*"), _
         Global.System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetADTUpdate(ByVal Username As String, ByVal password As String, ByVal Clid As String, ByVal PatientMRN As String, ByVal PatientDOB As String, ByVal PatientFlag As String, ByVal PatientVisitDate As String, ByVal PatientVisitID As String, ByVal PatientAdmitDate As String, ByVal PatientDischargeDate As String, ByVal ConsultPhyID As String, ByVal ConsultPhyName As String, ByVal ReferencePhyID As String, ByVal ReferencePhyName As String) As String

    End Interface

End Namespace
