Option Strict Off
Option Explicit On

Partial Public Class ds_form3
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtCargoDetailsDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtCargoDetailsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBLNo = New Global.System.Data.DataColumn("BLNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBLNo)
            Me.columnBLDate = New Global.System.Data.DataColumn("BLDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBLDate)
            Me.columnLineNo = New Global.System.Data.DataColumn("LineNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLineNo)
            Me.columnCargoMove = New Global.System.Data.DataColumn("CargoMove", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCargoMove)
            Me.columnNumberPack = New Global.System.Data.DataColumn("NumberPack", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumberPack)
            Me.columnTypePack = New Global.System.Data.DataColumn("TypePack", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypePack)
            Me.columnGrossWeight = New Global.System.Data.DataColumn("GrossWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrossWeight)
            Me.columnUnitofWeight = New Global.System.Data.DataColumn("UnitofWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitofWeight)
            Me.columnGrossVolume = New Global.System.Data.DataColumn("GrossVolume", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrossVolume)
            Me.columnUnitVolume = New Global.System.Data.DataColumn("UnitVolume", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitVolume)
            Me.columnMarksNum = New Global.System.Data.DataColumn("MarksNum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarksNum)
            Me.columnGoodsDesc = New Global.System.Data.DataColumn("GoodsDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGoodsDesc)
            Me.columnstrPortLoad = New Global.System.Data.DataColumn("strPortLoad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstrPortLoad)
            Me.columnstrPortDest = New Global.System.Data.DataColumn("strPortDest", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstrPortDest)
            Me.columnImporterName = New Global.System.Data.DataColumn("ImporterName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImporterName)
            Me.columnImporterAddress = New Global.System.Data.DataColumn("ImporterAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImporterAddress)
            Me.columnNameofParty = New Global.System.Data.DataColumn("NameofParty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNameofParty)
            Me.columnPartyAddress = New Global.System.Data.DataColumn("PartyAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPartyAddress)
            Me.columnIgmID = New Global.System.Data.DataColumn("IgmID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIgmID)
            Me.columnSubLineNo = New Global.System.Data.DataColumn("SubLineNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubLineNo)
            Me.columnHouseBLNo = New Global.System.Data.DataColumn("HouseBLNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseBLNo)
            Me.columnHouseBLDate = New Global.System.Data.DataColumn("HouseBLDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseBLDate)
            Me.columnPortLoad = New Global.System.Data.DataColumn("PortLoad", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortLoad)
            Me.columnPortDest = New Global.System.Data.DataColumn("PortDest", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortDest)
            Me.columnNatureofCargo = New Global.System.Data.DataColumn("NatureofCargo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNatureofCargo)
            Me.columnItemType = New Global.System.Data.DataColumn("ItemType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemType)
            Me.columnigmCLimporter = New Global.System.Data.DataColumn("igmCLimporter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnigmCLimporter)
            Me.columnigmCLconsignee = New Global.System.Data.DataColumn("igmCLconsignee", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnigmCLconsignee)
            Me.columnUNOCode = New Global.System.Data.DataColumn("UNOCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNOCode)
            Me.columnIMOCode = New Global.System.Data.DataColumn("IMOCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMOCode)
            Me.columnTransitBondNo = New Global.System.Data.DataColumn("TransitBondNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransitBondNo)
            Me.columnCarrierCode = New Global.System.Data.DataColumn("CarrierCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCarrierCode)
            Me.columnMLOCode = New Global.System.Data.DataColumn("MLOCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMLOCode)
            Me.columnIgmID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewdtCargoDetailsRow() As dtCargoDetailsRow
            Return CType(Me.NewRow,dtCargoDetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtCargoDetailsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtCargoDetailsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtCargoDetailsRowChangedEvent) Is Nothing) Then
                RaiseEvent dtCargoDetailsRowChanged(Me, New dtCargoDetailsRowChangeEvent(CType(e.Row,dtCargoDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtCargoDetailsRowChangingEvent) Is Nothing) Then
                RaiseEvent dtCargoDetailsRowChanging(Me, New dtCargoDetailsRowChangeEvent(CType(e.Row,dtCargoDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtCargoDetailsRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtCargoDetailsRowDeleted(Me, New dtCargoDetailsRowChangeEvent(CType(e.Row,dtCargoDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtCargoDetailsRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtCargoDetailsRowDeleting(Me, New dtCargoDetailsRowChangeEvent(CType(e.Row,dtCargoDetailsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovedtCargoDetailsRow(ByVal row As dtCargoDetailsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ds_form3 = New ds_form3()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtCargoDetailsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class dtIGMMasterRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtIGMMaster As dtIGMMasterDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtIGMMaster = CType(Me.Table,dtIGMMasterDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VesselName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.VesselNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VesselName' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.VesselNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MasterName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.MasterNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MasterName' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.MasterNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VoyageNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.VoyageNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoyageNo' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.VoyageNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SHIPLINENAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.SHIPLINENAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SHIPLINENAME' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.SHIPLINENAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VesselFlag() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.VesselFlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VesselFlag' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.VesselFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VesselMasterNationality() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.VesselMasterNationalityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VesselMasterNationality' in table 'dtIGMMaster' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.VesselMasterNationalityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property AGENTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.AGENTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGENTNAME' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.AGENTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property strPortOfOrigin() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.strPortOfOriginColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strPortOfOrigin' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.strPortOfOriginColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property strPortofArrival() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.strPortofArrivalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strPortofArrival' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.strPortofArrivalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property JobNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.JobNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JobNo' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.JobNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property JobDate() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.JobDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JobDate' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.JobDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IgmID() As String
            Get
                Return CType(Me(Me.tabledtIGMMaster.IgmIDColumn),String)
            End Get
            Set
                Me(Me.tabledtIGMMaster.IgmIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IGMNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.IGMNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IGMNo' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.IGMNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IGMDate() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.IGMDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IGMDate' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.IGMDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IMOVesselCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.IMOVesselCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IMOVesselCode' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.IMOVesselCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VesselCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.VesselCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VesselCode' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.VesselCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LastPortCalled() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.LastPortCalledColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastPortCalled' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.LastPortCalledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PortCalledSNo12() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.PortCalledSNo12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PortCalledSNo12' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.PortCalledSNo12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PortCalledSNo13() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.PortCalledSNo13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PortCalledSNo13' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.PortCalledSNo13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SHipLineCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.SHipLineCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipLineCode' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.SHipLineCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ShipAgentCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtIGMMaster.ShipAgentCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShipAgentCode' in table 'dtIGMMaster' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtIGMMaster.ShipAgentCodeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
