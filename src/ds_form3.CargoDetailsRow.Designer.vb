Partial Public Class ds_form3
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtCargoDetailsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property UnitofWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.UnitofWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitofWeight' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.UnitofWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property GrossVolume() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.GrossVolumeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrossVolume' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.GrossVolumeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property UnitVolume() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.UnitVolumeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitVolume' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.UnitVolumeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MarksNum() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.MarksNumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MarksNum' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.MarksNumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property GoodsDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.GoodsDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GoodsDesc' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.GoodsDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property strPortLoad() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.strPortLoadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strPortLoad' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.strPortLoadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property strPortDest() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.strPortDestColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strPortDest' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.strPortDestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ImporterName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.ImporterNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImporterName' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.ImporterNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ImporterAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.ImporterAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImporterAddress' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.ImporterAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NameofParty() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.NameofPartyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NameofParty' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.NameofPartyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PartyAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.PartyAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PartyAddress' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.PartyAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IgmID() As String
            Get
                Return CType(Me(Me.tabledtCargoDetails.IgmIDColumn),String)
            End Get
            Set
                Me(Me.tabledtCargoDetails.IgmIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SubLineNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.SubLineNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubLineNo' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.SubLineNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property HouseBLNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.HouseBLNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseBLNo' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.HouseBLNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property HouseBLDate() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.HouseBLDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseBLDate' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.HouseBLDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PortLoad() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.PortLoadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PortLoad' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.PortLoadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property PortDest() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.PortDestColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PortDest' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.PortDestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property NatureofCargo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.NatureofCargoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NatureofCargo' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.NatureofCargoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ItemType() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.ItemTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemType' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.ItemTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property igmCLimporter() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.igmCLimporterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'igmCLimporter' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.igmCLimporterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property igmCLconsignee() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.igmCLconsigneeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'igmCLconsignee' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.igmCLconsigneeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property UNOCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.UNOCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UNOCode' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.UNOCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property IMOCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.IMOCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IMOCode' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.IMOCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property TransitBondNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.TransitBondNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransitBondNo' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.TransitBondNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CarrierCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.CarrierCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CarrierCode' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.CarrierCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MLOCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCargoDetails.MLOCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MLOCode' in table 'dtCargoDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCargoDetails.MLOCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBLNoNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.BLNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBLNoNull()
            Me(Me.tabledtCargoDetails.BLNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBLDateNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.BLDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBLDateNull()
            Me(Me.tabledtCargoDetails.BLDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsLineNoNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.LineNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetLineNoNull()
            Me(Me.tabledtCargoDetails.LineNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsCargoMoveNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.CargoMoveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetCargoMoveNull()
            Me(Me.tabledtCargoDetails.CargoMoveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsNumberPackNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.NumberPackColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetNumberPackNull()
            Me(Me.tabledtCargoDetails.NumberPackColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsTypePackNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.TypePackColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetTypePackNull()
            Me(Me.tabledtCargoDetails.TypePackColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsGrossWeightNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.GrossWeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetGrossWeightNull()
            Me(Me.tabledtCargoDetails.GrossWeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUnitofWeightNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.UnitofWeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUnitofWeightNull()
            Me(Me.tabledtCargoDetails.UnitofWeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsGrossVolumeNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.GrossVolumeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetGrossVolumeNull()
            Me(Me.tabledtCargoDetails.GrossVolumeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsUnitVolumeNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.UnitVolumeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetUnitVolumeNull()
            Me(Me.tabledtCargoDetails.UnitVolumeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsMarksNumNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.MarksNumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetMarksNumNull()
            Me(Me.tabledtCargoDetails.MarksNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsGoodsDescNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.GoodsDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetGoodsDescNull()
            Me(Me.tabledtCargoDetails.GoodsDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsstrPortLoadNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.strPortLoadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetstrPortLoadNull()
            Me(Me.tabledtCargoDetails.strPortLoadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsstrPortDestNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.strPortDestColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetstrPortDestNull()
            Me(Me.tabledtCargoDetails.strPortDestColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsImporterNameNull() As Boolean
            Return Me.IsNull(Me.tabledtCargoDetails.ImporterNameColumn)
        End Function
        
    End Class
    
End Class
