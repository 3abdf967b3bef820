Option Strict Off
Option Explicit On

Partial Public Class ds_form3
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtIGMMasterRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property strPortCalledSNo12() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.strPortCalledSNo12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strPortCalledSNo12' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.strPortCalledSNo12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property strPortCalledSNO13() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.strPortCalledSNO13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strPortCalledSNO13' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.strPortCalledSNO13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property strLastPortCalled() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.strLastPortCalledColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strLastPortCalled' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.strLastPortCalledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PortofOrigin() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.PortofOriginColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PortofOrigin' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.PortofOriginColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PortofArrival() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.PortofArrivalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PortofArrival' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.PortofArrivalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VesselType() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.VesselTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VesselType' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.VesselTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TotalNoLines() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.TotalNoLinesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalNoLines' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.TotalNoLinesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ExpArrDate() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.ExpArrDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExpArrDate' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.ExpArrDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LightHouseDues() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.LightHouseDuesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LightHouseDues' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.LightHouseDuesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SBCargo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.SBCargoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SBCargo' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.SBCargoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TerminalOCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.TerminalOCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TerminalOCode' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.TerminalOCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IceGateID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.IceGateIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IceGateID' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.IceGateIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AgentPortName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.AgentPortNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgentPortName' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.AgentPortNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property igmIsJson() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.igmIsJsonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'igmIsJson' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.igmIsJsonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VesselGRT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.VesselGRTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VesselGRT' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.VesselGRTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VesselNRT() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.VesselNRTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VesselNRT' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.VesselNRTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ShipStoreDecl() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.ShipStoreDeclColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipStoreDecl' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.ShipStoreDeclColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CrewListDecl() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.CrewListDeclColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CrewListDecl' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.CrewListDeclColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PassengerList() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.PassengerListColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PassengerList' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.PassengerListColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CrewEffectDecl() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.CrewEffectDeclColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CrewEffectDecl' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.CrewEffectDeclColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MaritimeDecl() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.MaritimeDeclColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaritimeDecl' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.MaritimeDeclColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CargoDecl() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.CargoDeclColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CargoDecl' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.CargoDeclColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CargoDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.CargoDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CargoDesc' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.CargoDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TerminalOperatorName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.TerminalOperatorNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TerminalOperatorName' in table 'dtIGMMaster' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.TerminalOperatorNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property strVesselType1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.strVesselType1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strVesselType1' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.strVesselType1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SiteDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.SiteDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteDesc' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.SiteDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property igm_Ready() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.igm_ReadyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'igm_Ready' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.igm_ReadyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsVesselNameNull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.VesselNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetVesselNameNull()
            Me(Me.tabledtIGMMaster.VesselNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMasterNameNull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.MasterNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMasterNameNull()
            Me(Me.tabledtIGMMaster.MasterNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsVoyageNoNull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.VoyageNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetVoyageNoNull()
            Me(Me.tabledtIGMMaster.VoyageNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSHIPLINENAMENull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.SHIPLINENAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSHIPLINENAMENull()
            Me(Me.tabledtIGMMaster.SHIPLINENAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsVesselFlagNull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.VesselFlagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetVesselFlagNull()
            Me(Me.tabledtIGMMaster.VesselFlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsVesselMasterNationalityNull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.VesselMasterNationalityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetVesselMasterNationalityNull()
            Me(Me.tabledtIGMMaster.VesselMasterNationalityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAGENTNAMENull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.AGENTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAGENTNAMENull()
            Me(Me.tabledtIGMMaster.AGENTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsstrPortOfOriginNull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.strPortOfOriginColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetstrPortOfOriginNull()
            Me(Me.tabledtIGMMaster.strPortOfOriginColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsstrPortofArrivalNull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.strPortofArrivalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetstrPortofArrivalNull()
            Me(Me.tabledtIGMMaster.strPortofArrivalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsJobNoNull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.JobNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetJobNoNull()
            Me(Me.tabledtIGMMaster.JobNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsJobDateNull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.JobDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetJobDateNull()
            Me(Me.tabledtIGMMaster.JobDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIGMNoNull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.IGMNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetIGMNoNull()
            Me(Me.tabledtIGMMaster.IGMNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsIGMDateNull() As Boolean
            Return Me.IsNull(Me.tabledtIGMMaster.IGMDateColumn)
        End Function
        
    End Class
    
End Class
