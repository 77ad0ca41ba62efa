Option Strict Off
Option Explicit On

Partial Public Class dsFoodItemLimits
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BASEFOODCATEGORYLIMITSDataTable
        Inherits Global.System.Data.TypedTableBase(Of BASEFOODCATEGORYLIMITSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function FindByBASEFOODCATEGORYIDMultiplesBREASTFEEDINGAMOUNTAGECATEGORYIDWICSTATUS(ByVal BASEFOODCATEGORYID As String, ByVal Multiples As String, ByVal BREASTFEEDINGAMOUNT As String, ByVal AGECATEGORYID As String, ByVal WICSTATUS As String) As BASEFOODCATEGORYLIMITSRow
            Return CType(Me.Rows.Find(New Object() {BASEFOODCATEGORYID, Multiples, BREASTFEEDINGAMOUNT, AGECATEGORYID, WICSTATUS}),BASEFOODCATEGORYLIMITSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BASEFOODCATEGORYLIMITSDataTable = CType(MyBase.Clone,BASEFOODCATEGORYLIMITSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BASEFOODCATEGORYLIMITSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBASEFOODCATEGORYID = MyBase.Columns("BASEFOODCATEGORYID")
            Me.columnWICSTATUS = MyBase.Columns("WICSTATUS")
            Me.columnAGECATEGORYID = MyBase.Columns("AGECATEGORYID")
            Me.columnBREASTFEEDINGAMOUNT = MyBase.Columns("BREASTFEEDINGAMOUNT")
            Me.columnMultiples = MyBase.Columns("Multiples")
            Me.columnAgeWic = MyBase.Columns("AgeWic")
            Me.columnInitialQty = MyBase.Columns("InitialQty")
            Me.columnMinQty = MyBase.Columns("MinQty")
            Me.columnMaxQty = MyBase.Columns("MaxQty")
            Me.columnMaxRX = MyBase.Columns("MaxRX")
            Me.columnMaxFPIII = MyBase.Columns("MaxFPIII")
            Me.columnMaxQtyOnCheck = MyBase.Columns("MaxQtyOnCheck")
            Me.columnIncrementQty = MyBase.Columns("IncrementQty")
            Me.columnRetailPkgQty = MyBase.Columns("RetailPkgQty")
            Me.columnDistribution = MyBase.Columns("Distribution")
            Me.columnIsActive = MyBase.Columns("IsActive")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
            Me.columnCKey = MyBase.Columns("CKey")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBASEFOODCATEGORYID = New Global.System.Data.DataColumn("BASEFOODCATEGORYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBASEFOODCATEGORYID)
            Me.columnWICSTATUS = New Global.System.Data.DataColumn("WICSTATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICSTATUS)
            Me.columnAGECATEGORYID = New Global.System.Data.DataColumn("AGECATEGORYID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGECATEGORYID)
            Me.columnBREASTFEEDINGAMOUNT = New Global.System.Data.DataColumn("BREASTFEEDINGAMOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBREASTFEEDINGAMOUNT)
            Me.columnMultiples = New Global.System.Data.DataColumn("Multiples", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMultiples)
            Me.columnAgeWic = New Global.System.Data.DataColumn("AgeWic", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgeWic)
            Me.columnInitialQty = New Global.System.Data.DataColumn("InitialQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitialQty)
            Me.columnMinQty = New Global.System.Data.DataColumn("MinQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinQty)
            Me.columnMaxQty = New Global.System.Data.DataColumn("MaxQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxQty)
            Me.columnMaxRX = New Global.System.Data.DataColumn("MaxRX", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxRX)
            Me.columnMaxFPIII = New Global.System.Data.DataColumn("MaxFPIII", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxFPIII)
            Me.columnMaxQtyOnCheck = New Global.System.Data.DataColumn("MaxQtyOnCheck", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxQtyOnCheck)
            Me.columnIncrementQty = New Global.System.Data.DataColumn("IncrementQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncrementQty)
            Me.columnRetailPkgQty = New Global.System.Data.DataColumn("RetailPkgQty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRetailPkgQty)
            Me.columnDistribution = New Global.System.Data.DataColumn("Distribution", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistribution)
            Me.columnIsActive = New Global.System.Data.DataColumn("IsActive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsActive)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.columnCKey = New Global.System.Data.DataColumn("CKey", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCKey)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnBASEFOODCATEGORYID, Me.columnMultiples, Me.columnBREASTFEEDINGAMOUNT, Me.columnAGECATEGORYID, Me.columnWICSTATUS}, true))
            Me.columnBASEFOODCATEGORYID.AllowDBNull = false
            Me.columnBASEFOODCATEGORYID.MaxLength = 1
            Me.columnWICSTATUS.AllowDBNull = false
            Me.columnWICSTATUS.MaxLength = 1
            Me.columnAGECATEGORYID.AllowDBNull = false
            Me.columnAGECATEGORYID.MaxLength = 1
            Me.columnBREASTFEEDINGAMOUNT.AllowDBNull = false
            Me.columnBREASTFEEDINGAMOUNT.MaxLength = 1
            Me.columnMultiples.AllowDBNull = false
            Me.columnCREATEUSERID.MaxLength = 20
            Me.columnMODIFYUSERID.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBASEFOODCATEGORYLIMITSRow() As BASEFOODCATEGORYLIMITSRow
            Return CType(Me.NewRow,BASEFOODCATEGORYLIMITSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BASEFOODCATEGORYLIMITSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BASEFOODCATEGORYLIMITSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BASEFOODCATEGORYLIMITSRowChanged(Me, New BASEFOODCATEGORYLIMITSRowChangeEvent(CType(e.Row,BASEFOODCATEGORYLIMITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BASEFOODCATEGORYLIMITSRowChanging(Me, New BASEFOODCATEGORYLIMITSRowChangeEvent(CType(e.Row,BASEFOODCATEGORYLIMITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BASEFOODCATEGORYLIMITSRowDeleted(Me, New BASEFOODCATEGORYLIMITSRowChangeEvent(CType(e.Row,BASEFOODCATEGORYLIMITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BASEFOODCATEGORYLIMITSRowDeleting(Me, New BASEFOODCATEGORYLIMITSRowChangeEvent(CType(e.Row,BASEFOODCATEGORYLIMITSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBASEFOODCATEGORYLIMITSRow(ByVal row As BASEFOODCATEGORYLIMITSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodItemLimits = New dsFoodItemLimits()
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
            attribute2.FixedValue = "BASEFOODCATEGORYLIMITSDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FoodItemLimitsRow
        Inherits Global.System.Data.DataRow
        
        Private tableFoodItemLimits As FoodItemLimitsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFoodItemLimits = CType(Me.Table,FoodItemLimitsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodItemID() As Decimal
            Get
                Return CType(Me(Me.tableFoodItemLimits.FoodItemIDColumn),Decimal)
            End Get
            Set
                Me(Me.tableFoodItemLimits.FoodItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICSTATUS() As String
            Get
                Return CType(Me(Me.tableFoodItemLimits.WICSTATUSColumn),String)
            End Get
            Set
                Me(Me.tableFoodItemLimits.WICSTATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGECATEGORYID() As String
            Get
                Return CType(Me(Me.tableFoodItemLimits.AGECATEGORYIDColumn),String)
            End Get
            Set
                Me(Me.tableFoodItemLimits.AGECATEGORYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BREASTFEEDINGAMOUNT() As String
            Get
                Return CType(Me(Me.tableFoodItemLimits.BREASTFEEDINGAMOUNTColumn),String)
            End Get
            Set
                Me(Me.tableFoodItemLimits.BREASTFEEDINGAMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Multiples() As String
            Get
                Return CType(Me(Me.tableFoodItemLimits.MultiplesColumn),String)
            End Get
            Set
                Me(Me.tableFoodItemLimits.MultiplesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgeWic() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.AgeWicColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgeWic' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.AgeWicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InitialQty() As Decimal
            Get
                Return CType(Me(Me.tableFoodItemLimits.InitialQtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableFoodItemLimits.InitialQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MinQty() As Decimal
            Get
                Return CType(Me(Me.tableFoodItemLimits.MinQtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableFoodItemLimits.MinQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxQty() As Decimal
            Get
                Return CType(Me(Me.tableFoodItemLimits.MaxQtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableFoodItemLimits.MaxQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxRX() As Decimal
            Get
                Return CType(Me(Me.tableFoodItemLimits.MaxRXColumn),Decimal)
            End Get
            Set
                Me(Me.tableFoodItemLimits.MaxRXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxFPIII() As Decimal
            Get
                Return CType(Me(Me.tableFoodItemLimits.MaxFPIIIColumn),Decimal)
            End Get
            Set
                Me(Me.tableFoodItemLimits.MaxFPIIIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxQtyOnCheck() As Decimal
            Get
                Return CType(Me(Me.tableFoodItemLimits.MaxQtyOnCheckColumn),Decimal)
            End Get
            Set
                Me(Me.tableFoodItemLimits.MaxQtyOnCheckColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IncrementQty() As Decimal
            Get
                Return CType(Me(Me.tableFoodItemLimits.IncrementQtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableFoodItemLimits.IncrementQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RetailPkgQty() As Decimal
            Get
                Return CType(Me(Me.tableFoodItemLimits.RetailPkgQtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableFoodItemLimits.RetailPkgQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Distribution() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.DistributionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Distribution' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.DistributionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsActive() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.IsActiveColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsActive' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.IsActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.CREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.MODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.MODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CKey() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.CKeyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CKey' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.CKeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgeWicNull() As Boolean
            Return Me.IsNull(Me.tableFoodItemLimits.AgeWicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgeWicNull()
            Me(Me.tableFoodItemLimits.AgeWicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistributionNull() As Boolean
            Return Me.IsNull(Me.tableFoodItemLimits.DistributionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistributionNull()
            Me(Me.tableFoodItemLimits.DistributionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsActiveNull() As Boolean
            Return Me.IsNull(Me.tableFoodItemLimits.IsActiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsActiveNull()
            Me(Me.tableFoodItemLimits.IsActiveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodItemLimits.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tableFoodItemLimits.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tableFoodItemLimits.CREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tableFoodItemLimits.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodItemLimits.MODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tableFoodItemLimits.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tableFoodItemLimits.MODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tableFoodItemLimits.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCKeyNull() As Boolean
            Return Me.IsNull(Me.tableFoodItemLimits.CKeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCKeyNull()
            Me(Me.tableFoodItemLimits.CKeyColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AgeCategoriesRow
        Inherits Global.System.Data.DataRow
        
        Private tableAgeCategories As AgeCategoriesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAgeCategories = CType(Me.Table,AgeCategoriesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableAgeCategories.IDColumn),String)
            End Get
            Set
                Me(Me.tableAgeCategories.IDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
