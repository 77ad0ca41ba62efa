'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsFoodPriceMultipliers"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsFoodPriceMultipliers
    Inherits Global.System.Data.DataSet
    
    Private tableBaseFoodCategory As BaseFoodCategoryDataTable
    
    Private tableFoodDistributionItemMultiplier As FoodDistributionItemMultiplierDataTable
    
    Private tableFoodDistributionItem As FoodDistributionItemDataTable
    
    Private tableEBTAuthorizedUPCPriceMultiplier As EBTAuthorizedUPCPriceMultiplierDataTable
    
    Private tableEBTAuthorizedUPC As EBTAuthorizedUPCDataTable
    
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
            If (Not (ds.Tables("BaseFoodCategory")) Is Nothing) Then
                MyBase.Tables.Add(New BaseFoodCategoryDataTable(ds.Tables("BaseFoodCategory")))
            End If
            If (Not (ds.Tables("FoodDistributionItemMultiplier")) Is Nothing) Then
                MyBase.Tables.Add(New FoodDistributionItemMultiplierDataTable(ds.Tables("FoodDistributionItemMultiplier")))
            End If
            If (Not (ds.Tables("FoodDistributionItem")) Is Nothing) Then
                MyBase.Tables.Add(New FoodDistributionItemDataTable(ds.Tables("FoodDistributionItem")))
            End If
            If (Not (ds.Tables("EBTAuthorizedUPCPriceMultiplier")) Is Nothing) Then
                MyBase.Tables.Add(New EBTAuthorizedUPCPriceMultiplierDataTable(ds.Tables("EBTAuthorizedUPCPriceMultiplier")))
            End If
            If (Not (ds.Tables("EBTAuthorizedUPC")) Is Nothing) Then
                MyBase.Tables.Add(New EBTAuthorizedUPCDataTable(ds.Tables("EBTAuthorizedUPC")))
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
    Public ReadOnly Property BaseFoodCategory() As BaseFoodCategoryDataTable
        Get
            Return Me.tableBaseFoodCategory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FoodDistributionItemMultiplier() As FoodDistributionItemMultiplierDataTable
        Get
            Return Me.tableFoodDistributionItemMultiplier
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FoodDistributionItem() As FoodDistributionItemDataTable
        Get
            Return Me.tableFoodDistributionItem
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EBTAuthorizedUPCPriceMultiplier() As EBTAuthorizedUPCPriceMultiplierDataTable
        Get
            Return Me.tableEBTAuthorizedUPCPriceMultiplier
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EBTAuthorizedUPC() As EBTAuthorizedUPCDataTable
        Get
            Return Me.tableEBTAuthorizedUPC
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
        Dim cln As dsFoodPriceMultipliers = CType(MyBase.Clone,dsFoodPriceMultipliers)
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
            If (Not (ds.Tables("BaseFoodCategory")) Is Nothing) Then
                MyBase.Tables.Add(New BaseFoodCategoryDataTable(ds.Tables("BaseFoodCategory")))
            End If
            If (Not (ds.Tables("FoodDistributionItemMultiplier")) Is Nothing) Then
                MyBase.Tables.Add(New FoodDistributionItemMultiplierDataTable(ds.Tables("FoodDistributionItemMultiplier")))
            End If
            If (Not (ds.Tables("FoodDistributionItem")) Is Nothing) Then
                MyBase.Tables.Add(New FoodDistributionItemDataTable(ds.Tables("FoodDistributionItem")))
            End If
            If (Not (ds.Tables("EBTAuthorizedUPCPriceMultiplier")) Is Nothing) Then
                MyBase.Tables.Add(New EBTAuthorizedUPCPriceMultiplierDataTable(ds.Tables("EBTAuthorizedUPCPriceMultiplier")))
            End If
            If (Not (ds.Tables("EBTAuthorizedUPC")) Is Nothing) Then
                MyBase.Tables.Add(New EBTAuthorizedUPCDataTable(ds.Tables("EBTAuthorizedUPC")))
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
        Me.tableBaseFoodCategory = CType(MyBase.Tables("BaseFoodCategory"),BaseFoodCategoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaseFoodCategory) Is Nothing) Then
                Me.tableBaseFoodCategory.InitVars
            End If
        End If
        Me.tableFoodDistributionItemMultiplier = CType(MyBase.Tables("FoodDistributionItemMultiplier"),FoodDistributionItemMultiplierDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFoodDistributionItemMultiplier) Is Nothing) Then
                Me.tableFoodDistributionItemMultiplier.InitVars
            End If
        End If
        Me.tableFoodDistributionItem = CType(MyBase.Tables("FoodDistributionItem"),FoodDistributionItemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFoodDistributionItem) Is Nothing) Then
                Me.tableFoodDistributionItem.InitVars
            End If
        End If
        Me.tableEBTAuthorizedUPCPriceMultiplier = CType(MyBase.Tables("EBTAuthorizedUPCPriceMultiplier"),EBTAuthorizedUPCPriceMultiplierDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEBTAuthorizedUPCPriceMultiplier) Is Nothing) Then
                Me.tableEBTAuthorizedUPCPriceMultiplier.InitVars
            End If
        End If
        Me.tableEBTAuthorizedUPC = CType(MyBase.Tables("EBTAuthorizedUPC"),EBTAuthorizedUPCDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEBTAuthorizedUPC) Is Nothing) Then
                Me.tableEBTAuthorizedUPC.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsFoodPriceMultipliers"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsFoodPriceMultipliers.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBaseFoodCategory = New BaseFoodCategoryDataTable()
        MyBase.Tables.Add(Me.tableBaseFoodCategory)
        Me.tableFoodDistributionItemMultiplier = New FoodDistributionItemMultiplierDataTable()
        MyBase.Tables.Add(Me.tableFoodDistributionItemMultiplier)
        Me.tableFoodDistributionItem = New FoodDistributionItemDataTable()
        MyBase.Tables.Add(Me.tableFoodDistributionItem)
        Me.tableEBTAuthorizedUPCPriceMultiplier = New EBTAuthorizedUPCPriceMultiplierDataTable()
        MyBase.Tables.Add(Me.tableEBTAuthorizedUPCPriceMultiplier)
        Me.tableEBTAuthorizedUPC = New EBTAuthorizedUPCDataTable()
        MyBase.Tables.Add(Me.tableEBTAuthorizedUPC)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBaseFoodCategory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFoodDistributionItemMultiplier() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFoodDistributionItem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEBTAuthorizedUPCPriceMultiplier() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEBTAuthorizedUPC() As Boolean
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
        Dim ds As dsFoodPriceMultipliers = New dsFoodPriceMultipliers()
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
    Public Delegate Sub FoodDistributionItemMultiplierRowChangeEventHandler(ByVal sender As Object, ByVal e As FoodDistributionItemMultiplierRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub EBTAuthorizedUPCPriceMultiplierRowChangeEventHandler(ByVal sender As Object, ByVal e As EBTAuthorizedUPCPriceMultiplierRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub EBTAuthorizedUPCRowChangeEventHandler(ByVal sender As Object, ByVal e As EBTAuthorizedUPCRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub FoodDistributionItemRowChangeEventHandler(ByVal sender As Object, ByVal e As FoodDistributionItemRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub BaseFoodCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As BaseFoodCategoryRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class BaseFoodCategoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of BaseFoodCategoryRow)
        
        Private columnBaseFoodCategoryId As Global.System.Data.DataColumn
        
        Private columnBaseFoodCategoryDescription As Global.System.Data.DataColumn
        
        Private columnSortValue As Global.System.Data.DataColumn
        
        Private columnCreateUserId As Global.System.Data.DataColumn
        
        Private columnCreateDtTm As Global.System.Data.DataColumn
        
        Private columnModifyUserId As Global.System.Data.DataColumn
        
        Private columnModifyDtTm As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BaseFoodCategory"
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
        Public ReadOnly Property BaseFoodCategoryIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseFoodCategoryId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseFoodCategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseFoodCategoryDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSortValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateUserIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateUserId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateDtTmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateDtTm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModifyUserIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyUserId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModifyDtTmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyDtTm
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BaseFoodCategoryRow
            Get
                Return CType(Me.Rows(index),BaseFoodCategoryRow)
            End Get
        End Property
        
        Public Event BaseFoodCategoryRowChanging As BaseFoodCategoryRowChangeEventHandler
        
        Public Event BaseFoodCategoryRowChanged As BaseFoodCategoryRowChangeEventHandler
        
        Public Event BaseFoodCategoryRowDeleting As BaseFoodCategoryRowChangeEventHandler
        
        Public Event BaseFoodCategoryRowDeleted As BaseFoodCategoryRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBaseFoodCategoryRow(ByVal row As BaseFoodCategoryRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBaseFoodCategoryRow(ByVal BaseFoodCategoryId As String, ByVal BaseFoodCategoryDescription As String, ByVal SortValue As Integer, ByVal CreateUserId As String, ByVal CreateDtTm As Date, ByVal ModifyUserId As String, ByVal ModifyDtTm As Date) As BaseFoodCategoryRow
            Dim rowBaseFoodCategoryRow As BaseFoodCategoryRow = CType(Me.NewRow,BaseFoodCategoryRow)
            Dim columnValuesArray() As Object = New Object() {BaseFoodCategoryId, BaseFoodCategoryDescription, SortValue, CreateUserId, CreateDtTm, ModifyUserId, ModifyDtTm}
            rowBaseFoodCategoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBaseFoodCategoryRow)
            Return rowBaseFoodCategoryRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BaseFoodCategoryDataTable = CType(MyBase.Clone,BaseFoodCategoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BaseFoodCategoryDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBaseFoodCategoryId = MyBase.Columns("BaseFoodCategoryID")
            Me.columnBaseFoodCategoryDescription = MyBase.Columns("BaseFoodCategoryDescription")
            Me.columnSortValue = MyBase.Columns("SortValue")
            Me.columnCreateUserId = MyBase.Columns("CreateUserID")
            Me.columnCreateDtTm = MyBase.Columns("CreateDtTm")
            Me.columnModifyUserId = MyBase.Columns("ModifyUserID")
            Me.columnModifyDtTm = MyBase.Columns("ModifyDtTm")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBaseFoodCategoryId = New Global.System.Data.DataColumn("BaseFoodCategoryID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnBaseFoodCategoryId.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "BaseFoodCategoryId")
            Me.columnBaseFoodCategoryId.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "BaseFoodCategoryIdColumn")
            Me.columnBaseFoodCategoryId.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnBaseFoodCategoryId")
            Me.columnBaseFoodCategoryId.ExtendedProperties.Add("Generator_UserColumnName", "BaseFoodCategoryID")
            MyBase.Columns.Add(Me.columnBaseFoodCategoryId)
            Me.columnBaseFoodCategoryDescription = New Global.System.Data.DataColumn("BaseFoodCategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseFoodCategoryDescription)
            Me.columnSortValue = New Global.System.Data.DataColumn("SortValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortValue)
            Me.columnCreateUserId = New Global.System.Data.DataColumn("CreateUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnCreateUserId.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "CreateUserId")
            Me.columnCreateUserId.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "CreateUserIdColumn")
            Me.columnCreateUserId.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnCreateUserId")
            Me.columnCreateUserId.ExtendedProperties.Add("Generator_UserColumnName", "CreateUserID")
            MyBase.Columns.Add(Me.columnCreateUserId)
            Me.columnCreateDtTm = New Global.System.Data.DataColumn("CreateDtTm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateDtTm)
            Me.columnModifyUserId = New Global.System.Data.DataColumn("ModifyUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnModifyUserId.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "ModifyUserId")
            Me.columnModifyUserId.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ModifyUserIdColumn")
            Me.columnModifyUserId.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnModifyUserId")
            Me.columnModifyUserId.ExtendedProperties.Add("Generator_UserColumnName", "ModifyUserID")
            MyBase.Columns.Add(Me.columnModifyUserId)
            Me.columnModifyDtTm = New Global.System.Data.DataColumn("ModifyDtTm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyDtTm)
            Me.columnBaseFoodCategoryId.MaxLength = 1
            Me.columnBaseFoodCategoryDescription.MaxLength = 30
            Me.columnCreateUserId.MaxLength = 20
            Me.columnModifyUserId.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBaseFoodCategoryRow() As BaseFoodCategoryRow
            Return CType(Me.NewRow,BaseFoodCategoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BaseFoodCategoryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BaseFoodCategoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BaseFoodCategoryRowChangedEvent) Is Nothing) Then
                RaiseEvent BaseFoodCategoryRowChanged(Me, New BaseFoodCategoryRowChangeEvent(CType(e.Row,BaseFoodCategoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BaseFoodCategoryRowChangingEvent) Is Nothing) Then
                RaiseEvent BaseFoodCategoryRowChanging(Me, New BaseFoodCategoryRowChangeEvent(CType(e.Row,BaseFoodCategoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BaseFoodCategoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent BaseFoodCategoryRowDeleted(Me, New BaseFoodCategoryRowChangeEvent(CType(e.Row,BaseFoodCategoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BaseFoodCategoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent BaseFoodCategoryRowDeleting(Me, New BaseFoodCategoryRowChangeEvent(CType(e.Row,BaseFoodCategoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBaseFoodCategoryRow(ByVal row As BaseFoodCategoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodPriceMultipliers = New dsFoodPriceMultipliers()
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
            attribute2.FixedValue = "BaseFoodCategoryDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class FoodDistributionItemMultiplierDataTable
        Inherits Global.System.Data.TypedTableBase(Of FoodDistributionItemMultiplierRow)
        
        Private columnSequenceID As Global.System.Data.DataColumn
        
        Private columnDistributionItemID As Global.System.Data.DataColumn
        
        Private columnChildDistributionItemID As Global.System.Data.DataColumn
        
        Private columnBaseFoodCategoryID As Global.System.Data.DataColumn
        
        Private columnMultiplier As Global.System.Data.DataColumn
        
        Private columnCreateUserID As Global.System.Data.DataColumn
        
        Private columnCreateDtTm As Global.System.Data.DataColumn
        
        Private columnModifyUserID As Global.System.Data.DataColumn
        
        Private columnModifyDtTm As Global.System.Data.DataColumn
        
        Private columnParentDescription As Global.System.Data.DataColumn
        
        Private columnChildDescription As Global.System.Data.DataColumn
        
        Private columnBaseFoodCategoryDescription As Global.System.Data.DataColumn
        
        Private columnSortValue As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FoodDistributionItemMultiplier"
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
        Public ReadOnly Property SequenceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSequenceID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistributionItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistributionItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildDistributionItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildDistributionItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseFoodCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseFoodCategoryID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MultiplierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMultiplier
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateDtTmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateDtTm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModifyUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModifyDtTmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyDtTm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParentDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParentDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseFoodCategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseFoodCategoryDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSortValue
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As FoodDistributionItemMultiplierRow
            Get
                Return CType(Me.Rows(index),FoodDistributionItemMultiplierRow)
            End Get
        End Property
        
        Public Event FoodDistributionItemMultiplierRowChanging As FoodDistributionItemMultiplierRowChangeEventHandler
        
        Public Event FoodDistributionItemMultiplierRowChanged As FoodDistributionItemMultiplierRowChangeEventHandler
        
        Public Event FoodDistributionItemMultiplierRowDeleting As FoodDistributionItemMultiplierRowChangeEventHandler
        
        Public Event FoodDistributionItemMultiplierRowDeleted As FoodDistributionItemMultiplierRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFoodDistributionItemMultiplierRow(ByVal row As FoodDistributionItemMultiplierRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFoodDistributionItemMultiplierRow(ByVal DistributionItemID As Integer, ByVal ChildDistributionItemID As Integer, ByVal BaseFoodCategoryID As String, ByVal Multiplier As Double, ByVal CreateUserID As String, ByVal CreateDtTm As Date, ByVal ModifyUserID As String, ByVal ModifyDtTm As Date, ByVal ParentDescription As String, ByVal ChildDescription As String, ByVal BaseFoodCategoryDescription As String, ByVal SortValue As Decimal) As FoodDistributionItemMultiplierRow
            Dim rowFoodDistributionItemMultiplierRow As FoodDistributionItemMultiplierRow = CType(Me.NewRow,FoodDistributionItemMultiplierRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, DistributionItemID, ChildDistributionItemID, BaseFoodCategoryID, Multiplier, CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm, ParentDescription, ChildDescription, BaseFoodCategoryDescription, SortValue}
            rowFoodDistributionItemMultiplierRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFoodDistributionItemMultiplierRow)
            Return rowFoodDistributionItemMultiplierRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FoodDistributionItemMultiplierDataTable = CType(MyBase.Clone,FoodDistributionItemMultiplierDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FoodDistributionItemMultiplierDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSequenceID = MyBase.Columns("SequenceID")
            Me.columnDistributionItemID = MyBase.Columns("DistributionItemID")
            Me.columnChildDistributionItemID = MyBase.Columns("ChildDistributionItemID")
            Me.columnBaseFoodCategoryID = MyBase.Columns("BaseFoodCategoryID")
            Me.columnMultiplier = MyBase.Columns("Multiplier")
            Me.columnCreateUserID = MyBase.Columns("CreateUserID")
            Me.columnCreateDtTm = MyBase.Columns("CreateDtTm")
            Me.columnModifyUserID = MyBase.Columns("ModifyUserID")
            Me.columnModifyDtTm = MyBase.Columns("ModifyDtTm")
            Me.columnParentDescription = MyBase.Columns("ParentDescription")
            Me.columnChildDescription = MyBase.Columns("ChildDescription")
            Me.columnBaseFoodCategoryDescription = MyBase.Columns("BaseFoodCategoryDescription")
            Me.columnSortValue = MyBase.Columns("SortValue")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSequenceID = New Global.System.Data.DataColumn("SequenceID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSequenceID)
            Me.columnDistributionItemID = New Global.System.Data.DataColumn("DistributionItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributionItemID)
            Me.columnChildDistributionItemID = New Global.System.Data.DataColumn("ChildDistributionItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildDistributionItemID)
            Me.columnBaseFoodCategoryID = New Global.System.Data.DataColumn("BaseFoodCategoryID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseFoodCategoryID)
            Me.columnMultiplier = New Global.System.Data.DataColumn("Multiplier", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMultiplier)
            Me.columnCreateUserID = New Global.System.Data.DataColumn("CreateUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateUserID)
            Me.columnCreateDtTm = New Global.System.Data.DataColumn("CreateDtTm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateDtTm)
            Me.columnModifyUserID = New Global.System.Data.DataColumn("ModifyUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyUserID)
            Me.columnModifyDtTm = New Global.System.Data.DataColumn("ModifyDtTm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyDtTm)
            Me.columnParentDescription = New Global.System.Data.DataColumn("ParentDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentDescription)
            Me.columnChildDescription = New Global.System.Data.DataColumn("ChildDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildDescription)
            Me.columnBaseFoodCategoryDescription = New Global.System.Data.DataColumn("BaseFoodCategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseFoodCategoryDescription)
            Me.columnSortValue = New Global.System.Data.DataColumn("SortValue", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortValue)
            Me.columnSequenceID.AutoIncrement = true
            Me.columnSequenceID.AutoIncrementSeed = 1
            Me.columnBaseFoodCategoryID.MaxLength = 1
            Me.columnCreateUserID.MaxLength = 20
            Me.columnModifyUserID.MaxLength = 20
            Me.columnParentDescription.MaxLength = 250
            Me.columnChildDescription.MaxLength = 250
            Me.columnBaseFoodCategoryDescription.MaxLength = 250
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFoodDistributionItemMultiplierRow() As FoodDistributionItemMultiplierRow
            Return CType(Me.NewRow,FoodDistributionItemMultiplierRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FoodDistributionItemMultiplierRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FoodDistributionItemMultiplierRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.FoodDistributionItemMultiplierRowChangedEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemMultiplierRowChanged(Me, New FoodDistributionItemMultiplierRowChangeEvent(CType(e.Row,FoodDistributionItemMultiplierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FoodDistributionItemMultiplierRowChangingEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemMultiplierRowChanging(Me, New FoodDistributionItemMultiplierRowChangeEvent(CType(e.Row,FoodDistributionItemMultiplierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FoodDistributionItemMultiplierRowDeletedEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemMultiplierRowDeleted(Me, New FoodDistributionItemMultiplierRowChangeEvent(CType(e.Row,FoodDistributionItemMultiplierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FoodDistributionItemMultiplierRowDeletingEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemMultiplierRowDeleting(Me, New FoodDistributionItemMultiplierRowChangeEvent(CType(e.Row,FoodDistributionItemMultiplierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFoodDistributionItemMultiplierRow(ByVal row As FoodDistributionItemMultiplierRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodPriceMultipliers = New dsFoodPriceMultipliers()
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
            attribute2.FixedValue = "FoodDistributionItemMultiplierDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class FoodDistributionItemDataTable
        Inherits Global.System.Data.TypedTableBase(Of FoodDistributionItemRow)
        
        Private columnDistributionItemID As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnBaseFoodCategoryID As Global.System.Data.DataColumn
        
        Private columnBaseFoodCategoryDescription As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FoodDistributionItem"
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
        Public ReadOnly Property DistributionItemIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistributionItemID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseFoodCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseFoodCategoryID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseFoodCategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseFoodCategoryDescription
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As FoodDistributionItemRow
            Get
                Return CType(Me.Rows(index),FoodDistributionItemRow)
            End Get
        End Property
        
        Public Event FoodDistributionItemRowChanging As FoodDistributionItemRowChangeEventHandler
        
        Public Event FoodDistributionItemRowChanged As FoodDistributionItemRowChangeEventHandler
        
        Public Event FoodDistributionItemRowDeleting As FoodDistributionItemRowChangeEventHandler
        
        Public Event FoodDistributionItemRowDeleted As FoodDistributionItemRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFoodDistributionItemRow(ByVal row As FoodDistributionItemRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFoodDistributionItemRow(ByVal DistributionItemID As Integer, ByVal Description As String, ByVal BaseFoodCategoryID As String, ByVal BaseFoodCategoryDescription As String) As FoodDistributionItemRow
            Dim rowFoodDistributionItemRow As FoodDistributionItemRow = CType(Me.NewRow,FoodDistributionItemRow)
            Dim columnValuesArray() As Object = New Object() {DistributionItemID, Description, BaseFoodCategoryID, BaseFoodCategoryDescription}
            rowFoodDistributionItemRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFoodDistributionItemRow)
            Return rowFoodDistributionItemRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FoodDistributionItemDataTable = CType(MyBase.Clone,FoodDistributionItemDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FoodDistributionItemDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDistributionItemID = MyBase.Columns("DistributionItemID")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnBaseFoodCategoryID = MyBase.Columns("BaseFoodCategoryID")
            Me.columnBaseFoodCategoryDescription = MyBase.Columns("BaseFoodCategoryDescription")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDistributionItemID = New Global.System.Data.DataColumn("DistributionItemID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributionItemID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnBaseFoodCategoryID = New Global.System.Data.DataColumn("BaseFoodCategoryID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseFoodCategoryID)
            Me.columnBaseFoodCategoryDescription = New Global.System.Data.DataColumn("BaseFoodCategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseFoodCategoryDescription)
            Me.columnDescription.Caption = "ParentDescription"
            Me.columnDescription.MaxLength = 250
            Me.columnBaseFoodCategoryID.MaxLength = 1
            Me.columnBaseFoodCategoryDescription.MaxLength = 250
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFoodDistributionItemRow() As FoodDistributionItemRow
            Return CType(Me.NewRow,FoodDistributionItemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FoodDistributionItemRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FoodDistributionItemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.FoodDistributionItemRowChangedEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemRowChanged(Me, New FoodDistributionItemRowChangeEvent(CType(e.Row,FoodDistributionItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FoodDistributionItemRowChangingEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemRowChanging(Me, New FoodDistributionItemRowChangeEvent(CType(e.Row,FoodDistributionItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FoodDistributionItemRowDeletedEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemRowDeleted(Me, New FoodDistributionItemRowChangeEvent(CType(e.Row,FoodDistributionItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FoodDistributionItemRowDeletingEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemRowDeleting(Me, New FoodDistributionItemRowChangeEvent(CType(e.Row,FoodDistributionItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFoodDistributionItemRow(ByVal row As FoodDistributionItemRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodPriceMultipliers = New dsFoodPriceMultipliers()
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
            attribute2.FixedValue = "FoodDistributionItemDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class EBTAuthorizedUPCPriceMultiplierDataTable
        Inherits Global.System.Data.TypedTableBase(Of EBTAuthorizedUPCPriceMultiplierRow)
        
        Private columnSequenceID As Global.System.Data.DataColumn
        
        Private columnUPCCode As Global.System.Data.DataColumn
        
        Private columnStateCode As Global.System.Data.DataColumn
        
        Private columnChildUPCCode As Global.System.Data.DataColumn
        
        Private columnBaseFoodCategoryID As Global.System.Data.DataColumn
        
        Private columnMultiplier As Global.System.Data.DataColumn
        
        Private columnCreateUserID As Global.System.Data.DataColumn
        
        Private columnCreateDtTm As Global.System.Data.DataColumn
        
        Private columnModifyUserID As Global.System.Data.DataColumn
        
        Private columnModifyDtTm As Global.System.Data.DataColumn
        
        Private columnParentDescription As Global.System.Data.DataColumn
        
        Private columnChildDescription As Global.System.Data.DataColumn
        
        Private columnBaseFoodCategoryDescription As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EBTAuthorizedUPCPriceMultiplier"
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
        Public ReadOnly Property SequenceIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSequenceID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPCCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPCCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildUPCCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildUPCCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseFoodCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseFoodCategoryID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MultiplierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMultiplier
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateDtTmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateDtTm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModifyUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModifyDtTmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyDtTm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ParentDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParentDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChildDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChildDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseFoodCategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseFoodCategoryDescription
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As EBTAuthorizedUPCPriceMultiplierRow
            Get
                Return CType(Me.Rows(index),EBTAuthorizedUPCPriceMultiplierRow)
            End Get
        End Property
        
        Public Event EBTAuthorizedUPCPriceMultiplierRowChanging As EBTAuthorizedUPCPriceMultiplierRowChangeEventHandler
        
        Public Event EBTAuthorizedUPCPriceMultiplierRowChanged As EBTAuthorizedUPCPriceMultiplierRowChangeEventHandler
        
        Public Event EBTAuthorizedUPCPriceMultiplierRowDeleting As EBTAuthorizedUPCPriceMultiplierRowChangeEventHandler
        
        Public Event EBTAuthorizedUPCPriceMultiplierRowDeleted As EBTAuthorizedUPCPriceMultiplierRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddEBTAuthorizedUPCPriceMultiplierRow(ByVal row As EBTAuthorizedUPCPriceMultiplierRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEBTAuthorizedUPCPriceMultiplierRow(ByVal UPCCode As String, ByVal StateCode As String, ByVal ChildUPCCode As String, ByVal BaseFoodCategoryID As String, ByVal Multiplier As Double, ByVal CreateUserID As String, ByVal CreateDtTm As Date, ByVal ModifyUserID As String, ByVal ModifyDtTm As Date, ByVal ParentDescription As String, ByVal ChildDescription As String, ByVal BaseFoodCategoryDescription As String) As EBTAuthorizedUPCPriceMultiplierRow
            Dim rowEBTAuthorizedUPCPriceMultiplierRow As EBTAuthorizedUPCPriceMultiplierRow = CType(Me.NewRow,EBTAuthorizedUPCPriceMultiplierRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, UPCCode, StateCode, ChildUPCCode, BaseFoodCategoryID, Multiplier, CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm, ParentDescription, ChildDescription, BaseFoodCategoryDescription}
            rowEBTAuthorizedUPCPriceMultiplierRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEBTAuthorizedUPCPriceMultiplierRow)
            Return rowEBTAuthorizedUPCPriceMultiplierRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EBTAuthorizedUPCPriceMultiplierDataTable = CType(MyBase.Clone,EBTAuthorizedUPCPriceMultiplierDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EBTAuthorizedUPCPriceMultiplierDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSequenceID = MyBase.Columns("SequenceID")
            Me.columnUPCCode = MyBase.Columns("UPCCode")
            Me.columnStateCode = MyBase.Columns("StateCode")
            Me.columnChildUPCCode = MyBase.Columns("ChildUPCCode")
            Me.columnBaseFoodCategoryID = MyBase.Columns("BaseFoodCategoryID")
            Me.columnMultiplier = MyBase.Columns("Multiplier")
            Me.columnCreateUserID = MyBase.Columns("CreateUserID")
            Me.columnCreateDtTm = MyBase.Columns("CreateDtTm")
            Me.columnModifyUserID = MyBase.Columns("ModifyUserID")
            Me.columnModifyDtTm = MyBase.Columns("ModifyDtTm")
            Me.columnParentDescription = MyBase.Columns("ParentDescription")
            Me.columnChildDescription = MyBase.Columns("ChildDescription")
            Me.columnBaseFoodCategoryDescription = MyBase.Columns("BaseFoodCategoryDescription")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSequenceID = New Global.System.Data.DataColumn("SequenceID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSequenceID)
            Me.columnUPCCode = New Global.System.Data.DataColumn("UPCCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCCode)
            Me.columnStateCode = New Global.System.Data.DataColumn("StateCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateCode)
            Me.columnChildUPCCode = New Global.System.Data.DataColumn("ChildUPCCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildUPCCode)
            Me.columnBaseFoodCategoryID = New Global.System.Data.DataColumn("BaseFoodCategoryID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseFoodCategoryID)
            Me.columnMultiplier = New Global.System.Data.DataColumn("Multiplier", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMultiplier)
            Me.columnCreateUserID = New Global.System.Data.DataColumn("CreateUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateUserID)
            Me.columnCreateDtTm = New Global.System.Data.DataColumn("CreateDtTm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateDtTm)
            Me.columnModifyUserID = New Global.System.Data.DataColumn("ModifyUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyUserID)
            Me.columnModifyDtTm = New Global.System.Data.DataColumn("ModifyDtTm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyDtTm)
            Me.columnParentDescription = New Global.System.Data.DataColumn("ParentDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentDescription)
            Me.columnChildDescription = New Global.System.Data.DataColumn("ChildDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChildDescription)
            Me.columnBaseFoodCategoryDescription = New Global.System.Data.DataColumn("BaseFoodCategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseFoodCategoryDescription)
            Me.columnSequenceID.AutoIncrement = true
            Me.columnSequenceID.AutoIncrementSeed = 1
            Me.columnUPCCode.MaxLength = 50
            Me.columnStateCode.MaxLength = 2
            Me.columnChildUPCCode.MaxLength = 50
            Me.columnBaseFoodCategoryID.MaxLength = 1
            Me.columnCreateUserID.MaxLength = 20
            Me.columnModifyUserID.MaxLength = 20
            Me.columnParentDescription.MaxLength = 250
            Me.columnChildDescription.MaxLength = 250
            Me.columnBaseFoodCategoryDescription.MaxLength = 250
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewEBTAuthorizedUPCPriceMultiplierRow() As EBTAuthorizedUPCPriceMultiplierRow
            Return CType(Me.NewRow,EBTAuthorizedUPCPriceMultiplierRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EBTAuthorizedUPCPriceMultiplierRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EBTAuthorizedUPCPriceMultiplierRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.EBTAuthorizedUPCPriceMultiplierRowChangedEvent) Is Nothing) Then
                RaiseEvent EBTAuthorizedUPCPriceMultiplierRowChanged(Me, New EBTAuthorizedUPCPriceMultiplierRowChangeEvent(CType(e.Row,EBTAuthorizedUPCPriceMultiplierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.EBTAuthorizedUPCPriceMultiplierRowChangingEvent) Is Nothing) Then
                RaiseEvent EBTAuthorizedUPCPriceMultiplierRowChanging(Me, New EBTAuthorizedUPCPriceMultiplierRowChangeEvent(CType(e.Row,EBTAuthorizedUPCPriceMultiplierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.EBTAuthorizedUPCPriceMultiplierRowDeletedEvent) Is Nothing) Then
                RaiseEvent EBTAuthorizedUPCPriceMultiplierRowDeleted(Me, New EBTAuthorizedUPCPriceMultiplierRowChangeEvent(CType(e.Row,EBTAuthorizedUPCPriceMultiplierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.EBTAuthorizedUPCPriceMultiplierRowDeletingEvent) Is Nothing) Then
                RaiseEvent EBTAuthorizedUPCPriceMultiplierRowDeleting(Me, New EBTAuthorizedUPCPriceMultiplierRowChangeEvent(CType(e.Row,EBTAuthorizedUPCPriceMultiplierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveEBTAuthorizedUPCPriceMultiplierRow(ByVal row As EBTAuthorizedUPCPriceMultiplierRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodPriceMultipliers = New dsFoodPriceMultipliers()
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
            attribute2.FixedValue = "EBTAuthorizedUPCPriceMultiplierDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class EBTAuthorizedUPCDataTable
        Inherits Global.System.Data.TypedTableBase(Of EBTAuthorizedUPCRow)
        
        Private columnUPCCode As Global.System.Data.DataColumn
        
        Private columnStateCode As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnBaseFoodCategoryID As Global.System.Data.DataColumn
        
        Private columnBaseFoodCategoryDescription As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EBTAuthorizedUPC"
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
        Public ReadOnly Property UPCCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPCCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseFoodCategoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseFoodCategoryID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseFoodCategoryDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseFoodCategoryDescription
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As EBTAuthorizedUPCRow
            Get
                Return CType(Me.Rows(index),EBTAuthorizedUPCRow)
            End Get
        End Property
        
        Public Event EBTAuthorizedUPCRowChanging As EBTAuthorizedUPCRowChangeEventHandler
        
        Public Event EBTAuthorizedUPCRowChanged As EBTAuthorizedUPCRowChangeEventHandler
        
        Public Event EBTAuthorizedUPCRowDeleting As EBTAuthorizedUPCRowChangeEventHandler
        
        Public Event EBTAuthorizedUPCRowDeleted As EBTAuthorizedUPCRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddEBTAuthorizedUPCRow(ByVal row As EBTAuthorizedUPCRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEBTAuthorizedUPCRow(ByVal UPCCode As String, ByVal StateCode As String, ByVal Description As String, ByVal BaseFoodCategoryID As String, ByVal BaseFoodCategoryDescription As String) As EBTAuthorizedUPCRow
            Dim rowEBTAuthorizedUPCRow As EBTAuthorizedUPCRow = CType(Me.NewRow,EBTAuthorizedUPCRow)
            Dim columnValuesArray() As Object = New Object() {UPCCode, StateCode, Description, BaseFoodCategoryID, BaseFoodCategoryDescription}
            rowEBTAuthorizedUPCRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEBTAuthorizedUPCRow)
            Return rowEBTAuthorizedUPCRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EBTAuthorizedUPCDataTable = CType(MyBase.Clone,EBTAuthorizedUPCDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EBTAuthorizedUPCDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUPCCode = MyBase.Columns("UPCCode")
            Me.columnStateCode = MyBase.Columns("StateCode")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnBaseFoodCategoryID = MyBase.Columns("BaseFoodCategoryID")
            Me.columnBaseFoodCategoryDescription = MyBase.Columns("BaseFoodCategoryDescription")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnUPCCode = New Global.System.Data.DataColumn("UPCCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPCCode)
            Me.columnStateCode = New Global.System.Data.DataColumn("StateCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateCode)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnBaseFoodCategoryID = New Global.System.Data.DataColumn("BaseFoodCategoryID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseFoodCategoryID)
            Me.columnBaseFoodCategoryDescription = New Global.System.Data.DataColumn("BaseFoodCategoryDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseFoodCategoryDescription)
            Me.columnUPCCode.MaxLength = 50
            Me.columnStateCode.MaxLength = 2
            Me.columnDescription.MaxLength = 250
            Me.columnBaseFoodCategoryID.MaxLength = 1
            Me.columnBaseFoodCategoryDescription.MaxLength = 250
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewEBTAuthorizedUPCRow() As EBTAuthorizedUPCRow
            Return CType(Me.NewRow,EBTAuthorizedUPCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EBTAuthorizedUPCRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EBTAuthorizedUPCRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.EBTAuthorizedUPCRowChangedEvent) Is Nothing) Then
                RaiseEvent EBTAuthorizedUPCRowChanged(Me, New EBTAuthorizedUPCRowChangeEvent(CType(e.Row,EBTAuthorizedUPCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.EBTAuthorizedUPCRowChangingEvent) Is Nothing) Then
                RaiseEvent EBTAuthorizedUPCRowChanging(Me, New EBTAuthorizedUPCRowChangeEvent(CType(e.Row,EBTAuthorizedUPCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.EBTAuthorizedUPCRowDeletedEvent) Is Nothing) Then
                RaiseEvent EBTAuthorizedUPCRowDeleted(Me, New EBTAuthorizedUPCRowChangeEvent(CType(e.Row,EBTAuthorizedUPCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.EBTAuthorizedUPCRowDeletingEvent) Is Nothing) Then
                RaiseEvent EBTAuthorizedUPCRowDeleting(Me, New EBTAuthorizedUPCRowChangeEvent(CType(e.Row,EBTAuthorizedUPCRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveEBTAuthorizedUPCRow(ByVal row As EBTAuthorizedUPCRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodPriceMultipliers = New dsFoodPriceMultipliers()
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
            attribute2.FixedValue = "EBTAuthorizedUPCDataTable"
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
    Public Class BaseFoodCategoryRow
        Inherits Global.System.Data.DataRow
        
        Private tableBaseFoodCategory As BaseFoodCategoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBaseFoodCategory = CType(Me.Table,BaseFoodCategoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseFoodCategoryId() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseFoodCategory.BaseFoodCategoryIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseFoodCategoryID' in table 'BaseFoodCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseFoodCategory.BaseFoodCategoryIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseFoodCategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseFoodCategory.BaseFoodCategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseFoodCategoryDescription' in table 'BaseFoodCategory' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseFoodCategory.BaseFoodCategoryDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SortValue() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBaseFoodCategory.SortValueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SortValue' in table 'BaseFoodCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseFoodCategory.SortValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateUserId() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseFoodCategory.CreateUserIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateUserID' in table 'BaseFoodCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseFoodCategory.CreateUserIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDtTm() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBaseFoodCategory.CreateDtTmColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateDtTm' in table 'BaseFoodCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseFoodCategory.CreateDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyUserId() As String
            Get
                Try 
                    Return CType(Me(Me.tableBaseFoodCategory.ModifyUserIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyUserID' in table 'BaseFoodCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseFoodCategory.ModifyUserIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyDtTm() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBaseFoodCategory.ModifyDtTmColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyDtTm' in table 'BaseFoodCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBaseFoodCategory.ModifyDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseFoodCategoryIdNull() As Boolean
            Return Me.IsNull(Me.tableBaseFoodCategory.BaseFoodCategoryIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseFoodCategoryIdNull()
            Me(Me.tableBaseFoodCategory.BaseFoodCategoryIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseFoodCategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableBaseFoodCategory.BaseFoodCategoryDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseFoodCategoryDescriptionNull()
            Me(Me.tableBaseFoodCategory.BaseFoodCategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSortValueNull() As Boolean
            Return Me.IsNull(Me.tableBaseFoodCategory.SortValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSortValueNull()
            Me(Me.tableBaseFoodCategory.SortValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateUserIdNull() As Boolean
            Return Me.IsNull(Me.tableBaseFoodCategory.CreateUserIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateUserIdNull()
            Me(Me.tableBaseFoodCategory.CreateUserIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateDtTmNull() As Boolean
            Return Me.IsNull(Me.tableBaseFoodCategory.CreateDtTmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateDtTmNull()
            Me(Me.tableBaseFoodCategory.CreateDtTmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyUserIdNull() As Boolean
            Return Me.IsNull(Me.tableBaseFoodCategory.ModifyUserIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyUserIdNull()
            Me(Me.tableBaseFoodCategory.ModifyUserIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyDtTmNull() As Boolean
            Return Me.IsNull(Me.tableBaseFoodCategory.ModifyDtTmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyDtTmNull()
            Me(Me.tableBaseFoodCategory.ModifyDtTmColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FoodDistributionItemMultiplierRow
        Inherits Global.System.Data.DataRow
        
        Private tableFoodDistributionItemMultiplier As FoodDistributionItemMultiplierDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFoodDistributionItemMultiplier = CType(Me.Table,FoodDistributionItemMultiplierDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SequenceID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.SequenceIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SequenceID' in table 'FoodDistributionItemMultiplier' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.SequenceIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistributionItemID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.DistributionItemIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistributionItemID' in table 'FoodDistributionItemMultiplier"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.DistributionItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildDistributionItemID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.ChildDistributionItemIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildDistributionItemID' in table 'FoodDistributionItemMult"& _ 
                            "iplier' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.ChildDistributionItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseFoodCategoryID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.BaseFoodCategoryIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseFoodCategoryID' in table 'FoodDistributionItemMultiplier"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.BaseFoodCategoryIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Multiplier() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.MultiplierColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Multiplier' in table 'FoodDistributionItemMultiplier' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.MultiplierColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.CreateUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateUserID' in table 'FoodDistributionItemMultiplier' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.CreateUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDtTm() As Date
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.CreateDtTmColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateDtTm' in table 'FoodDistributionItemMultiplier' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.CreateDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.ModifyUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyUserID' in table 'FoodDistributionItemMultiplier' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.ModifyUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyDtTm() As Date
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.ModifyDtTmColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyDtTm' in table 'FoodDistributionItemMultiplier' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.ModifyDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParentDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.ParentDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParentDescription' in table 'FoodDistributionItemMultiplier"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.ParentDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.ChildDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildDescription' in table 'FoodDistributionItemMultiplier"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.ChildDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseFoodCategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.BaseFoodCategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseFoodCategoryDescription' in table 'FoodDistributionItemM"& _ 
                            "ultiplier' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.BaseFoodCategoryDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SortValue() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItemMultiplier.SortValueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SortValue' in table 'FoodDistributionItemMultiplier' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItemMultiplier.SortValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSequenceIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.SequenceIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSequenceIDNull()
            Me(Me.tableFoodDistributionItemMultiplier.SequenceIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistributionItemIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.DistributionItemIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistributionItemIDNull()
            Me(Me.tableFoodDistributionItemMultiplier.DistributionItemIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildDistributionItemIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.ChildDistributionItemIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildDistributionItemIDNull()
            Me(Me.tableFoodDistributionItemMultiplier.ChildDistributionItemIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseFoodCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.BaseFoodCategoryIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseFoodCategoryIDNull()
            Me(Me.tableFoodDistributionItemMultiplier.BaseFoodCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMultiplierNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.MultiplierColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMultiplierNull()
            Me(Me.tableFoodDistributionItemMultiplier.MultiplierColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateUserIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.CreateUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateUserIDNull()
            Me(Me.tableFoodDistributionItemMultiplier.CreateUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateDtTmNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.CreateDtTmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateDtTmNull()
            Me(Me.tableFoodDistributionItemMultiplier.CreateDtTmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyUserIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.ModifyUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyUserIDNull()
            Me(Me.tableFoodDistributionItemMultiplier.ModifyUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyDtTmNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.ModifyDtTmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyDtTmNull()
            Me(Me.tableFoodDistributionItemMultiplier.ModifyDtTmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParentDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.ParentDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParentDescriptionNull()
            Me(Me.tableFoodDistributionItemMultiplier.ParentDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.ChildDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildDescriptionNull()
            Me(Me.tableFoodDistributionItemMultiplier.ChildDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseFoodCategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.BaseFoodCategoryDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseFoodCategoryDescriptionNull()
            Me(Me.tableFoodDistributionItemMultiplier.BaseFoodCategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSortValueNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItemMultiplier.SortValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSortValueNull()
            Me(Me.tableFoodDistributionItemMultiplier.SortValueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FoodDistributionItemRow
        Inherits Global.System.Data.DataRow
        
        Private tableFoodDistributionItem As FoodDistributionItemDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFoodDistributionItem = CType(Me.Table,FoodDistributionItemDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistributionItemID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItem.DistributionItemIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistributionItemID' in table 'FoodDistributionItem' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItem.DistributionItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItem.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'FoodDistributionItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItem.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseFoodCategoryID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItem.BaseFoodCategoryIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseFoodCategoryID' in table 'FoodDistributionItem' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItem.BaseFoodCategoryIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseFoodCategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItem.BaseFoodCategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseFoodCategoryDescription' in table 'FoodDistributionItem"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItem.BaseFoodCategoryDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistributionItemIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItem.DistributionItemIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistributionItemIDNull()
            Me(Me.tableFoodDistributionItem.DistributionItemIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItem.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableFoodDistributionItem.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseFoodCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItem.BaseFoodCategoryIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseFoodCategoryIDNull()
            Me(Me.tableFoodDistributionItem.BaseFoodCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseFoodCategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItem.BaseFoodCategoryDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseFoodCategoryDescriptionNull()
            Me(Me.tableFoodDistributionItem.BaseFoodCategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EBTAuthorizedUPCPriceMultiplierRow
        Inherits Global.System.Data.DataRow
        
        Private tableEBTAuthorizedUPCPriceMultiplier As EBTAuthorizedUPCPriceMultiplierDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEBTAuthorizedUPCPriceMultiplier = CType(Me.Table,EBTAuthorizedUPCPriceMultiplierDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SequenceID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.SequenceIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SequenceID' in table 'EBTAuthorizedUPCPriceMultiplier' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.SequenceIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPCCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.UPCCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UPCCode' in table 'EBTAuthorizedUPCPriceMultiplier' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.UPCCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.StateCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateCode' in table 'EBTAuthorizedUPCPriceMultiplier' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.StateCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildUPCCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ChildUPCCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildUPCCode' in table 'EBTAuthorizedUPCPriceMultiplier' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ChildUPCCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseFoodCategoryID() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.BaseFoodCategoryIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseFoodCategoryID' in table 'EBTAuthorizedUPCPriceMultipli"& _ 
                            "er' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.BaseFoodCategoryIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Multiplier() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.MultiplierColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Multiplier' in table 'EBTAuthorizedUPCPriceMultiplier' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.MultiplierColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.CreateUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateUserID' in table 'EBTAuthorizedUPCPriceMultiplier' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.CreateUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDtTm() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.CreateDtTmColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateDtTm' in table 'EBTAuthorizedUPCPriceMultiplier' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.CreateDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ModifyUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyUserID' in table 'EBTAuthorizedUPCPriceMultiplier' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ModifyUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyDtTm() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ModifyDtTmColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyDtTm' in table 'EBTAuthorizedUPCPriceMultiplier' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ModifyDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParentDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ParentDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParentDescription' in table 'EBTAuthorizedUPCPriceMultiplier"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ParentDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChildDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ChildDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChildDescription' in table 'EBTAuthorizedUPCPriceMultiplier"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ChildDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseFoodCategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPCPriceMultiplier.BaseFoodCategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseFoodCategoryDescription' in table 'EBTAuthorizedUPCPric"& _ 
                            "eMultiplier' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPCPriceMultiplier.BaseFoodCategoryDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSequenceIDNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.SequenceIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSequenceIDNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.SequenceIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUPCCodeNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.UPCCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUPCCodeNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.UPCCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateCodeNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.StateCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateCodeNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.StateCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildUPCCodeNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.ChildUPCCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildUPCCodeNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ChildUPCCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseFoodCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.BaseFoodCategoryIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseFoodCategoryIDNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.BaseFoodCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMultiplierNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.MultiplierColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMultiplierNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.MultiplierColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateUserIDNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.CreateUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateUserIDNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.CreateUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateDtTmNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.CreateDtTmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateDtTmNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.CreateDtTmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyUserIDNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.ModifyUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyUserIDNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ModifyUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyDtTmNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.ModifyDtTmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyDtTmNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ModifyDtTmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParentDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.ParentDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParentDescriptionNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ParentDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChildDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.ChildDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChildDescriptionNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.ChildDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseFoodCategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPCPriceMultiplier.BaseFoodCategoryDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseFoodCategoryDescriptionNull()
            Me(Me.tableEBTAuthorizedUPCPriceMultiplier.BaseFoodCategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EBTAuthorizedUPCRow
        Inherits Global.System.Data.DataRow
        
        Private tableEBTAuthorizedUPC As EBTAuthorizedUPCDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEBTAuthorizedUPC = CType(Me.Table,EBTAuthorizedUPCDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPCCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPC.UPCCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UPCCode' in table 'EBTAuthorizedUPC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPC.UPCCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPC.StateCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StateCode' in table 'EBTAuthorizedUPC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPC.StateCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPC.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'EBTAuthorizedUPC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPC.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseFoodCategoryID() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPC.BaseFoodCategoryIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseFoodCategoryID' in table 'EBTAuthorizedUPC' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPC.BaseFoodCategoryIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseFoodCategoryDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableEBTAuthorizedUPC.BaseFoodCategoryDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseFoodCategoryDescription' in table 'EBTAuthorizedUPC' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEBTAuthorizedUPC.BaseFoodCategoryDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUPCCodeNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPC.UPCCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUPCCodeNull()
            Me(Me.tableEBTAuthorizedUPC.UPCCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateCodeNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPC.StateCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateCodeNull()
            Me(Me.tableEBTAuthorizedUPC.StateCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPC.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableEBTAuthorizedUPC.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseFoodCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPC.BaseFoodCategoryIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseFoodCategoryIDNull()
            Me(Me.tableEBTAuthorizedUPC.BaseFoodCategoryIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseFoodCategoryDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableEBTAuthorizedUPC.BaseFoodCategoryDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseFoodCategoryDescriptionNull()
            Me(Me.tableEBTAuthorizedUPC.BaseFoodCategoryDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BaseFoodCategoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BaseFoodCategoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BaseFoodCategoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BaseFoodCategoryRow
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FoodDistributionItemMultiplierRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FoodDistributionItemMultiplierRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FoodDistributionItemMultiplierRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FoodDistributionItemMultiplierRow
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FoodDistributionItemRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FoodDistributionItemRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FoodDistributionItemRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FoodDistributionItemRow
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EBTAuthorizedUPCPriceMultiplierRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EBTAuthorizedUPCPriceMultiplierRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EBTAuthorizedUPCPriceMultiplierRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EBTAuthorizedUPCPriceMultiplierRow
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
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EBTAuthorizedUPCRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EBTAuthorizedUPCRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EBTAuthorizedUPCRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EBTAuthorizedUPCRow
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
