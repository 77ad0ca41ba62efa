'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsFoodInstruments"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsFoodInstruments
    Inherits Global.System.Data.DataSet
    
    Private tableMaximumQuantityDistribution As MaximumQuantityDistributionDataTable
    
    Private tableEbtCatSubcats As EbtCatSubcatsDataTable
    
    Private tableFoodDistributionItems As FoodDistributionItemsDataTable
    
    Private tableClinics As ClinicsDataTable
    
    Private tableIssuedCatSubcats As IssuedCatSubcatsDataTable
    
    Private tableAssignedCatSubcats As AssignedCatSubcatsDataTable
    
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
            If (Not (ds.Tables("MaximumQuantityDistribution")) Is Nothing) Then
                MyBase.Tables.Add(New MaximumQuantityDistributionDataTable(ds.Tables("MaximumQuantityDistribution")))
            End If
            If (Not (ds.Tables("EbtCatSubcats")) Is Nothing) Then
                MyBase.Tables.Add(New EbtCatSubcatsDataTable(ds.Tables("EbtCatSubcats")))
            End If
            If (Not (ds.Tables("FoodDistributionItems")) Is Nothing) Then
                MyBase.Tables.Add(New FoodDistributionItemsDataTable(ds.Tables("FoodDistributionItems")))
            End If
            If (Not (ds.Tables("Clinics")) Is Nothing) Then
                MyBase.Tables.Add(New ClinicsDataTable(ds.Tables("Clinics")))
            End If
            If (Not (ds.Tables("IssuedCatSubcats")) Is Nothing) Then
                MyBase.Tables.Add(New IssuedCatSubcatsDataTable(ds.Tables("IssuedCatSubcats")))
            End If
            If (Not (ds.Tables("AssignedCatSubcats")) Is Nothing) Then
                MyBase.Tables.Add(New AssignedCatSubcatsDataTable(ds.Tables("AssignedCatSubcats")))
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
    Public ReadOnly Property MaximumQuantityDistribution() As MaximumQuantityDistributionDataTable
        Get
            Return Me.tableMaximumQuantityDistribution
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EbtCatSubcats() As EbtCatSubcatsDataTable
        Get
            Return Me.tableEbtCatSubcats
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FoodDistributionItems() As FoodDistributionItemsDataTable
        Get
            Return Me.tableFoodDistributionItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Clinics() As ClinicsDataTable
        Get
            Return Me.tableClinics
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property IssuedCatSubcats() As IssuedCatSubcatsDataTable
        Get
            Return Me.tableIssuedCatSubcats
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AssignedCatSubcats() As AssignedCatSubcatsDataTable
        Get
            Return Me.tableAssignedCatSubcats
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
        Dim cln As dsFoodInstruments = CType(MyBase.Clone,dsFoodInstruments)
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
            If (Not (ds.Tables("MaximumQuantityDistribution")) Is Nothing) Then
                MyBase.Tables.Add(New MaximumQuantityDistributionDataTable(ds.Tables("MaximumQuantityDistribution")))
            End If
            If (Not (ds.Tables("EbtCatSubcats")) Is Nothing) Then
                MyBase.Tables.Add(New EbtCatSubcatsDataTable(ds.Tables("EbtCatSubcats")))
            End If
            If (Not (ds.Tables("FoodDistributionItems")) Is Nothing) Then
                MyBase.Tables.Add(New FoodDistributionItemsDataTable(ds.Tables("FoodDistributionItems")))
            End If
            If (Not (ds.Tables("Clinics")) Is Nothing) Then
                MyBase.Tables.Add(New ClinicsDataTable(ds.Tables("Clinics")))
            End If
            If (Not (ds.Tables("IssuedCatSubcats")) Is Nothing) Then
                MyBase.Tables.Add(New IssuedCatSubcatsDataTable(ds.Tables("IssuedCatSubcats")))
            End If
            If (Not (ds.Tables("AssignedCatSubcats")) Is Nothing) Then
                MyBase.Tables.Add(New AssignedCatSubcatsDataTable(ds.Tables("AssignedCatSubcats")))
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
        Me.tableMaximumQuantityDistribution = CType(MyBase.Tables("MaximumQuantityDistribution"),MaximumQuantityDistributionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMaximumQuantityDistribution) Is Nothing) Then
                Me.tableMaximumQuantityDistribution.InitVars
            End If
        End If
        Me.tableEbtCatSubcats = CType(MyBase.Tables("EbtCatSubcats"),EbtCatSubcatsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEbtCatSubcats) Is Nothing) Then
                Me.tableEbtCatSubcats.InitVars
            End If
        End If
        Me.tableFoodDistributionItems = CType(MyBase.Tables("FoodDistributionItems"),FoodDistributionItemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFoodDistributionItems) Is Nothing) Then
                Me.tableFoodDistributionItems.InitVars
            End If
        End If
        Me.tableClinics = CType(MyBase.Tables("Clinics"),ClinicsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClinics) Is Nothing) Then
                Me.tableClinics.InitVars
            End If
        End If
        Me.tableIssuedCatSubcats = CType(MyBase.Tables("IssuedCatSubcats"),IssuedCatSubcatsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableIssuedCatSubcats) Is Nothing) Then
                Me.tableIssuedCatSubcats.InitVars
            End If
        End If
        Me.tableAssignedCatSubcats = CType(MyBase.Tables("AssignedCatSubcats"),AssignedCatSubcatsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAssignedCatSubcats) Is Nothing) Then
                Me.tableAssignedCatSubcats.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsFoodInstruments"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsFoodInstruments.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableMaximumQuantityDistribution = New MaximumQuantityDistributionDataTable()
        MyBase.Tables.Add(Me.tableMaximumQuantityDistribution)
        Me.tableEbtCatSubcats = New EbtCatSubcatsDataTable()
        MyBase.Tables.Add(Me.tableEbtCatSubcats)
        Me.tableFoodDistributionItems = New FoodDistributionItemsDataTable()
        MyBase.Tables.Add(Me.tableFoodDistributionItems)
        Me.tableClinics = New ClinicsDataTable()
        MyBase.Tables.Add(Me.tableClinics)
        Me.tableIssuedCatSubcats = New IssuedCatSubcatsDataTable()
        MyBase.Tables.Add(Me.tableIssuedCatSubcats)
        Me.tableAssignedCatSubcats = New AssignedCatSubcatsDataTable()
        MyBase.Tables.Add(Me.tableAssignedCatSubcats)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMaximumQuantityDistribution() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEbtCatSubcats() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFoodDistributionItems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClinics() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeIssuedCatSubcats() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAssignedCatSubcats() As Boolean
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
        Dim ds As dsFoodInstruments = New dsFoodInstruments()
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
    Public Delegate Sub MaximumQuantityDistributionRowChangeEventHandler(ByVal sender As Object, ByVal e As MaximumQuantityDistributionRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub EbtCatSubcatsRowChangeEventHandler(ByVal sender As Object, ByVal e As EbtCatSubcatsRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub FoodDistributionItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As FoodDistributionItemsRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub ClinicsRowChangeEventHandler(ByVal sender As Object, ByVal e As ClinicsRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub IssuedCatSubcatsRowChangeEventHandler(ByVal sender As Object, ByVal e As IssuedCatSubcatsRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub AssignedCatSubcatsRowChangeEventHandler(ByVal sender As Object, ByVal e As AssignedCatSubcatsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class MaximumQuantityDistributionDataTable
        Inherits Global.System.Data.TypedTableBase(Of MaximumQuantityDistributionRow)
        
        Private columnDistributionStartDate As Global.System.Data.DataColumn
        
        Private columnmonth01qty As Global.System.Data.DataColumn
        
        Private columnmonth02qty As Global.System.Data.DataColumn
        
        Private columnmonth03qty As Global.System.Data.DataColumn
        
        Private columnmonth04qty As Global.System.Data.DataColumn
        
        Private columnmonth05qty As Global.System.Data.DataColumn
        
        Private columnmonth06qty As Global.System.Data.DataColumn
        
        Private columnmonth07qty As Global.System.Data.DataColumn
        
        Private columnmonth08qty As Global.System.Data.DataColumn
        
        Private columnmonth09qty As Global.System.Data.DataColumn
        
        Private columnmonth10qty As Global.System.Data.DataColumn
        
        Private columnmonth11qty As Global.System.Data.DataColumn
        
        Private columnmonth12qty As Global.System.Data.DataColumn
        
        Private columnmonth13qty As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MaximumQuantityDistribution"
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
        Public ReadOnly Property DistributionStartDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistributionStartDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month01qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth01qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month02qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth02qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month03qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth03qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month04qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth04qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month05qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth05qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month06qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth06qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month07qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth07qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month08qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth08qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month09qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth09qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month10qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth10qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month11qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth11qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month12qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth12qty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property month13qtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmonth13qty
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As MaximumQuantityDistributionRow
            Get
                Return CType(Me.Rows(index),MaximumQuantityDistributionRow)
            End Get
        End Property
        
        Public Event MaximumQuantityDistributionRowChanging As MaximumQuantityDistributionRowChangeEventHandler
        
        Public Event MaximumQuantityDistributionRowChanged As MaximumQuantityDistributionRowChangeEventHandler
        
        Public Event MaximumQuantityDistributionRowDeleting As MaximumQuantityDistributionRowChangeEventHandler
        
        Public Event MaximumQuantityDistributionRowDeleted As MaximumQuantityDistributionRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddMaximumQuantityDistributionRow(ByVal row As MaximumQuantityDistributionRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddMaximumQuantityDistributionRow(ByVal DistributionStartDate As Date, ByVal month01qty As Decimal, ByVal month02qty As Decimal, ByVal month03qty As Decimal, ByVal month04qty As Decimal, ByVal month05qty As Decimal, ByVal month06qty As Decimal, ByVal month07qty As Decimal, ByVal month08qty As Decimal, ByVal month09qty As Decimal, ByVal month10qty As Decimal, ByVal month11qty As Decimal, ByVal month12qty As Decimal, ByVal month13qty As Decimal) As MaximumQuantityDistributionRow
            Dim rowMaximumQuantityDistributionRow As MaximumQuantityDistributionRow = CType(Me.NewRow,MaximumQuantityDistributionRow)
            Dim columnValuesArray() As Object = New Object() {DistributionStartDate, month01qty, month02qty, month03qty, month04qty, month05qty, month06qty, month07qty, month08qty, month09qty, month10qty, month11qty, month12qty, month13qty}
            rowMaximumQuantityDistributionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMaximumQuantityDistributionRow)
            Return rowMaximumQuantityDistributionRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MaximumQuantityDistributionDataTable = CType(MyBase.Clone,MaximumQuantityDistributionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MaximumQuantityDistributionDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDistributionStartDate = MyBase.Columns("DistributionStartDate")
            Me.columnmonth01qty = MyBase.Columns("month01qty")
            Me.columnmonth02qty = MyBase.Columns("month02qty")
            Me.columnmonth03qty = MyBase.Columns("month03qty")
            Me.columnmonth04qty = MyBase.Columns("month04qty")
            Me.columnmonth05qty = MyBase.Columns("month05qty")
            Me.columnmonth06qty = MyBase.Columns("month06qty")
            Me.columnmonth07qty = MyBase.Columns("month07qty")
            Me.columnmonth08qty = MyBase.Columns("month08qty")
            Me.columnmonth09qty = MyBase.Columns("month09qty")
            Me.columnmonth10qty = MyBase.Columns("month10qty")
            Me.columnmonth11qty = MyBase.Columns("month11qty")
            Me.columnmonth12qty = MyBase.Columns("month12qty")
            Me.columnmonth13qty = MyBase.Columns("month13qty")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDistributionStartDate = New Global.System.Data.DataColumn("DistributionStartDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributionStartDate)
            Me.columnmonth01qty = New Global.System.Data.DataColumn("month01qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth01qty)
            Me.columnmonth02qty = New Global.System.Data.DataColumn("month02qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth02qty)
            Me.columnmonth03qty = New Global.System.Data.DataColumn("month03qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth03qty)
            Me.columnmonth04qty = New Global.System.Data.DataColumn("month04qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth04qty)
            Me.columnmonth05qty = New Global.System.Data.DataColumn("month05qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth05qty)
            Me.columnmonth06qty = New Global.System.Data.DataColumn("month06qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth06qty)
            Me.columnmonth07qty = New Global.System.Data.DataColumn("month07qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth07qty)
            Me.columnmonth08qty = New Global.System.Data.DataColumn("month08qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth08qty)
            Me.columnmonth09qty = New Global.System.Data.DataColumn("month09qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth09qty)
            Me.columnmonth10qty = New Global.System.Data.DataColumn("month10qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth10qty)
            Me.columnmonth11qty = New Global.System.Data.DataColumn("month11qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth11qty)
            Me.columnmonth12qty = New Global.System.Data.DataColumn("month12qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth12qty)
            Me.columnmonth13qty = New Global.System.Data.DataColumn("month13qty", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmonth13qty)
            Me.columnDistributionStartDate.AllowDBNull = false
            Me.columnmonth01qty.AllowDBNull = false
            Me.columnmonth01qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth02qty.AllowDBNull = false
            Me.columnmonth02qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth03qty.AllowDBNull = false
            Me.columnmonth03qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth04qty.AllowDBNull = false
            Me.columnmonth04qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth05qty.AllowDBNull = false
            Me.columnmonth05qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth06qty.AllowDBNull = false
            Me.columnmonth06qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth07qty.AllowDBNull = false
            Me.columnmonth07qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth08qty.AllowDBNull = false
            Me.columnmonth08qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth09qty.AllowDBNull = false
            Me.columnmonth09qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth10qty.AllowDBNull = false
            Me.columnmonth10qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth11qty.AllowDBNull = false
            Me.columnmonth11qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth12qty.AllowDBNull = false
            Me.columnmonth12qty.DefaultValue = CType(0,Decimal)
            Me.columnmonth13qty.AllowDBNull = false
            Me.columnmonth13qty.DefaultValue = CType(0,Decimal)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewMaximumQuantityDistributionRow() As MaximumQuantityDistributionRow
            Return CType(Me.NewRow,MaximumQuantityDistributionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MaximumQuantityDistributionRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MaximumQuantityDistributionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MaximumQuantityDistributionRowChangedEvent) Is Nothing) Then
                RaiseEvent MaximumQuantityDistributionRowChanged(Me, New MaximumQuantityDistributionRowChangeEvent(CType(e.Row,MaximumQuantityDistributionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MaximumQuantityDistributionRowChangingEvent) Is Nothing) Then
                RaiseEvent MaximumQuantityDistributionRowChanging(Me, New MaximumQuantityDistributionRowChangeEvent(CType(e.Row,MaximumQuantityDistributionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MaximumQuantityDistributionRowDeletedEvent) Is Nothing) Then
                RaiseEvent MaximumQuantityDistributionRowDeleted(Me, New MaximumQuantityDistributionRowChangeEvent(CType(e.Row,MaximumQuantityDistributionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MaximumQuantityDistributionRowDeletingEvent) Is Nothing) Then
                RaiseEvent MaximumQuantityDistributionRowDeleting(Me, New MaximumQuantityDistributionRowChangeEvent(CType(e.Row,MaximumQuantityDistributionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveMaximumQuantityDistributionRow(ByVal row As MaximumQuantityDistributionRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodInstruments = New dsFoodInstruments()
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
            attribute2.FixedValue = "MaximumQuantityDistributionDataTable"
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
    Partial Public Class EbtCatSubcatsDataTable
        Inherits Global.System.Data.TypedTableBase(Of EbtCatSubcatsRow)
        
        Private columnCat As Global.System.Data.DataColumn
        
        Private columnCatDescription As Global.System.Data.DataColumn
        
        Private columnCatDisplay As Global.System.Data.DataColumn
        
        Private columnSubcat As Global.System.Data.DataColumn
        
        Private columnSubcatDescription As Global.System.Data.DataColumn
        
        Private columnSubcatDisplay As Global.System.Data.DataColumn
        
        Private columnDisplay As Global.System.Data.DataColumn
        
        Private columnUoM As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnMapped As Global.System.Data.DataColumn
        
        Private columnFlag As Global.System.Data.DataColumn
        
        Private columnShortDesc As Global.System.Data.DataColumn
        
        Private columnIssuedTo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EbtCatSubcats"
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
        Public ReadOnly Property CatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CatDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCatDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CatDisplayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCatDisplay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubcatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubcat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubcatDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubcatDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubcatDisplayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubcatDisplay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DisplayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisplay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UoMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUoM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MappedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMapped
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFlag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ShortDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShortDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IssuedToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuedTo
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As EbtCatSubcatsRow
            Get
                Return CType(Me.Rows(index),EbtCatSubcatsRow)
            End Get
        End Property
        
        Public Event EbtCatSubcatsRowChanging As EbtCatSubcatsRowChangeEventHandler
        
        Public Event EbtCatSubcatsRowChanged As EbtCatSubcatsRowChangeEventHandler
        
        Public Event EbtCatSubcatsRowDeleting As EbtCatSubcatsRowChangeEventHandler
        
        Public Event EbtCatSubcatsRowDeleted As EbtCatSubcatsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddEbtCatSubcatsRow(ByVal row As EbtCatSubcatsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEbtCatSubcatsRow(ByVal Cat As String, ByVal CatDescription As String, ByVal CatDisplay As String, ByVal Subcat As String, ByVal SubcatDescription As String, ByVal SubcatDisplay As String, ByVal Display As String, ByVal UoM As String, ByVal Active As String, ByVal Mapped As String, ByVal Flag As String, ByVal ShortDesc As String, ByVal IssuedTo As String) As EbtCatSubcatsRow
            Dim rowEbtCatSubcatsRow As EbtCatSubcatsRow = CType(Me.NewRow,EbtCatSubcatsRow)
            Dim columnValuesArray() As Object = New Object() {Cat, CatDescription, CatDisplay, Subcat, SubcatDescription, SubcatDisplay, Display, UoM, Active, Mapped, Flag, ShortDesc, IssuedTo}
            rowEbtCatSubcatsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEbtCatSubcatsRow)
            Return rowEbtCatSubcatsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByCatSubcat(ByVal Cat As String, ByVal Subcat As String) As EbtCatSubcatsRow
            Return CType(Me.Rows.Find(New Object() {Cat, Subcat}),EbtCatSubcatsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EbtCatSubcatsDataTable = CType(MyBase.Clone,EbtCatSubcatsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EbtCatSubcatsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCat = MyBase.Columns("Cat")
            Me.columnCatDescription = MyBase.Columns("CatDescription")
            Me.columnCatDisplay = MyBase.Columns("CatDisplay")
            Me.columnSubcat = MyBase.Columns("Subcat")
            Me.columnSubcatDescription = MyBase.Columns("SubcatDescription")
            Me.columnSubcatDisplay = MyBase.Columns("SubcatDisplay")
            Me.columnDisplay = MyBase.Columns("Display")
            Me.columnUoM = MyBase.Columns("UoM")
            Me.columnActive = MyBase.Columns("Active")
            Me.columnMapped = MyBase.Columns("Mapped")
            Me.columnFlag = MyBase.Columns("Flag")
            Me.columnShortDesc = MyBase.Columns("ShortDesc")
            Me.columnIssuedTo = MyBase.Columns("IssuedTo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCat = New Global.System.Data.DataColumn("Cat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCat)
            Me.columnCatDescription = New Global.System.Data.DataColumn("CatDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCatDescription)
            Me.columnCatDisplay = New Global.System.Data.DataColumn("CatDisplay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCatDisplay)
            Me.columnSubcat = New Global.System.Data.DataColumn("Subcat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubcat)
            Me.columnSubcatDescription = New Global.System.Data.DataColumn("SubcatDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubcatDescription)
            Me.columnSubcatDisplay = New Global.System.Data.DataColumn("SubcatDisplay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubcatDisplay)
            Me.columnDisplay = New Global.System.Data.DataColumn("Display", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisplay)
            Me.columnUoM = New Global.System.Data.DataColumn("UoM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUoM)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnMapped = New Global.System.Data.DataColumn("Mapped", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMapped)
            Me.columnFlag = New Global.System.Data.DataColumn("Flag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFlag)
            Me.columnShortDesc = New Global.System.Data.DataColumn("ShortDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShortDesc)
            Me.columnIssuedTo = New Global.System.Data.DataColumn("IssuedTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuedTo)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCat, Me.columnSubcat}, true))
            Me.columnCat.AllowDBNull = false
            Me.columnSubcat.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewEbtCatSubcatsRow() As EbtCatSubcatsRow
            Return CType(Me.NewRow,EbtCatSubcatsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EbtCatSubcatsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EbtCatSubcatsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.EbtCatSubcatsRowChangedEvent) Is Nothing) Then
                RaiseEvent EbtCatSubcatsRowChanged(Me, New EbtCatSubcatsRowChangeEvent(CType(e.Row,EbtCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.EbtCatSubcatsRowChangingEvent) Is Nothing) Then
                RaiseEvent EbtCatSubcatsRowChanging(Me, New EbtCatSubcatsRowChangeEvent(CType(e.Row,EbtCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.EbtCatSubcatsRowDeletedEvent) Is Nothing) Then
                RaiseEvent EbtCatSubcatsRowDeleted(Me, New EbtCatSubcatsRowChangeEvent(CType(e.Row,EbtCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.EbtCatSubcatsRowDeletingEvent) Is Nothing) Then
                RaiseEvent EbtCatSubcatsRowDeleting(Me, New EbtCatSubcatsRowChangeEvent(CType(e.Row,EbtCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveEbtCatSubcatsRow(ByVal row As EbtCatSubcatsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodInstruments = New dsFoodInstruments()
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
            attribute2.FixedValue = "EbtCatSubcatsDataTable"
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
    Partial Public Class FoodDistributionItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of FoodDistributionItemsRow)
        
        Private columnDistributionItemID As Global.System.Data.DataColumn
        
        Private columnCat As Global.System.Data.DataColumn
        
        Private columnSubcat As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FoodDistributionItems"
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
        Public ReadOnly Property CatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubcatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubcat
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As FoodDistributionItemsRow
            Get
                Return CType(Me.Rows(index),FoodDistributionItemsRow)
            End Get
        End Property
        
        Public Event FoodDistributionItemsRowChanging As FoodDistributionItemsRowChangeEventHandler
        
        Public Event FoodDistributionItemsRowChanged As FoodDistributionItemsRowChangeEventHandler
        
        Public Event FoodDistributionItemsRowDeleting As FoodDistributionItemsRowChangeEventHandler
        
        Public Event FoodDistributionItemsRowDeleted As FoodDistributionItemsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFoodDistributionItemsRow(ByVal row As FoodDistributionItemsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFoodDistributionItemsRow(ByVal DistributionItemID As Long, ByVal Cat As String, ByVal Subcat As String) As FoodDistributionItemsRow
            Dim rowFoodDistributionItemsRow As FoodDistributionItemsRow = CType(Me.NewRow,FoodDistributionItemsRow)
            Dim columnValuesArray() As Object = New Object() {DistributionItemID, Cat, Subcat}
            rowFoodDistributionItemsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowFoodDistributionItemsRow)
            Return rowFoodDistributionItemsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByDistributionItemID(ByVal DistributionItemID As Long) As FoodDistributionItemsRow
            Return CType(Me.Rows.Find(New Object() {DistributionItemID}),FoodDistributionItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As FoodDistributionItemsDataTable = CType(MyBase.Clone,FoodDistributionItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FoodDistributionItemsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDistributionItemID = MyBase.Columns("DistributionItemID")
            Me.columnCat = MyBase.Columns("Cat")
            Me.columnSubcat = MyBase.Columns("Subcat")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDistributionItemID = New Global.System.Data.DataColumn("DistributionItemID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributionItemID)
            Me.columnCat = New Global.System.Data.DataColumn("Cat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCat)
            Me.columnSubcat = New Global.System.Data.DataColumn("Subcat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubcat)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsFoodInstrumentsKey1", New Global.System.Data.DataColumn() {Me.columnDistributionItemID}, true))
            Me.columnDistributionItemID.AllowDBNull = false
            Me.columnDistributionItemID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFoodDistributionItemsRow() As FoodDistributionItemsRow
            Return CType(Me.NewRow,FoodDistributionItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FoodDistributionItemsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FoodDistributionItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.FoodDistributionItemsRowChangedEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemsRowChanged(Me, New FoodDistributionItemsRowChangeEvent(CType(e.Row,FoodDistributionItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.FoodDistributionItemsRowChangingEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemsRowChanging(Me, New FoodDistributionItemsRowChangeEvent(CType(e.Row,FoodDistributionItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.FoodDistributionItemsRowDeletedEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemsRowDeleted(Me, New FoodDistributionItemsRowChangeEvent(CType(e.Row,FoodDistributionItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.FoodDistributionItemsRowDeletingEvent) Is Nothing) Then
                RaiseEvent FoodDistributionItemsRowDeleting(Me, New FoodDistributionItemsRowChangeEvent(CType(e.Row,FoodDistributionItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFoodDistributionItemsRow(ByVal row As FoodDistributionItemsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodInstruments = New dsFoodInstruments()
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
            attribute2.FixedValue = "FoodDistributionItemsDataTable"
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
    Partial Public Class ClinicsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ClinicsRow)
        
        Private columnAgencyID As Global.System.Data.DataColumn
        
        Private columnServiceSiteID As Global.System.Data.DataColumn
        
        Private columnCheck As Global.System.Data.DataColumn
        
        Private columnVoucher As Global.System.Data.DataColumn
        
        Private columnDirectDistribution As Global.System.Data.DataColumn
        
        Private columnEBT As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Clinics"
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
        Public ReadOnly Property AgencyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServiceSiteIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSiteID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CheckColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCheck
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VoucherColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVoucher
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DirectDistributionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDirectDistribution
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EBTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEBT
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ClinicsRow
            Get
                Return CType(Me.Rows(index),ClinicsRow)
            End Get
        End Property
        
        Public Event ClinicsRowChanging As ClinicsRowChangeEventHandler
        
        Public Event ClinicsRowChanged As ClinicsRowChangeEventHandler
        
        Public Event ClinicsRowDeleting As ClinicsRowChangeEventHandler
        
        Public Event ClinicsRowDeleted As ClinicsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddClinicsRow(ByVal row As ClinicsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddClinicsRow(ByVal AgencyID As String, ByVal ServiceSiteID As String, ByVal Check As Boolean, ByVal Voucher As Boolean, ByVal DirectDistribution As Boolean, ByVal EBT As Boolean) As ClinicsRow
            Dim rowClinicsRow As ClinicsRow = CType(Me.NewRow,ClinicsRow)
            Dim columnValuesArray() As Object = New Object() {AgencyID, ServiceSiteID, Check, Voucher, DirectDistribution, EBT}
            rowClinicsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowClinicsRow)
            Return rowClinicsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByAgencyIDServiceSiteID(ByVal AgencyID As String, ByVal ServiceSiteID As String) As ClinicsRow
            Return CType(Me.Rows.Find(New Object() {AgencyID, ServiceSiteID}),ClinicsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ClinicsDataTable = CType(MyBase.Clone,ClinicsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClinicsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAgencyID = MyBase.Columns("AgencyID")
            Me.columnServiceSiteID = MyBase.Columns("ServiceSiteID")
            Me.columnCheck = MyBase.Columns("Check")
            Me.columnVoucher = MyBase.Columns("Voucher")
            Me.columnDirectDistribution = MyBase.Columns("DirectDistribution")
            Me.columnEBT = MyBase.Columns("EBT")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAgencyID = New Global.System.Data.DataColumn("AgencyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyID)
            Me.columnServiceSiteID = New Global.System.Data.DataColumn("ServiceSiteID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteID)
            Me.columnCheck = New Global.System.Data.DataColumn("Check", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheck)
            Me.columnVoucher = New Global.System.Data.DataColumn("Voucher", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucher)
            Me.columnDirectDistribution = New Global.System.Data.DataColumn("DirectDistribution", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDirectDistribution)
            Me.columnEBT = New Global.System.Data.DataColumn("EBT", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEBT)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsFoodInstrumentsKey2", New Global.System.Data.DataColumn() {Me.columnAgencyID, Me.columnServiceSiteID}, true))
            Me.columnAgencyID.AllowDBNull = false
            Me.columnServiceSiteID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewClinicsRow() As ClinicsRow
            Return CType(Me.NewRow,ClinicsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClinicsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClinicsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ClinicsRowChangedEvent) Is Nothing) Then
                RaiseEvent ClinicsRowChanged(Me, New ClinicsRowChangeEvent(CType(e.Row,ClinicsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ClinicsRowChangingEvent) Is Nothing) Then
                RaiseEvent ClinicsRowChanging(Me, New ClinicsRowChangeEvent(CType(e.Row,ClinicsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ClinicsRowDeletedEvent) Is Nothing) Then
                RaiseEvent ClinicsRowDeleted(Me, New ClinicsRowChangeEvent(CType(e.Row,ClinicsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ClinicsRowDeletingEvent) Is Nothing) Then
                RaiseEvent ClinicsRowDeleting(Me, New ClinicsRowChangeEvent(CType(e.Row,ClinicsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveClinicsRow(ByVal row As ClinicsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodInstruments = New dsFoodInstruments()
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
            attribute2.FixedValue = "ClinicsDataTable"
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
    Partial Public Class IssuedCatSubcatsDataTable
        Inherits Global.System.Data.TypedTableBase(Of IssuedCatSubcatsRow)
        
        Private columnDISTRIBUTIONITEMID As Global.System.Data.DataColumn
        
        Private columnFOODCATEGORYCD As Global.System.Data.DataColumn
        
        Private columnFOODSUBCATEGORYCD As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "IssuedCatSubcats"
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
        Public ReadOnly Property DISTRIBUTIONITEMIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDISTRIBUTIONITEMID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODCATEGORYCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODCATEGORYCD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODSUBCATEGORYCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODSUBCATEGORYCD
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As IssuedCatSubcatsRow
            Get
                Return CType(Me.Rows(index),IssuedCatSubcatsRow)
            End Get
        End Property
        
        Public Event IssuedCatSubcatsRowChanging As IssuedCatSubcatsRowChangeEventHandler
        
        Public Event IssuedCatSubcatsRowChanged As IssuedCatSubcatsRowChangeEventHandler
        
        Public Event IssuedCatSubcatsRowDeleting As IssuedCatSubcatsRowChangeEventHandler
        
        Public Event IssuedCatSubcatsRowDeleted As IssuedCatSubcatsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddIssuedCatSubcatsRow(ByVal row As IssuedCatSubcatsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddIssuedCatSubcatsRow(ByVal DISTRIBUTIONITEMID As Double, ByVal FOODCATEGORYCD As String, ByVal FOODSUBCATEGORYCD As String) As IssuedCatSubcatsRow
            Dim rowIssuedCatSubcatsRow As IssuedCatSubcatsRow = CType(Me.NewRow,IssuedCatSubcatsRow)
            Dim columnValuesArray() As Object = New Object() {DISTRIBUTIONITEMID, FOODCATEGORYCD, FOODSUBCATEGORYCD}
            rowIssuedCatSubcatsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowIssuedCatSubcatsRow)
            Return rowIssuedCatSubcatsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByDISTRIBUTIONITEMIDFOODCATEGORYCDFOODSUBCATEGORYCD(ByVal DISTRIBUTIONITEMID As Double, ByVal FOODCATEGORYCD As String, ByVal FOODSUBCATEGORYCD As String) As IssuedCatSubcatsRow
            Return CType(Me.Rows.Find(New Object() {DISTRIBUTIONITEMID, FOODCATEGORYCD, FOODSUBCATEGORYCD}),IssuedCatSubcatsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IssuedCatSubcatsDataTable = CType(MyBase.Clone,IssuedCatSubcatsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IssuedCatSubcatsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDISTRIBUTIONITEMID = MyBase.Columns("DISTRIBUTIONITEMID")
            Me.columnFOODCATEGORYCD = MyBase.Columns("FOODCATEGORYCD")
            Me.columnFOODSUBCATEGORYCD = MyBase.Columns("FOODSUBCATEGORYCD")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDISTRIBUTIONITEMID = New Global.System.Data.DataColumn("DISTRIBUTIONITEMID", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDISTRIBUTIONITEMID)
            Me.columnFOODCATEGORYCD = New Global.System.Data.DataColumn("FOODCATEGORYCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODCATEGORYCD)
            Me.columnFOODSUBCATEGORYCD = New Global.System.Data.DataColumn("FOODSUBCATEGORYCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODSUBCATEGORYCD)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint2", New Global.System.Data.DataColumn() {Me.columnDISTRIBUTIONITEMID, Me.columnFOODCATEGORYCD, Me.columnFOODSUBCATEGORYCD}, true))
            Me.columnDISTRIBUTIONITEMID.AllowDBNull = false
            Me.columnFOODCATEGORYCD.AllowDBNull = false
            Me.columnFOODSUBCATEGORYCD.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewIssuedCatSubcatsRow() As IssuedCatSubcatsRow
            Return CType(Me.NewRow,IssuedCatSubcatsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IssuedCatSubcatsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IssuedCatSubcatsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.IssuedCatSubcatsRowChangedEvent) Is Nothing) Then
                RaiseEvent IssuedCatSubcatsRowChanged(Me, New IssuedCatSubcatsRowChangeEvent(CType(e.Row,IssuedCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.IssuedCatSubcatsRowChangingEvent) Is Nothing) Then
                RaiseEvent IssuedCatSubcatsRowChanging(Me, New IssuedCatSubcatsRowChangeEvent(CType(e.Row,IssuedCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.IssuedCatSubcatsRowDeletedEvent) Is Nothing) Then
                RaiseEvent IssuedCatSubcatsRowDeleted(Me, New IssuedCatSubcatsRowChangeEvent(CType(e.Row,IssuedCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.IssuedCatSubcatsRowDeletingEvent) Is Nothing) Then
                RaiseEvent IssuedCatSubcatsRowDeleting(Me, New IssuedCatSubcatsRowChangeEvent(CType(e.Row,IssuedCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveIssuedCatSubcatsRow(ByVal row As IssuedCatSubcatsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodInstruments = New dsFoodInstruments()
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
            attribute2.FixedValue = "IssuedCatSubcatsDataTable"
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
    Partial Public Class AssignedCatSubcatsDataTable
        Inherits Global.System.Data.TypedTableBase(Of AssignedCatSubcatsRow)
        
        Private columnDISTRIBUTIONITEMID As Global.System.Data.DataColumn
        
        Private columnFOODCATEGORYCD As Global.System.Data.DataColumn
        
        Private columnFOODSUBCATEGORYCD As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AssignedCatSubcats"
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
        Public ReadOnly Property DISTRIBUTIONITEMIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDISTRIBUTIONITEMID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODCATEGORYCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODCATEGORYCD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODSUBCATEGORYCDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODSUBCATEGORYCD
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As AssignedCatSubcatsRow
            Get
                Return CType(Me.Rows(index),AssignedCatSubcatsRow)
            End Get
        End Property
        
        Public Event AssignedCatSubcatsRowChanging As AssignedCatSubcatsRowChangeEventHandler
        
        Public Event AssignedCatSubcatsRowChanged As AssignedCatSubcatsRowChangeEventHandler
        
        Public Event AssignedCatSubcatsRowDeleting As AssignedCatSubcatsRowChangeEventHandler
        
        Public Event AssignedCatSubcatsRowDeleted As AssignedCatSubcatsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAssignedCatSubcatsRow(ByVal row As AssignedCatSubcatsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAssignedCatSubcatsRow(ByVal DISTRIBUTIONITEMID As Double, ByVal FOODCATEGORYCD As String, ByVal FOODSUBCATEGORYCD As String) As AssignedCatSubcatsRow
            Dim rowAssignedCatSubcatsRow As AssignedCatSubcatsRow = CType(Me.NewRow,AssignedCatSubcatsRow)
            Dim columnValuesArray() As Object = New Object() {DISTRIBUTIONITEMID, FOODCATEGORYCD, FOODSUBCATEGORYCD}
            rowAssignedCatSubcatsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAssignedCatSubcatsRow)
            Return rowAssignedCatSubcatsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByFOODCATEGORYCDFOODSUBCATEGORYCD(ByVal FOODCATEGORYCD As String, ByVal FOODSUBCATEGORYCD As String) As AssignedCatSubcatsRow
            Return CType(Me.Rows.Find(New Object() {FOODCATEGORYCD, FOODSUBCATEGORYCD}),AssignedCatSubcatsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AssignedCatSubcatsDataTable = CType(MyBase.Clone,AssignedCatSubcatsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AssignedCatSubcatsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDISTRIBUTIONITEMID = MyBase.Columns("DISTRIBUTIONITEMID")
            Me.columnFOODCATEGORYCD = MyBase.Columns("FOODCATEGORYCD")
            Me.columnFOODSUBCATEGORYCD = MyBase.Columns("FOODSUBCATEGORYCD")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDISTRIBUTIONITEMID = New Global.System.Data.DataColumn("DISTRIBUTIONITEMID", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDISTRIBUTIONITEMID)
            Me.columnFOODCATEGORYCD = New Global.System.Data.DataColumn("FOODCATEGORYCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODCATEGORYCD)
            Me.columnFOODSUBCATEGORYCD = New Global.System.Data.DataColumn("FOODSUBCATEGORYCD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODSUBCATEGORYCD)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint3", New Global.System.Data.DataColumn() {Me.columnFOODCATEGORYCD, Me.columnFOODSUBCATEGORYCD}, true))
            Me.columnFOODCATEGORYCD.AllowDBNull = false
            Me.columnFOODSUBCATEGORYCD.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAssignedCatSubcatsRow() As AssignedCatSubcatsRow
            Return CType(Me.NewRow,AssignedCatSubcatsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AssignedCatSubcatsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AssignedCatSubcatsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AssignedCatSubcatsRowChangedEvent) Is Nothing) Then
                RaiseEvent AssignedCatSubcatsRowChanged(Me, New AssignedCatSubcatsRowChangeEvent(CType(e.Row,AssignedCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AssignedCatSubcatsRowChangingEvent) Is Nothing) Then
                RaiseEvent AssignedCatSubcatsRowChanging(Me, New AssignedCatSubcatsRowChangeEvent(CType(e.Row,AssignedCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AssignedCatSubcatsRowDeletedEvent) Is Nothing) Then
                RaiseEvent AssignedCatSubcatsRowDeleted(Me, New AssignedCatSubcatsRowChangeEvent(CType(e.Row,AssignedCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AssignedCatSubcatsRowDeletingEvent) Is Nothing) Then
                RaiseEvent AssignedCatSubcatsRowDeleting(Me, New AssignedCatSubcatsRowChangeEvent(CType(e.Row,AssignedCatSubcatsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAssignedCatSubcatsRow(ByVal row As AssignedCatSubcatsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsFoodInstruments = New dsFoodInstruments()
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
            attribute2.FixedValue = "AssignedCatSubcatsDataTable"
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
    Partial Public Class MaximumQuantityDistributionRow
        Inherits Global.System.Data.DataRow
        
        Private tableMaximumQuantityDistribution As MaximumQuantityDistributionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMaximumQuantityDistribution = CType(Me.Table,MaximumQuantityDistributionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistributionStartDate() As Date
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.DistributionStartDateColumn),Date)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.DistributionStartDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month01qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month01qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month01qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month02qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month02qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month02qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month03qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month03qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month03qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month04qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month04qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month04qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month05qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month05qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month05qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month06qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month06qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month06qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month07qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month07qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month07qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month08qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month08qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month08qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month09qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month09qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month09qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month10qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month10qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month10qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month11qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month11qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month11qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month12qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month12qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month12qtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month13qty() As Decimal
            Get
                Return CType(Me(Me.tableMaximumQuantityDistribution.month13qtyColumn),Decimal)
            End Get
            Set
                Me(Me.tableMaximumQuantityDistribution.month13qtyColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class EbtCatSubcatsRow
        Inherits Global.System.Data.DataRow
        
        Private tableEbtCatSubcats As EbtCatSubcatsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEbtCatSubcats = CType(Me.Table,EbtCatSubcatsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cat() As String
            Get
                Return CType(Me(Me.tableEbtCatSubcats.CatColumn),String)
            End Get
            Set
                Me(Me.tableEbtCatSubcats.CatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CatDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableEbtCatSubcats.CatDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CatDescription' in table 'EbtCatSubcats' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEbtCatSubcats.CatDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CatDisplay() As String
            Get
                Try 
                    Return CType(Me(Me.tableEbtCatSubcats.CatDisplayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CatDisplay' in table 'EbtCatSubcats' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEbtCatSubcats.CatDisplayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Subcat() As String
            Get
                Return CType(Me(Me.tableEbtCatSubcats.SubcatColumn),String)
            End Get
            Set
                Me(Me.tableEbtCatSubcats.SubcatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubcatDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tableEbtCatSubcats.SubcatDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubcatDescription' in table 'EbtCatSubcats' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEbtCatSubcats.SubcatDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubcatDisplay() As String
            Get
                Try 
                    Return CType(Me(Me.tableEbtCatSubcats.SubcatDisplayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubcatDisplay' in table 'EbtCatSubcats' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEbtCatSubcats.SubcatDisplayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Display() As String
            Get
                Try 
                    Return CType(Me(Me.tableEbtCatSubcats.DisplayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Display' in table 'EbtCatSubcats' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEbtCatSubcats.DisplayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UoM() As String
            Get
                Try 
                    Return CType(Me(Me.tableEbtCatSubcats.UoMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UoM' in table 'EbtCatSubcats' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEbtCatSubcats.UoMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As String
            Get
                Try 
                    Return CType(Me(Me.tableEbtCatSubcats.ActiveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Active' in table 'EbtCatSubcats' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEbtCatSubcats.ActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mapped() As String
            Get
                Try 
                    Return CType(Me(Me.tableEbtCatSubcats.MappedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mapped' in table 'EbtCatSubcats' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEbtCatSubcats.MappedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Flag() As String
            Get
                Try 
                    Return CType(Me(Me.tableEbtCatSubcats.FlagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Flag' in table 'EbtCatSubcats' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEbtCatSubcats.FlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShortDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableEbtCatSubcats.ShortDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShortDesc' in table 'EbtCatSubcats' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEbtCatSubcats.ShortDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuedTo() As String
            Get
                Try 
                    Return CType(Me(Me.tableEbtCatSubcats.IssuedToColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssuedTo' in table 'EbtCatSubcats' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEbtCatSubcats.IssuedToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCatDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableEbtCatSubcats.CatDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCatDescriptionNull()
            Me(Me.tableEbtCatSubcats.CatDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCatDisplayNull() As Boolean
            Return Me.IsNull(Me.tableEbtCatSubcats.CatDisplayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCatDisplayNull()
            Me(Me.tableEbtCatSubcats.CatDisplayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubcatDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableEbtCatSubcats.SubcatDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubcatDescriptionNull()
            Me(Me.tableEbtCatSubcats.SubcatDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubcatDisplayNull() As Boolean
            Return Me.IsNull(Me.tableEbtCatSubcats.SubcatDisplayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubcatDisplayNull()
            Me(Me.tableEbtCatSubcats.SubcatDisplayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDisplayNull() As Boolean
            Return Me.IsNull(Me.tableEbtCatSubcats.DisplayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDisplayNull()
            Me(Me.tableEbtCatSubcats.DisplayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUoMNull() As Boolean
            Return Me.IsNull(Me.tableEbtCatSubcats.UoMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUoMNull()
            Me(Me.tableEbtCatSubcats.UoMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tableEbtCatSubcats.ActiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActiveNull()
            Me(Me.tableEbtCatSubcats.ActiveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMappedNull() As Boolean
            Return Me.IsNull(Me.tableEbtCatSubcats.MappedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMappedNull()
            Me(Me.tableEbtCatSubcats.MappedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFlagNull() As Boolean
            Return Me.IsNull(Me.tableEbtCatSubcats.FlagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFlagNull()
            Me(Me.tableEbtCatSubcats.FlagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsShortDescNull() As Boolean
            Return Me.IsNull(Me.tableEbtCatSubcats.ShortDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetShortDescNull()
            Me(Me.tableEbtCatSubcats.ShortDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuedToNull() As Boolean
            Return Me.IsNull(Me.tableEbtCatSubcats.IssuedToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuedToNull()
            Me(Me.tableEbtCatSubcats.IssuedToColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FoodDistributionItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableFoodDistributionItems As FoodDistributionItemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFoodDistributionItems = CType(Me.Table,FoodDistributionItemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistributionItemID() As Long
            Get
                Return CType(Me(Me.tableFoodDistributionItems.DistributionItemIDColumn),Long)
            End Get
            Set
                Me(Me.tableFoodDistributionItems.DistributionItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cat() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItems.CatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cat' in table 'FoodDistributionItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItems.CatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Subcat() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodDistributionItems.SubcatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Subcat' in table 'FoodDistributionItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodDistributionItems.SubcatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCatNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItems.CatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCatNull()
            Me(Me.tableFoodDistributionItems.CatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubcatNull() As Boolean
            Return Me.IsNull(Me.tableFoodDistributionItems.SubcatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubcatNull()
            Me(Me.tableFoodDistributionItems.SubcatColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ClinicsRow
        Inherits Global.System.Data.DataRow
        
        Private tableClinics As ClinicsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClinics = CType(Me.Table,ClinicsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyID() As String
            Get
                Return CType(Me(Me.tableClinics.AgencyIDColumn),String)
            End Get
            Set
                Me(Me.tableClinics.AgencyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceSiteID() As String
            Get
                Return CType(Me(Me.tableClinics.ServiceSiteIDColumn),String)
            End Get
            Set
                Me(Me.tableClinics.ServiceSiteIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Check() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClinics.CheckColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Check' in table 'Clinics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinics.CheckColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Voucher() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClinics.VoucherColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Voucher' in table 'Clinics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinics.VoucherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DirectDistribution() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClinics.DirectDistributionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DirectDistribution' in table 'Clinics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinics.DirectDistributionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EBT() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableClinics.EBTColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EBT' in table 'Clinics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinics.EBTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCheckNull() As Boolean
            Return Me.IsNull(Me.tableClinics.CheckColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCheckNull()
            Me(Me.tableClinics.CheckColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoucherNull() As Boolean
            Return Me.IsNull(Me.tableClinics.VoucherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoucherNull()
            Me(Me.tableClinics.VoucherColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDirectDistributionNull() As Boolean
            Return Me.IsNull(Me.tableClinics.DirectDistributionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDirectDistributionNull()
            Me(Me.tableClinics.DirectDistributionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEBTNull() As Boolean
            Return Me.IsNull(Me.tableClinics.EBTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEBTNull()
            Me(Me.tableClinics.EBTColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class IssuedCatSubcatsRow
        Inherits Global.System.Data.DataRow
        
        Private tableIssuedCatSubcats As IssuedCatSubcatsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIssuedCatSubcats = CType(Me.Table,IssuedCatSubcatsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DISTRIBUTIONITEMID() As Double
            Get
                Return CType(Me(Me.tableIssuedCatSubcats.DISTRIBUTIONITEMIDColumn),Double)
            End Get
            Set
                Me(Me.tableIssuedCatSubcats.DISTRIBUTIONITEMIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODCATEGORYCD() As String
            Get
                Return CType(Me(Me.tableIssuedCatSubcats.FOODCATEGORYCDColumn),String)
            End Get
            Set
                Me(Me.tableIssuedCatSubcats.FOODCATEGORYCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODSUBCATEGORYCD() As String
            Get
                Return CType(Me(Me.tableIssuedCatSubcats.FOODSUBCATEGORYCDColumn),String)
            End Get
            Set
                Me(Me.tableIssuedCatSubcats.FOODSUBCATEGORYCDColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AssignedCatSubcatsRow
        Inherits Global.System.Data.DataRow
        
        Private tableAssignedCatSubcats As AssignedCatSubcatsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAssignedCatSubcats = CType(Me.Table,AssignedCatSubcatsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DISTRIBUTIONITEMID() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAssignedCatSubcats.DISTRIBUTIONITEMIDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DISTRIBUTIONITEMID' in table 'AssignedCatSubcats' is DBNull." & _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableAssignedCatSubcats.DISTRIBUTIONITEMIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODCATEGORYCD() As String
            Get
                Return CType(Me(Me.tableAssignedCatSubcats.FOODCATEGORYCDColumn),String)
            End Get
            Set
                Me(Me.tableAssignedCatSubcats.FOODCATEGORYCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODSUBCATEGORYCD() As String
            Get
                Return CType(Me(Me.tableAssignedCatSubcats.FOODSUBCATEGORYCDColumn),String)
            End Get
            Set
                Me(Me.tableAssignedCatSubcats.FOODSUBCATEGORYCDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDISTRIBUTIONITEMIDNull() As Boolean
            Return Me.IsNull(Me.tableAssignedCatSubcats.DISTRIBUTIONITEMIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDISTRIBUTIONITEMIDNull()
            Me(Me.tableAssignedCatSubcats.DISTRIBUTIONITEMIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MaximumQuantityDistributionRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As MaximumQuantityDistributionRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As MaximumQuantityDistributionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As MaximumQuantityDistributionRow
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
    Public Class EbtCatSubcatsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EbtCatSubcatsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EbtCatSubcatsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EbtCatSubcatsRow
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
    Public Class FoodDistributionItemsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FoodDistributionItemsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FoodDistributionItemsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FoodDistributionItemsRow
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
    Public Class ClinicsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ClinicsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ClinicsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ClinicsRow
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
    Public Class IssuedCatSubcatsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As IssuedCatSubcatsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As IssuedCatSubcatsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As IssuedCatSubcatsRow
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
    Public Class AssignedCatSubcatsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AssignedCatSubcatsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AssignedCatSubcatsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AssignedCatSubcatsRow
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
