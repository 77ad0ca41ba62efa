Partial Public Class dsEBTAccountBalance
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ParametersDataTable
        Inherits Global.System.Data.TypedTableBase(Of ParametersRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnRecipientNumber = New Global.System.Data.DataColumn("RecipientNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecipientNumber)
            Me.columnIssuanceNumber = New Global.System.Data.DataColumn("IssuanceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuanceNumber)
            Me.columnCatSubcat = New Global.System.Data.DataColumn("CatSubcat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCatSubcat)
            Me.columnAvailQuantity = New Global.System.Data.DataColumn("AvailQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvailQuantity)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewParametersRow() As ParametersRow
            Return CType(Me.NewRow,ParametersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ParametersRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ParametersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ParametersRowChangedEvent) Is Nothing) Then
                RaiseEvent ParametersRowChanged(Me, New ParametersRowChangeEvent(CType(e.Row,ParametersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ParametersRowChangingEvent) Is Nothing) Then
                RaiseEvent ParametersRowChanging(Me, New ParametersRowChangeEvent(CType(e.Row,ParametersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ParametersRowDeletedEvent) Is Nothing) Then
                RaiseEvent ParametersRowDeleted(Me, New ParametersRowChangeEvent(CType(e.Row,ParametersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ParametersRowDeletingEvent) Is Nothing) Then
                RaiseEvent ParametersRowDeleting(Me, New ParametersRowChangeEvent(CType(e.Row,ParametersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveParametersRow(ByVal row As ParametersRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTAccountBalance = New dsEBTAccountBalance()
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
            attribute2.FixedValue = "ParametersDataTable"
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class CurrentRemainingBenefitsDataTable
        Inherits Global.System.Data.TypedTableBase(Of CurrentRemainingBenefitsRow)
        
        Private columnIssuanceNumber As Global.System.Data.DataColumn
        
        Private columnCatSubcat As Global.System.Data.DataColumn
        
        Private columnAvailQuantity As Global.System.Data.DataColumn
        
        Private columnMA_HoldQuantity As Global.System.Data.DataColumn
        
        Private columnACT_HoldQuantity As Global.System.Data.DataColumn
        
        Private columnPendingInd As Global.System.Data.DataColumn
        
        Private columnDistributionItemId As Global.System.Data.DataColumn
        
        Private columnFoodInstrumentId As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CurrentRemainingBenefits"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuanceNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuanceNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CatSubcatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCatSubcat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AvailQuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvailQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MA_HoldQuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMA_HoldQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ACT_HoldQuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACT_HoldQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PendingIndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPendingInd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistributionItemIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistributionItemId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodInstrumentIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodInstrumentId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CurrentRemainingBenefitsRow
            Get
                Return CType(Me.Rows(index),CurrentRemainingBenefitsRow)
            End Get
        End Property
        
        Public Event CurrentRemainingBenefitsRowChanging As CurrentRemainingBenefitsRowChangeEventHandler
        
        Public Event CurrentRemainingBenefitsRowChanged As CurrentRemainingBenefitsRowChangeEventHandler
        
        Public Event CurrentRemainingBenefitsRowDeleting As CurrentRemainingBenefitsRowChangeEventHandler
        
        Public Event CurrentRemainingBenefitsRowDeleted As CurrentRemainingBenefitsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCurrentRemainingBenefitsRow(ByVal row As CurrentRemainingBenefitsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCurrentRemainingBenefitsRow(ByVal IssuanceNumber As String, ByVal CatSubcat As String, ByVal AvailQuantity As String, ByVal MA_HoldQuantity As String, ByVal ACT_HoldQuantity As String, ByVal PendingInd As String, ByVal DistributionItemId As String, ByVal FoodInstrumentId As String) As CurrentRemainingBenefitsRow
            Dim rowCurrentRemainingBenefitsRow As CurrentRemainingBenefitsRow = CType(Me.NewRow,CurrentRemainingBenefitsRow)
            Dim columnValuesArray() As Object = New Object() {IssuanceNumber, CatSubcat, AvailQuantity, MA_HoldQuantity, ACT_HoldQuantity, PendingInd, DistributionItemId, FoodInstrumentId}
            rowCurrentRemainingBenefitsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCurrentRemainingBenefitsRow)
            Return rowCurrentRemainingBenefitsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByIssuanceNumberCatSubcat(ByVal IssuanceNumber As String, ByVal CatSubcat As String) As CurrentRemainingBenefitsRow
            Return CType(Me.Rows.Find(New Object() {IssuanceNumber, CatSubcat}),CurrentRemainingBenefitsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CurrentRemainingBenefitsDataTable = CType(MyBase.Clone,CurrentRemainingBenefitsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CurrentRemainingBenefitsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIssuanceNumber = MyBase.Columns("IssuanceNumber")
            Me.columnCatSubcat = MyBase.Columns("CatSubcat")
            Me.columnAvailQuantity = MyBase.Columns("AvailQuantity")
            Me.columnMA_HoldQuantity = MyBase.Columns("MA_HoldQuantity")
            Me.columnACT_HoldQuantity = MyBase.Columns("ACT_HoldQuantity")
            Me.columnPendingInd = MyBase.Columns("PendingInd")
            Me.columnDistributionItemId = MyBase.Columns("DistributionItemId")
            Me.columnFoodInstrumentId = MyBase.Columns("FoodInstrumentId")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnIssuanceNumber = New Global.System.Data.DataColumn("IssuanceNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuanceNumber)
            Me.columnCatSubcat = New Global.System.Data.DataColumn("CatSubcat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCatSubcat)
            Me.columnAvailQuantity = New Global.System.Data.DataColumn("AvailQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvailQuantity)
            Me.columnMA_HoldQuantity = New Global.System.Data.DataColumn("MA_HoldQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMA_HoldQuantity)
            Me.columnACT_HoldQuantity = New Global.System.Data.DataColumn("ACT_HoldQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACT_HoldQuantity)
            Me.columnPendingInd = New Global.System.Data.DataColumn("PendingInd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPendingInd)
            Me.columnDistributionItemId = New Global.System.Data.DataColumn("DistributionItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributionItemId)
            Me.columnFoodInstrumentId = New Global.System.Data.DataColumn("FoodInstrumentId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodInstrumentId)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("CurrentRemainingBenefitsKey1", New Global.System.Data.DataColumn() {Me.columnIssuanceNumber, Me.columnCatSubcat}, true))
            Me.columnIssuanceNumber.AllowDBNull = false
            Me.columnCatSubcat.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCurrentRemainingBenefitsRow() As CurrentRemainingBenefitsRow
            Return CType(Me.NewRow,CurrentRemainingBenefitsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CurrentRemainingBenefitsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CurrentRemainingBenefitsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CurrentRemainingBenefitsRowChangedEvent) Is Nothing) Then
                RaiseEvent CurrentRemainingBenefitsRowChanged(Me, New CurrentRemainingBenefitsRowChangeEvent(CType(e.Row,CurrentRemainingBenefitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CurrentRemainingBenefitsRowChangingEvent) Is Nothing) Then
                RaiseEvent CurrentRemainingBenefitsRowChanging(Me, New CurrentRemainingBenefitsRowChangeEvent(CType(e.Row,CurrentRemainingBenefitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CurrentRemainingBenefitsRowDeletedEvent) Is Nothing) Then
                RaiseEvent CurrentRemainingBenefitsRowDeleted(Me, New CurrentRemainingBenefitsRowChangeEvent(CType(e.Row,CurrentRemainingBenefitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CurrentRemainingBenefitsRowDeletingEvent) Is Nothing) Then
                RaiseEvent CurrentRemainingBenefitsRowDeleting(Me, New CurrentRemainingBenefitsRowChangeEvent(CType(e.Row,CurrentRemainingBenefitsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCurrentRemainingBenefitsRow(ByVal row As CurrentRemainingBenefitsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTAccountBalance = New dsEBTAccountBalance()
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
            attribute2.FixedValue = "CurrentRemainingBenefitsDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CurrentIssuanceDataTable
        Inherits Global.System.Data.TypedTableBase(Of CurrentIssuanceRow)
        
        Private columnPK_Category As Global.System.Data.DataColumn
        
        Private columnPK_SubCategory As Global.System.Data.DataColumn
        
        Private columnFood As Global.System.Data.DataColumn
        
        Private columnIssued As Global.System.Data.DataColumn
        
        Private columnRemaining As Global.System.Data.DataColumn
        
        Private columnReturned As Global.System.Data.DataColumn
        
        Private columnUOM As Global.System.Data.DataColumn
        
        Private columnNumParticipants As Global.System.Data.DataColumn
        
        Private columnDistributionItemId As Global.System.Data.DataColumn
        
        Private columnInitialQuantity As Global.System.Data.DataColumn
        
        Private columnDirectShip As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CurrentIssuance"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PK_CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPK_Category
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PK_SubCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPK_SubCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFood
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssued
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemainingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemaining
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReturnedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReturned
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UOMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUOM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumParticipantsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumParticipants
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistributionItemIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistributionItemId
            End Get
        End Property
        
        Public Event CurrentIssuanceRowChanging As CurrentIssuanceRowChangeEventHandler
        
        Public Event CurrentIssuanceRowChanged As CurrentIssuanceRowChangeEventHandler
        
        Public Event CurrentIssuanceRowDeleting As CurrentIssuanceRowChangeEventHandler
        
        Public Event CurrentIssuanceRowDeleted As CurrentIssuanceRowChangeEventHandler
        
    End Class
    
End Class
