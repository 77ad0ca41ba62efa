' A typed DataSet that holds two string-only tables of history records: BFHistory, keyed by
' StateWICID plus ChangedDTTM, and BFReasonsStoppedHistory, keyed by StateWICID plus
' StoppedBFReason plus ChangedDTTM. The outer class creates both tables in InitClass and keeps
' private fields pointing at them. InitVars must rebind those fields after cloning, deserializing,
' XML reading or removing a table, or the typed properties return stale references. Each nested
' table class builds its columns and primary-key constraint, offers typed add, find and remove
' methods, and re-raises the base row events with typed arguments. Row classes read and write
' their values through the column fields cached in their table, and the optional columns turn
' DBNull into Nothing.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsBFHistory"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsBFHistory
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Cached typed reference to the table named BFReasonsStoppedHistory in MyBase.Tables.
    ''' InitClass sets it and InitVars resets it. It becomes Nothing once that table is gone and
    ''' SchemaChanged has run InitVars. The public property returns this field as is, so any path
    ''' that replaces tables must call InitVars afterwards.
    ''' </summary>
    Private tableBFReasonsStoppedHistory As BFReasonsStoppedHistoryDataTable
    
    ''' <summary>
    ''' Cached typed reference to the BFHistory table. It follows the same rules as
    ''' tableBFReasonsStoppedHistory: InitClass assigns it, InitVars rebinds it by table name, and
    ''' it is Nothing when no table of that name exists.
    ''' </summary>
    Private tableBFHistory As BFHistoryDataTable
    
    ''' <summary>
    ''' Backing field for the overridden SchemaSerializationMode property. It starts as
    ''' IncludeSchema and InitClass assigns the same value again. Clone copies it by hand, because
    ''' it is a plain field and not part of the cloned schema.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds the fixed schema for a new, empty instance. InitClass runs between BeginInit and
    ''' EndInit so that the tables and constraints are committed together. The collection-change
    ''' handlers are attached only after both tables exist.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' A single delegate serves both the table and the relation collections. SchemaChanged
        ' reacts only to removals, so later additions do not rebind the cached table fields.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Serialization constructor. Passing False as the last base argument stops the base class from
    ''' building the schema, so this constructor rebuilds the typed tables itself before loading the
    ''' serialized rows.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In the binary format the base constructor has already restored the table objects as
        ' typed instances, and each table's serialization constructor has bound its own column
        ' fields. That is why only the two table fields are rebound here, with InitVars(False),
        ' before returning early.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' Outside the binary format the schema travels as an XML string stored under the key
        ' XmlSchema. It is read in both of the branches below.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' The schema is first loaded into a plain DataSet, so that tables of the two known
            ' names can be swapped for typed instances before any columns exist.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("BFReasonsStoppedHistory")) Is Nothing) Then
                ' The Friend constructor copies only the table name and settings and adds no
                ' columns. The columns and constraints for this empty typed shell arrive through
                ' the Merge call further down. A table of any other name in the schema is not
                ' wrapped here; it is added untyped by that Merge.
                MyBase.Tables.Add(New BFReasonsStoppedHistoryDataTable(ds.Tables("BFReasonsStoppedHistory")))
            End If
            If (Not (ds.Tables("BFHistory")) Is Nothing) Then
                MyBase.Tables.Add(New BFHistoryDataTable(ds.Tables("BFHistory")))
            End If
            ' Dataset-level settings are copied before the Merge, so that the CaseSensitive,
            ' Locale and EnforceConstraints values from the stream are already in force when the
            ' merged constraints are created.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The Merge uses MissingSchemaAction.Add, which copies the columns and constraints
            ' from the plain DataSet into the same-named typed tables. With preserveChanges set to
            ' False, incoming values replace existing ones.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' This InitVars call binds the column fields of each typed table, which were still
            ' Nothing because their columns came from the Merge and not from InitClass.
            Me.InitVars
        Else
            ' When the stream excludes the schema, it is read straight into this instance instead
            ' of going through a plain DataSet.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the serialized rows. This must come after the schema setup above, because the rows
        ' are matched to columns by name.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field, not a fresh lookup, so after a table is removed it gives Nothing
    ''' rather than throwing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BFReasonsStoppedHistory() As BFReasonsStoppedHistoryDataTable
        Get
            Return Me.tableBFReasonsStoppedHistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BFHistory() As BFHistoryDataTable
        Get
            Return Me.tableBFHistory
        End Get
    End Property
    
    ''' <summary>
    ''' Overridden so that the mode can be stored in this class's own field and shown in the
    ''' designer. The setter does no validation.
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
    ''' Shadows the base property only to hide it from designer serialization. It returns the same
    ''' collection, so removing a table through it still fires SchemaChanged.
    ''' </summary>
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
    
    ''' <summary>
    ''' Rebuilds the fixed two-table schema through InitClass inside BeginInit and EndInit, exactly
    ''' as the public constructor does, but without attaching the collection handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone creates a new dsBFHistory with the same schema but no rows. InitVars then
    ''' points the clone's cached fields at its own tables instead of leaving them at the ones
    ''' InitClass made.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsBFHistory = CType(MyBase.Clone,dsBFHistory)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from writing out the table and relation collections,
    ''' since InitClass recreates both tables on construction.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads XML into this instance. When the XML carries its own schema, everything is cleared and
    ''' rebuilt through a plain DataSet, as in the serialization constructor. Otherwise the XML is
    ''' read into the existing typed tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset drops the tables made by InitClass. Without it, the tables added next would
            ' clash by name with the existing ones.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' Here ReadXml reads both the schema and the rows into the plain DataSet. The Merge
            ' below therefore brings in the data as well as the columns.
            ds.ReadXml(reader)
            If (Not (ds.Tables("BFReasonsStoppedHistory")) Is Nothing) Then
                MyBase.Tables.Add(New BFReasonsStoppedHistoryDataTable(ds.Tables("BFReasonsStoppedHistory")))
            End If
            If (Not (ds.Tables("BFHistory")) Is Nothing) Then
                MyBase.Tables.Add(New BFHistoryDataTable(ds.Tables("BFHistory")))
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
            ' Without an inline schema, ReadXml fills the tables built by InitClass. InitVars then
            ' rebinds the fields in case reading changed the table collection.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the schema as an XmlSchema object by writing this instance's schema to memory and
    ''' parsing it back. Both GetTypedDataSetSchema and GetTypedTableSchema rely on it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinds the stream after writing. Without this, XmlSchema.Read would start at the end of
        ' the stream and find no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shorthand for InitVars(True). It rebinds both the table fields and each table's column
    ''' fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks up each table by its fixed name. Passing initTable as False skips the per-table column
    ''' rebinding when the column fields are already valid, as on the binary deserialization path.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' A missing table gives Nothing, which the CType accepts. A table of that name that is not
        ' the typed class would make the CType throw InvalidCastException.
        Me.tableBFReasonsStoppedHistory = CType(MyBase.Tables("BFReasonsStoppedHistory"),BFReasonsStoppedHistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBFReasonsStoppedHistory) Is Nothing) Then
                Me.tableBFReasonsStoppedHistory.InitVars
            End If
        End If
        Me.tableBFHistory = CType(MyBase.Tables("BFHistory"),BFHistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBFHistory) Is Nothing) Then
                Me.tableBFHistory.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the dataset name, namespace, constraint enforcement and mode, then creates and adds the
    ''' two typed tables. Each field is assigned before its Add call, so the cached reference and
    ''' the collection entry are the same object. CaseSensitive is not set here and keeps its
    ''' default of False, which affects key matching in both tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsBFHistory"
        Me.Prefix = ""
        ' This namespace is written into the XML and into the schema target namespace.
        ' GetTypedDataSetSchema uses it for its wildcard, and GetTypedTableSchema uses it for its
        ' fixed namespace attribute.
        Me.Namespace = "http://tempuri.org/dsBFHistory.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBFReasonsStoppedHistory = New BFReasonsStoppedHistoryDataTable()
        MyBase.Tables.Add(Me.tableBFReasonsStoppedHistory)
        Me.tableBFHistory = New BFHistoryDataTable()
        MyBase.Tables.Add(Me.tableBFHistory)
    End Sub
    
    ''' <summary>
    ''' The component model finds methods named ShouldSerialize followed by a property name.
    ''' Returning False keeps the designer from persisting the BFReasonsStoppedHistory property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBFReasonsStoppedHistory() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Same designer hook for the BFHistory property. It returns False because the table comes from
    ''' InitClass and not from designer code.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBFHistory() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Handles changes to the table and relation collections. Only a removal triggers InitVars. For
    ''' example, Tables.Remove on BFHistory leaves MyBase.Tables without that name, so
    ''' tableBFHistory becomes Nothing and the BFHistory property stops returning the detached
    ''' table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider named by the XmlSchemaProviderAttribute on the class. It returns a complex
    ''' type holding one wildcard element in this dataset's namespace, and it adds the full dataset
    ''' schema to xs unless an identical one is already present.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A throwaway instance is built only to read its namespace and produce its schema, so each
        ' call pays for a full InitClass.
        Dim ds As dsBFHistory = New dsBFHistory()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Schemas with the same target namespace are compared by their serialized bytes, so adding
        ' an identical schema twice is skipped while a different one is still added.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The candidate schema is serialized once into s1. Each existing schema is then
                ' written into s2 for comparison.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 before each candidate, so bytes left over from a
                    ' longer earlier schema cannot pollute the comparison.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of different lengths cannot match, so only equal lengths go on to
                    ' the byte-by-byte check.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' This loop advances both streams while their bytes agree. For two 5-byte
                        ' streams that differ at the third byte, the third ReadByte leaves s1 at
                        ' position 3 and the loop stops. Position 3 is not 5, so they differ.
                        ' Identical streams run until position 5 equals the length.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 means every byte matched. The type is returned
                        ' without adding a duplicate, and the Finally block still closes both
                        ' streams.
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
        ' This point is reached when xs has no schema for the namespace, or when none of them
        ' matched byte for byte. The new schema is then added.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Handler type for the four typed events of BFReasonsStoppedHistoryDataTable. Its argument
    ''' carries the typed row and the DataRowAction.
    ''' </summary>
    Public Delegate Sub BFReasonsStoppedHistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As BFReasonsStoppedHistoryRowChangeEvent)
    
    ''' <summary>
    ''' Handler type for the four typed events of BFHistoryDataTable.
    ''' </summary>
    Public Delegate Sub BFHistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As BFHistoryRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class BFReasonsStoppedHistoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of BFReasonsStoppedHistoryRow)
        
        ''' <summary>
        ''' Column fields of this table. InitClass assigns them when the table is built and InitVars
        ''' rebinds them by name after a clone or deserialization. The typed column properties and
        ''' every row accessor depend on them being current.
        ''' </summary>
        Private columnStateWICID As Global.System.Data.DataColumn
        
        Private columnChangedDTTM As Global.System.Data.DataColumn
        
        Private columnStoppedBFReason As Global.System.Data.DataColumn
        
        Private columnCreateUserID As Global.System.Data.DataColumn
        
        Private columnCreateDTTM As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates a standalone table with its five columns and key. TableName is set before
        ''' InitClass, so the table already carries its fixed name when the dataset adds it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BFReasonsStoppedHistory"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Creates an empty shell that copies only settings from an untyped table, for the
        ''' schema-reading paths in dsBFHistory. The source table must belong to a DataSet, because
        ''' its DataSet settings are read here. Columns are added later by a Merge.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' A setting is copied only when it differs from the source's DataSet, so values the
            ' source merely inherited stay inherited here. For example, if the source table is
            ' case-sensitive but its DataSet is not, CaseSensitive is set to True.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString names, so two culture objects with the same
            ' name count as equal and nothing is copied.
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
        ''' Binary serialization constructor. The base restores the columns, so InitVars only has to
        ''' bind the cached column fields to them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached column, which is Nothing if InitVars found no column named
        ''' StateWICID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWICID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChangedDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedDTTM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StoppedBFReasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStoppedBFReason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateDTTM
            End Get
        End Property
        
        ''' <summary>
        ''' Number of rows in the table, read from Rows.Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer. An index outside the range 0 to Count minus 1 makes the Rows lookup
        ''' throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BFReasonsStoppedHistoryRow
            Get
                Return CType(Me.Rows(index),BFReasonsStoppedHistoryRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised from OnRowChanging with the typed row, before the change is committed.
        ''' </summary>
        Public Event BFReasonsStoppedHistoryRowChanging As BFReasonsStoppedHistoryRowChangeEventHandler
        
        Public Event BFReasonsStoppedHistoryRowChanged As BFReasonsStoppedHistoryRowChangeEventHandler
        
        Public Event BFReasonsStoppedHistoryRowDeleting As BFReasonsStoppedHistoryRowChangeEventHandler
        
        Public Event BFReasonsStoppedHistoryRowDeleted As BFReasonsStoppedHistoryRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row made by NewBFReasonsStoppedHistoryRow. While constraints are enforced, a
        ''' duplicate key or a missing key value makes Rows.Add throw, and the row stays detached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBFReasonsStoppedHistoryRow(ByVal row As BFReasonsStoppedHistoryRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call. The parameters follow column order, not key
        ''' order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBFReasonsStoppedHistoryRow(ByVal StateWICID As String, ByVal ChangedDTTM As String, ByVal StoppedBFReason As String, ByVal CreateUserID As String, ByVal CreateDTTM As String) As BFReasonsStoppedHistoryRow
            Dim rowBFReasonsStoppedHistoryRow As BFReasonsStoppedHistoryRow = CType(Me.NewRow,BFReasonsStoppedHistoryRow)
            ' The array order must match the column order set in InitClass: StateWICID,
            ' ChangedDTTM, StoppedBFReason, CreateUserID, CreateDTTM. Swapping two entries would
            ' put the values in the wrong columns without any error, because every column is a
            ' String.
            Dim columnValuesArray() As Object = New Object() {StateWICID, ChangedDTTM, StoppedBFReason, CreateUserID, CreateDTTM}
            rowBFReasonsStoppedHistoryRow.ItemArray = columnValuesArray
            ' The unique key is checked here. Adding a second row with the same StateWICID,
            ' StoppedBFReason and ChangedDTTM throws a ConstraintException while constraints are
            ' enforced.
            Me.Rows.Add(rowBFReasonsStoppedHistoryRow)
            Return rowBFReasonsStoppedHistoryRow
        End Function
        
        ''' <summary>
        ''' Looks up a row by its primary key and returns Nothing when no row matches. The arguments
        ''' follow the key order, which differs from the column order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByStateWICIDStoppedBFReasonChangedDTTM(ByVal StateWICID As String, ByVal StoppedBFReason As String, ByVal ChangedDTTM As String) As BFReasonsStoppedHistoryRow
            ' The key array order StateWICID, StoppedBFReason, ChangedDTTM matches the columns of
            ' Constraint1. For example, a row added with the values A1, T3, R2 is found by passing
            ' A1, R2, T3. Because CaseSensitive keeps its default of False, passing a1 instead of
            ' A1 also matches.
            Return CType(Me.Rows.Find(New Object() {StateWICID, StoppedBFReason, ChangedDTTM}),BFReasonsStoppedHistoryRow)
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance from CreateInstance. InitVars then
        ''' binds the clone's fields to its own columns rather than leaving those set by InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BFReasonsStoppedHistoryDataTable = CType(MyBase.Clone,BFReasonsStoppedHistoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base cloning and copying paths create this typed class instead of a plain
        ''' DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BFReasonsStoppedHistoryDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds each column field by name. A name missing from Columns leaves its field Nothing,
        ''' and any row accessor that uses that field will fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnStateWICID = MyBase.Columns("StateWICID")
            Me.columnChangedDTTM = MyBase.Columns("ChangedDTTM")
            Me.columnStoppedBFReason = MyBase.Columns("StoppedBFReason")
            Me.columnCreateUserID = MyBase.Columns("CreateUserID")
            Me.columnCreateDTTM = MyBase.Columns("CreateDTTM")
        End Sub
        
        ''' <summary>
        ''' Adds the five String columns in a fixed order, then makes StateWICID, StoppedBFReason
        ''' and ChangedDTTM the primary key. The two Create columns stay nullable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnStateWICID = New Global.System.Data.DataColumn("StateWICID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWICID)
            Me.columnChangedDTTM = New Global.System.Data.DataColumn("ChangedDTTM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedDTTM)
            Me.columnStoppedBFReason = New Global.System.Data.DataColumn("StoppedBFReason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStoppedBFReason)
            Me.columnCreateUserID = New Global.System.Data.DataColumn("CreateUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateUserID)
            Me.columnCreateDTTM = New Global.System.Data.DataColumn("CreateDTTM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateDTTM)
            ' Passing True as the last argument makes this unique constraint the table's primary
            ' key, which Rows.Find needs. Its column order sets the key order used by
            ' FindByStateWICIDStoppedBFReasonChangedDTTM.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnStateWICID, Me.columnStoppedBFReason, Me.columnChangedDTTM}, true))
            ' The three key columns reject DBNull, so a row missing any part of its key fails on
            ' Rows.Add.
            Me.columnStateWICID.AllowDBNull = false
            Me.columnChangedDTTM.AllowDBNull = false
            Me.columnStoppedBFReason.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row. It joins the table only through
        ''' AddBFReasonsStoppedHistoryRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBFReasonsStoppedHistoryRow() As BFReasonsStoppedHistoryRow
            Return CType(Me.NewRow,BFReasonsStoppedHistoryRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this, so every row the table creates is a
        ''' BFReasonsStoppedHistoryRow, which is why the CTypes elsewhere succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BFReasonsStoppedHistoryRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class which row type the table holds. It must agree with
        ''' NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BFReasonsStoppedHistoryRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so untyped RowChanged listeners see the change before typed
        ''' listeners do. The typed event is raised only when a handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' BFReasonsStoppedHistoryRowChangedEvent is the delegate field that Visual Basic
            ' creates for the event, and it is Nothing while there are no subscribers. Skipping
            ' RaiseEvent then avoids building an unused argument object.
            If (Not (Me.BFReasonsStoppedHistoryRowChangedEvent) Is Nothing) Then
                RaiseEvent BFReasonsStoppedHistoryRowChanged(Me, New BFReasonsStoppedHistoryRowChangeEvent(CType(e.Row,BFReasonsStoppedHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same ordering as OnRowChanged. The base event runs before the typed
        ''' BFReasonsStoppedHistoryRowChanging event, and an exception thrown by a handler aborts
        ''' the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BFReasonsStoppedHistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent BFReasonsStoppedHistoryRowChanging(Me, New BFReasonsStoppedHistoryRowChangeEvent(CType(e.Row,BFReasonsStoppedHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raises the typed Deleted event after the base one, passing the row and its action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BFReasonsStoppedHistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent BFReasonsStoppedHistoryRowDeleted(Me, New BFReasonsStoppedHistoryRowChangeEvent(CType(e.Row,BFReasonsStoppedHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raises the typed Deleting event after the base one, before the deletion is applied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BFReasonsStoppedHistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent BFReasonsStoppedHistoryRowDeleting(Me, New BFReasonsStoppedHistoryRowChangeEvent(CType(e.Row,BFReasonsStoppedHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once, without leaving a Deleted row
        ''' behind for later change tracking.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBFReasonsStoppedHistoryRow(ByVal row As BFReasonsStoppedHistoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for using this table alone in XML serialization. It builds a type of
        ''' schema elements followed by a diffgram element, with fixed namespace and tableTypeName
        ''' attributes. It then adds the dataset schema to xs unless a byte-identical one is already
        ''' there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBFHistory = New dsBFHistory()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Elements in the XML Schema namespace may appear zero or more times, with
            ' Decimal.MaxValue standing for no upper bound. They are validated laxly.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Exactly one element from the diffgram namespace is then required, since MinOccurs is
            ' 1 and MaxOccurs keeps its default.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            ' The fixed namespace attribute carries the dataset namespace set by InitClass, read
            ' from the throwaway instance built above.
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            ' The fixed tableTypeName attribute names this class, so readers of the schema can
            ' tell which typed table it describes.
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "BFReasonsStoppedHistoryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same byte-by-byte duplicate check as in GetTypedDataSetSchema: an identical schema
            ' already in xs for this namespace returns the type early, and anything else is added.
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
                            
                            ' Stops at the first differing byte, or at the end of s1. Reaching the
                            ' end means all bytes matched.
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
            ' No identical schema was found, so the dataset schema is added to xs.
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
    Public Class BFHistoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of BFHistoryRow)
        
        ''' <summary>
        ''' Column fields for the twelve BFHistory columns. InitClass sets them and InitVars rebinds
        ''' them by name, and the BFHistoryRow accessors read them through the table.
        ''' </summary>
        Private columnStateWICID As Global.System.Data.DataColumn
        
        Private columnChangedDTTM As Global.System.Data.DataColumn
        
        Private columnAgeCategory As Global.System.Data.DataColumn
        
        Private columnEverBreastfed As Global.System.Data.DataColumn
        
        Private columnCurrentlyBreastfed As Global.System.Data.DataColumn
        
        Private columnAmountBreastfeeding As Global.System.Data.DataColumn
        
        Private columnBreastFeedingBegan As Global.System.Data.DataColumn
        
        Private columnBreastFeedingEnd As Global.System.Data.DataColumn
        
        Private columnSuppFeedBeganDate As Global.System.Data.DataColumn
        
        Private columnCurrentlyBreastfedBeyondOneYear As Global.System.Data.DataColumn
        
        Private columnCreateUserID As Global.System.Data.DataColumn
        
        Private columnCreateDTTM As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates a standalone BFHistory table with its twelve columns and two-column key, inside
        ''' BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BFHistory"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Empty typed shell for the schema-reading paths. It follows the same rules as the
        ''' BFReasonsStoppedHistoryDataTable shell: the source must belong to a DataSet, only
        ''' settings that differ from it are copied, and columns arrive by Merge.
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
        ''' Binary serialization constructor. The base restores the columns, and InitVars binds the
        ''' cached fields.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateWICIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateWICID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChangedDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangedDTTM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgeCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgeCategory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EverBreastfedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEverBreastfed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrentlyBreastfedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentlyBreastfed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmountBreastfeedingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountBreastfeeding
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BreastFeedingBeganColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBreastFeedingBegan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BreastFeedingEndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBreastFeedingEnd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SuppFeedBeganDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuppFeedBeganDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrentlyBreastfedBeyondOneYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentlyBreastfedBeyondOneYear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateDTTM
            End Get
        End Property
        
        ''' <summary>
        ''' Number of rows in the table, read from Rows.Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer. An index outside the range 0 to Count minus 1 makes the Rows lookup
        ''' throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BFHistoryRow
            Get
                Return CType(Me.Rows(index),BFHistoryRow)
            End Get
        End Property
        
        Public Event BFHistoryRowChanging As BFHistoryRowChangeEventHandler
        
        Public Event BFHistoryRowChanged As BFHistoryRowChangeEventHandler
        
        Public Event BFHistoryRowDeleting As BFHistoryRowChangeEventHandler
        
        Public Event BFHistoryRowDeleted As BFHistoryRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row made by NewBFHistoryRow. A repeated StateWICID and ChangedDTTM pair, or a
        ''' DBNull in either, makes Rows.Add throw while constraints are enforced.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBFHistoryRow(ByVal row As BFHistoryRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row from twelve strings given in column order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBFHistoryRow(ByVal StateWICID As String, ByVal ChangedDTTM As String, ByVal AgeCategory As String, ByVal EverBreastfed As String, ByVal CurrentlyBreastfed As String, ByVal AmountBreastfeeding As String, ByVal BreastFeedingBegan As String, ByVal BreastFeedingEnd As String, ByVal SuppFeedBeganDate As String, ByVal CurrentlyBreastfedBeyondOneYear As String, ByVal CreateUserID As String, ByVal CreateDTTM As String) As BFHistoryRow
            Dim rowBFHistoryRow As BFHistoryRow = CType(Me.NewRow,BFHistoryRow)
            ' The order must match InitClass exactly, from StateWICID through CreateDTTM. All
            ' twelve columns are Strings, so misplaced values are stored without complaint.
            Dim columnValuesArray() As Object = New Object() {StateWICID, ChangedDTTM, AgeCategory, EverBreastfed, CurrentlyBreastfed, AmountBreastfeeding, BreastFeedingBegan, BreastFeedingEnd, SuppFeedBeganDate, CurrentlyBreastfedBeyondOneYear, CreateUserID, CreateDTTM}
            rowBFHistoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBFHistoryRow)
            Return rowBFHistoryRow
        End Function
        
        ''' <summary>
        ''' Returns the row with this StateWICID and ChangedDTTM, or Nothing. Matching is on exact
        ''' strings, apart from case, so the same moment written in two different text formats gives
        ''' two different keys.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByStateWICIDChangedDTTM(ByVal StateWICID As String, ByVal ChangedDTTM As String) As BFHistoryRow
            ' Here the key order StateWICID, ChangedDTTM is the same as the column order and the
            ' order in Constraint1.
            Return CType(Me.Rows.Find(New Object() {StateWICID, ChangedDTTM}),BFHistoryRow)
        End Function
        
        ''' <summary>
        ''' Clone and rebind. Without InitVars the clone's column fields would still point at the
        ''' columns InitClass created in CreateInstance.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BFHistoryDataTable = CType(MyBase.Clone,BFHistoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BFHistoryDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds all twelve column fields by name. Any missing name leaves its field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnStateWICID = MyBase.Columns("StateWICID")
            Me.columnChangedDTTM = MyBase.Columns("ChangedDTTM")
            Me.columnAgeCategory = MyBase.Columns("AgeCategory")
            Me.columnEverBreastfed = MyBase.Columns("EverBreastfed")
            Me.columnCurrentlyBreastfed = MyBase.Columns("CurrentlyBreastfed")
            Me.columnAmountBreastfeeding = MyBase.Columns("AmountBreastfeeding")
            Me.columnBreastFeedingBegan = MyBase.Columns("BreastFeedingBegan")
            Me.columnBreastFeedingEnd = MyBase.Columns("BreastFeedingEnd")
            Me.columnSuppFeedBeganDate = MyBase.Columns("SuppFeedBeganDate")
            Me.columnCurrentlyBreastfedBeyondOneYear = MyBase.Columns("CurrentlyBreastfedBeyondOneYear")
            Me.columnCreateUserID = MyBase.Columns("CreateUserID")
            Me.columnCreateDTTM = MyBase.Columns("CreateDTTM")
        End Sub
        
        ''' <summary>
        ''' Adds twelve String columns, then makes StateWICID with ChangedDTTM the primary key. Only
        ''' those two columns are non-nullable, so every other value, AgeCategory included, may be
        ''' DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnStateWICID = New Global.System.Data.DataColumn("StateWICID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateWICID)
            Me.columnChangedDTTM = New Global.System.Data.DataColumn("ChangedDTTM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangedDTTM)
            Me.columnAgeCategory = New Global.System.Data.DataColumn("AgeCategory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgeCategory)
            Me.columnEverBreastfed = New Global.System.Data.DataColumn("EverBreastfed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEverBreastfed)
            Me.columnCurrentlyBreastfed = New Global.System.Data.DataColumn("CurrentlyBreastfed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentlyBreastfed)
            Me.columnAmountBreastfeeding = New Global.System.Data.DataColumn("AmountBreastfeeding", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountBreastfeeding)
            Me.columnBreastFeedingBegan = New Global.System.Data.DataColumn("BreastFeedingBegan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBreastFeedingBegan)
            Me.columnBreastFeedingEnd = New Global.System.Data.DataColumn("BreastFeedingEnd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBreastFeedingEnd)
            Me.columnSuppFeedBeganDate = New Global.System.Data.DataColumn("SuppFeedBeganDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuppFeedBeganDate)
            Me.columnCurrentlyBreastfedBeyondOneYear = New Global.System.Data.DataColumn("CurrentlyBreastfedBeyondOneYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentlyBreastfedBeyondOneYear)
            Me.columnCreateUserID = New Global.System.Data.DataColumn("CreateUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateUserID)
            Me.columnCreateDTTM = New Global.System.Data.DataColumn("CreateDTTM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateDTTM)
            ' The True argument makes this two-column unique constraint the primary key used by
            ' FindByStateWICIDChangedDTTM.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnStateWICID, Me.columnChangedDTTM}, true))
            Me.columnStateWICID.AllowDBNull = false
            Me.columnChangedDTTM.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed BFHistoryRow that is not yet in the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBFHistoryRow() As BFHistoryRow
            Return CType(Me.NewRow,BFHistoryRow)
        End Function
        
        ''' <summary>
        ''' Ensures that every row the base NewRow creates is a BFHistoryRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BFHistoryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BFHistoryRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, and the typed BFHistoryRowChanged event is raised only when
        ''' BFHistoryRowChangedEvent has subscribers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BFHistoryRowChangedEvent) Is Nothing) Then
                RaiseEvent BFHistoryRowChanged(Me, New BFHistoryRowChangeEvent(CType(e.Row,BFHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Typed Changing event, raised after the base one and before the change is committed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BFHistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent BFHistoryRowChanging(Me, New BFHistoryRowChangeEvent(CType(e.Row,BFHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Typed Deleted event, raised after the base one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BFHistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent BFHistoryRowDeleted(Me, New BFHistoryRowChangeEvent(CType(e.Row,BFHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Typed Deleting event, raised after the base one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BFHistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent BFHistoryRowDeleting(Me, New BFHistoryRowChangeEvent(CType(e.Row,BFHistoryRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from Rows at once, without keeping a Deleted row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBFHistoryRow(ByVal row As BFHistoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema provider as for BFReasonsStoppedHistoryDataTable, except that tableTypeName
        ''' is fixed to BFHistoryDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBFHistory = New dsBFHistory()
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
            attribute2.FixedValue = "BFHistoryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Skips adding the dataset schema when xs already holds a byte-identical schema for
            ' the same target namespace.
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
            ' No identical schema was found, so the dataset schema is added to xs.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BFReasonsStoppedHistoryRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cached once in the constructor so that accessors reach the column
        ''' fields without casting each time.
        ''' </summary>
        Private tableBFReasonsStoppedHistory As BFReasonsStoppedHistoryDataTable
        
        ''' <summary>
        ''' The DataRowBuilder ties the row to the table that created it, so Me.Table is already set
        ''' when it is cast here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBFReasonsStoppedHistory = CType(Me.Table,BFReasonsStoppedHistoryDataTable)
        End Sub
        
        ''' <summary>
        ''' No DBNull check here, because the column is part of the key and rejects DBNull. A
        ''' detached new row whose StateWICID was never set still holds DBNull, however, and the
        ''' String cast then throws InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWICID() As String
            Get
                Return CType(Me(Me.tableBFReasonsStoppedHistory.StateWICIDColumn),String)
            End Get
            Set
                Me(Me.tableBFReasonsStoppedHistory.StateWICIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Key column without a DBNull check, like StateWICID. It is stored as a String, not a
        ''' date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChangedDTTM() As String
            Get
                Return CType(Me(Me.tableBFReasonsStoppedHistory.ChangedDTTMColumn),String)
            End Get
            Set
                Me(Me.tableBFReasonsStoppedHistory.ChangedDTTMColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Third key column, read without a DBNull check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StoppedBFReason() As String
            Get
                Return CType(Me(Me.tableBFReasonsStoppedHistory.StoppedBFReasonColumn),String)
            End Get
            Set
                Me(Me.tableBFReasonsStoppedHistory.StoppedBFReasonColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable column. The getter returns Nothing for DBNull instead of failing the cast, so
        ''' callers cannot tell DBNull apart from a missing value without IsCreateUserIDNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateUserID() As String
            Get
                If Me.IsCreateUserIDNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableBFReasonsStoppedHistory.CreateUserIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBFReasonsStoppedHistory.CreateUserIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable column that returns Nothing for DBNull, like CreateUserID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDTTM() As String
            Get
                If Me.IsCreateDTTMNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableBFReasonsStoppedHistory.CreateDTTMColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBFReasonsStoppedHistory.CreateDTTMColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' True when CreateUserID holds DBNull. The CreateUserID getter checks this before casting.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateUserIDNull() As Boolean
            Return Me.IsNull(Me.tableBFReasonsStoppedHistory.CreateUserIDColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull itself, which the getter then reports as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateUserIDNull()
            Me(Me.tableBFReasonsStoppedHistory.CreateUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateDTTMNull() As Boolean
            Return Me.IsNull(Me.tableBFReasonsStoppedHistory.CreateDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateDTTMNull()
            Me(Me.tableBFReasonsStoppedHistory.CreateDTTMColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BFHistoryRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning BFHistoryDataTable, cached at construction for the accessors below.
        ''' </summary>
        Private tableBFHistory As BFHistoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBFHistory = CType(Me.Table,BFHistoryDataTable)
        End Sub
        
        ''' <summary>
        ''' Key column. It is never DBNull once the row is in the table, so it is read without a
        ''' check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateWICID() As String
            Get
                Return CType(Me(Me.tableBFHistory.StateWICIDColumn),String)
            End Get
            Set
                Me(Me.tableBFHistory.StateWICIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Key column, read without a DBNull check. It is kept as a String.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChangedDTTM() As String
            Get
                Return CType(Me(Me.tableBFHistory.ChangedDTTMColumn),String)
            End Get
            Set
                Me(Me.tableBFHistory.ChangedDTTMColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the other nullable columns, AgeCategory does not map DBNull to Nothing. Reading
        ''' it when it is DBNull throws a StrongTypingException that wraps the cast failure, so
        ''' callers should test IsAgeCategoryNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgeCategory() As String
            Get
                Try 
                    Return CType(Me(Me.tableBFHistory.AgeCategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgeCategory' in table 'BFHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBFHistory.AgeCategoryColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable column. The getter returns Nothing for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EverBreastfed() As String
            Get
                If Me.IsEverBreastfedNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableBFHistory.EverBreastfedColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBFHistory.EverBreastfedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable column. The getter returns Nothing for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentlyBreastfed() As String
            Get
                If Me.IsCurrentlyBreastfedNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableBFHistory.CurrentlyBreastfedColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBFHistory.CurrentlyBreastfedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable column. The value is kept as a String and the getter returns Nothing for
        ''' DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmountBreastfeeding() As String
            Get
                If Me.IsAmountBreastfeedingNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableBFHistory.AmountBreastfeedingColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBFHistory.AmountBreastfeedingColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable column. The value is kept as text, not a date, and the getter returns Nothing
        ''' for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BreastFeedingBegan() As String
            Get
                If Me.IsBreastFeedingBeganNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableBFHistory.BreastFeedingBeganColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBFHistory.BreastFeedingBeganColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable column. The value is kept as text, not a date, and the getter returns Nothing
        ''' for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BreastFeedingEnd() As String
            Get
                If Me.IsBreastFeedingEndNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableBFHistory.BreastFeedingEndColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBFHistory.BreastFeedingEndColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable column. The value is kept as text, not a date, and the getter returns Nothing
        ''' for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SuppFeedBeganDate() As String
            Get
                If Me.IsSuppFeedBeganDateNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableBFHistory.SuppFeedBeganDateColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBFHistory.SuppFeedBeganDateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable column. The getter returns Nothing for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentlyBreastfedBeyondOneYear() As String
            Get
                If Me.IsCurrentlyBreastfedBeyondOneYearNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableBFHistory.CurrentlyBreastfedBeyondOneYearColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBFHistory.CurrentlyBreastfedBeyondOneYearColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable column. The getter returns Nothing for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateUserID() As String
            Get
                If Me.IsCreateUserIDNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableBFHistory.CreateUserIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBFHistory.CreateUserIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable column. The getter returns Nothing for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDTTM() As String
            Get
                If Me.IsCreateDTTMNull Then
                    Return Nothing
                Else
                    Return CType(Me(Me.tableBFHistory.CreateDTTMColumn),String)
                End If
            End Get
            Set
                Me(Me.tableBFHistory.CreateDTTMColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The only safe way to test AgeCategory before reading it, since its getter throws on
        ''' DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgeCategoryNull() As Boolean
            Return Me.IsNull(Me.tableBFHistory.AgeCategoryColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull. After this call the AgeCategory getter throws until a string is assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgeCategoryNull()
            Me(Me.tableBFHistory.AgeCategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEverBreastfedNull() As Boolean
            Return Me.IsNull(Me.tableBFHistory.EverBreastfedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEverBreastfedNull()
            Me(Me.tableBFHistory.EverBreastfedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrentlyBreastfedNull() As Boolean
            Return Me.IsNull(Me.tableBFHistory.CurrentlyBreastfedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrentlyBreastfedNull()
            Me(Me.tableBFHistory.CurrentlyBreastfedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountBreastfeedingNull() As Boolean
            Return Me.IsNull(Me.tableBFHistory.AmountBreastfeedingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountBreastfeedingNull()
            Me(Me.tableBFHistory.AmountBreastfeedingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBreastFeedingBeganNull() As Boolean
            Return Me.IsNull(Me.tableBFHistory.BreastFeedingBeganColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBreastFeedingBeganNull()
            Me(Me.tableBFHistory.BreastFeedingBeganColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBreastFeedingEndNull() As Boolean
            Return Me.IsNull(Me.tableBFHistory.BreastFeedingEndColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBreastFeedingEndNull()
            Me(Me.tableBFHistory.BreastFeedingEndColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSuppFeedBeganDateNull() As Boolean
            Return Me.IsNull(Me.tableBFHistory.SuppFeedBeganDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSuppFeedBeganDateNull()
            Me(Me.tableBFHistory.SuppFeedBeganDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True when CurrentlyBreastfedBeyondOneYear holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrentlyBreastfedBeyondOneYearNull() As Boolean
            Return Me.IsNull(Me.tableBFHistory.CurrentlyBreastfedBeyondOneYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrentlyBreastfedBeyondOneYearNull()
            Me(Me.tableBFHistory.CurrentlyBreastfedBeyondOneYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateUserIDNull() As Boolean
            Return Me.IsNull(Me.tableBFHistory.CreateUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateUserIDNull()
            Me(Me.tableBFHistory.CreateUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateDTTMNull() As Boolean
            Return Me.IsNull(Me.tableBFHistory.CreateDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateDTTMNull()
            Me(Me.tableBFHistory.CreateDTTMColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BFReasonsStoppedHistoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The typed row the event refers to, set once in the constructor.
        ''' </summary>
        Private eventRow As BFReasonsStoppedHistoryRow
        
        ''' <summary>
        ''' The DataRowAction passed on from the base event arguments, such as Add, Change or
        ''' Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Pairs the typed row with the action passed in from the table's On-event overrides.
        ''' Neither value is checked or changed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BFReasonsStoppedHistoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BFReasonsStoppedHistoryRow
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
    Public Class BFHistoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The typed BFHistoryRow the event refers to.
        ''' </summary>
        Private eventRow As BFHistoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Holds the BFHistoryRow and the action unchanged for the typed BFHistory events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BFHistoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BFHistoryRow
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
