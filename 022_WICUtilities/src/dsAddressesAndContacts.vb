'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(True),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsAddressesAndContacts"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsAddressesAndContacts
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Typed reference to the table named "Addresses" in the base Tables collection. InitClass sets
    ''' it when it builds a fresh schema. InitVars reads it again by name after deserialization,
    ''' cloning or a table removal, so it is Nothing whenever no table of that name is present.
    ''' </summary>
    Private tableAddresses As AddressesDataTable
    
    ''' <summary>
    ''' Typed reference to the "Contacts" table, kept in step with Tables in the same way. The
    ''' Contacts property returns this field directly, so it only reflects the collection as of the
    ''' last InitClass or InitVars call.
    ''' </summary>
    Private tableContacts As ContactsDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode property. The base class never
    ''' reads this private field, which is why Clone assigns it on the copy by hand. It starts at
    ''' IncludeSchema, and InitClass sets IncludeSchema again.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty dataset holding both typed tables. InitClass runs between BeginInit and
    ''' EndInit. The SchemaChanged handler is attached only afterwards; it reacts to removals alone,
    ''' so the two table additions inside InitClass would not trigger it anyway.
    ''' </summary>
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
    
    ''' <summary>
    ''' Restores an instance from serialization data. Passing False to the base constructor leaves
    ''' schema building to this code. There are two paths. The binary path only re-reads the table
    ''' fields and attaches handlers, and reads no schema or data itself. The XML path parses the
    ''' schema string stored under "XmlSchema" and then reads the rows through GetSerializationData.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' InitVars(False) re-reads the two table fields but does not call each table's InitVars,
        ' because a typed table restored through its own serialization constructor already binds
        ' its columns. The Return skips the schema parsing below, and it is why this path attaches
        ' its handlers separately.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The whole schema arrives as one XSD string, and both branches below parse it from that
        ' text.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' IncludeSchema path: the text is parsed into a scratch DataSet first, so that empty typed
        ' tables can be put in place before any columns exist.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Addresses")) Is Nothing) Then
                MyBase.Tables.Add(New AddressesDataTable(ds.Tables("Addresses")))
            End If
            If (Not (ds.Tables("Contacts")) Is Nothing) Then
                MyBase.Tables.Add(New ContactsDataTable(ds.Tables("Contacts")))
            End If
            ' The dataset-level settings are taken from the parsed schema, so the rebuilt instance
            ' carries the serialized name, namespace, locale, case sensitivity and constraint
            ' setting.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add copies the scratch dataset's columns into the
            ' matching typed tables, and False means incoming values are not held back in favour
            ' of local changes. InitVars must come after Merge: called earlier, it would bind
            ' every column field to Nothing because the columns do not exist yet.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' Without an included schema, the schema text is read straight into this instance
            ' rather than through a scratch copy.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is read only after the schema is in place, because the values need existing
        ' columns to land in.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, so the table additions made while rebuilding do not reach
        ' SchemaChanged. Only later removals re-run InitVars.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field rather than looking the table up, so it is only as current as the
    ''' last InitClass or InitVars call. Browsable(False) hides it from property grids, and Content
    ''' visibility tells a designer serializer to persist the table's contents rather than the
    ''' reference.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Addresses() As AddressesDataTable
        Get
            Return Me.tableAddresses
        End Get
    End Property
    
    ''' <summary>
    ''' Typed access to the Contacts table through the cached field. It is Nothing when the instance
    ''' was rebuilt from a schema that has no "Contacts" table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Contacts() As ContactsDataTable
        Get
            Return Me.tableContacts
        End Get
    End Property
    
    ''' <summary>
    ''' Reads and writes the private field instead of base storage. A value set here is what Clone
    ''' copies, and InitClass resets it to IncludeSchema whenever the schema is rebuilt. Visible
    ''' designer serialization lets a designer persist the chosen mode.
    ''' </summary>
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
    
    ''' <summary>
    ''' Shadows the base property only to mark it Hidden for designer serialization. It returns the
    ''' very same collection, so adding or removing tables through it still raises CollectionChanged
    ''' and so reaches SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Same arrangement for relations. Nothing in this class creates a relation, so the collection
    ''' starts empty; removing one added elsewhere still re-runs InitVars.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Hook the base class calls when it needs the typed schema rebuilt. It adds both tables again
    ''' through InitClass, so the Tables collection must not already hold tables with these names,
    ''' since a duplicate table name is rejected with an exception.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The tables of the base clone are not the instances the copy's fields point at, so InitVars
    ''' rebinds every table and column field on the copy by name. SchemaSerializationMode lives in a
    ''' private field the base clone does not see, hence the explicit assignment. The CType relies
    ''' on the base clone being of this derived type.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsAddressesAndContacts = CType(MyBase.Clone,dsAddressesAndContacts)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps designer code serialization from writing out the Tables collection;
    ''' InitClass rebuilds the tables instead.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Same for Relations: the collection is never written out by designer serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Entry point for XML serialization reading. With an inline schema it follows the same order
    ''' as the serialization constructor: clear with Reset, parse into a scratch DataSet, add empty
    ''' typed tables, copy settings, Merge, then InitVars. Reset must come first; otherwise the
    ''' tables from InitClass would collide by name with the typed tables added below. Here ReadXml
    ''' loads data as well, so Merge brings in rows along with columns.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Addresses")) Is Nothing) Then
                MyBase.Tables.Add(New AddressesDataTable(ds.Tables("Addresses")))
            End If
            If (Not (ds.Tables("Contacts")) Is Nothing) Then
                MyBase.Tables.Add(New ContactsDataTable(ds.Tables("Contacts")))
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
            ' Without an inline schema the XML is loaded into the existing typed tables. InitVars
            ' then rebinds the fields in case the read changed the table set.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Turns the dataset's schema into an XmlSchema object by writing it to a MemoryStream and
    ''' parsing it back. The position must be reset to 0, because after writing the stream sits at
    ''' its end and Read would find no content. A Nothing validation handler means a parse error
    ''' throws instead of being reported through a callback.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' The parameterless form rebinds both the table fields and every column field inside each
    ''' table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks each table up by name on every call. A missing table yields Nothing, and its InitVars
    ''' call is skipped. The CType requires any table stored under "Addresses" or "Contacts" to be
    ''' the typed class; a plain DataTable under either name makes the cast throw
    ''' InvalidCastException. With initTable False, only the two table fields are refreshed.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableAddresses = CType(MyBase.Tables("Addresses"),AddressesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAddresses) Is Nothing) Then
                Me.tableAddresses.InitVars
            End If
        End If
        Me.tableContacts = CType(MyBase.Tables("Contacts"),ContactsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableContacts) Is Nothing) Then
                Me.tableContacts.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the dataset-level schema, then creates both typed tables and adds them. Each table's
    ''' own constructor builds its columns, constraints and defaults. EnforceConstraints is True, so
    ''' the unique cross-reference ID constraint in each table is checked on every row add.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsAddressesAndContacts"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSet1.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAddresses = New AddressesDataTable()
        MyBase.Tables.Add(Me.tableAddresses)
        Me.tableContacts = New ContactsDataTable()
        MyBase.Tables.Add(Me.tableContacts)
    End Sub
    
    ''' <summary>
    ''' Found by the ShouldSerialize naming convention for the Addresses property. Returning False
    ''' means the property is never written out by designer code serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAddresses() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Same convention for the Contacts property, with the same result.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeContacts() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Keeps the cached table fields from pointing at a table that has left the collection: after a
    ''' removal, InitVars sets the field to Nothing or to whatever now has that name. Add and
    ''' Refresh actions are ignored, so a table added later under one of these names is picked up
    ''' only when something else calls InitVars.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider for the whole dataset. It gives XML serialization a complex type that is a
    ''' sequence holding one xs:any in the dataset's namespace. It also makes sure the dataset's
    ''' full schema is registered in xs. A throwaway instance supplies both the namespace and the
    ''' schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsAddressesAndContacts = New dsAddressesAndContacts()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When xs already holds schemas for this target namespace, each one is written out and
        ' compared byte for byte with this dataset's schema. An identical match means the schema
        ' is already registered, so the type is returned without adding it a second time.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' s2 is reused for each candidate, so SetLength(0) drops the previous schema's
                    ' bytes; without it the length test would compare against leftovers.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Output of a different length cannot be identical, so the byte loop runs only
                    ' when the lengths match. For example, two 10-byte outputs that differ at the
                    ' fifth byte stop with s1 at position 5. That is not 10, so the next candidate
                    ' is tried.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' The body is empty because the two ReadByte calls in the condition
                        ' advance both streams. The loop stops at the end of s1 or at the first
                        ' byte that differs. Equal lengths ensure s2 never runs out first.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' Closing in Finally releases both streams on every exit, including the early
                ' Return taken when a match is found.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when the namespace was absent or no registered schema matched byte for byte; the
        ' dataset schema is then added to the set.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Handler signature for the four typed Addresses row events. The argument carries the typed
    ''' row and the DataRowAction.
    ''' </summary>
    Public Delegate Sub AddressesRowChangeEventHandler(ByVal sender As Object, ByVal e As AddressesRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for the four typed Contacts row events, shaped the same way.
    ''' </summary>
    Public Delegate Sub ContactsRowChangeEventHandler(ByVal sender As Object, ByVal e As ContactsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class AddressesDataTable
        Inherits Global.System.Data.TypedTableBase(Of AddressesRow)
        
        ''' <summary>
        ''' Cached column objects, one per column. InitClass sets them when the table is built
        ''' fresh; InitVars sets them by name when the columns come from Merge, Clone or
        ''' deserialization. The *Column properties and every AddressesRow accessor read through
        ''' these fields.
        ''' </summary>
        Private columnAddressCrossRefID As Global.System.Data.DataColumn
        
        Private columnTableName As Global.System.Data.DataColumn
        
        Private columnTableKey As Global.System.Data.DataColumn
        
        Private columnAddressType As Global.System.Data.DataColumn
        
        Private columnAddressTypeDesc As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnAddressID As Global.System.Data.DataColumn
        
        Private columnAddress1 As Global.System.Data.DataColumn
        
        Private columnAddress2 As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnStateCd As Global.System.Data.DataColumn
        
        Private columnZIPCode As Global.System.Data.DataColumn
        
        Private columnCountyCd As Global.System.Data.DataColumn
        
        Private columnCountyName As Global.System.Data.DataColumn
        
        Private columnLegalMunicipalityID As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' TableName is set before InitClass so that the table exists under "Addresses", the exact
        ''' name the dataset's InitVars and schema handling look up.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Addresses"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds an empty typed table that mirrors only the table-level settings of a schema-only
        ''' source table; its columns arrive later through Merge. CaseSensitive, Locale and
        ''' Namespace are copied only when the source table differs from its own dataset, so
        ''' otherwise this table follows whatever dataset it joins. The source must belong to a
        ''' DataSet, or the table.DataSet comparisons throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name, so two CultureInfo objects for the same
            ' culture count as equal and nothing is copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base constructor restores columns and rows from the serialization data. InitVars
        ''' then binds the column fields by name, since InitClass does not run on this path.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The column accessors return the cached fields. They are Nothing before InitClass or
        ''' InitVars has run, or when the schema lacked that column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressCrossRefIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressCrossRefID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TableNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTableName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TableKeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTableKey
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressTypeDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressTypeDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddressIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddressID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateCd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZIPCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZIPCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountyCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountyCd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LegalMunicipalityIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLegalMunicipalityID
            End Get
        End Property
        
        ''' <summary>
        ''' Counts Rows, which includes rows whose deletion has not yet been accepted. For example,
        ''' with 3 accepted rows, deleting one leaves Count at 3 until AcceptChanges, and then it is
        ''' 2.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes Rows by position and returns the typed row. The cast holds because
        ''' NewRowFromBuilder makes every row of this table an AddressesRow. An index out of range
        ''' throws from Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AddressesRow
            Get
                Return CType(Me.Rows(index),AddressesRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The typed events are raised by the On* overrides below, each after the base event it
        ''' mirrors.
        ''' </summary>
        Public Event AddressesRowChanging As AddressesRowChangeEventHandler
        
        Public Event AddressesRowChanged As AddressesRowChangeEventHandler
        
        Public Event AddressesRowDeleting As AddressesRowChangeEventHandler
        
        Public Event AddressesRowDeleted As AddressesRowChangeEventHandler
        
        ''' <summary>
        ''' The row should come from NewAddressesRow on this table; Rows.Add rejects a row that
        ''' already belongs to a table. A duplicate AddressCrossRefID throws ConstraintException,
        ''' and the row is not added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAddressesRow(ByVal row As AddressesRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds a row from values given in column order. ItemArray assigns by position, so the
        ''' array must follow InitClass's order, from AddressCrossRefID first to LegalMunicipalityID
        ''' fifteenth; reordering the columns means reordering this array. For example, calling it
        ''' twice with AddressCrossRefID 5 makes the second call fail on the unique constraint.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAddressesRow(ByVal AddressCrossRefID As Integer, ByVal TableName As String, ByVal TableKey As String, ByVal AddressType As String, ByVal AddressTypeDesc As String, ByVal Active As String, ByVal AddressID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal StateCd As String, ByVal ZIPCode As String, ByVal CountyCd As String, ByVal CountyName As String, ByVal LegalMunicipalityID As String) As AddressesRow
            Dim rowAddressesRow As AddressesRow = CType(Me.NewRow,AddressesRow)
            Dim columnValuesArray() As Object = New Object() {AddressCrossRefID, TableName, TableKey, AddressType, AddressTypeDesc, Active, AddressID, Address1, Address2, City, StateCd, ZIPCode, CountyCd, CountyName, LegalMunicipalityID}
            rowAddressesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAddressesRow)
            Return rowAddressesRow
        End Function
        
        ''' <summary>
        ''' The copy's columns are not necessarily the objects its own InitClass created, so
        ''' InitVars rebinds the copy's column fields by name before the copy is returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AddressesDataTable = CType(MyBase.Clone,AddressesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets base operations that create a new table, such as Clone, produce an
        ''' AddressesDataTable instead of a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AddressesDataTable()
        End Function
        
        ''' <summary>
        ''' Binds each field by column name. A column absent from the schema leaves its field
        ''' Nothing, and any row property that reads that column then fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAddressCrossRefID = MyBase.Columns("AddressCrossRefID")
            Me.columnTableName = MyBase.Columns("TableName")
            Me.columnTableKey = MyBase.Columns("TableKey")
            Me.columnAddressType = MyBase.Columns("AddressType")
            Me.columnAddressTypeDesc = MyBase.Columns("AddressTypeDesc")
            Me.columnActive = MyBase.Columns("Active")
            Me.columnAddressID = MyBase.Columns("AddressID")
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnStateCd = MyBase.Columns("StateCd")
            Me.columnZIPCode = MyBase.Columns("ZIPCode")
            Me.columnCountyCd = MyBase.Columns("CountyCd")
            Me.columnCountyName = MyBase.Columns("CountyName")
            Me.columnLegalMunicipalityID = MyBase.Columns("LegalMunicipalityID")
        End Sub
        
        ''' <summary>
        ''' Creates fifteen columns in a fixed order, the order that ItemArray and AddAddressesRow
        ''' rely on. All map to XML elements. AddressCrossRefID is Integer and the rest are String.
        ''' The unique constraint and the default values are set after all columns exist.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAddressCrossRefID = New Global.System.Data.DataColumn("AddressCrossRefID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressCrossRefID)
            Me.columnTableName = New Global.System.Data.DataColumn("TableName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTableName)
            Me.columnTableKey = New Global.System.Data.DataColumn("TableKey", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTableKey)
            Me.columnAddressType = New Global.System.Data.DataColumn("AddressType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressType)
            Me.columnAddressTypeDesc = New Global.System.Data.DataColumn("AddressTypeDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressTypeDesc)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnAddressID = New Global.System.Data.DataColumn("AddressID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressID)
            Me.columnAddress1 = New Global.System.Data.DataColumn("Address1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New Global.System.Data.DataColumn("Address2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnStateCd = New Global.System.Data.DataColumn("StateCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateCd)
            Me.columnZIPCode = New Global.System.Data.DataColumn("ZIPCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZIPCode)
            Me.columnCountyCd = New Global.System.Data.DataColumn("CountyCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountyCd)
            Me.columnCountyName = New Global.System.Data.DataColumn("CountyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountyName)
            Me.columnLegalMunicipalityID = New Global.System.Data.DataColumn("LegalMunicipalityID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLegalMunicipalityID)
            ' Unique constraint "Constraint1" on AddressCrossRefID; False means it is not a
            ' primary key. Since the default ID is 0, two rows added without setting the ID both
            ' hold 0, and the second add throws ConstraintException while EnforceConstraints is
            ' on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAddressCrossRefID}, false))
            Me.columnAddressCrossRefID.Unique = true
            ' The defaults fill every column a new row leaves unset: 0 for the ID and empty
            ' strings for most text columns. So a row from NewAddressesRow holds no DBNull, and
            ' the string getters return stored values rather than their null fallback.
            Me.columnAddressCrossRefID.DefaultValue = CType(0,Integer)
            Me.columnTableName.DefaultValue = ""
            Me.columnTableKey.DefaultValue = ""
            Me.columnAddressType.DefaultValue = ""
            Me.columnAddressTypeDesc.DefaultValue = ""
            Me.columnActive.DefaultValue = ""
            ' AddressID defaults to the text "0", not to an empty string. So its getter, which
            ' throws on DBNull, returns "0" on a fresh row.
            Me.columnAddressID.DefaultValue = "0"
            Me.columnAddress1.DefaultValue = ""
            Me.columnAddress2.DefaultValue = ""
            Me.columnCity.DefaultValue = ""
            Me.columnStateCd.DefaultValue = ""
            Me.columnZIPCode.DefaultValue = ""
            Me.columnCountyCd.DefaultValue = ""
            Me.columnCountyName.DefaultValue = ""
            Me.columnLegalMunicipalityID.DefaultValue = ""
        End Sub
        
        ''' <summary>
        ''' Returns a detached row already filled with the column defaults. It joins Rows only
        ''' through AddAddressesRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAddressesRow() As AddressesRow
            Return CType(Me.NewRow,AddressesRow)
        End Function
        
        ''' <summary>
        ''' Makes every NewRow call on this table build an AddressesRow. The casts in Item and
        ''' NewAddressesRow depend on it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AddressesRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class which row type this table holds, so that arrays of rows it creates
        ''' for this table use AddressesRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AddressesRow)
        End Function
        
        ''' <summary>
        ''' The base call comes first, so handlers on the untyped RowChanged event run before
        ''' AddressesRowChanged subscribers. Both see the same row and action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AddressesRowChanged(Me, New AddressesRowChangeEvent(CType(e.Row,AddressesRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised while a change is in progress, after the untyped RowChanging handlers, and before
        ''' the matching RowChanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AddressesRowChanging(Me, New AddressesRowChangeEvent(CType(e.Row,AddressesRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised once a deletion has happened, after the untyped RowDeleted handlers. The row is
        ''' then in Deleted or Detached state, so reading its current values can fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AddressesRowDeleted(Me, New AddressesRowChangeEvent(CType(e.Row,AddressesRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before a deletion takes effect, after the untyped RowDeleting handlers, while the
        ''' row's values are still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AddressesRowDeleting(Me, New AddressesRowChangeEvent(CType(e.Row,AddressesRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once. Unlike row.Delete, it leaves no
        ''' Deleted row behind for change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAddressesRow(ByVal row As AddressesRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table on its own. The type is a sequence of any number of
        ''' elements from the XML Schema namespace followed by at least one DiffGram element, both
        ''' processed laxly. Two fixed attributes name the dataset namespace and
        ''' "AddressesDataTable". The dataset's schema is registered in xs in the same way
        ''' GetTypedDataSetSchema does it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsAddressesAndContacts = New dsAddressesAndContacts()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is the XmlSchemaParticle convention for an unbounded maxOccurs.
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
            attribute2.FixedValue = "AddressesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Avoids registering the schema twice: if a schema for the same target namespace
            ' serializes to exactly the same bytes, the type is returned at once, and otherwise
            ' dsSchema is added at the end.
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
    Public Class ContactsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ContactsRow)
        
        ''' <summary>
        ''' Cached column objects for the 27 Contacts columns, bound by InitClass or InitVars.
        ''' ContactsRow reads every value through them.
        ''' </summary>
        Private columnContactCrossRefID As Global.System.Data.DataColumn
        
        Private columnTableName As Global.System.Data.DataColumn
        
        Private columnTableKey As Global.System.Data.DataColumn
        
        Private columnContactType As Global.System.Data.DataColumn
        
        Private columnContactTypeDesc As Global.System.Data.DataColumn
        
        Private columnPercentageOfType As Global.System.Data.DataColumn
        
        Private columnTitleCd As Global.System.Data.DataColumn
        
        Private columnTitle As Global.System.Data.DataColumn
        
        Private columnDateAssociated As Global.System.Data.DataColumn
        
        Private columnDateDisassociated As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnContactID As Global.System.Data.DataColumn
        
        Private columnSalutation As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnMiddleInitial As Global.System.Data.DataColumn
        
        Private columnLastName As Global.System.Data.DataColumn
        
        Private columnSuffix As Global.System.Data.DataColumn
        
        Private columnTelephone As Global.System.Data.DataColumn
        
        Private columnExtension As Global.System.Data.DataColumn
        
        Private columnCellNumber As Global.System.Data.DataColumn
        
        Private columnFaxNumber As Global.System.Data.DataColumn
        
        Private columnSSN As Global.System.Data.DataColumn
        
        Private columnDateOfBirth As Global.System.Data.DataColumn
        
        Private columnEmailAddress1 As Global.System.Data.DataColumn
        
        Private columnEmailAddress2 As Global.System.Data.DataColumn
        
        Private columnWicStores As Global.System.Data.DataColumn
        
        Private columnNonWICStores As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The three shared default dates are parsed once, when the class is first used, and serve
        ''' as DefaultValue for DateAssociated, DateDisassociated and DateOfBirth. A fresh row
        ''' therefore holds this date rather than DBNull, and the throwing date getters return it.
        ''' </summary>
        Private Shared columnDateAssociated_defaultValue As Date = Date.Parse("01/01/1900 00:00:00")
        
        Private Shared columnDateDisassociated_defaultValue As Date = Date.Parse("01/01/1900 00:00:00")
        
        Private Shared columnDateOfBirth_defaultValue As Date = Date.Parse("01/01/1900 00:00:00")
        
        ''' <summary>
        ''' Names the table "Contacts" before building columns, because the dataset finds it by that
        ''' name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Contacts"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Empty typed table carrying only the table-level settings of a schema-only source; Merge
        ''' supplies the columns later. Settings that match the source's dataset are left unset so
        ''' that they follow the owning dataset. A source without a DataSet would throw here.
        ''' </summary>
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
        
        ''' <summary>
        ''' Restores columns and rows through the base constructor, then binds the column fields by
        ''' name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column accessor returns its cached field, which is Nothing until InitClass or
        ''' InitVars has bound it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactCrossRefIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactCrossRefID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TableNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTableName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TableKeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTableKey
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactTypeDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactTypeDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PercentageOfTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPercentageOfType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TitleCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitleCd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateAssociatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateAssociated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateDisassociatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateDisassociated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContactIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContactID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalutationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalutation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MiddleInitialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMiddleInitial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SuffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuffix
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TelephoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTelephone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExtensionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtension
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CellNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCellNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaxNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFaxNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateOfBirthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateOfBirth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmailAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmailAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicStoresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicStores
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonWICStoresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonWICStores
            End Get
        End Property
        
        ''' <summary>
        ''' Rows.Count, including rows marked Deleted but not yet accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Positional typed access. Every row here is a ContactsRow because of NewRowFromBuilder,
        ''' and an index out of range throws from Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ContactsRow
            Get
                Return CType(Me.Rows(index),ContactsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are each raised after the matching base DataTable event.
        ''' </summary>
        Public Event ContactsRowChanging As ContactsRowChangeEventHandler
        
        Public Event ContactsRowChanged As ContactsRowChangeEventHandler
        
        Public Event ContactsRowDeleting As ContactsRowChangeEventHandler
        
        Public Event ContactsRowDeleted As ContactsRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row made by NewContactsRow. A ContactCrossRefID already present throws
        ''' ConstraintException, and a row owned by another table is rejected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddContactsRow(ByVal row As ContactsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds a row from 27 values in column order: PercentageOfType sixth, the two association
        ''' dates ninth and tenth, DateOfBirth twenty-third, and NonWICStores last. ItemArray
        ''' assigns by position, so this list must change with any change in InitClass's column
        ''' order. A WicStores or NonWICStores value longer than four characters is rejected when
        ''' assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddContactsRow(ByVal ContactCrossRefID As Integer, ByVal TableName As String, ByVal TableKey As String, ByVal ContactType As String, ByVal ContactTypeDesc As String, ByVal PercentageOfType As Single, ByVal TitleCd As String, ByVal Title As String, ByVal DateAssociated As Date, ByVal DateDisassociated As Date, ByVal Active As String, ByVal ContactID As String, ByVal Salutation As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal Suffix As String, ByVal Telephone As String, ByVal Extension As String, ByVal CellNumber As String, ByVal FaxNumber As String, ByVal SSN As String, ByVal DateOfBirth As Date, ByVal EmailAddress1 As String, ByVal EmailAddress2 As String, ByVal WicStores As String, ByVal NonWICStores As String) As ContactsRow
            Dim rowContactsRow As ContactsRow = CType(Me.NewRow,ContactsRow)
            Dim columnValuesArray() As Object = New Object() {ContactCrossRefID, TableName, TableKey, ContactType, ContactTypeDesc, PercentageOfType, TitleCd, Title, DateAssociated, DateDisassociated, Active, ContactID, Salutation, FirstName, MiddleInitial, LastName, Suffix, Telephone, Extension, CellNumber, FaxNumber, SSN, DateOfBirth, EmailAddress1, EmailAddress2, WicStores, NonWICStores}
            rowContactsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowContactsRow)
            Return rowContactsRow
        End Function
        
        ''' <summary>
        ''' Rebinds the copy's column fields by name, because the copy's column objects are not the
        ''' ones its InitClass produced.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ContactsDataTable = CType(MyBase.Clone,ContactsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets base operations that create a new table, such as Clone, produce a
        ''' ContactsDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ContactsDataTable()
        End Function
        
        ''' <summary>
        ''' Binds fields by column name. The stores column is looked up as "WICStores", its real
        ''' name, although the field and property spell it WicStores. A missing column leaves its
        ''' field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnContactCrossRefID = MyBase.Columns("ContactCrossRefID")
            Me.columnTableName = MyBase.Columns("TableName")
            Me.columnTableKey = MyBase.Columns("TableKey")
            Me.columnContactType = MyBase.Columns("ContactType")
            Me.columnContactTypeDesc = MyBase.Columns("ContactTypeDesc")
            Me.columnPercentageOfType = MyBase.Columns("PercentageOfType")
            Me.columnTitleCd = MyBase.Columns("TitleCd")
            Me.columnTitle = MyBase.Columns("Title")
            Me.columnDateAssociated = MyBase.Columns("DateAssociated")
            Me.columnDateDisassociated = MyBase.Columns("DateDisassociated")
            Me.columnActive = MyBase.Columns("Active")
            Me.columnContactID = MyBase.Columns("ContactID")
            Me.columnSalutation = MyBase.Columns("Salutation")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnMiddleInitial = MyBase.Columns("MiddleInitial")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnSuffix = MyBase.Columns("Suffix")
            Me.columnTelephone = MyBase.Columns("Telephone")
            Me.columnExtension = MyBase.Columns("Extension")
            Me.columnCellNumber = MyBase.Columns("CellNumber")
            Me.columnFaxNumber = MyBase.Columns("FaxNumber")
            Me.columnSSN = MyBase.Columns("SSN")
            Me.columnDateOfBirth = MyBase.Columns("DateOfBirth")
            Me.columnEmailAddress1 = MyBase.Columns("EmailAddress1")
            Me.columnEmailAddress2 = MyBase.Columns("EmailAddress2")
            Me.columnWicStores = MyBase.Columns("WICStores")
            Me.columnNonWICStores = MyBase.Columns("NonWICStores")
        End Sub
        
        ''' <summary>
        ''' Creates 27 columns in the fixed order AddContactsRow relies on: an Integer ID, a Single
        ''' PercentageOfType, three Date columns, and strings for the rest. The unique constraint
        ''' and the defaults follow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnContactCrossRefID = New Global.System.Data.DataColumn("ContactCrossRefID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactCrossRefID)
            Me.columnTableName = New Global.System.Data.DataColumn("TableName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTableName)
            Me.columnTableKey = New Global.System.Data.DataColumn("TableKey", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTableKey)
            Me.columnContactType = New Global.System.Data.DataColumn("ContactType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactType)
            Me.columnContactTypeDesc = New Global.System.Data.DataColumn("ContactTypeDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactTypeDesc)
            Me.columnPercentageOfType = New Global.System.Data.DataColumn("PercentageOfType", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPercentageOfType)
            Me.columnTitleCd = New Global.System.Data.DataColumn("TitleCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitleCd)
            Me.columnTitle = New Global.System.Data.DataColumn("Title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTitle)
            Me.columnDateAssociated = New Global.System.Data.DataColumn("DateAssociated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateAssociated)
            Me.columnDateDisassociated = New Global.System.Data.DataColumn("DateDisassociated", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateDisassociated)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnContactID = New Global.System.Data.DataColumn("ContactID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContactID)
            Me.columnSalutation = New Global.System.Data.DataColumn("Salutation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalutation)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnMiddleInitial = New Global.System.Data.DataColumn("MiddleInitial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiddleInitial)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnSuffix = New Global.System.Data.DataColumn("Suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuffix)
            Me.columnTelephone = New Global.System.Data.DataColumn("Telephone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelephone)
            Me.columnExtension = New Global.System.Data.DataColumn("Extension", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtension)
            Me.columnCellNumber = New Global.System.Data.DataColumn("CellNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCellNumber)
            Me.columnFaxNumber = New Global.System.Data.DataColumn("FaxNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFaxNumber)
            Me.columnSSN = New Global.System.Data.DataColumn("SSN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSSN)
            Me.columnDateOfBirth = New Global.System.Data.DataColumn("DateOfBirth", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOfBirth)
            Me.columnEmailAddress1 = New Global.System.Data.DataColumn("EmailAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmailAddress1)
            Me.columnEmailAddress2 = New Global.System.Data.DataColumn("EmailAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmailAddress2)
            ' This column is named "WICStores" while its field, accessor and row property say
            ' WicStores. The four extended properties record that mapping on the column itself, so
            ' it stays with the column wherever the column goes.
            Me.columnWicStores = New Global.System.Data.DataColumn("WICStores", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnWicStores.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "WicStores")
            Me.columnWicStores.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "WicStoresColumn")
            Me.columnWicStores.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnWicStores")
            Me.columnWicStores.ExtendedProperties.Add("Generator_UserColumnName", "WICStores")
            MyBase.Columns.Add(Me.columnWicStores)
            Me.columnNonWICStores = New Global.System.Data.DataColumn("NonWICStores", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNonWICStores)
            ' Unique, non-primary-key constraint on ContactCrossRefID. With its default of 0,
            ' adding a second row without setting the ID throws ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnContactCrossRefID}, false))
            Me.columnContactCrossRefID.Unique = true
            Me.columnContactCrossRefID.DefaultValue = CType(0,Integer)
            Me.columnTableName.DefaultValue = ""
            Me.columnTableKey.DefaultValue = ""
            Me.columnContactType.DefaultValue = ""
            Me.columnContactTypeDesc.DefaultValue = ""
            ' PercentageOfType defaults to -2, so a fresh row reads -2, while a row set to DBNull
            ' reads 0 through its getter.
            Me.columnPercentageOfType.DefaultValue = CType(-2,Single)
            Me.columnTitleCd.DefaultValue = ""
            Me.columnTitle.DefaultValue = ""
            ' The date defaults come from the shared parsed values, so every fresh row carries the
            ' same date in all three date columns.
            Me.columnDateAssociated.DefaultValue = CType(ContactsDataTable.columnDateAssociated_defaultValue,Object)
            Me.columnDateDisassociated.DefaultValue = CType(ContactsDataTable.columnDateDisassociated_defaultValue,Object)
            Me.columnActive.DefaultValue = ""
            ' ContactID defaults to "0", so its DBNull-throwing getter succeeds on a new row.
            Me.columnContactID.DefaultValue = "0"
            Me.columnSalutation.DefaultValue = ""
            Me.columnFirstName.DefaultValue = ""
            Me.columnMiddleInitial.DefaultValue = ""
            Me.columnLastName.DefaultValue = ""
            Me.columnSuffix.DefaultValue = ""
            Me.columnTelephone.DefaultValue = ""
            Me.columnExtension.DefaultValue = ""
            Me.columnCellNumber.DefaultValue = ""
            Me.columnFaxNumber.DefaultValue = ""
            Me.columnSSN.DefaultValue = ""
            Me.columnDateOfBirth.DefaultValue = CType(ContactsDataTable.columnDateOfBirth_defaultValue,Object)
            Me.columnEmailAddress1.DefaultValue = ""
            Me.columnEmailAddress2.DefaultValue = ""
            ' Both store columns default to "0" and allow at most four characters. For example,
            ' "1234" is stored, while "12345" is rejected with an exception when it is assigned.
            Me.columnWicStores.DefaultValue = "0"
            Me.columnWicStores.MaxLength = 4
            Me.columnNonWICStores.DefaultValue = "0"
            Me.columnNonWICStores.MaxLength = 4
        End Sub
        
        ''' <summary>
        ''' Detached row filled with the defaults above. It must be passed to AddContactsRow to
        ''' become part of Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewContactsRow() As ContactsRow
            Return CType(Me.NewRow,ContactsRow)
        End Function
        
        ''' <summary>
        ''' Makes every NewRow on this table a ContactsRow, which the typed casts throughout depend
        ''' on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ContactsRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports ContactsRow as this table's row type to the base class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ContactsRow)
        End Function
        
        ''' <summary>
        ''' Untyped RowChanged handlers run first, then ContactsRowChanged with the same row and
        ''' action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ContactsRowChanged(Me, New ContactsRowChangeEvent(CType(e.Row,ContactsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised during a change, after the untyped RowChanging handlers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ContactsRowChanging(Me, New ContactsRowChangeEvent(CType(e.Row,ContactsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised after a deletion; values of a deleted row may no longer be readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ContactsRowDeleted(Me, New ContactsRowChangeEvent(CType(e.Row,ContactsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before a deletion, while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ContactsRowDeleting(Me, New ContactsRowChangeEvent(CType(e.Row,ContactsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row from the table immediately rather than marking it Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveContactsRow(ByVal row As ContactsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Table-level schema provider with the same structure as the Addresses one, except that
        ''' tableTypeName is fixed to "ContactsDataTable". It also registers the dataset schema in
        ''' xs unless an identical one is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsAddressesAndContacts = New dsAddressesAndContacts()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue stands for an unbounded maxOccurs.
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
            attribute2.FixedValue = "ContactsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Byte-for-byte comparison against schemas already registered for the namespace. A
            ' match returns at once; otherwise the schema is added after the loop.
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
    Public Class AddressesRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning typed table, cached so each accessor can reach the column fields without casting
        ''' Table every time.
        ''' </summary>
        Private tableAddresses As AddressesDataTable
        
        ''' <summary>
        ''' The cast needs the row's table to be an AddressesDataTable, which NewRowFromBuilder
        ''' ensures for rows made by that table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAddresses = CType(Me.Table,AddressesDataTable)
        End Sub
        
        ''' <summary>
        ''' Casting DBNull to Integer throws InvalidCastException, which is rethrown as
        ''' StrongTypingException naming the column. After SetAddressCrossRefIDNull, check
        ''' IsAddressCrossRefIDNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AddressCrossRefID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAddresses.AddressCrossRefIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AddressCrossRefID' in table 'Addresses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddresses.AddressCrossRefIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null-tolerant getter: DBNull reads as String.Empty, so a stored "" and a null look the
        ''' same here; only IsTableNameNull tells them apart.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TableName() As String
            Get
                If Me.IsTableNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.TableNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.TableNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TableKey() As String
            Get
                If Me.IsTableKeyNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.TableKeyColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.TableKeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AddressType() As String
            Get
                If Me.IsAddressTypeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.AddressTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.AddressTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AddressTypeDesc() As String
            Get
                If Me.IsAddressTypeDescNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.AddressTypeDescColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.AddressTypeDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As String
            Get
                If Me.IsActiveNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.ActiveColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.ActiveColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the other text columns, AddressID throws StrongTypingException on DBNull instead
        ''' of returning String.Empty. Its default of "0" keeps fresh rows readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AddressID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAddresses.AddressIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AddressID' in table 'Addresses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAddresses.AddressIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Address1 reads String.Empty when DBNull, the same fallback used by Address2, City,
        ''' StateCd, ZIPCode, CountyCd, CountyName and LegalMunicipalityID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address1() As String
            Get
                If Me.IsAddress1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.Address1Column),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.Address1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address2() As String
            Get
                If Me.IsAddress2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.Address2Column),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.Address2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property City() As String
            Get
                If Me.IsCityNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.CityColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateCd() As String
            Get
                If Me.IsStateCdNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.StateCdColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.StateCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZIPCode() As String
            Get
                If Me.IsZIPCodeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.ZIPCodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.ZIPCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CountyCd() As String
            Get
                If Me.IsCountyCdNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.CountyCdColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.CountyCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CountyName() As String
            Get
                If Me.IsCountyNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.CountyNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.CountyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LegalMunicipalityID() As String
            Get
                If Me.IsLegalMunicipalityIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableAddresses.LegalMunicipalityIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableAddresses.LegalMunicipalityIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True only for a stored DBNull, which appears only after an explicit
        ''' SetAddressCrossRefIDNull or a loaded null, because the column has a default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressCrossRefIDNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.AddressCrossRefIDColumn)
        End Function
        
        ''' <summary>
        ''' Storing DBNull makes the AddressCrossRefID getter throw. The unique constraint does not
        ''' stop two rows from both holding DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressCrossRefIDNull()
            Me(Me.tableAddresses.AddressCrossRefIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTableNameNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.TableNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTableNameNull()
            Me(Me.tableAddresses.TableNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTableKeyNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.TableKeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTableKeyNull()
            Me(Me.tableAddresses.TableKeyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressTypeNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.AddressTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressTypeNull()
            Me(Me.tableAddresses.AddressTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressTypeDescNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.AddressTypeDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressTypeDescNull()
            Me(Me.tableAddresses.AddressTypeDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.ActiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActiveNull()
            Me(Me.tableAddresses.ActiveColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The only reliable guard before reading AddressID, since that getter throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressIDNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.AddressIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressIDNull()
            Me(Me.tableAddresses.AddressIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableAddresses.Address1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress1Null()
            Me(Me.tableAddresses.Address1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableAddresses.Address2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress2Null()
            Me(Me.tableAddresses.Address2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.CityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCityNull()
            Me(Me.tableAddresses.CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateCdNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.StateCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateCdNull()
            Me(Me.tableAddresses.StateCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZIPCodeNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.ZIPCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZIPCodeNull()
            Me(Me.tableAddresses.ZIPCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCountyCdNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.CountyCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCountyCdNull()
            Me(Me.tableAddresses.CountyCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCountyNameNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.CountyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCountyNameNull()
            Me(Me.tableAddresses.CountyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLegalMunicipalityIDNull() As Boolean
            Return Me.IsNull(Me.tableAddresses.LegalMunicipalityIDColumn)
        End Function
        
        ''' <summary>
        ''' Clearing this column makes LegalMunicipalityID read as String.Empty rather than throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLegalMunicipalityIDNull()
            Me(Me.tableAddresses.LegalMunicipalityIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ContactsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Owning ContactsDataTable, used by every accessor to reach its column fields.
        ''' </summary>
        Private tableContacts As ContactsDataTable
        
        ''' <summary>
        ''' The cast relies on the row having been built by a ContactsDataTable through
        ''' NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableContacts = CType(Me.Table,ContactsDataTable)
        End Sub
        
        ''' <summary>
        ''' Throws StrongTypingException when the ID is DBNull; check IsContactCrossRefIDNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactCrossRefID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableContacts.ContactCrossRefIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactCrossRefID' in table 'Contacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContacts.ContactCrossRefIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TableName() As String
            Get
                If Me.IsTableNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.TableNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.TableNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TableKey() As String
            Get
                If Me.IsTableKeyNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.TableKeyColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.TableKeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactType() As String
            Get
                If Me.IsContactTypeNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.ContactTypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.ContactTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactTypeDesc() As String
            Get
                If Me.IsContactTypeDescNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.ContactTypeDescColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.ContactTypeDescColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull value reads as 0, which differs from the -2 a fresh row holds, so 0 can mean
        ''' either a stored zero or a null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PercentageOfType() As Single
            Get
                If Me.IsPercentageOfTypeNull Then
                    Return 0
                Else
                    Return CType(Me(Me.tableContacts.PercentageOfTypeColumn),Single)
                End If
            End Get
            Set
                Me(Me.tableContacts.PercentageOfTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TitleCd() As String
            Get
                If Me.IsTitleCdNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.TitleCdColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.TitleCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Title() As String
            Get
                If Me.IsTitleNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.TitleColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.TitleColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The date getters throw StrongTypingException on DBNull instead of returning a fallback.
        ''' A fresh row holds the shared default date, so it reads without error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateAssociated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContacts.DateAssociatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateAssociated' in table 'Contacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContacts.DateAssociatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateDisassociated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContacts.DateDisassociatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateDisassociated' in table 'Contacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContacts.DateDisassociatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As String
            Get
                If Me.IsActiveNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.ActiveColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.ActiveColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Throws on DBNull like the ID and date accessors; the default "0" avoids that on new
        ''' rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContactID() As String
            Get
                Try 
                    Return CType(Me(Me.tableContacts.ContactIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContactID' in table 'Contacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContacts.ContactIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Salutation() As String
            Get
                If Me.IsSalutationNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.SalutationColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.SalutationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstName() As String
            Get
                If Me.IsFirstNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.FirstNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.FirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MiddleInitial() As String
            Get
                If Me.IsMiddleInitialNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.MiddleInitialColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.MiddleInitialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastName() As String
            Get
                If Me.IsLastNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.LastNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.LastNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Suffix() As String
            Get
                If Me.IsSuffixNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.SuffixColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.SuffixColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Telephone() As String
            Get
                If Me.IsTelephoneNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.TelephoneColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.TelephoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Extension() As String
            Get
                If Me.IsExtensionNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.ExtensionColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.ExtensionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CellNumber() As String
            Get
                If Me.IsCellNumberNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.CellNumberColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.CellNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FaxNumber() As String
            Get
                If Me.IsFaxNumberNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.FaxNumberColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.FaxNumberColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SSN follows the ordinary text pattern: DBNull reads as String.Empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SSN() As String
            Get
                If Me.IsSSNNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.SSNColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.SSNColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Throws StrongTypingException when DateOfBirth is DBNull, for example after
        ''' SetDateOfBirthNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateOfBirth() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContacts.DateOfBirthColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateOfBirth' in table 'Contacts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContacts.DateOfBirthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmailAddress1() As String
            Get
                If Me.IsEmailAddress1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.EmailAddress1Column),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.EmailAddress1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmailAddress2() As String
            Get
                If Me.IsEmailAddress2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableContacts.EmailAddress2Column),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.EmailAddress2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the other text accessors, a DBNull value reads as Nothing rather than
        ''' String.Empty, so callers must check for Nothing before using the string. Values are
        ''' limited to four characters by the column's MaxLength.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicStores() As String
            Get
                If Me.IsWicStoresNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableContacts.WicStoresColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.WicStoresColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also returns Nothing for DBNull, and NonWICStores is likewise capped at four characters.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonWICStores() As String
            Get
                If Me.IsNonWICStoresNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableContacts.NonWICStoresColumn),String)
                End If
            End Get
            Set
                Me(Me.tableContacts.NonWICStoresColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactCrossRefIDNull() As Boolean
            Return Me.IsNull(Me.tableContacts.ContactCrossRefIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactCrossRefIDNull()
            Me(Me.tableContacts.ContactCrossRefIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTableNameNull() As Boolean
            Return Me.IsNull(Me.tableContacts.TableNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTableNameNull()
            Me(Me.tableContacts.TableNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTableKeyNull() As Boolean
            Return Me.IsNull(Me.tableContacts.TableKeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTableKeyNull()
            Me(Me.tableContacts.TableKeyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactTypeNull() As Boolean
            Return Me.IsNull(Me.tableContacts.ContactTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactTypeNull()
            Me(Me.tableContacts.ContactTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactTypeDescNull() As Boolean
            Return Me.IsNull(Me.tableContacts.ContactTypeDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactTypeDescNull()
            Me(Me.tableContacts.ContactTypeDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True after SetPercentageOfTypeNull; the getter then returns 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageOfTypeNull() As Boolean
            Return Me.IsNull(Me.tableContacts.PercentageOfTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageOfTypeNull()
            Me(Me.tableContacts.PercentageOfTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTitleCdNull() As Boolean
            Return Me.IsNull(Me.tableContacts.TitleCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTitleCdNull()
            Me(Me.tableContacts.TitleCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableContacts.TitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTitleNull()
            Me(Me.tableContacts.TitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateAssociatedNull() As Boolean
            Return Me.IsNull(Me.tableContacts.DateAssociatedColumn)
        End Function
        
        ''' <summary>
        ''' After this call the DateAssociated getter throws until a date is stored again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateAssociatedNull()
            Me(Me.tableContacts.DateAssociatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateDisassociatedNull() As Boolean
            Return Me.IsNull(Me.tableContacts.DateDisassociatedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateDisassociatedNull()
            Me(Me.tableContacts.DateDisassociatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tableContacts.ActiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActiveNull()
            Me(Me.tableContacts.ActiveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContactIDNull() As Boolean
            Return Me.IsNull(Me.tableContacts.ContactIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContactIDNull()
            Me(Me.tableContacts.ContactIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalutationNull() As Boolean
            Return Me.IsNull(Me.tableContacts.SalutationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalutationNull()
            Me(Me.tableContacts.SalutationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableContacts.FirstNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstNameNull()
            Me(Me.tableContacts.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMiddleInitialNull() As Boolean
            Return Me.IsNull(Me.tableContacts.MiddleInitialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMiddleInitialNull()
            Me(Me.tableContacts.MiddleInitialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableContacts.LastNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastNameNull()
            Me(Me.tableContacts.LastNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSuffixNull() As Boolean
            Return Me.IsNull(Me.tableContacts.SuffixColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSuffixNull()
            Me(Me.tableContacts.SuffixColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTelephoneNull() As Boolean
            Return Me.IsNull(Me.tableContacts.TelephoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTelephoneNull()
            Me(Me.tableContacts.TelephoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExtensionNull() As Boolean
            Return Me.IsNull(Me.tableContacts.ExtensionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExtensionNull()
            Me(Me.tableContacts.ExtensionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCellNumberNull() As Boolean
            Return Me.IsNull(Me.tableContacts.CellNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCellNumberNull()
            Me(Me.tableContacts.CellNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFaxNumberNull() As Boolean
            Return Me.IsNull(Me.tableContacts.FaxNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFaxNumberNull()
            Me(Me.tableContacts.FaxNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSSNNull() As Boolean
            Return Me.IsNull(Me.tableContacts.SSNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSSNNull()
            Me(Me.tableContacts.SSNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateOfBirthNull() As Boolean
            Return Me.IsNull(Me.tableContacts.DateOfBirthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateOfBirthNull()
            Me(Me.tableContacts.DateOfBirthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailAddress1Null() As Boolean
            Return Me.IsNull(Me.tableContacts.EmailAddress1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailAddress1Null()
            Me(Me.tableContacts.EmailAddress1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailAddress2Null() As Boolean
            Return Me.IsNull(Me.tableContacts.EmailAddress2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailAddress2Null()
            Me(Me.tableContacts.EmailAddress2Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The check to make before reading WicStores when Nothing is unwanted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicStoresNull() As Boolean
            Return Me.IsNull(Me.tableContacts.WicStoresColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicStoresNull()
            Me(Me.tableContacts.WicStoresColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonWICStoresNull() As Boolean
            Return Me.IsNull(Me.tableContacts.NonWICStoresColumn)
        End Function
        
        ''' <summary>
        ''' Leaves NonWICStores as DBNull, so its getter returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonWICStoresNull()
            Me(Me.tableContacts.NonWICStoresColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AddressesRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The row the event concerns. It is the live row object, so reading it later shows its
        ''' state at that later time.
        ''' </summary>
        Private eventRow As AddressesRow
        
        ''' <summary>
        ''' What happened to the row: add, change, delete, commit and so on, as passed in by the
        ''' table's On* overrides.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores both values unchanged; the table's On* overrides create a new instance for each
        ''' event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AddressesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AddressesRow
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
    Public Class ContactsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The live ContactsRow the event concerns, the same object as in the table.
        ''' </summary>
        Private eventRow As ContactsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the row and action passed by the ContactsDataTable On* overrides.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ContactsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ContactsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The DataRowAction reported by the base event, such as Add, Change or Delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
