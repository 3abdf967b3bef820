' Wraps the PrivaNoServiceSoap SOAP contract in a ClientBase-derived proxy. Every operation takes
' the user name and password as its first two arguments and passes all of its arguments, unchanged
' and in order, to the WCF channel. The constructors only decide how the endpoint is found: from
' configuration, from configuration with a replacement address, or from a binding and address
' built in code. Apart from the channel that ClientBase holds, no state is kept between calls, so
' credentials must be supplied on every request. Most operations exchange System.Data.DataSet
' objects; GetPatientInfo and GetADTUpdate return a String instead.
Namespace VelmeFen2
    
    ''' <summary>
    ''' WCF client for the PrivaNoServiceSoap contract. Every member forwards straight to the
    ''' channel, so faults and timeouts reach the caller as exceptions. Once the channel faults,
    ''' this instance cannot be reused and a new client is needed. Edits here are lost when the
    ''' service reference is regenerated.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class PrivaNoServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of DranoRix.VelmeFen2.PrivaNoServiceSoap)
        Implements DranoRix.VelmeFen2.PrivaNoServiceSoap
        
        ''' <summary>
        ''' Uses the single endpoint element for this contract in the application configuration. WCF
        ''' raises InvalidOperationException when the configuration has no such element or has more
        ''' than one, and in that case one of the named overloads is needed.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks the endpoint element whose name attribute equals endpointConfigurationName, and
        ''' takes both binding and address from that element.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding and behaviours of the named endpoint but replaces its address with
        ''' remoteAddress, which must parse as an absolute URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Works like the string overload, but the caller builds the EndpointAddress, so an
        ''' identity or address headers can be attached to it.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file. Timeouts, message size limits and security mode all come
        ''' from the Binding object passed in, so a default Binding may reject the larger DataSet
        ''' replies that a configured endpoint allows.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' ClientBase creates and opens the channel the first time Channel is read, so the first
        ''' call on a new client also pays for connection setup. Arguments must stay in the
        ''' contract's order; most of them are strings or shorts, so the compiler does not catch a
        ''' swapped pair.
        ''' </summary>
        Public Function GetLogin(ByVal Username As String, ByVal password As String, ByVal StationName As String, ByVal LogStatus As Short, ByVal Mode As Short, ByVal LogId As Integer, ByVal CurVersion As Integer) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.GetLogin
            Return MyBase.Channel.GetLogin(Username, password, StationName, LogStatus, Mode, LogId, CurVersion)
        End Function
        
        ''' <summary>
        ''' Here LogDate and LogYear are Integer and LogMode is Short, whereas GetDocDetailschk
        ''' takes LogYear as Short and LogMode as String. The same variables therefore cannot be
        ''' passed to both without conversion.
        ''' </summary>
        Public Function GetDocDetails(ByVal Username As String, ByVal password As String, ByVal LogDate As Integer, ByVal LogYear As Integer, ByVal LogMode As Short, ByVal OptStatus As String) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.GetDocDetails
            Return MyBase.Channel.GetDocDetails(Username, password, LogDate, LogYear, LogMode, OptStatus)
        End Function
        
        ''' <summary>
        ''' Sends one record as fifteen positional values, with the four address lines as separate
        ''' fields. Whatever the service reports back arrives only in the returned DataSet.
        ''' </summary>
        Public Function SaveDocDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal CustType As String, ByVal id As Integer, ByVal code As String, ByVal Name As String, ByVal Contact As String, ByVal Phone As String, ByVal MailID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal Address3 As String, ByVal Address4 As String) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.SaveDocDetails
            Return MyBase.Channel.SaveDocDetails(Username, password, LogMode, OptStatus, CustType, id, code, Name, Contact, Phone, MailID, Address1, Address2, Address3, Address4)
        End Function
        
        ''' <summary>
        ''' Of the thirty-five positional arguments, only Vessel_ID, VesselGRT, VesselNRT and
        ''' VesselDWT are Integer; every other value, drafts and speed included, is a String. Any
        ''' number formatting is therefore left to the caller.
        ''' </summary>
        Public Function SaveVesselDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal Vessel_ID As Integer, ByVal IMOCode As String, ByVal VesselCallSign As String, ByVal VesselName As String, ByVal VesselFlag As String, ByVal VesselYBLT As String, ByVal VesselClass As String, ByVal VesselType As String, ByVal VesselOwnerName As String, ByVal VesselOwnerEmailID As String, ByVal VesselMobile As String, ByVal VesselTelNo As String, ByVal VesselMasterName As String, ByVal VesselMasterNationality As String, ByVal VesselMasterEmailID As String, ByVal VesselMasterContact As String, ByVal PortofOrigin As String, ByVal PortofArrival As String, ByVal LastPortCalled As String, ByVal PortCalledSNo12 As String, ByVal PortCalledSNo13 As String, ByVal NextPortCalled As String, ByVal CargoDesc As String, ByVal VesselGRT As Integer, ByVal VesselNRT As Integer, ByVal VesselDWT As Integer, ByVal VesselPortDraft As String, ByVal VesselHSDraft As String, ByVal VesselECAP As String, ByVal VesselRFPT As String, ByVal VesselSpeed As String) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.SaveVesselDetails
            Return MyBase.Channel.SaveVesselDetails(Username, password, LogMode, OptStatus, Vessel_ID, IMOCode, VesselCallSign, VesselName, VesselFlag, VesselYBLT, VesselClass, VesselType, VesselOwnerName, VesselOwnerEmailID, VesselMobile, VesselTelNo, VesselMasterName, VesselMasterNationality, VesselMasterEmailID, VesselMasterContact, PortofOrigin, PortofArrival, LastPortCalled, PortCalledSNo12, PortCalledSNo13, NextPortCalled, CargoDesc, VesselGRT, VesselNRT, VesselDWT, VesselPortDraft, VesselHSDraft, VesselECAP, VesselRFPT, VesselSpeed)
        End Function
        
        ''' <summary>
        ''' igmID is a String here but an Integer in SaveCargoLineDetails, so a value read back from
        ''' one call needs converting before it is passed to the other. JobDate, IGMDate and
        ''' ExpArrDate travel as caller-formatted text.
        ''' </summary>
        Public Function SaveIgmDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal igmID As String, ByVal AgentPortID As Integer, ByVal JobNo As Integer, ByVal JobDate As String, ByVal CustCode As String, ByVal IGMNo As String, ByVal IGMDate As String, ByVal IMOVesselCode As String, ByVal VesselCode As String, ByVal VoyageNo As String, ByVal ShipLineCode As String, ByVal ShipAgentCode As String, ByVal MasterName As String, ByVal PortOfArrival As String, ByVal LastPortCalled As String, ByVal PortCalledSNo12 As String, ByVal PortCalledSNo13 As String, ByVal VesselType As String, ByVal TotalNoLines As String, ByVal CargoDesc As String, ByVal ExpArrDate As String, ByVal LightHouseDues As Integer, ByVal SBCargo As String, ByVal ShipStoreDecl As String, ByVal CrewListDecl As String, ByVal PassengerList As String, ByVal CrewEffectDecl As String, ByVal MaritimeDecl As String, ByVal CargoDecl As String, ByVal TerminalOCode As String, ByVal IceGateID As String) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.SaveIgmDetails
            Return MyBase.Channel.SaveIgmDetails(Username, password, LogMode, OptStatus, igmID, AgentPortID, JobNo, JobDate, CustCode, IGMNo, IGMDate, IMOVesselCode, VesselCode, VoyageNo, ShipLineCode, ShipAgentCode, MasterName, PortOfArrival, LastPortCalled, PortCalledSNo12, PortCalledSNo13, VesselType, TotalNoLines, CargoDesc, ExpArrDate, LightHouseDues, SBCargo, ShipStoreDecl, CrewListDecl, PassengerList, CrewEffectDecl, MaritimeDecl, CargoDecl, TerminalOCode, IceGateID)
        End Function
        
        ''' <summary>
        ''' IGMDate is the only Date parameter across these operations, so it is sent as an XML
        ''' date-time value rather than as text. GrossWeight and GrossVolume are Decimal, so
        ''' fractional amounts are sent without floating-point rounding, while JobDate, BLDate and
        ''' HouseBLDate remain strings.
        ''' </summary>
        Public Function SaveCargoLineDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal OptStatus As String, ByVal CargoLineID As Integer, ByVal igmID As Integer, ByVal JobNo As Integer, ByVal JobDate As String, ByVal CustCode As String, ByVal IMOVesselCode As String, ByVal VesselCode As String, ByVal VoyageNo As String, ByVal IGMNo As String, ByVal IGMDate As Date, ByVal LineNo As Integer, ByVal SubLineNo As Integer, ByVal BLNo As String, ByVal BLDate As String, ByVal PortLoad As String, ByVal PortDest As String, ByVal HouseBLNo As String, ByVal HouseBLDate As String, ByVal ImporterName As String, ByVal ImpAddress1 As String, ByVal ImpAddress2 As String, ByVal ImpAddress3 As String, ByVal NameOfParty As String, ByVal PartyAddress1 As String, ByVal PartyAddress2 As String, ByVal PartyAddress3 As String, ByVal NatureOfCargo As String, ByVal ItemType As String, ByVal CargoMove As String, ByVal PortDischarge As String, ByVal NumberPack As Integer, ByVal TypePack As String, ByVal GrossWeight As Decimal, ByVal UnitOfWeight As String, ByVal GrossVolume As Decimal, ByVal UnitVolume As String, ByVal MarksNum As String, ByVal GoodsDesc As String, ByVal UNOCode As String, ByVal IMOCode As String, ByVal TransitBondNo As String, ByVal CarrierCode As String, ByVal MT As String, ByVal MLOCode As String) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.SaveCargoLineDetails
            Return MyBase.Channel.SaveCargoLineDetails(Username, password, LogMode, OptStatus, CargoLineID, igmID, JobNo, JobDate, CustCode, IMOVesselCode, VesselCode, VoyageNo, IGMNo, IGMDate, LineNo, SubLineNo, BLNo, BLDate, PortLoad, PortDest, HouseBLNo, HouseBLDate, ImporterName, ImpAddress1, ImpAddress2, ImpAddress3, NameOfParty, PartyAddress1, PartyAddress2, PartyAddress3, NatureOfCargo, ItemType, CargoMove, PortDischarge, NumberPack, TypePack, GrossWeight, UnitOfWeight, GrossVolume, UnitVolume, MarksNum, GoodsDesc, UNOCode, IMOCode, TransitBondNo, CarrierCode, MT, MLOCode)
        End Function
        
        ''' <summary>
        ''' statuscode, StatusId and allotid are three separate Integer positions of the same type,
        ''' so their order is the only thing that tells them apart.
        ''' </summary>
        Public Function GetStatusDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal statuscode As Integer, ByVal StatusId As Integer, ByVal allotid As Integer, ByVal optStatus As String) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.GetStatusDetails
            Return MyBase.Channel.GetStatusDetails(Username, password, LogMode, statuscode, StatusId, allotid, optStatus)
        End Function
        
        ''' <summary>
        ''' Condition and OptStatus pass through as plain text; their meaning depends entirely on
        ''' how the service reads them.
        ''' </summary>
        Public Function GetRPhyDetails(ByVal Username As String, ByVal password As String, ByVal Firstname As String, ByVal LastName As String, ByVal LogMode As String, ByVal Condition As String, ByVal OptID As Integer, ByVal OptStatus As String) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.GetRPhyDetails
            Return MyBase.Channel.GetRPhyDetails(Username, password, Firstname, LastName, LogMode, Condition, OptID, OptStatus)
        End Function
        
        ''' <summary>
        ''' OptID is a String here, while GetRPhyDetails and GetDocDetailschk take it as an Integer.
        ''' </summary>
        Public Function GetPatXLListDetails(ByVal Username As String, ByVal password As String, ByVal LogMode As String, ByVal Condition As String, ByVal OptID As String, ByVal OptStatus As String) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.GetPatXLListDetails
            Return MyBase.Channel.GetPatXLListDetails(Username, password, LogMode, Condition, OptID, OptStatus)
        End Function
        
        ''' <summary>
        ''' Has exactly the same signature as GetDocumentchk, but calls a different contract
        ''' operation, so swapping the two compiles without any warning.
        ''' </summary>
        Public Function GetDocument(ByVal Username As String, ByVal password As String, ByVal UserId As Integer, ByVal DocMode As Short, ByVal OptStatus As String, ByVal UserMode As String, ByVal LogId As Integer) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.GetDocument
            Return MyBase.Channel.GetDocument(Username, password, UserId, DocMode, OptStatus, UserMode, LogId)
        End Function
        
        ''' <summary>
        ''' ds is serialized onto the wire, so changes the service makes to its copy never show up
        ''' in the caller's DataSet; only the returned DataSet carries them back.
        ''' </summary>
        Public Function SendDocument(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.SendDocument
            Return MyBase.Channel.SendDocument(Username, password, OptStatus, ds)
        End Function
        
        ''' <summary>
        ''' Same shape as SendDocument but forwarded to its own operation; the three parameters
        ''' before the DataSet are handled identically.
        ''' </summary>
        Public Function SendDocumentFB(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.SendDocumentFB
            Return MyBase.Channel.SendDocumentFB(Username, password, OptStatus, ds)
        End Function
        
        ''' <summary>
        ''' Same argument shape as SendDocument; only the operation name on the channel differs.
        ''' </summary>
        Public Function SendDetails(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.SendDetails
            Return MyBase.Channel.SendDetails(Username, password, OptStatus, ds)
        End Function
        
        ''' <summary>
        ''' Identical to GetLogin except that CurVersion is dropped.
        ''' </summary>
        Public Function GetLoginchk(ByVal Username As String, ByVal password As String, ByVal StationName As String, ByVal LogStatus As Short, ByVal Mode As Short, ByVal LogId As Integer) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.GetLoginchk
            Return MyBase.Channel.GetLoginchk(Username, password, StationName, LogStatus, Mode, LogId)
        End Function
        
        ''' <summary>
        ''' Extends the GetDocDetails lookup with dateMode and OptID, but LogYear and LogMode are
        ''' typed differently from GetDocDetails.
        ''' </summary>
        Public Function GetDocDetailschk(ByVal Username As String, ByVal password As String, ByVal LogDate As Integer, ByVal LogYear As Short, ByVal LogMode As String, ByVal OptStatus As String, ByVal dateMode As String, ByVal OptID As Integer) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.GetDocDetailschk
            Return MyBase.Channel.GetDocDetailschk(Username, password, LogDate, LogYear, LogMode, OptStatus, dateMode, OptID)
        End Function
        
        Public Function GetDocumentchk(ByVal Username As String, ByVal password As String, ByVal UserId As Integer, ByVal DocMode As Short, ByVal OptStatus As String, ByVal UserMode As String, ByVal LogId As Integer) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.GetDocumentchk
            Return MyBase.Channel.GetDocumentchk(Username, password, UserId, DocMode, OptStatus, UserMode, LogId)
        End Function
        
        ''' <summary>
        ''' The chk counterpart of SendDocument, with the same four parameters and the same by-value
        ''' handling of ds.
        ''' </summary>
        Public Function SendDocumentchk(ByVal Username As String, ByVal password As String, ByVal OptStatus As String, ByVal ds As System.Data.DataSet) As System.Data.DataSet Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.SendDocumentchk
            Return MyBase.Channel.SendDocumentchk(Username, password, OptStatus, ds)
        End Function
        
        ''' <summary>
        ''' All twenty parameters are strings, PatientDOB included, so the compiler cannot check
        ''' either order or date format. The reply is a single String rather than a DataSet, and the
        ''' caller must interpret it.
        ''' </summary>
        Public Function GetPatientInfo(ByVal Username As String, ByVal password As String, ByVal Clid As String, ByVal PatientMRN As String, ByVal PatientDOB As String, ByVal PatientFlag As String, ByVal PatientFirstName As String, ByVal PatientLastName As String, ByVal PatientMiddleName As String, ByVal PatientAddress1 As String, ByVal PatientAddress2 As String, ByVal PatientCity As String, ByVal PatientState As String, ByVal PatientZipCode As String, ByVal PatientPhoneHome As String, ByVal PatientPhoneOffice As String, ByVal PatientSex As String, ByVal PatientMotherMaidenName As String, ByVal patientSSN As String, ByVal PatientStatus As String) As String Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.GetPatientInfo
            Return MyBase.Channel.GetPatientInfo(Username, password, Clid, PatientMRN, PatientDOB, PatientFlag, PatientFirstName, PatientLastName, PatientMiddleName, PatientAddress1, PatientAddress2, PatientCity, PatientState, PatientZipCode, PatientPhoneHome, PatientPhoneOffice, PatientSex, PatientMotherMaidenName, patientSSN, PatientStatus)
        End Function
        
        ''' <summary>
        ''' Admit, discharge and visit dates are strings in caller-chosen formats. Like
        ''' GetPatientInfo, the result is returned as a String.
        ''' </summary>
        Public Function GetADTUpdate(ByVal Username As String, ByVal password As String, ByVal Clid As String, ByVal PatientMRN As String, ByVal PatientDOB As String, ByVal PatientFlag As String, ByVal PatientVisitDate As String, ByVal PatientVisitID As String, ByVal PatientAdmitDate As String, ByVal PatientDischargeDate As String, ByVal ConsultPhyID As String, ByVal ConsultPhyName As String, ByVal ReferencePhyID As String, ByVal ReferencePhyName As String) As String Implements DranoRix.VelmeFen2.PrivaNoServiceSoap.GetADTUpdate
            Return MyBase.Channel.GetADTUpdate(Username, password, Clid, PatientMRN, PatientDOB, PatientFlag, PatientVisitDate, PatientVisitID, PatientAdmitDate, PatientDischargeDate, ConsultPhyID, ConsultPhyName, ReferencePhyID, ReferencePhyName)
        End Function
    End Class
End Namespace
