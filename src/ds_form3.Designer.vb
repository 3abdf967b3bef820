Partial Public Class ds_form3
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtIGMMasterDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtIGMMasterRow)
        
        Private columnVesselName As Global.System.Data.DataColumn
        
        Private columnMasterName As Global.System.Data.DataColumn
        
        Private columnVoyageNo As Global.System.Data.DataColumn
        
        Private columnSHIPLINENAME As Global.System.Data.DataColumn
        
        Private columnVesselFlag As Global.System.Data.DataColumn
        
        Private columnVesselMasterNationality As Global.System.Data.DataColumn
        
        Private columnAGENTNAME As Global.System.Data.DataColumn
        
        Private columnstrPortOfOrigin As Global.System.Data.DataColumn
        
        Private columnstrPortofArrival As Global.System.Data.DataColumn
        
        Private columnJobNo As Global.System.Data.DataColumn
        
        Private columnJobDate As Global.System.Data.DataColumn
        
        Private columnIgmID As Global.System.Data.DataColumn
        
        Private columnIGMNo As Global.System.Data.DataColumn
        
        Private columnIGMDate As Global.System.Data.DataColumn
        
        Private columnIMOVesselCode As Global.System.Data.DataColumn
        
        Private columnVesselCode As Global.System.Data.DataColumn
        
        Private columnLastPortCalled As Global.System.Data.DataColumn
        
        Private columnPortCalledSNo12 As Global.System.Data.DataColumn
        
        Private columnPortCalledSNo13 As Global.System.Data.DataColumn
        
        Private columnSHipLineCode As Global.System.Data.DataColumn
        
        Private columnShipAgentCode As Global.System.Data.DataColumn
        
        Private columnstrPortCalledSNo12 As Global.System.Data.DataColumn
        
        Private columnstrPortCalledSNO13 As Global.System.Data.DataColumn
        
        Private columnstrLastPortCalled As Global.System.Data.DataColumn
        
        Private columnPortofOrigin As Global.System.Data.DataColumn
        
        Private columnPortofArrival As Global.System.Data.DataColumn
        
        Private columnVesselType As Global.System.Data.DataColumn
        
        Private columnTotalNoLines As Global.System.Data.DataColumn
        
        Private columnExpArrDate As Global.System.Data.DataColumn
        
        Private columnLightHouseDues As Global.System.Data.DataColumn
        
        Private columnSBCargo As Global.System.Data.DataColumn
        
        Private columnTerminalOCode As Global.System.Data.DataColumn
        
        Private columnIceGateID As Global.System.Data.DataColumn
        
        Private columnAgentPortName As Global.System.Data.DataColumn
        
        Private columnigmIsJson As Global.System.Data.DataColumn
        
        Private columnVesselGRT As Global.System.Data.DataColumn
        
        Private columnVesselNRT As Global.System.Data.DataColumn
        
        Private columnShipStoreDecl As Global.System.Data.DataColumn
        
        Private columnCrewListDecl As Global.System.Data.DataColumn
        
        Private columnPassengerList As Global.System.Data.DataColumn
        
        Private columnCrewEffectDecl As Global.System.Data.DataColumn
        
        Private columnMaritimeDecl As Global.System.Data.DataColumn
        
        Private columnCargoDecl As Global.System.Data.DataColumn
        
        Private columnCargoDesc As Global.System.Data.DataColumn
        
        Private columnTerminalOperatorName As Global.System.Data.DataColumn
        
        Private columnstrVesselType1 As Global.System.Data.DataColumn
        
        Private columnSiteDesc As Global.System.Data.DataColumn
        
        Private columnigm_Ready As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CargoDeclColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCargoDecl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CargoDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCargoDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TerminalOperatorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTerminalOperatorName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property strVesselType1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrVesselType1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SiteDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property igm_ReadyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnigm_Ready
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtIGMMasterRow
            Get
                Return CType(Me.Rows(index),dtIGMMasterRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event dtIGMMasterRowChanging As dtIGMMasterRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event dtIGMMasterRowChanged As dtIGMMasterRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event dtIGMMasterRowDeleting As dtIGMMasterRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event dtIGMMasterRowDeleted As dtIGMMasterRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AdddtIGMMasterRow(ByVal row As dtIGMMasterRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AdddtIGMMasterRow( _
                    ByVal VesselName As String,  _
                    ByVal MasterName As String,  _
                    ByVal VoyageNo As String,  _
                    ByVal SHIPLINENAME As String,  _
                    ByVal VesselFlag As String,  _
                    ByVal VesselMasterNationality As String,  _
                    ByVal AGENTNAME As String,  _
                    ByVal strPortOfOrigin As String,  _
                    ByVal strPortofArrival As String,  _
                    ByVal JobNo As String,  _
                    ByVal JobDate As String,  _
                    ByVal IgmID As String,  _
                    ByVal IGMNo As String,  _
                    ByVal IGMDate As String,  _
                    ByVal IMOVesselCode As String,  _
                    ByVal VesselCode As String,  _
                    ByVal LastPortCalled As String,  _
                    ByVal PortCalledSNo12 As String,  _
                    ByVal PortCalledSNo13 As String,  _
                    ByVal SHipLineCode As String,  _
                    ByVal ShipAgentCode As String,  _
                    ByVal strPortCalledSNo12 As String,  _
                    ByVal strPortCalledSNO13 As String,  _
                    ByVal strLastPortCalled As String,  _
                    ByVal PortofOrigin As String,  _
                    ByVal PortofArrival As String,  _
                    ByVal VesselType As String,  _
                    ByVal TotalNoLines As String,  _
                    ByVal ExpArrDate As String,  _
                    ByVal LightHouseDues As String,  _
                    ByVal SBCargo As String,  _
                    ByVal TerminalOCode As String,  _
                    ByVal IceGateID As String,  _
                    ByVal AgentPortName As String,  _
                    ByVal igmIsJson As String,  _
                    ByVal VesselGRT As String,  _
                    ByVal VesselNRT As String,  _
                    ByVal ShipStoreDecl As String,  _
                    ByVal CrewListDecl As String,  _
                    ByVal PassengerList As String,  _
                    ByVal CrewEffectDecl As String,  _
                    ByVal MaritimeDecl As String,  _
                    ByVal CargoDecl As String,  _
                    ByVal CargoDesc As String,  _
                    ByVal TerminalOperatorName As String,  _
                    ByVal strVesselType1 As String,  _
                    ByVal SiteDesc As String,  _
                    ByVal igm_Ready As String) As dtIGMMasterRow
            Dim rowdtIGMMasterRow As dtIGMMasterRow = CType(Me.NewRow,dtIGMMasterRow)
            Dim columnValuesArray() As Object = New Object() {VesselName, MasterName, VoyageNo, SHIPLINENAME, VesselFlag, VesselMasterNationality, AGENTNAME, strPortOfOrigin, strPortofArrival, JobNo, JobDate, IgmID, IGMNo, IGMDate, IMOVesselCode, VesselCode, LastPortCalled, PortCalledSNo12, PortCalledSNo13, SHipLineCode, ShipAgentCode, strPortCalledSNo12, strPortCalledSNO13, strLastPortCalled, PortofOrigin, PortofArrival, VesselType, TotalNoLines, ExpArrDate, LightHouseDues, SBCargo, TerminalOCode, IceGateID, AgentPortName, igmIsJson, VesselGRT, VesselNRT, ShipStoreDecl, CrewListDecl, PassengerList, CrewEffectDecl, MaritimeDecl, CargoDecl, CargoDesc, TerminalOperatorName, strVesselType1, SiteDesc, igm_Ready}
            rowdtIGMMasterRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtIGMMasterRow)
            Return rowdtIGMMasterRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByIgmID(ByVal IgmID As String) As dtIGMMasterRow
            Return CType(Me.Rows.Find(New Object() {IgmID}),dtIGMMasterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtIGMMasterDataTable = CType(MyBase.Clone,dtIGMMasterDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtIGMMasterDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnVesselName = MyBase.Columns("VesselName")
            Me.columnMasterName = MyBase.Columns("MasterName")
            Me.columnVoyageNo = MyBase.Columns("VoyageNo")
            Me.columnSHIPLINENAME = MyBase.Columns("SHIPLINENAME")
            Me.columnVesselFlag = MyBase.Columns("VesselFlag")
            Me.columnVesselMasterNationality = MyBase.Columns("VesselMasterNationality")
            Me.columnAGENTNAME = MyBase.Columns("AGENTNAME")
            Me.columnstrPortOfOrigin = MyBase.Columns("strPortOfOrigin")
            Me.columnstrPortofArrival = MyBase.Columns("strPortofArrival")
            Me.columnJobNo = MyBase.Columns("JobNo")
            Me.columnJobDate = MyBase.Columns("JobDate")
            Me.columnIgmID = MyBase.Columns("IgmID")
            Me.columnIGMNo = MyBase.Columns("IGMNo")
            Me.columnIGMDate = MyBase.Columns("IGMDate")
            Me.columnIMOVesselCode = MyBase.Columns("IMOVesselCode")
            Me.columnVesselCode = MyBase.Columns("VesselCode")
            Me.columnLastPortCalled = MyBase.Columns("LastPortCalled")
            Me.columnPortCalledSNo12 = MyBase.Columns("PortCalledSNo12")
            Me.columnPortCalledSNo13 = MyBase.Columns("PortCalledSNo13")
            Me.columnSHipLineCode = MyBase.Columns("ShipLineCode")
            Me.columnShipAgentCode = MyBase.Columns("ShipAgentCode")
            Me.columnstrPortCalledSNo12 = MyBase.Columns("strPortCalledSNo12")
            Me.columnstrPortCalledSNO13 = MyBase.Columns("strPortCalledSNO13")
            Me.columnstrLastPortCalled = MyBase.Columns("strLastPortCalled")
            Me.columnPortofOrigin = MyBase.Columns("PortofOrigin")
            Me.columnPortofArrival = MyBase.Columns("PortofArrival")
            Me.columnVesselType = MyBase.Columns("VesselType")
            Me.columnTotalNoLines = MyBase.Columns("TotalNoLines")
            Me.columnExpArrDate = MyBase.Columns("ExpArrDate")
            Me.columnLightHouseDues = MyBase.Columns("LightHouseDues")
            Me.columnSBCargo = MyBase.Columns("SBCargo")
            Me.columnTerminalOCode = MyBase.Columns("TerminalOCode")
            Me.columnIceGateID = MyBase.Columns("IceGateID")
            Me.columnAgentPortName = MyBase.Columns("AgentPortName")
            Me.columnigmIsJson = MyBase.Columns("igmIsJson")
            Me.columnVesselGRT = MyBase.Columns("VesselGRT")
            Me.columnVesselNRT = MyBase.Columns("VesselNRT")
            Me.columnShipStoreDecl = MyBase.Columns("ShipStoreDecl")
            Me.columnCrewListDecl = MyBase.Columns("CrewListDecl")
            Me.columnPassengerList = MyBase.Columns("PassengerList")
            Me.columnCrewEffectDecl = MyBase.Columns("CrewEffectDecl")
            Me.columnMaritimeDecl = MyBase.Columns("MaritimeDecl")
            Me.columnCargoDecl = MyBase.Columns("CargoDecl")
            Me.columnCargoDesc = MyBase.Columns("CargoDesc")
            Me.columnTerminalOperatorName = MyBase.Columns("TerminalOperatorName")
            Me.columnstrVesselType1 = MyBase.Columns("strVesselType1")
            Me.columnSiteDesc = MyBase.Columns("SiteDesc")
            Me.columnigm_Ready = MyBase.Columns("igm_Ready")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnVesselName = New Global.System.Data.DataColumn("VesselName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVesselName)
            Me.columnMasterName = New Global.System.Data.DataColumn("MasterName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMasterName)
            Me.columnVoyageNo = New Global.System.Data.DataColumn("VoyageNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoyageNo)
            Me.columnSHIPLINENAME = New Global.System.Data.DataColumn("SHIPLINENAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSHIPLINENAME)
            Me.columnVesselFlag = New Global.System.Data.DataColumn("VesselFlag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVesselFlag)
            Me.columnVesselMasterNationality = New Global.System.Data.DataColumn("VesselMasterNationality", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVesselMasterNationality)
            Me.columnAGENTNAME = New Global.System.Data.DataColumn("AGENTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGENTNAME)
            Me.columnstrPortOfOrigin = New Global.System.Data.DataColumn("strPortOfOrigin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstrPortOfOrigin)
            Me.columnstrPortofArrival = New Global.System.Data.DataColumn("strPortofArrival", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstrPortofArrival)
            Me.columnJobNo = New Global.System.Data.DataColumn("JobNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobNo)
            Me.columnJobDate = New Global.System.Data.DataColumn("JobDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobDate)
            Me.columnIgmID = New Global.System.Data.DataColumn("IgmID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIgmID)
            Me.columnIGMNo = New Global.System.Data.DataColumn("IGMNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIGMNo)
            Me.columnIGMDate = New Global.System.Data.DataColumn("IGMDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIGMDate)
            Me.columnIMOVesselCode = New Global.System.Data.DataColumn("IMOVesselCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMOVesselCode)
            Me.columnVesselCode = New Global.System.Data.DataColumn("VesselCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVesselCode)
            Me.columnLastPortCalled = New Global.System.Data.DataColumn("LastPortCalled", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastPortCalled)
            Me.columnPortCalledSNo12 = New Global.System.Data.DataColumn("PortCalledSNo12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortCalledSNo12)
            Me.columnPortCalledSNo13 = New Global.System.Data.DataColumn("PortCalledSNo13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortCalledSNo13)
            Me.columnSHipLineCode = New Global.System.Data.DataColumn("ShipLineCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnSHipLineCode.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "SHipLineCode")
            Me.columnSHipLineCode.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "SHipLineCodeColumn")
            Me.columnSHipLineCode.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnSHipLineCode")
            Me.columnSHipLineCode.ExtendedProperties.Add("Generator_UserColumnName", "ShipLineCode")
            MyBase.Columns.Add(Me.columnSHipLineCode)
            Me.columnShipAgentCode = New Global.System.Data.DataColumn("ShipAgentCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipAgentCode)
            Me.columnstrPortCalledSNo12 = New Global.System.Data.DataColumn("strPortCalledSNo12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstrPortCalledSNo12)
            Me.columnstrPortCalledSNO13 = New Global.System.Data.DataColumn("strPortCalledSNO13", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstrPortCalledSNO13)
            Me.columnstrLastPortCalled = New Global.System.Data.DataColumn("strLastPortCalled", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstrLastPortCalled)
            Me.columnPortofOrigin = New Global.System.Data.DataColumn("PortofOrigin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortofOrigin)
            Me.columnPortofArrival = New Global.System.Data.DataColumn("PortofArrival", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortofArrival)
            Me.columnVesselType = New Global.System.Data.DataColumn("VesselType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVesselType)
            Me.columnTotalNoLines = New Global.System.Data.DataColumn("TotalNoLines", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalNoLines)
            Me.columnExpArrDate = New Global.System.Data.DataColumn("ExpArrDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpArrDate)
            Me.columnLightHouseDues = New Global.System.Data.DataColumn("LightHouseDues", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLightHouseDues)
            Me.columnSBCargo = New Global.System.Data.DataColumn("SBCargo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSBCargo)
            Me.columnTerminalOCode = New Global.System.Data.DataColumn("TerminalOCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerminalOCode)
            Me.columnIceGateID = New Global.System.Data.DataColumn("IceGateID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIceGateID)
            Me.columnAgentPortName = New Global.System.Data.DataColumn("AgentPortName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgentPortName)
            Me.columnigmIsJson = New Global.System.Data.DataColumn("igmIsJson", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnigmIsJson)
            Me.columnVesselGRT = New Global.System.Data.DataColumn("VesselGRT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVesselGRT)
            Me.columnVesselNRT = New Global.System.Data.DataColumn("VesselNRT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVesselNRT)
            Me.columnShipStoreDecl = New Global.System.Data.DataColumn("ShipStoreDecl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipStoreDecl)
            Me.columnCrewListDecl = New Global.System.Data.DataColumn("CrewListDecl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCrewListDecl)
            Me.columnPassengerList = New Global.System.Data.DataColumn("PassengerList", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassengerList)
            Me.columnCrewEffectDecl = New Global.System.Data.DataColumn("CrewEffectDecl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCrewEffectDecl)
            Me.columnMaritimeDecl = New Global.System.Data.DataColumn("MaritimeDecl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaritimeDecl)
            Me.columnCargoDecl = New Global.System.Data.DataColumn("CargoDecl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCargoDecl)
            Me.columnCargoDesc = New Global.System.Data.DataColumn("CargoDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCargoDesc)
            Me.columnTerminalOperatorName = New Global.System.Data.DataColumn("TerminalOperatorName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTerminalOperatorName)
            Me.columnstrVesselType1 = New Global.System.Data.DataColumn("strVesselType1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstrVesselType1)
            Me.columnSiteDesc = New Global.System.Data.DataColumn("SiteDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteDesc)
            Me.columnigm_Ready = New Global.System.Data.DataColumn("igm_Ready", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnigm_Ready)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIgmID}, true))
            Me.columnIgmID.AllowDBNull = false
            Me.columnIgmID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewdtIGMMasterRow() As dtIGMMasterRow
            Return CType(Me.NewRow,dtIGMMasterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtIGMMasterRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtIGMMasterRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtIGMMasterRowChangedEvent) Is Nothing) Then
                RaiseEvent dtIGMMasterRowChanged(Me, New dtIGMMasterRowChangeEvent(CType(e.Row,dtIGMMasterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtIGMMasterRowChangingEvent) Is Nothing) Then
                RaiseEvent dtIGMMasterRowChanging(Me, New dtIGMMasterRowChangeEvent(CType(e.Row,dtIGMMasterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtIGMMasterRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtIGMMasterRowDeleted(Me, New dtIGMMasterRowChangeEvent(CType(e.Row,dtIGMMasterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtIGMMasterRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtIGMMasterRowDeleting(Me, New dtIGMMasterRowChangeEvent(CType(e.Row,dtIGMMasterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovedtIGMMasterRow(ByVal row As dtIGMMasterRow)
            Me.Rows.Remove(row)
        End Sub
    End Class
    
End Class
