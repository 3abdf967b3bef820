Option Strict Off
Option Explicit On

Partial Public Class ds_form3
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtIGMMasterDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtIGMMasterRow)
        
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
            attribute2.FixedValue = "dtIGMMasterDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtCargoDetailsDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtCargoDetailsRow)
        
        Private columnBLNo As Global.System.Data.DataColumn
        
        Private columnBLDate As Global.System.Data.DataColumn
        
        Private columnLineNo As Global.System.Data.DataColumn
        
        Private columnCargoMove As Global.System.Data.DataColumn
        
        Private columnNumberPack As Global.System.Data.DataColumn
        
        Private columnTypePack As Global.System.Data.DataColumn
        
        Private columnGrossWeight As Global.System.Data.DataColumn
        
        Private columnUnitofWeight As Global.System.Data.DataColumn
        
        Private columnGrossVolume As Global.System.Data.DataColumn
        
        Private columnUnitVolume As Global.System.Data.DataColumn
        
        Private columnMarksNum As Global.System.Data.DataColumn
        
        Private columnGoodsDesc As Global.System.Data.DataColumn
        
        Private columnstrPortLoad As Global.System.Data.DataColumn
        
        Private columnstrPortDest As Global.System.Data.DataColumn
        
        Private columnImporterName As Global.System.Data.DataColumn
        
        Private columnImporterAddress As Global.System.Data.DataColumn
        
        Private columnNameofParty As Global.System.Data.DataColumn
        
        Private columnPartyAddress As Global.System.Data.DataColumn
        
        Private columnIgmID As Global.System.Data.DataColumn
        
        Private columnSubLineNo As Global.System.Data.DataColumn
        
        Private columnHouseBLNo As Global.System.Data.DataColumn
        
        Private columnHouseBLDate As Global.System.Data.DataColumn
        
        Private columnPortLoad As Global.System.Data.DataColumn
        
        Private columnPortDest As Global.System.Data.DataColumn
        
        Private columnNatureofCargo As Global.System.Data.DataColumn
        
        Private columnItemType As Global.System.Data.DataColumn
        
        Private columnigmCLimporter As Global.System.Data.DataColumn
        
        Private columnigmCLconsignee As Global.System.Data.DataColumn
        
        Private columnUNOCode As Global.System.Data.DataColumn
        
        Private columnIMOCode As Global.System.Data.DataColumn
        
        Private columnTransitBondNo As Global.System.Data.DataColumn
        
        Private columnCarrierCode As Global.System.Data.DataColumn
        
        Private columnMLOCode As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtCargoDetails"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BLNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBLNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BLDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBLDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LineNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLineNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CargoMoveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCargoMove
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NumberPackColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumberPack
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TypePackColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypePack
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property GrossWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrossWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property UnitofWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitofWeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property GrossVolumeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrossVolume
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property UnitVolumeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitVolume
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MarksNumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMarksNum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property GoodsDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGoodsDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property strPortLoadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrPortLoad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property strPortDestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrPortDest
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ImporterNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImporterName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ImporterAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImporterAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NameofPartyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNameofParty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PartyAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPartyAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IgmIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIgmID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SubLineNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubLineNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HouseBLNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseBLNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property HouseBLDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseBLDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PortLoadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPortLoad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property PortDestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPortDest
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property NatureofCargoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNatureofCargo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ItemTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnItemType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property igmCLimporterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnigmCLimporter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property igmCLconsigneeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnigmCLconsignee
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property UNOCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNOCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IMOCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMOCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property TransitBondNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransitBondNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CarrierCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCarrierCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MLOCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMLOCode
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtCargoDetailsRow
            Get
                Return CType(Me.Rows(index),dtCargoDetailsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event dtCargoDetailsRowChanging As dtCargoDetailsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event dtCargoDetailsRowChanged As dtCargoDetailsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event dtCargoDetailsRowDeleting As dtCargoDetailsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event dtCargoDetailsRowDeleted As dtCargoDetailsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AdddtCargoDetailsRow(ByVal row As dtCargoDetailsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AdddtCargoDetailsRow( _
                    ByVal BLNo As String,  _
                    ByVal BLDate As String,  _
                    ByVal LineNo As String,  _
                    ByVal CargoMove As String,  _
                    ByVal NumberPack As String,  _
                    ByVal TypePack As String,  _
                    ByVal GrossWeight As String,  _
                    ByVal UnitofWeight As String,  _
                    ByVal GrossVolume As String,  _
                    ByVal UnitVolume As String,  _
                    ByVal MarksNum As String,  _
                    ByVal GoodsDesc As String,  _
                    ByVal strPortLoad As String,  _
                    ByVal strPortDest As String,  _
                    ByVal ImporterName As String,  _
                    ByVal ImporterAddress As String,  _
                    ByVal NameofParty As String,  _
                    ByVal PartyAddress As String,  _
                    ByVal IgmID As String,  _
                    ByVal SubLineNo As String,  _
                    ByVal HouseBLNo As String,  _
                    ByVal HouseBLDate As String,  _
                    ByVal PortLoad As String,  _
                    ByVal PortDest As String,  _
                    ByVal NatureofCargo As String,  _
                    ByVal ItemType As String,  _
                    ByVal igmCLimporter As String,  _
                    ByVal igmCLconsignee As String,  _
                    ByVal UNOCode As String,  _
                    ByVal IMOCode As String,  _
                    ByVal TransitBondNo As String,  _
                    ByVal CarrierCode As String,  _
                    ByVal MLOCode As String) As dtCargoDetailsRow
            Dim rowdtCargoDetailsRow As dtCargoDetailsRow = CType(Me.NewRow,dtCargoDetailsRow)
            Dim columnValuesArray() As Object = New Object() {BLNo, BLDate, LineNo, CargoMove, NumberPack, TypePack, GrossWeight, UnitofWeight, GrossVolume, UnitVolume, MarksNum, GoodsDesc, strPortLoad, strPortDest, ImporterName, ImporterAddress, NameofParty, PartyAddress, IgmID, SubLineNo, HouseBLNo, HouseBLDate, PortLoad, PortDest, NatureofCargo, ItemType, igmCLimporter, igmCLconsignee, UNOCode, IMOCode, TransitBondNo, CarrierCode, MLOCode}
            rowdtCargoDetailsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtCargoDetailsRow)
            Return rowdtCargoDetailsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtCargoDetailsDataTable = CType(MyBase.Clone,dtCargoDetailsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtCargoDetailsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBLNo = MyBase.Columns("BLNo")
            Me.columnBLDate = MyBase.Columns("BLDate")
            Me.columnLineNo = MyBase.Columns("LineNo")
            Me.columnCargoMove = MyBase.Columns("CargoMove")
            Me.columnNumberPack = MyBase.Columns("NumberPack")
            Me.columnTypePack = MyBase.Columns("TypePack")
            Me.columnGrossWeight = MyBase.Columns("GrossWeight")
            Me.columnUnitofWeight = MyBase.Columns("UnitofWeight")
            Me.columnGrossVolume = MyBase.Columns("GrossVolume")
            Me.columnUnitVolume = MyBase.Columns("UnitVolume")
            Me.columnMarksNum = MyBase.Columns("MarksNum")
            Me.columnGoodsDesc = MyBase.Columns("GoodsDesc")
            Me.columnstrPortLoad = MyBase.Columns("strPortLoad")
            Me.columnstrPortDest = MyBase.Columns("strPortDest")
            Me.columnImporterName = MyBase.Columns("ImporterName")
            Me.columnImporterAddress = MyBase.Columns("ImporterAddress")
            Me.columnNameofParty = MyBase.Columns("NameofParty")
            Me.columnPartyAddress = MyBase.Columns("PartyAddress")
            Me.columnIgmID = MyBase.Columns("IgmID")
            Me.columnSubLineNo = MyBase.Columns("SubLineNo")
            Me.columnHouseBLNo = MyBase.Columns("HouseBLNo")
            Me.columnHouseBLDate = MyBase.Columns("HouseBLDate")
            Me.columnPortLoad = MyBase.Columns("PortLoad")
            Me.columnPortDest = MyBase.Columns("PortDest")
            Me.columnNatureofCargo = MyBase.Columns("NatureofCargo")
            Me.columnItemType = MyBase.Columns("ItemType")
            Me.columnigmCLimporter = MyBase.Columns("igmCLimporter")
            Me.columnigmCLconsignee = MyBase.Columns("igmCLconsignee")
            Me.columnUNOCode = MyBase.Columns("UNOCode")
            Me.columnIMOCode = MyBase.Columns("IMOCode")
            Me.columnTransitBondNo = MyBase.Columns("TransitBondNo")
            Me.columnCarrierCode = MyBase.Columns("CarrierCode")
            Me.columnMLOCode = MyBase.Columns("MLOCode")
        End Sub
        
    End Class
    
End Class
