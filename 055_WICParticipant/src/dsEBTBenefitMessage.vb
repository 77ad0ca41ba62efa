'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEBTBenefitMessage"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsEBTBenefitMessage
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the HouseholdItems table held in MyBase.Tables. InitClass sets it when
    ''' the dataset is built. InitVars looks it up again by name after deserialization, cloning, an
    ''' XML read or a table removal. It becomes Nothing when no table of that name is present.
    ''' </summary>
    Private tableHouseholdItems As HouseholdItemsDataTable
    
    ''' <summary>
    ''' Cached reference to the FoodItems table, kept the same way as the HouseholdItems field. The
    ''' FoodItems property returns this field directly, so once InitVars has run after a removal,
    ''' callers get Nothing rather than an exception.
    ''' </summary>
    Private tableFoodItems As FoodItemsDataTable
    
    ''' <summary>
    ''' Cached reference to the FIID_Items table. InitVars keeps it in step with MyBase.Tables, just
    ''' as it does the other two table fields.
    ''' </summary>
    Private tableFIID_Items As FIID_ItemsDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode property. It starts at
    ''' IncludeSchema, and InitClass sets that value again. The base DataSet consults the property
    ''' when deciding whether the schema is written along with the data.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit bracket InitClass, so the tables and columns added there are
        ' treated as one initialization batch rather than as separate schema edits.
        Me.BeginInit
        Me.InitClass
        ' The handler is attached only after InitClass has run, so the tables added during
        ' construction never reach SchemaChanged. SchemaChanged acts only on removals in any case.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        ' Relations are watched too, although InitClass defines none. Removing any relation added
        ' later still triggers a full InitVars refresh.
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' Passing False tells the base constructor not to build the schema itself. This
        ' constructor then picks between the binary path and the XML-schema path below.
        MyBase.New(info, context, false)
        ' In the binary form the tables come back as their typed classes, and their own
        ' serialization constructors bind their column fields. Only the dataset's three table
        ' fields still need reading, which is why InitVars is called with False.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            ' The handler is wired here and the constructor returns early, because the schema and
            ' data steps further down apply only to the XML form.
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The XML form carries the schema as a string under the "XmlSchema" key. GetValue throws
        ' if that key is missing from the serialization data.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' IncludeSchema means the schema text describes this dataset's own tables. The text is
        ' parsed into a staging DataSet, and each known table name found there is wrapped in a
        ' fresh typed table before anything is merged.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' A plain DataSet is used as the staging area, so the schema can be parsed without
            ' touching this instance's tables.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' Each typed table is added only when the schema names it. A schema without FoodItems,
            ' for example, leaves tableFoodItems as Nothing after InitVars runs at the end of this
            ' branch.
            If (Not (ds.Tables("HouseholdItems")) Is Nothing) Then
                ' The typed table constructor copies only table-level settings and adds no
                ' columns. The columns come from the Merge below, which creates them because it
                ' uses MissingSchemaAction.Add.
                Me.Tables.Add(New HouseholdItemsDataTable(ds.Tables("HouseholdItems")))
            End If
            If (Not (ds.Tables("FoodItems")) Is Nothing) Then
                Me.Tables.Add(New FoodItemsDataTable(ds.Tables("FoodItems")))
            End If
            If (Not (ds.Tables("FIID_Items")) Is Nothing) Then
                Me.Tables.Add(New FIID_ItemsDataTable(ds.Tables("FIID_Items")))
            End If
            ' The dataset-level name, prefix, namespace, locale and case rule are copied from the
            ' staging DataSet, so this instance matches the one that was serialized.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' EnforceConstraints is copied as well, so a dataset serialized with constraints
            ' switched off stays that way here.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' At this point ds holds only schema, so this Merge brings in the columns and any
            ' extra tables. The rows arrive later through GetSerializationData.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' InitVars binds the three table fields, and each table's column fields, to the
            ' objects the Merge produced. Without it the row properties would read through column
            ' references that are Nothing.
            Me.InitVars
        Else
            ' With ExcludeSchema the schema text is read straight into this instance instead of
            ' going through a staging DataSet.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded last, once the tables and columns it refers to exist.
        Me.GetSerializationData(info, context)
        ' The collection handlers are attached only after the load, so the tables and columns
        ' created while rebuilding do not raise schema-change handling.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HouseholdItems() As HouseholdItemsDataTable
        Get
            ' Returns the cached field rather than looking the table up by name. The result
            ' therefore reflects the state left by the last InitClass or InitVars call.
            Return Me.tableHouseholdItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FoodItems() As FoodItemsDataTable
        Get
            ' Nothing when the FoodItems table is absent, for example after the XML-schema
            ' constructor read a schema that did not define it.
            Return Me.tableFoodItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FIID_Items() As FIID_ItemsDataTable
        Get
            ' Browsable False keeps the table out of property grids. Content visibility lets the
            ' designer persist the table's contents rather than the reference itself.
            Return Me.tableFIID_Items
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            ' The getter hands back the private field, not a value kept by the base class.
            Return Me._schemaSerializationMode
        End Get
        Set
            ' Setting only stores the value; nothing is written or read at that moment. The mode
            ' matters later, when the dataset is serialized, and Clone copies it across by hand.
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            ' Shadows re-declares the member only so it can be marked Hidden for designer
            ' serialization. It returns the same base collection, so adding or removing tables
            ' through it still raises the CollectionChanged events that SchemaChanged watches.
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            ' Same re-declaration for relations: the base collection is returned unchanged and
            ' only its designer visibility differs.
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
        ' MyBase.Clone copies the schema without the rows. The cast relies on the base creating
        ' the copy as this same runtime type.
        Dim cln As dsEBTBenefitMessage = CType(MyBase.Clone,dsEBTBenefitMessage)
        ' The clone's cached table and column fields are bound to the tables the clone actually
        ' holds, so its typed properties do not read stale references.
        cln.InitVars
        ' The mode lives in a private field of this class that the base clone does not copy, so it
        ' is set by hand here.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False stops the designer from writing the Tables collection into component
        ' code; InitClass recreates the tables instead.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Returning False likewise keeps the Relations collection out of designer-persisted code.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' Inspects the incoming XML to learn whether it carries an inline schema. That decides
        ' whether the tables are rebuilt from the XML or the data is poured into the existing
        ' tables.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset empties the dataset, so the tables re-added below do not clash by name with
            ' the ones InitClass created.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' The whole XML, schema and data together, is read into a plain DataSet first.
            ds.ReadXml(reader)
            ' Only the three known names are wrapped in typed tables. Any other table in the XML
            ' still reaches this instance through the Merge with MissingSchemaAction.Add, but only
            ' as an untyped table with no property of its own.
            If (Not (ds.Tables("HouseholdItems")) Is Nothing) Then
                Me.Tables.Add(New HouseholdItemsDataTable(ds.Tables("HouseholdItems")))
            End If
            If (Not (ds.Tables("FoodItems")) Is Nothing) Then
                Me.Tables.Add(New FoodItemsDataTable(ds.Tables("FoodItems")))
            End If
            If (Not (ds.Tables("FIID_Items")) Is Nothing) Then
                Me.Tables.Add(New FIID_ItemsDataTable(ds.Tables("FIID_Items")))
            End If
            ' Dataset-level settings are copied from the read XML, matching the steps in the
            ' deserializing constructor.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Unlike the Merge in the constructor, this one carries rows as well as columns,
            ' because ds was filled by ReadXml rather than ReadXmlSchema.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Binds the table and column fields to whatever the Merge produced; a table missing
            ' from the XML leaves its field Nothing.
            Me.InitVars
        Else
            ' Without an inline schema the XML is read into the typed tables InitClass already
            ' created, and InitVars then binds the fields again.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' Produces this dataset's schema as an XmlSchema object by writing it to memory and
        ' parsing it back. GetTypedDataSetSchema and each table's GetTypedTableSchema use the
        ' result to compare against schemas already held in a set.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        ' A Nothing encoding makes the XmlTextWriter write UTF-8, so every call for the same
        ' schema emits the same bytes.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The stream must be rewound, because WriteXmlSchema leaves it positioned at its end and
        ' the reader would otherwise find no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        ' Parameterless form used after cloning, XML reads and removals. Besides the table fields,
        ' it also binds each table's column fields.
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' A missing name yields Nothing, and so a Nothing field. A table of that name that is not
        ' a HouseholdItemsDataTable, such as an untyped one, makes the CType throw
        ' InvalidCastException.
        Me.tableHouseholdItems = CType(MyBase.Tables("HouseholdItems"),HouseholdItemsDataTable)
        If (initTable = true) Then
            ' The Nothing check matters after a removal or a partial schema, when the field has
            ' just been cleared.
            If (Not (Me.tableHouseholdItems) Is Nothing) Then
                Me.tableHouseholdItems.InitVars
            End If
        End If
        ' Same lookup for FoodItems; its column fields are bound only when the table exists and
        ' initTable is True.
        Me.tableFoodItems = CType(MyBase.Tables("FoodItems"),FoodItemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFoodItems) Is Nothing) Then
                Me.tableFoodItems.InitVars
            End If
        End If
        ' Same lookup for FIID_Items, the last of the three tables.
        Me.tableFIID_Items = CType(MyBase.Tables("FIID_Items"),FIID_ItemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFIID_Items) Is Nothing) Then
                Me.tableFIID_Items.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        ' The dataset name becomes the root element name when the dataset is written as XML.
        Me.DataSetName = "dsEBTBenefitMessage"
        Me.Prefix = ""
        ' This namespace is also what GetTypedDataSetSchema and the tables' schema providers write
        ' into the schema types they return, so changing it changes the XML contract.
        Me.Namespace = "http://tempuri.org/dsEBTBenefitMessage.xsd"
        ' Constraints are enforced, but the tables built here define no keys or unique columns, so
        ' nothing is checked until constraints are added.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Each field is assigned before its table is added, so the typed property returns the same
        ' instance that lives in the collection.
        Me.tableHouseholdItems = New HouseholdItemsDataTable()
        MyBase.Tables.Add(Me.tableHouseholdItems)
        Me.tableFoodItems = New FoodItemsDataTable()
        MyBase.Tables.Add(Me.tableFoodItems)
        Me.tableFIID_Items = New FIID_ItemsDataTable()
        MyBase.Tables.Add(Me.tableFIID_Items)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHouseholdItems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFoodItems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFIID_Items() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals trigger work. InitVars then reads all three fields again, so a removed
        ' table's field becomes Nothing instead of pointing at a table no longer in the dataset.
        ' Additions are ignored, so a table added later is picked up only at the next InitVars.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance is built only to read the namespace and schema that InitClass sets
        ' up.
        Dim ds As dsEBTBenefitMessage = New dsEBTBenefitMessage()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        ' The wildcard accepts any element from the dataset's namespace, leaving the detailed
        ' checking to the schema added to xs.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        ' The full schema of the dataset is obtained once and used both for the comparison and for
        ' the final Add.
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When xs already has schemas for the same target namespace, each is compared byte by byte
        ' with this one, so an identical schema is not added twice.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' dsSchema is written once into s1. s2 is reused for every candidate, and
                ' SetLength(0) empties it before each write.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' The lengths are compared first: a different length means different content,
                    ' so the byte walk is skipped. Example: with s1 at 1,200 bytes and s2 at
                    ' 1,180, the loop moves straight to the next candidate.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Reads one byte from each stream per step and stops at the end of s1 or
                        ' at the first unequal pair. The loop body is empty because ReadByte
                        ' itself advances both positions.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 counts as a match, and the type is returned
                        ' without adding dsSchema again. The Finally block still closes both
                        ' streams.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Runs on the early Return as well as on normal exit from the loop, so neither
                ' memory stream stays open.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no existing schema matched, or when xs had none for this namespace.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature of the typed HouseholdItems row events; handlers receive the row already cast to
    ''' HouseholdItemsRow.
    ''' </summary>
    Public Delegate Sub HouseholdItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As HouseholdItemsRowChangeEvent)
    
    ''' <summary>
    ''' Signature of the typed FoodItems row events, with the row already cast to FoodItemsRow.
    ''' </summary>
    Public Delegate Sub FoodItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As FoodItemsRowChangeEvent)
    
    ''' <summary>
    ''' Signature of the typed FIID_Items row events, with the row already cast to FIID_ItemsRow.
    ''' </summary>
    Public Delegate Sub FIID_ItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As FIID_ItemsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class HouseholdItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of HouseholdItemsRow)
        
        ''' <summary>
        ''' First of twelve cached column references. InitClass sets them when the table is built,
        ''' and InitVars reads them again by name. Every row property reads its value through one of
        ''' these fields.
        ''' </summary>
        Private columnAction_Code As Global.System.Data.DataColumn
        
        Private columnProfile_Num As Global.System.Data.DataColumn
        
        Private columnBenefit_Type As Global.System.Data.DataColumn
        
        Private columnRecipient_Number As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Start and expiry dates are String columns like every other column here, so this table
        ''' does no date parsing, validation or ordering.
        ''' </summary>
        Private columnStart_Date As Global.System.Data.DataColumn
        
        Private columnExpire_Date As Global.System.Data.DataColumn
        
        Private columnIssuance_Number As Global.System.Data.DataColumn
        
        Private columnClinic_Id As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The number of items is also stored as text, so any arithmetic on it needs a conversion
        ''' by the caller.
        ''' </summary>
        Private columnNumber_Of_Rx_Items As Global.System.Data.DataColumn
        
        Private columnReservedForState As Global.System.Data.DataColumn
        
        Private columnNit As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Return_Code is the only column whose row getter returns Nothing for DBNull instead of
        ''' throwing.
        ''' </summary>
        Private columnReturn_Code As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The name is set first, because the dataset's InitVars and XML reading find this
            ' table by this exact name.
            Me.TableName = "HouseholdItems"
            Me.BeginInit
            ' Adds the twelve columns inside BeginInit and EndInit, so they are set up as one
            ' batch.
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when they differ from the source
            ' dataset's, so in the usual case the table keeps following its own dataset's values.
            ' table.DataSet must not be Nothing, which holds for tables taken from ds.Tables.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names through ToString rather than as objects.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            ' Copying MinimumCapacity keeps the same initial row allocation as the source table.
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base restores the columns and rows from the binary data. InitVars then binds the
            ' twelve fields to them by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action_CodeColumn() As Global.System.Data.DataColumn
            Get
                ' Exposes the cached column for filters, sorting or the row indexer; it is Nothing
                ' until InitClass or InitVars has run.
                Return Me.columnAction_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Profile_NumColumn() As Global.System.Data.DataColumn
            Get
                ' Cached Profile_Num column, used by HouseholdItemsRow for its Profile_Num
                ' property and null checks.
                Return Me.columnProfile_Num
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Benefit_TypeColumn() As Global.System.Data.DataColumn
            Get
                ' Cached Benefit_Type column, read through by the matching row property.
                Return Me.columnBenefit_Type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Recipient_NumberColumn() As Global.System.Data.DataColumn
            Get
                ' Cached Recipient_Number column; like every column in this table it holds
                ' strings.
                Return Me.columnRecipient_Number
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Start_DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStart_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Expire_DateColumn() As Global.System.Data.DataColumn
            Get
                ' Cached Expire_Date column. Its values are text, so comparing two expiry dates
                ' compares strings.
                Return Me.columnExpire_Date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Issuance_NumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIssuance_Number
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Clinic_IdColumn() As Global.System.Data.DataColumn
            Get
                ' Cached Clinic_Id column, read through by HouseholdItemsRow.Clinic_Id.
                Return Me.columnClinic_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Number_Of_Rx_ItemsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumber_Of_Rx_Items
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReservedForStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReservedForState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NitColumn() As Global.System.Data.DataColumn
            Get
                ' Cached Nit column, read through by HouseholdItemsRow.Nit.
                Return Me.columnNit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Return_CodeColumn() As Global.System.Data.DataColumn
            Get
                ' Cached Return_Code column, read by the one row getter that tolerates DBNull.
                Return Me.columnReturn_Code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows marked Deleted until changes are accepted, so this is
                ' not a count of live rows only.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As HouseholdItemsRow
            Get
                ' The index goes into Rows, where deleted rows still count; an index outside 0 to
                ' Count-1 throws from the collection. The cast holds because NewRowFromBuilder
                ' creates every row of this table as a HouseholdItemsRow.
                Return CType(Me.Rows(index),HouseholdItemsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised by OnRowChanging after the base RowChanging event, with the typed row and its
        ''' action.
        ''' </summary>
        Public Event HouseholdItemsRowChanging As HouseholdItemsRowChangeEventHandler
        
        ''' <summary>
        ''' Raised by OnRowChanged after the base RowChanged event.
        ''' </summary>
        Public Event HouseholdItemsRowChanged As HouseholdItemsRowChangeEventHandler
        
        ''' <summary>
        ''' Raised by OnRowDeleting before a deletion is applied.
        ''' </summary>
        Public Event HouseholdItemsRowDeleting As HouseholdItemsRowChangeEventHandler
        
        ''' <summary>
        ''' Raised by OnRowDeleted once the row is marked Deleted.
        ''' </summary>
        Public Event HouseholdItemsRowDeleted As HouseholdItemsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddHouseholdItemsRow(ByVal row As HouseholdItemsRow)
            ' Adds a row made earlier with NewHouseholdItemsRow. Rows.Add throws if the row
            ' belongs to another table or is already in this one.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddHouseholdItemsRow(ByVal Action_Code As String, ByVal Profile_Num As String, ByVal Benefit_Type As String, ByVal Recipient_Number As String, ByVal Start_Date As String, ByVal Expire_Date As String, ByVal Issuance_Number As String, ByVal Clinic_Id As String, ByVal Number_Of_Rx_Items As String, ByVal ReservedForState As String, ByVal Nit As String, ByVal Return_Code As String) As HouseholdItemsRow
            ' Builds, fills and adds a row in one call. ItemArray is positional, so the twelve
            ' arguments must follow the column order in InitClass; adding a column means changing
            ' both lists.
            Dim rowHouseholdItemsRow As HouseholdItemsRow = CType(Me.NewRow,HouseholdItemsRow)
            Dim columnValuesArray() As Object = New Object() {Action_Code, Profile_Num, Benefit_Type, Recipient_Number, Start_Date, Expire_Date, Issuance_Number, Clinic_Id, Number_Of_Rx_Items, ReservedForState, Nit, Return_Code}
            ' Assigns all twelve columns in one step. It throws if the array holds more values
            ' than the table has columns.
            rowHouseholdItemsRow.ItemArray = columnValuesArray
            ' Because the row is added before it is returned, RowChanging and RowChanged with
            ' action Add fire during this call.
            Me.Rows.Add(rowHouseholdItemsRow)
            Return rowHouseholdItemsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base copies the schema. InitVars binds the copy's column fields to its own
            ' columns instead of leaving them unset.
            Dim cln As HouseholdItemsDataTable = CType(MyBase.Clone,HouseholdItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Lets base operations such as Clone and Copy create this typed class rather than a
            ' plain DataTable.
            Return New HouseholdItemsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Each lookup by name returns Nothing for a missing column. That leaves the field
            ' Nothing and makes the matching row property fail.
            Me.columnAction_Code = MyBase.Columns("Action_Code")
            Me.columnProfile_Num = MyBase.Columns("Profile_Num")
            Me.columnBenefit_Type = MyBase.Columns("Benefit_Type")
            Me.columnRecipient_Number = MyBase.Columns("Recipient_Number")
            Me.columnStart_Date = MyBase.Columns("Start_Date")
            Me.columnExpire_Date = MyBase.Columns("Expire_Date")
            Me.columnIssuance_Number = MyBase.Columns("Issuance_Number")
            Me.columnClinic_Id = MyBase.Columns("Clinic_Id")
            Me.columnNumber_Of_Rx_Items = MyBase.Columns("Number_Of_Rx_Items")
            Me.columnReservedForState = MyBase.Columns("ReservedForState")
            Me.columnNit = MyBase.Columns("Nit")
            Me.columnReturn_Code = MyBase.Columns("Return_Code")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Every column is a String with no expression and Element mapping, so each is written
            ' as a child element in XML. The order of the adds fixes the ItemArray positions used
            ' by AddHouseholdItemsRow.
            Me.columnAction_Code = New Global.System.Data.DataColumn("Action_Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAction_Code)
            Me.columnProfile_Num = New Global.System.Data.DataColumn("Profile_Num", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfile_Num)
            Me.columnBenefit_Type = New Global.System.Data.DataColumn("Benefit_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBenefit_Type)
            Me.columnRecipient_Number = New Global.System.Data.DataColumn("Recipient_Number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecipient_Number)
            Me.columnStart_Date = New Global.System.Data.DataColumn("Start_Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStart_Date)
            Me.columnExpire_Date = New Global.System.Data.DataColumn("Expire_Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpire_Date)
            Me.columnIssuance_Number = New Global.System.Data.DataColumn("Issuance_Number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIssuance_Number)
            Me.columnClinic_Id = New Global.System.Data.DataColumn("Clinic_Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinic_Id)
            Me.columnNumber_Of_Rx_Items = New Global.System.Data.DataColumn("Number_Of_Rx_Items", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumber_Of_Rx_Items)
            Me.columnReservedForState = New Global.System.Data.DataColumn("ReservedForState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReservedForState)
            Me.columnNit = New Global.System.Data.DataColumn("Nit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNit)
            Me.columnReturn_Code = New Global.System.Data.DataColumn("Return_Code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReturn_Code)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewHouseholdItemsRow() As HouseholdItemsRow
            ' Returns a detached row; it is not part of the table until AddHouseholdItemsRow adds
            ' it.
            Return CType(Me.NewRow,HouseholdItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every row of this table is created here, which is what makes the casts to
            ' HouseholdItemsRow in the indexer and events valid.
            Return New HouseholdItemsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base which row class this table's rows are created as.
            Return GetType(HouseholdItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base runs first, so untyped RowChanged handlers run before the typed ones.
            MyBase.OnRowChanged(e)
            RaiseEvent HouseholdItemsRowChanged(Me, New HouseholdItemsRowChangeEvent(CType(e.Row,HouseholdItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Changing events fire before the change takes effect, so a handler that throws here
            ' stops the change.
            MyBase.OnRowChanging(e)
            RaiseEvent HouseholdItemsRowChanging(Me, New HouseholdItemsRowChangeEvent(CType(e.Row,HouseholdItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is already in the Deleted state here, so reading its current values throws;
            ' handlers can use only the row reference and the action.
            MyBase.OnRowDeleted(e)
            RaiseEvent HouseholdItemsRowDeleted(Me, New HouseholdItemsRowChangeEvent(CType(e.Row,HouseholdItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Fires while the row can still be read, before it is marked Deleted.
            MyBase.OnRowDeleting(e)
            RaiseEvent HouseholdItemsRowDeleting(Me, New HouseholdItemsRowChangeEvent(CType(e.Row,HouseholdItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveHouseholdItemsRow(ByVal row As HouseholdItemsRow)
            ' Rows.Remove takes the row out entirely instead of marking it Deleted, so no pending
            ' deletion is left for change tracking.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTBenefitMessage = New dsEBTBenefitMessage()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Elements from the XML Schema namespace are accepted, so a schema can travel inline
            ' ahead of the data.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 makes the inline schema optional; MaxOccurs Decimal.MaxValue is the way
            ' the schema object model expresses an unbounded count.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates a matched element only when its schema is known and
            ' otherwise accepts it as is.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram element must appear at least once, since the table's rows travel inside
            ' it.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed value comes from the dataset instance, so it always equals the namespace
            ' InitClass sets.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' Fixed so a reader of the schema can tell which typed table class the element maps
            ' to.
            attribute2.FixedValue = "HouseholdItemsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The whole dataset schema, not one for this table alone, is what gets compared
            ' against and added to xs.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' Written once into s1; each candidate is written into s2 and compared with
                    ' it.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' A length mismatch rules out a candidate without reading any bytes.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Walks both streams together until s1 ends or a byte pair differs.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 is taken as an identical schema already
                            ' present, so nothing is added.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Closes both streams on every exit, including the early Return inside the
                    ' loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no matching schema was found, so the dataset schema is added to the
            ' set.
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
    Public Class FoodItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of FoodItemsRow)
        
        ''' <summary>
        ''' First of three cached column references, all String, set in InitClass and read again by
        ''' name in InitVars.
        ''' </summary>
        Private columnCategory As Global.System.Data.DataColumn
        
        Private columnSub_Cat As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Quantity is stored as text; sums or numeric checks need a conversion by the caller.
        ''' </summary>
        Private columnQuantity As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The name must match "FoodItems" exactly, because the dataset finds this table by
            ' that name.
            Me.TableName = "FoodItems"
            Me.BeginInit
            ' Adds the three columns inside BeginInit and EndInit.
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are set only when they differ from the source
            ' dataset's, so they otherwise follow this table's own dataset.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base restores columns and rows from the binary data, and InitVars binds the
            ' three column fields.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                ' Cached Category column, Nothing until InitClass or InitVars has run.
                Return Me.columnCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Sub_CatColumn() As Global.System.Data.DataColumn
            Get
                ' Cached Sub_Cat column used by FoodItemsRow.Sub_Cat.
                Return Me.columnSub_Cat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                ' Cached Quantity column used by FoodItemsRow.Quantity.
                Return Me.columnQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows marked Deleted until changes are accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As FoodItemsRow
            Get
                ' Indexes Rows directly; the cast relies on NewRowFromBuilder creating every row
                ' of this table as a FoodItemsRow.
                Return CType(Me.Rows(index),FoodItemsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed Changing event, raised after the base RowChanging event.
        ''' </summary>
        Public Event FoodItemsRowChanging As FoodItemsRowChangeEventHandler
        
        Public Event FoodItemsRowChanged As FoodItemsRowChangeEventHandler
        
        Public Event FoodItemsRowDeleting As FoodItemsRowChangeEventHandler
        
        ''' <summary>
        ''' Typed Deleted event, raised once the row is marked Deleted.
        ''' </summary>
        Public Event FoodItemsRowDeleted As FoodItemsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFoodItemsRow(ByVal row As FoodItemsRow)
            ' The row must come from NewFoodItemsRow on this table and must not already be added.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFoodItemsRow(ByVal Category As String, ByVal Sub_Cat As String, ByVal Quantity As String) As FoodItemsRow
            Dim rowFoodItemsRow As FoodItemsRow = CType(Me.NewRow,FoodItemsRow)
            Dim columnValuesArray() As Object = New Object() {Category, Sub_Cat, Quantity}
            ' Sets all three columns in one assignment before the row joins the table.
            rowFoodItemsRow.ItemArray = columnValuesArray
            ' Adding the row fires the Changing and Changed events with action Add before the
            ' method returns.
            Me.Rows.Add(rowFoodItemsRow)
            Return rowFoodItemsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' InitVars points the copy's column fields at its own columns.
            Dim cln As FoodItemsDataTable = CType(MyBase.Clone,FoodItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Used by base copy operations to produce this typed class.
            Return New FoodItemsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' A missing column name leaves its field Nothing, and the matching row property then
            ' fails.
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnSub_Cat = MyBase.Columns("Sub_Cat")
            Me.columnQuantity = MyBase.Columns("Quantity")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' All three columns are Strings mapped as elements; their order fixes the ItemArray
            ' positions used by AddFoodItemsRow.
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnSub_Cat = New Global.System.Data.DataColumn("Sub_Cat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSub_Cat)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFoodItemsRow() As FoodItemsRow
            ' Returns a detached row that stays outside the table until AddFoodItemsRow adds it.
            Return CType(Me.NewRow,FoodItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every FoodItems row is created here, which makes the casts elsewhere in the class
            ' valid.
            Return New FoodItemsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base which row class this table creates.
            Return GetType(FoodItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Untyped handlers run first, then FoodItemsRowChanged.
            MyBase.OnRowChanged(e)
            RaiseEvent FoodItemsRowChanged(Me, New FoodItemsRowChangeEvent(CType(e.Row,FoodItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' A handler that throws during Changing stops the change.
            MyBase.OnRowChanging(e)
            RaiseEvent FoodItemsRowChanging(Me, New FoodItemsRowChangeEvent(CType(e.Row,FoodItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is already Deleted, so its current values cannot be read here.
            MyBase.OnRowDeleted(e)
            RaiseEvent FoodItemsRowDeleted(Me, New FoodItemsRowChangeEvent(CType(e.Row,FoodItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is still readable while Deleting is raised.
            MyBase.OnRowDeleting(e)
            RaiseEvent FoodItemsRowDeleting(Me, New FoodItemsRowChangeEvent(CType(e.Row,FoodItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFoodItemsRow(ByVal row As FoodItemsRow)
            ' Removes the row outright, leaving no pending deletion behind.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTBenefitMessage = New dsEBTBenefitMessage()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue stands for an unbounded count of inline schema elements.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' At least one diffgram element is required.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Ties the type to the namespace set in the dataset's InitClass.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "FoodItemsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The whole dataset schema is compared and, if new, added.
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
                        ' Different lengths rule out a candidate at once.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop advances both streams one byte per step and stops at the
                            ' end of s1 or at the first difference.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match, so xs is left unchanged.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Streams are closed whether or not a match returned early.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' No identical schema was found, so the dataset schema is added.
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
    Public Class FIID_ItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of FIID_ItemsRow)
        
        ''' <summary>
        ''' First of fifteen cached column references, all String, bound in InitClass and read again
        ''' by name in InitVars.
        ''' </summary>
        Private columnFoodInstrumentItemId As Global.System.Data.DataColumn
        
        Private columnFoodCategoryCd As Global.System.Data.DataColumn
        
        Private columnFoodSubcategoryCd As Global.System.Data.DataColumn
        
        Private columnDistributionItemId As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' ItemQuantity is text like every other column here; any arithmetic needs a conversion by
        ''' the caller.
        ''' </summary>
        Private columnItemQuantity As Global.System.Data.DataColumn
        
        Private columnTransactionTypeId As Global.System.Data.DataColumn
        
        Private columnCreateUserid As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' CreateDttm and ModifyDttm are String columns, so timestamps are kept in whatever text
        ''' form the caller supplies; nothing here parses or orders them.
        ''' </summary>
        Private columnCreateDttm As Global.System.Data.DataColumn
        
        Private columnModifyUserid As Global.System.Data.DataColumn
        
        Private columnModifyDttm As Global.System.Data.DataColumn
        
        Private columnHouseholdChangeId As Global.System.Data.DataColumn
        
        Private columnFoodSetId As Global.System.Data.DataColumn
        
        Private columnFoodInstrumentId As Global.System.Data.DataColumn
        
        Private columnEbtIssuanceNbr As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' HouseholdId is the last of the fifteen columns, so it occupies the final ItemArray
        ''' position.
        ''' </summary>
        Private columnHouseholdId As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' This name must match the lookup in the dataset's InitVars and its XML paths.
            Me.TableName = "FIID_Items"
            Me.BeginInit
            ' Adds the fifteen columns inside BeginInit and EndInit.
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Settings are copied only when they differ from the source dataset's, so otherwise
            ' they follow this table's own dataset.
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
            ' MinimumCapacity is copied so the initial row allocation matches the source table.
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base restores columns and rows, and InitVars binds the fifteen fields by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodInstrumentItemIdColumn() As Global.System.Data.DataColumn
            Get
                ' Cached FoodInstrumentItemId column, Nothing until InitClass or InitVars has run.
                Return Me.columnFoodInstrumentItemId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodCategoryCdColumn() As Global.System.Data.DataColumn
            Get
                ' Cached FoodCategoryCd column used by the matching row property.
                Return Me.columnFoodCategoryCd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodSubcategoryCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodSubcategoryCd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DistributionItemIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDistributionItemId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ItemQuantityColumn() As Global.System.Data.DataColumn
            Get
                ' Cached ItemQuantity column; its values are strings.
                Return Me.columnItemQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransactionTypeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransactionTypeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateUseridColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateUserid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateDttmColumn() As Global.System.Data.DataColumn
            Get
                ' Cached CreateDttm column; its values are text, not DateTime.
                Return Me.columnCreateDttm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModifyUseridColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyUserid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModifyDttmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyDttm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdChangeIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdChangeId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodSetIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodSetId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FoodInstrumentIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFoodInstrumentId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EbtIssuanceNbrColumn() As Global.System.Data.DataColumn
            Get
                ' Cached EbtIssuanceNbr column used by FIID_ItemsRow.EbtIssuanceNbr.
                Return Me.columnEbtIssuanceNbr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseholdIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseholdId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Includes rows marked Deleted until changes are accepted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As FIID_ItemsRow
            Get
                ' The cast holds because NewRowFromBuilder creates every row of this table as an
                ' FIID_ItemsRow.
                Return CType(Me.Rows(index),FIID_ItemsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed Changing event, raised after the base RowChanging event.
        ''' </summary>
        Public Event FIID_ItemsRowChanging As FIID_ItemsRowChangeEventHandler
        
        Public Event FIID_ItemsRowChanged As FIID_ItemsRowChangeEventHandler
        
        Public Event FIID_ItemsRowDeleting As FIID_ItemsRowChangeEventHandler
        
        ''' <summary>
        ''' Typed Deleted event, raised after the row is marked Deleted.
        ''' </summary>
        Public Event FIID_ItemsRowDeleted As FIID_ItemsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFIID_ItemsRow(ByVal row As FIID_ItemsRow)
            ' The row must come from NewFIID_ItemsRow and must not already be in a table.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFIID_ItemsRow(ByVal FoodInstrumentItemId As String, ByVal FoodCategoryCd As String, ByVal FoodSubcategoryCd As String, ByVal DistributionItemId As String, ByVal ItemQuantity As String, ByVal TransactionTypeId As String, ByVal CreateUserid As String, ByVal CreateDttm As String, ByVal ModifyUserid As String, ByVal ModifyDttm As String, ByVal HouseholdChangeId As String, ByVal FoodSetId As String, ByVal FoodInstrumentId As String, ByVal EbtIssuanceNbr As String, ByVal HouseholdId As String) As FIID_ItemsRow
            Dim rowFIID_ItemsRow As FIID_ItemsRow = CType(Me.NewRow,FIID_ItemsRow)
            Dim columnValuesArray() As Object = New Object() {FoodInstrumentItemId, FoodCategoryCd, FoodSubcategoryCd, DistributionItemId, ItemQuantity, TransactionTypeId, CreateUserid, CreateDttm, ModifyUserid, ModifyDttm, HouseholdChangeId, FoodSetId, FoodInstrumentId, EbtIssuanceNbr, HouseholdId}
            ' Throws if the array holds more values than the table has columns; the table built in
            ' InitClass has exactly fifteen.
            rowFIID_ItemsRow.ItemArray = columnValuesArray
            ' Adding fires Changing and Changed with action Add during this call.
            Me.Rows.Add(rowFIID_ItemsRow)
            Return rowFIID_ItemsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' InitVars binds the copy's fifteen column fields.
            Dim cln As FIID_ItemsDataTable = CType(MyBase.Clone,FIID_ItemsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' Used by base copy operations to produce this typed class.
            Return New FIID_ItemsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' Each name must match a column exactly; a missing one leaves its field Nothing and
            ' breaks the matching row property.
            Me.columnFoodInstrumentItemId = MyBase.Columns("FoodInstrumentItemId")
            Me.columnFoodCategoryCd = MyBase.Columns("FoodCategoryCd")
            Me.columnFoodSubcategoryCd = MyBase.Columns("FoodSubcategoryCd")
            Me.columnDistributionItemId = MyBase.Columns("DistributionItemId")
            Me.columnItemQuantity = MyBase.Columns("ItemQuantity")
            Me.columnTransactionTypeId = MyBase.Columns("TransactionTypeId")
            Me.columnCreateUserid = MyBase.Columns("CreateUserid")
            Me.columnCreateDttm = MyBase.Columns("CreateDttm")
            Me.columnModifyUserid = MyBase.Columns("ModifyUserid")
            Me.columnModifyDttm = MyBase.Columns("ModifyDttm")
            Me.columnHouseholdChangeId = MyBase.Columns("HouseholdChangeId")
            Me.columnFoodSetId = MyBase.Columns("FoodSetId")
            Me.columnFoodInstrumentId = MyBase.Columns("FoodInstrumentId")
            Me.columnEbtIssuanceNbr = MyBase.Columns("EbtIssuanceNbr")
            Me.columnHouseholdId = MyBase.Columns("HouseholdId")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' All fifteen columns are Strings mapped as elements; the order of the adds defines
            ' the ItemArray positions used by AddFIID_ItemsRow.
            Me.columnFoodInstrumentItemId = New Global.System.Data.DataColumn("FoodInstrumentItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodInstrumentItemId)
            Me.columnFoodCategoryCd = New Global.System.Data.DataColumn("FoodCategoryCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodCategoryCd)
            Me.columnFoodSubcategoryCd = New Global.System.Data.DataColumn("FoodSubcategoryCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodSubcategoryCd)
            Me.columnDistributionItemId = New Global.System.Data.DataColumn("DistributionItemId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDistributionItemId)
            Me.columnItemQuantity = New Global.System.Data.DataColumn("ItemQuantity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemQuantity)
            Me.columnTransactionTypeId = New Global.System.Data.DataColumn("TransactionTypeId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransactionTypeId)
            Me.columnCreateUserid = New Global.System.Data.DataColumn("CreateUserid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateUserid)
            Me.columnCreateDttm = New Global.System.Data.DataColumn("CreateDttm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateDttm)
            Me.columnModifyUserid = New Global.System.Data.DataColumn("ModifyUserid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyUserid)
            Me.columnModifyDttm = New Global.System.Data.DataColumn("ModifyDttm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyDttm)
            Me.columnHouseholdChangeId = New Global.System.Data.DataColumn("HouseholdChangeId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdChangeId)
            Me.columnFoodSetId = New Global.System.Data.DataColumn("FoodSetId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodSetId)
            Me.columnFoodInstrumentId = New Global.System.Data.DataColumn("FoodInstrumentId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFoodInstrumentId)
            Me.columnEbtIssuanceNbr = New Global.System.Data.DataColumn("EbtIssuanceNbr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEbtIssuanceNbr)
            Me.columnHouseholdId = New Global.System.Data.DataColumn("HouseholdId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHouseholdId)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFIID_ItemsRow() As FIID_ItemsRow
            ' Returns a detached row; it joins the table only through AddFIID_ItemsRow.
            Return CType(Me.NewRow,FIID_ItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' Every FIID_Items row is created here, which makes the typed casts valid.
            Return New FIID_ItemsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' Tells the base which row class this table creates.
            Return GetType(FIID_ItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base runs before the typed event, so untyped handlers see the change first.
            MyBase.OnRowChanged(e)
            RaiseEvent FIID_ItemsRowChanged(Me, New FIID_ItemsRowChangeEvent(CType(e.Row,FIID_ItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' A handler that throws during Changing stops the change.
            MyBase.OnRowChanging(e)
            RaiseEvent FIID_ItemsRowChanging(Me, New FIID_ItemsRowChangeEvent(CType(e.Row,FIID_ItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is already Deleted here, so its current values cannot be read.
            MyBase.OnRowDeleted(e)
            RaiseEvent FIID_ItemsRowDeleted(Me, New FIID_ItemsRowChangeEvent(CType(e.Row,FIID_ItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The row is still readable while Deleting is raised.
            MyBase.OnRowDeleting(e)
            RaiseEvent FIID_ItemsRowDeleting(Me, New FIID_ItemsRowChangeEvent(CType(e.Row,FIID_ItemsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFIID_ItemsRow(ByVal row As FIID_ItemsRow)
            ' Removes the row outright instead of marking it Deleted.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTBenefitMessage = New dsEBTBenefitMessage()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue serves as the unbounded maximum for the inline schema wildcard.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' One diffgram element is required.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "FIID_ItemsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The whole dataset schema is what gets compared and added.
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
                        ' A length mismatch skips the byte walk for this candidate.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop advances both streams one byte per step and stops at the
                            ' end of s1 or at the first difference.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match, so xs is left unchanged.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Streams are closed on every exit path.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' No identical schema was present, so the dataset schema is added to xs.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HouseholdItemsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Cached owning table, so each property reaches its column field without a lookup by name.
        ''' </summary>
        Private tableHouseholdItems As HouseholdItemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Only NewRowFromBuilder calls this constructor. Me.Table is the HouseholdItems table
            ' creating the row, so the cast holds.
            MyBase.New(rb)
            Me.tableHouseholdItems = CType(Me.Table,HouseholdItemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Action_Code() As String
            Get
                ' A DBNull value cannot be cast to String. The InvalidCastException is turned into
                ' a StrongTypingException naming the column, so call IsAction_CodeNull first when
                ' the value may be missing.
                Try 
                    Return CType(Me(Me.tableHouseholdItems.Action_CodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Action_Code' in table 'HouseholdItems' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the value as given; use SetAction_CodeNull to store DBNull explicitly.
                Me(Me.tableHouseholdItems.Action_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Profile_Num() As String
            Get
                Try 
                    ' Throws StrongTypingException when Profile_Num holds DBNull; check
                    ' IsProfile_NumNull first.
                    Return CType(Me(Me.tableHouseholdItems.Profile_NumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Profile_Num' in table 'HouseholdItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHouseholdItems.Profile_NumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Benefit_Type() As String
            Get
                Try 
                    ' A DBNull Benefit_Type surfaces as StrongTypingException rather than Nothing.
                    Return CType(Me(Me.tableHouseholdItems.Benefit_TypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Benefit_Type' in table 'HouseholdItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHouseholdItems.Benefit_TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Recipient_Number() As String
            Get
                Try 
                    ' A DBNull Recipient_Number surfaces as StrongTypingException; guard with
                    ' IsRecipient_NumberNull.
                    Return CType(Me(Me.tableHouseholdItems.Recipient_NumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Recipient_Number' in table 'HouseholdItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHouseholdItems.Recipient_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Start_Date() As String
            Get
                Try 
                    ' Returns the stored text unchanged; no date conversion takes place, and
                    ' DBNull throws.
                    Return CType(Me(Me.tableHouseholdItems.Start_DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Start_Date' in table 'HouseholdItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHouseholdItems.Start_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Expire_Date() As String
            Get
                Try 
                    ' Returns the expiry date as stored text; DBNull throws StrongTypingException.
                    Return CType(Me(Me.tableHouseholdItems.Expire_DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expire_Date' in table 'HouseholdItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHouseholdItems.Expire_DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Issuance_Number() As String
            Get
                Try 
                    ' A DBNull Issuance_Number surfaces as StrongTypingException.
                    Return CType(Me(Me.tableHouseholdItems.Issuance_NumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Issuance_Number' in table 'HouseholdItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHouseholdItems.Issuance_NumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Clinic_Id() As String
            Get
                Try 
                    ' A DBNull Clinic_Id surfaces as StrongTypingException.
                    Return CType(Me(Me.tableHouseholdItems.Clinic_IdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Clinic_Id' in table 'HouseholdItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHouseholdItems.Clinic_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Number_Of_Rx_Items() As String
            Get
                Try 
                    ' Returns the count as text; callers convert it, and DBNull throws.
                    Return CType(Me(Me.tableHouseholdItems.Number_Of_Rx_ItemsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Number_Of_Rx_Items' in table 'HouseholdItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHouseholdItems.Number_Of_Rx_ItemsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReservedForState() As String
            Get
                Try 
                    ' A DBNull ReservedForState surfaces as StrongTypingException.
                    Return CType(Me(Me.tableHouseholdItems.ReservedForStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReservedForState' in table 'HouseholdItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHouseholdItems.ReservedForStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nit() As String
            Get
                Try 
                    ' A DBNull Nit surfaces as StrongTypingException.
                    Return CType(Me(Me.tableHouseholdItems.NitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nit' in table 'HouseholdItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHouseholdItems.NitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Return_Code() As String
            Get
                ' Unlike the other eleven getters in this class, Return_Code checks for DBNull
                ' first and returns Nothing, so reading a missing value does not throw.
                If Me.IsReturn_CodeNull = true Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableHouseholdItems.Return_CodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableHouseholdItems.Return_CodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAction_CodeNull() As Boolean
            ' IsNull tests the row's current value for DBNull; the getters above throw when this
            ' is True.
            Return Me.IsNull(Me.tableHouseholdItems.Action_CodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAction_CodeNull()
            ' Convert.DBNull is DBNull.Value, the marker the Is...Null checks test for.
            Me(Me.tableHouseholdItems.Action_CodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProfile_NumNull() As Boolean
            Return Me.IsNull(Me.tableHouseholdItems.Profile_NumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProfile_NumNull()
            Me(Me.tableHouseholdItems.Profile_NumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBenefit_TypeNull() As Boolean
            Return Me.IsNull(Me.tableHouseholdItems.Benefit_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBenefit_TypeNull()
            Me(Me.tableHouseholdItems.Benefit_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecipient_NumberNull() As Boolean
            ' True means the Recipient_Number getter would throw.
            Return Me.IsNull(Me.tableHouseholdItems.Recipient_NumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecipient_NumberNull()
            Me(Me.tableHouseholdItems.Recipient_NumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStart_DateNull() As Boolean
            ' True means the Start_Date getter would throw.
            Return Me.IsNull(Me.tableHouseholdItems.Start_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStart_DateNull()
            Me(Me.tableHouseholdItems.Start_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExpire_DateNull() As Boolean
            Return Me.IsNull(Me.tableHouseholdItems.Expire_DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExpire_DateNull()
            Me(Me.tableHouseholdItems.Expire_DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuance_NumberNull() As Boolean
            Return Me.IsNull(Me.tableHouseholdItems.Issuance_NumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuance_NumberNull()
            Me(Me.tableHouseholdItems.Issuance_NumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClinic_IdNull() As Boolean
            Return Me.IsNull(Me.tableHouseholdItems.Clinic_IdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClinic_IdNull()
            Me(Me.tableHouseholdItems.Clinic_IdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumber_Of_Rx_ItemsNull() As Boolean
            ' True means the Number_Of_Rx_Items getter would throw.
            Return Me.IsNull(Me.tableHouseholdItems.Number_Of_Rx_ItemsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumber_Of_Rx_ItemsNull()
            Me(Me.tableHouseholdItems.Number_Of_Rx_ItemsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReservedForStateNull() As Boolean
            Return Me.IsNull(Me.tableHouseholdItems.ReservedForStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReservedForStateNull()
            Me(Me.tableHouseholdItems.ReservedForStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNitNull() As Boolean
            Return Me.IsNull(Me.tableHouseholdItems.NitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNitNull()
            Me(Me.tableHouseholdItems.NitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReturn_CodeNull() As Boolean
            ' When True, the Return_Code getter returns Nothing instead of throwing.
            Return Me.IsNull(Me.tableHouseholdItems.Return_CodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReturn_CodeNull()
            Me(Me.tableHouseholdItems.Return_CodeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FoodItemsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Cached owning table, used by each property to reach its column.
        ''' </summary>
        Private tableFoodItems As FoodItemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Reached only through FoodItemsDataTable.NewRowFromBuilder, so Me.Table is always a
            ' FoodItemsDataTable.
            MyBase.New(rb)
            Me.tableFoodItems = CType(Me.Table,FoodItemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category() As String
            Get
                Try 
                    ' DBNull cannot be cast to String, so a missing Category raises
                    ' StrongTypingException; check IsCategoryNull first.
                    Return CType(Me(Me.tableFoodItems.CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'FoodItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItems.CategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sub_Cat() As String
            Get
                Try 
                    ' A DBNull Sub_Cat raises StrongTypingException.
                    Return CType(Me(Me.tableFoodItems.Sub_CatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sub_Cat' in table 'FoodItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItems.Sub_CatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As String
            Get
                Try 
                    ' Returns the quantity as text; DBNull raises StrongTypingException.
                    Return CType(Me(Me.tableFoodItems.QuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'FoodItems' is DBNull.", e)
                End Try
            End Get
            Set
                ' Any string is accepted, including one that is not a number.
                Me(Me.tableFoodItems.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryNull() As Boolean
            ' True means the Category getter would throw.
            Return Me.IsNull(Me.tableFoodItems.CategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryNull()
            Me(Me.tableFoodItems.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSub_CatNull() As Boolean
            ' True means the Sub_Cat getter would throw.
            Return Me.IsNull(Me.tableFoodItems.Sub_CatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSub_CatNull()
            Me(Me.tableFoodItems.Sub_CatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuantityNull() As Boolean
            ' True means the Quantity getter would throw.
            Return Me.IsNull(Me.tableFoodItems.QuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuantityNull()
            ' Stores DBNull, after which the Quantity getter throws until a value is set.
            Me(Me.tableFoodItems.QuantityColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FIID_ItemsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Cached owning table, used by each property to reach its column.
        ''' </summary>
        Private tableFIID_Items As FIID_ItemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' Reached only through FIID_ItemsDataTable.NewRowFromBuilder, so the cast to
            ' FIID_ItemsDataTable holds.
            MyBase.New(rb)
            Me.tableFIID_Items = CType(Me.Table,FIID_ItemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodInstrumentItemId() As String
            Get
                Try 
                    ' Every getter in this class throws StrongTypingException on DBNull; check the
                    ' matching Is...Null method first when a column may be empty.
                    Return CType(Me(Me.tableFIID_Items.FoodInstrumentItemIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodInstrumentItemId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.FoodInstrumentItemIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodCategoryCd() As String
            Get
                Try 
                    ' A DBNull FoodCategoryCd raises StrongTypingException.
                    Return CType(Me(Me.tableFIID_Items.FoodCategoryCdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodCategoryCd' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.FoodCategoryCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodSubcategoryCd() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.FoodSubcategoryCdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodSubcategoryCd' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.FoodSubcategoryCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistributionItemId() As String
            Get
                Try 
                    ' A DBNull DistributionItemId raises StrongTypingException.
                    Return CType(Me(Me.tableFIID_Items.DistributionItemIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistributionItemId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.DistributionItemIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemQuantity() As String
            Get
                Try 
                    ' Returns the quantity as text; DBNull raises StrongTypingException.
                    Return CType(Me(Me.tableFIID_Items.ItemQuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemQuantity' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.ItemQuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionTypeId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.TransactionTypeIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionTypeId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.TransactionTypeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateUserid() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.CreateUseridColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateUserid' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.CreateUseridColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDttm() As String
            Get
                Try 
                    ' Returns the timestamp text exactly as stored; DBNull raises
                    ' StrongTypingException.
                    Return CType(Me(Me.tableFIID_Items.CreateDttmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateDttm' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.CreateDttmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyUserid() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.ModifyUseridColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyUserid' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.ModifyUseridColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyDttm() As String
            Get
                Try 
                    ' Returns the modification timestamp as text; DBNull raises
                    ' StrongTypingException.
                    Return CType(Me(Me.tableFIID_Items.ModifyDttmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyDttm' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.ModifyDttmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdChangeId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.HouseholdChangeIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdChangeId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.HouseholdChangeIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodSetId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.FoodSetIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodSetId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.FoodSetIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodInstrumentId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.FoodInstrumentIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodInstrumentId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.FoodInstrumentIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EbtIssuanceNbr() As String
            Get
                Try 
                    ' A DBNull EbtIssuanceNbr raises StrongTypingException.
                    Return CType(Me(Me.tableFIID_Items.EbtIssuanceNbrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EbtIssuanceNbr' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.EbtIssuanceNbrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdId() As String
            Get
                Try 
                    ' A DBNull HouseholdId raises StrongTypingException.
                    Return CType(Me(Me.tableFIID_Items.HouseholdIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.HouseholdIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodInstrumentItemIdNull() As Boolean
            ' True means the FoodInstrumentItemId getter would throw.
            Return Me.IsNull(Me.tableFIID_Items.FoodInstrumentItemIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodInstrumentItemIdNull()
            Me(Me.tableFIID_Items.FoodInstrumentItemIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodCategoryCdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.FoodCategoryCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodCategoryCdNull()
            Me(Me.tableFIID_Items.FoodCategoryCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodSubcategoryCdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.FoodSubcategoryCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodSubcategoryCdNull()
            Me(Me.tableFIID_Items.FoodSubcategoryCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistributionItemIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.DistributionItemIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistributionItemIdNull()
            Me(Me.tableFIID_Items.DistributionItemIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemQuantityNull() As Boolean
            ' True means the ItemQuantity getter would throw.
            Return Me.IsNull(Me.tableFIID_Items.ItemQuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemQuantityNull()
            Me(Me.tableFIID_Items.ItemQuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionTypeIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.TransactionTypeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionTypeIdNull()
            Me(Me.tableFIID_Items.TransactionTypeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateUseridNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.CreateUseridColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateUseridNull()
            Me(Me.tableFIID_Items.CreateUseridColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateDttmNull() As Boolean
            ' True means the CreateDttm getter would throw.
            Return Me.IsNull(Me.tableFIID_Items.CreateDttmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateDttmNull()
            Me(Me.tableFIID_Items.CreateDttmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyUseridNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.ModifyUseridColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyUseridNull()
            Me(Me.tableFIID_Items.ModifyUseridColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyDttmNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.ModifyDttmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyDttmNull()
            Me(Me.tableFIID_Items.ModifyDttmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdChangeIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.HouseholdChangeIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdChangeIdNull()
            Me(Me.tableFIID_Items.HouseholdChangeIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodSetIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.FoodSetIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodSetIdNull()
            Me(Me.tableFIID_Items.FoodSetIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodInstrumentIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.FoodInstrumentIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodInstrumentIdNull()
            Me(Me.tableFIID_Items.FoodInstrumentIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEbtIssuanceNbrNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.EbtIssuanceNbrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEbtIssuanceNbrNull()
            Me(Me.tableFIID_Items.EbtIssuanceNbrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdIdNull() As Boolean
            ' True means the HouseholdId getter would throw.
            Return Me.IsNull(Me.tableFIID_Items.HouseholdIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdIdNull()
            ' Stores DBNull, after which the HouseholdId getter throws until a value is set.
            Me(Me.tableFIID_Items.HouseholdIdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HouseholdItemsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row captured when the event was raised; for Deleted events its values can no longer
        ''' be read.
        ''' </summary>
        Private eventRow As HouseholdItemsRow
        
        ''' <summary>
        ''' The DataRowAction passed on from the base event, for example Add from
        ''' AddHouseholdItemsRow, Change from edits or Delete from deletion.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As HouseholdItemsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            ' Both values are stored once and exposed only through read-only properties.
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As HouseholdItemsRow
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
    Public Class FoodItemsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Typed row for FoodItems events, taken from the base event arguments.
        ''' </summary>
        Private eventRow As FoodItemsRow
        
        ''' <summary>
        ''' The action copied from the base event, such as Add, Change or Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FoodItemsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FoodItemsRow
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
    Public Class FIID_ItemsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Typed row for FIID_Items events, taken from the base event arguments.
        ''' </summary>
        Private eventRow As FIID_ItemsRow
        
        ''' <summary>
        ''' The action copied from the base event, such as Add, Change or Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FIID_ItemsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            ' Set once in the constructor; nothing in the class changes it afterwards.
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FIID_ItemsRow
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
