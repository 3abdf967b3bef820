Imports System.Data.SqlClient

Namespace MTMAN
    Partial Module MTFunctions
#Region "Form 3"
        ''' <summary>
        ''' The IGM as one row with the dtIGMMaster columns of ds_form3 (the save keeps the names of
        ''' its vessel, ports, agent and ship line in the IGM's row).
        ''' </summary>
        Function GetFORM3Details(ByVal IgmID As Integer) As DataTable
            Return GetIgmTable("SELECT VesselName, MasterName, VoyageNo, SHIPLINENAME, VesselFlag, VesselMasterNationality, AGENTNAME, " &
                "strPortOfOrigin, strPortofArrival, JobNo, JobDate, IgmID, IGMNo, IGMDate, IMOVesselCode, VesselCode, LastPortCalled, " &
                "PortCalledSNo12, PortCalledSNo13, ShipLineCode, ShipAgentCode, strPortCalledSNo12, strPortCalledSNO13, strLastPortCalled, " &
                "PortofOrigin, PortofArrival, VesselType, TotalNoLines, ExpArrDate, LightHouseDues, SBCargo, TerminalOCode, IceGateID, " &
                "AgentPortName, igmIsJson, VesselGRT, VesselNRT, ShipStoreDecl, CrewListDecl, PassengerList, CrewEffectDecl, MaritimeDecl, " &
                "CargoDecl, CargoDesc, TerminalOperatorName, strVesselType1, SiteDesc, igm_Ready FROM IgmMaster WHERE IgmID = @IgmID", IgmID)
        End Function

        ''' <summary>
        ''' The cargo lines of the IGM with the dtCargoDetails columns of ds_form3, in line order.
        ''' </summary>
        Function GetCargoDetails(ByVal IgmID As Integer) As DataTable
            Return GetIgmTable("SELECT BLNo, BLDate, [LineNo], CargoMove, NumberPack, TypePack, GrossWeight, UnitofWeight, GrossVolume, " &
                "UnitVolume, MarksNum, GoodsDesc, strPortLoad, strPortDest, ImporterName, ImporterAddress, NameofParty, PartyAddress, IgmID, " &
                "SubLineNo, HouseBLNo, HouseBLDate, PortLoad, PortDest, NatureofCargo, ItemType, igmCLimporter, igmCLconsignee, UNOCode, " &
                "IMOCode, TransitBondNo, CarrierCode, MLOCode FROM CargoDetails WHERE IgmID = @IgmID ORDER BY [LineNo], SubLineNo", IgmID)
        End Function

        ''' <summary>
        ''' The rows of an SQL that takes the IGM's id as @IgmID.
        ''' </summary>
        Function GetIgmTable(ByVal StrSQL As String, ByVal IgmID As Integer) As DataTable
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(StrSQL, PbConnectionString)
                da.SelectCommand.Parameters.AddWithValue("@IgmID", IgmID)
                da.Fill(dt)
            End Using
            Return dt
        End Function
#End Region
    End Module
End Namespace
