Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsServiceSiteRedemptions"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsServiceSiteRedemptions
    Inherits Global.System.Data.DataSet
    
    Private tableRedemption As RedemptionDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Redemption")) Is Nothing) Then
                MyBase.Tables.Add(New RedemptionDataTable(ds.Tables("Redemption")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Redemption() As RedemptionDataTable
        Get
            Return Me.tableRedemption
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsServiceSiteRedemptions = CType(MyBase.Clone,dsServiceSiteRedemptions)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Redemption")) Is Nothing) Then
                MyBase.Tables.Add(New RedemptionDataTable(ds.Tables("Redemption")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableRedemption = CType(MyBase.Tables("Redemption"),RedemptionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRedemption) Is Nothing) Then
                Me.tableRedemption.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsServiceSiteRedemptions"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsServiceSiteRedemptions.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableRedemption = New RedemptionDataTable()
        MyBase.Tables.Add(Me.tableRedemption)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRedemption() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsServiceSiteRedemptions = New dsServiceSiteRedemptions()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub RedemptionRowChangeEventHandler(ByVal sender As Object, ByVal e As RedemptionRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class RedemptionDataTable
        Inherits Global.System.Data.TypedTableBase(Of RedemptionRow)
        
        Private columnId As Global.System.Data.DataColumn
        
        Private columnHouseholdId As Global.System.Data.DataColumn
        
        Private columnStateWicId As Global.System.Data.DataColumn
        
        Private columnRecipientFirstName As Global.System.Data.DataColumn
        
        Private columnRecipientMiddleInitial As Global.System.Data.DataColumn
        
        Private columnRecipientLastName As Global.System.Data.DataColumn
        
        Private columnFoodInstrumentId As Global.System.Data.DataColumn
        
        Private columnFoodInstrumentSetId As Global.System.Data.DataColumn
        
        Private columnFoodItemCategoryCode As Global.System.Data.DataColumn
        
        Private columnFoodItemCategoryName As Global.System.Data.DataColumn
        
        Private columnFoodItemSubcategoryCode As Global.System.Data.DataColumn
        
        Private columnFoodItemSubcategoryName As Global.System.Data.DataColumn
        
        Private columnFoodItemId As Global.System.Data.DataColumn
        
        Private columnFoodItemDescription As Global.System.Data.DataColumn
        
        Private columnUpc As Global.System.Data.DataColumn
        
        Private columnUpcPackageSizeUnits As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        Private columnClaimAmount As Global.System.Data.DataColumn
        
        Private columnPaidAmount As Global.System.Data.DataColumn
        
        Private columnTransactionTypeId As Global.System.Data.DataColumn
        
        Private columnNote As Global.System.Data.DataColumn
        
        Private columnAgencyName As Global.System.Data.DataColumn
        
        Private columnServiceSiteName As Global.System.Data.DataColumn
        
        Private columnCreateUser As Global.System.Data.DataColumn
        
        Private columnCreateDate As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Redemption"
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
        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWicIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWicId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecipientFirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecipientFirstName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecipientMiddleInitialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecipientMiddleInitial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecipientLastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecipientLastName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodInstrumentIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodInstrumentId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodInstrumentSetIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodInstrumentSetId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodItemCategoryCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodItemCategoryCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodItemCategoryNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodItemCategoryName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodItemSubcategoryCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodItemSubcategoryCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodItemSubcategoryNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodItemSubcategoryName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodItemIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodItemId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodItemDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodItemDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpcPackageSizeUnitsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpcPackageSizeUnits
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClaimAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClaimAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaidAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaidAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionTypeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNote
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServiceSiteNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSiteName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateUserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateUser
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateDate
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RedemptionRow
            Get
                Return CType(Me.Rows(index),RedemptionRow)
            End Get
        End Property
        
        Public Event RedemptionRowChanging As RedemptionRowChangeEventHandler
        
        Public Event RedemptionRowChanged As RedemptionRowChangeEventHandler
        
        Public Event RedemptionRowDeleting As RedemptionRowChangeEventHandler
        
        Public Event RedemptionRowDeleted As RedemptionRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRedemptionRow(ByVal row As RedemptionRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRedemptionRow( _
                    ByVal Id As String,  _
                    ByVal HouseholdId As String,  _
                    ByVal StateWicId As String,  _
                    ByVal RecipientFirstName As String,  _
                    ByVal RecipientMiddleInitial As String,  _
                    ByVal RecipientLastName As String,  _
                    ByVal FoodInstrumentId As String,  _
                    ByVal FoodInstrumentSetId As String,  _
                    ByVal FoodItemCategoryCode As String,  _
                    ByVal FoodItemCategoryName As String,  _
                    ByVal FoodItemSubcategoryCode As String,  _
                    ByVal FoodItemSubcategoryName As String,  _
                    ByVal FoodItemId As String,  _
                    ByVal FoodItemDescription As String,  _
                    ByVal Upc As String,  _
                    ByVal UpcPackageSizeUnits As String,  _
                    ByVal Quantity As String,  _
                    ByVal ClaimAmount As String,  _
                    ByVal PaidAmount As String,  _
                    ByVal TransactionTypeId As String,  _
                    ByVal Note As String,  _
                    ByVal AgencyName As String,  _
                    ByVal ServiceSiteName As String,  _
                    ByVal CreateUser As String,  _
                    ByVal CreateDate As String) As RedemptionRow
            Dim rowRedemptionRow As RedemptionRow = CType(Me.NewRow,RedemptionRow)
            Dim columnValuesArray() As Object = New Object() {Id, HouseholdId, StateWicId, RecipientFirstName, RecipientMiddleInitial, RecipientLastName, FoodInstrumentId, FoodInstrumentSetId, FoodItemCategoryCode, FoodItemCategoryName, FoodItemSubcategoryCode, FoodItemSubcategoryName, FoodItemId, FoodItemDescription, Upc, UpcPackageSizeUnits, Quantity, ClaimAmount, PaidAmount, TransactionTypeId, Note, AgencyName, ServiceSiteName, CreateUser, CreateDate}
            rowRedemptionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRedemptionRow)
            Return rowRedemptionRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RedemptionDataTable = CType(MyBase.Clone,RedemptionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RedemptionDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnId = MyBase.Columns("Id")
            Me.columnHouseholdId = MyBase.Columns("HouseholdId")
            Me.columnStateWicId = MyBase.Columns("StateWicId")
            Me.columnRecipientFirstName = MyBase.Columns("RecipientFirstName")
            Me.columnRecipientMiddleInitial = MyBase.Columns("RecipientMiddleInitial")
            Me.columnRecipientLastName = MyBase.Columns("RecipientLastName")
            Me.columnFoodInstrumentId = MyBase.Columns("FoodInstrumentId")
            Me.columnFoodInstrumentSetId = MyBase.Columns("FoodInstrumentSetId")
            Me.columnFoodItemCategoryCode = MyBase.Columns("FoodItemCategoryCode")
            Me.columnFoodItemCategoryName = MyBase.Columns("FoodItemCategoryName")
            Me.columnFoodItemSubcategoryCode = MyBase.Columns("FoodItemSubcategoryCode")
            Me.columnFoodItemSubcategoryName = MyBase.Columns("FoodItemSubcategoryName")
            Me.columnFoodItemId = MyBase.Columns("FoodItemId")
            Me.columnFoodItemDescription = MyBase.Columns("FoodItemDescription")
            Me.columnUpc = MyBase.Columns("Upc")
            Me.columnUpcPackageSizeUnits = MyBase.Columns("UpcPackageSizeUnits")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnClaimAmount = MyBase.Columns("ClaimAmount")
            Me.columnPaidAmount = MyBase.Columns("PaidAmount")
            Me.columnTransactionTypeId = MyBase.Columns("TransactionTypeId")
            Me.columnNote = MyBase.Columns("Note")
            Me.columnAgencyName = MyBase.Columns("AgencyName")
            Me.columnServiceSiteName = MyBase.Columns("ServiceSiteName")
            Me.columnCreateUser = MyBase.Columns("CreateUser")
            Me.columnCreateDate = MyBase.Columns("CreateDate")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columnHouseholdId = New Global.System.Data.DataColumn("HouseholdId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdId)
            Me.columnStateWicId = New Global.System.Data.DataColumn("StateWicId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWicId)
            Me.columnRecipientFirstName = New Global.System.Data.DataColumn("RecipientFirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecipientFirstName)
            Me.columnRecipientMiddleInitial = New Global.System.Data.DataColumn("RecipientMiddleInitial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecipientMiddleInitial)
            Me.columnRecipientLastName = New Global.System.Data.DataColumn("RecipientLastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecipientLastName)
            Me.columnFoodInstrumentId = New Global.System.Data.DataColumn("FoodInstrumentId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodInstrumentId)
            Me.columnFoodInstrumentSetId = New Global.System.Data.DataColumn("FoodInstrumentSetId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodInstrumentSetId)
            Me.columnFoodItemCategoryCode = New Global.System.Data.DataColumn("FoodItemCategoryCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodItemCategoryCode)
            Me.columnFoodItemCategoryName = New Global.System.Data.DataColumn("FoodItemCategoryName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodItemCategoryName)
            Me.columnFoodItemSubcategoryCode = New Global.System.Data.DataColumn("FoodItemSubcategoryCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodItemSubcategoryCode)
            Me.columnFoodItemSubcategoryName = New Global.System.Data.DataColumn("FoodItemSubcategoryName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodItemSubcategoryName)
            Me.columnFoodItemId = New Global.System.Data.DataColumn("FoodItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodItemId)
            Me.columnFoodItemDescription = New Global.System.Data.DataColumn("FoodItemDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodItemDescription)
            Me.columnUpc = New Global.System.Data.DataColumn("Upc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpc)
            Me.columnUpcPackageSizeUnits = New Global.System.Data.DataColumn("UpcPackageSizeUnits", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpcPackageSizeUnits)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnClaimAmount = New Global.System.Data.DataColumn("ClaimAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClaimAmount)
            Me.columnPaidAmount = New Global.System.Data.DataColumn("PaidAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaidAmount)
            Me.columnTransactionTypeId = New Global.System.Data.DataColumn("TransactionTypeId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionTypeId)
            Me.columnNote = New Global.System.Data.DataColumn("Note", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNote)
            Me.columnAgencyName = New Global.System.Data.DataColumn("AgencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyName)
            Me.columnServiceSiteName = New Global.System.Data.DataColumn("ServiceSiteName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteName)
            Me.columnCreateUser = New Global.System.Data.DataColumn("CreateUser", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateUser)
            Me.columnCreateDate = New Global.System.Data.DataColumn("CreateDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateDate)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRedemptionRow() As RedemptionRow
            Return CType(Me.NewRow,RedemptionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RedemptionRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RedemptionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RedemptionRowChangedEvent) Is Nothing) Then
                RaiseEvent RedemptionRowChanged(Me, New RedemptionRowChangeEvent(CType(e.Row,RedemptionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RedemptionRowChangingEvent) Is Nothing) Then
                RaiseEvent RedemptionRowChanging(Me, New RedemptionRowChangeEvent(CType(e.Row,RedemptionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RedemptionRowDeletedEvent) Is Nothing) Then
                RaiseEvent RedemptionRowDeleted(Me, New RedemptionRowChangeEvent(CType(e.Row,RedemptionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RedemptionRowDeletingEvent) Is Nothing) Then
                RaiseEvent RedemptionRowDeleting(Me, New RedemptionRowChangeEvent(CType(e.Row,RedemptionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRedemptionRow(ByVal row As RedemptionRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsServiceSiteRedemptions = New dsServiceSiteRedemptions()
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
            attribute2.FixedValue = "RedemptionDataTable"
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
    Public Class RedemptionRow
        Inherits Global.System.Data.DataRow
        
        Private tableRedemption As RedemptionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRedemption = CType(Me.Table,RedemptionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Id() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.IdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Id' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdId() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.HouseholdIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdId' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.HouseholdIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWicId() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.StateWicIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateWicId' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.StateWicIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecipientFirstName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.RecipientFirstNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecipientFirstName' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.RecipientFirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecipientMiddleInitial() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.RecipientMiddleInitialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecipientMiddleInitial' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.RecipientMiddleInitialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecipientLastName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.RecipientLastNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecipientLastName' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.RecipientLastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodInstrumentId() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.FoodInstrumentIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodInstrumentId' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.FoodInstrumentIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodInstrumentSetId() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.FoodInstrumentSetIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodInstrumentSetId' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.FoodInstrumentSetIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodItemCategoryCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.FoodItemCategoryCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodItemCategoryCode' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.FoodItemCategoryCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodItemCategoryName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.FoodItemCategoryNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodItemCategoryName' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.FoodItemCategoryNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodItemSubcategoryCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.FoodItemSubcategoryCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodItemSubcategoryCode' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.FoodItemSubcategoryCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodItemSubcategoryName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.FoodItemSubcategoryNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodItemSubcategoryName' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.FoodItemSubcategoryNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodItemId() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.FoodItemIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodItemId' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.FoodItemIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodItemDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.FoodItemDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodItemDescription' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.FoodItemDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Upc() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.UpcColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Upc' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.UpcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpcPackageSizeUnits() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.UpcPackageSizeUnitsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpcPackageSizeUnits' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.UpcPackageSizeUnitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.QuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClaimAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.ClaimAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClaimAmount' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.ClaimAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaidAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.PaidAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidAmount' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.PaidAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionTypeId() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.TransactionTypeIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionTypeId' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.TransactionTypeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Note() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.NoteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Note' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.NoteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.AgencyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyName' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.AgencyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceSiteName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.ServiceSiteNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteName' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.ServiceSiteNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateUser() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.CreateUserColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateUser' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.CreateUserColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableRedemption.CreateDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateDate' in table 'Redemption' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRedemption.CreateDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIdNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.IdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIdNull()
            Me(Me.tableRedemption.IdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdIdNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.HouseholdIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdIdNull()
            Me(Me.tableRedemption.HouseholdIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateWicIdNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.StateWicIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateWicIdNull()
            Me(Me.tableRedemption.StateWicIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecipientFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.RecipientFirstNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecipientFirstNameNull()
            Me(Me.tableRedemption.RecipientFirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecipientMiddleInitialNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.RecipientMiddleInitialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecipientMiddleInitialNull()
            Me(Me.tableRedemption.RecipientMiddleInitialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecipientLastNameNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.RecipientLastNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecipientLastNameNull()
            Me(Me.tableRedemption.RecipientLastNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodInstrumentIdNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.FoodInstrumentIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodInstrumentIdNull()
            Me(Me.tableRedemption.FoodInstrumentIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodInstrumentSetIdNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.FoodInstrumentSetIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodInstrumentSetIdNull()
            Me(Me.tableRedemption.FoodInstrumentSetIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodItemCategoryCodeNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.FoodItemCategoryCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodItemCategoryCodeNull()
            Me(Me.tableRedemption.FoodItemCategoryCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodItemCategoryNameNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.FoodItemCategoryNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodItemCategoryNameNull()
            Me(Me.tableRedemption.FoodItemCategoryNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodItemSubcategoryCodeNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.FoodItemSubcategoryCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodItemSubcategoryCodeNull()
            Me(Me.tableRedemption.FoodItemSubcategoryCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodItemSubcategoryNameNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.FoodItemSubcategoryNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodItemSubcategoryNameNull()
            Me(Me.tableRedemption.FoodItemSubcategoryNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodItemIdNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.FoodItemIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodItemIdNull()
            Me(Me.tableRedemption.FoodItemIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodItemDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.FoodItemDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodItemDescriptionNull()
            Me(Me.tableRedemption.FoodItemDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpcNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.UpcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpcNull()
            Me(Me.tableRedemption.UpcColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpcPackageSizeUnitsNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.UpcPackageSizeUnitsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpcPackageSizeUnitsNull()
            Me(Me.tableRedemption.UpcPackageSizeUnitsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.QuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuantityNull()
            Me(Me.tableRedemption.QuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClaimAmountNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.ClaimAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClaimAmountNull()
            Me(Me.tableRedemption.ClaimAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaidAmountNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.PaidAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaidAmountNull()
            Me(Me.tableRedemption.PaidAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.TransactionTypeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionTypeIdNull()
            Me(Me.tableRedemption.TransactionTypeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNoteNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.NoteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNoteNull()
            Me(Me.tableRedemption.NoteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyNameNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.AgencyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyNameNull()
            Me(Me.tableRedemption.AgencyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceSiteNameNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.ServiceSiteNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceSiteNameNull()
            Me(Me.tableRedemption.ServiceSiteNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateUserNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.CreateUserColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateUserNull()
            Me(Me.tableRedemption.CreateUserColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateDateNull() As Boolean
            Return Me.IsNull(Me.tableRedemption.CreateDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateDateNull()
            Me(Me.tableRedemption.CreateDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RedemptionRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As RedemptionRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RedemptionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RedemptionRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
