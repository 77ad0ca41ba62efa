'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsStaffActivity"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsStaffActivity
    Inherits Global.System.Data.DataSet
    
    Private tableStaffActivity_ttx As StaffActivity_ttxDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds the fixed schema inside a BeginInit/EndInit pair: InitClass creates the single
    ''' StaffActivity_ttx table and adds it. Only afterwards are the schema-change handlers
    ''' attached, so adding that table does not reach SchemaChanged. Because the handlers are
    ''' attached to both Tables and Relations, a later removal from either collection re-runs
    ''' InitVars and refreshes the cached table field.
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
    ''' Rebuilds an instance from serialized data. It either takes the table the base class restored
    ''' from the binary format, or rebuilds the schema from the stored XML schema string and then
    ''' loads the rows. The final argument tells the base constructor not to build the schema
    ''' itself, which is why every path below sets up the table and the handlers on its own.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In the binary format the base class has already restored the tables. InitVars(False)
        ' only re-points the cached table field by name and does not ask the table to rebind its
        ' column fields. The method returns early, so the XML schema steps below never run for
        ' binary data.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema is stored under the "XmlSchema" key as one XML Schema string, and both
        ' branches below parse it from that string.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' In IncludeSchema mode the schema is first parsed into a throwaway plain DataSet, so that
        ' the typed table class can wrap the table found there. In the other mode the schema text
        ' is read straight into this instance.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' If the stored schema has no table by this name, no typed table is added, and
            ' InitVars later leaves the cached field as Nothing.
            If (Not (ds.Tables("StaffActivity_ttx")) Is Nothing) Then
                ' The copying constructor takes only table-level settings such as name, prefix and
                ' capacity, and no columns or rows. The columns arrive through the Merge call
                ' below, which adds any missing schema.
                MyBase.Tables.Add(New StaffActivity_ttxDataTable(ds.Tables("StaffActivity_ttx")))
            End If
            ' These dataset-level settings are copied from the parsed schema before the merge, so
            ' the merged content is held under the same name, namespace, locale and constraint
            ' rule.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With preserveChanges set to False and MissingSchemaAction.Add, the merge adds every
            ' column of the parsed table to the still-empty typed table. It also brings in any
            ' other tables or relations the schema declares.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Runs only after the merge so that the typed table's column fields point at the
            ' columns the merge has just created; before the merge they would all be Nothing.
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only once the schema is in place, so the values land in the columns
        ' that were just built.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, so the table additions made during deserialization never
        ' trigger SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached typed table. It is Nothing when the table was removed from Tables, or
    ''' when a deserialized schema did not contain it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property StaffActivity_ttx() As StaffActivity_ttxDataTable
        Get
            Return Me.tableStaffActivity_ttx
        End Get
    End Property
    
    ''' <summary>
    ''' Reads and writes the private field, whose default is IncludeSchema. Clone copies this value
    ''' to the new instance explicitly.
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
    ''' Shadows the base collection only to change its designer serialization visibility to Hidden;
    ''' the same base collection is returned.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' As with Tables, this hides Relations from designer serialization and returns the base
    ''' collection unchanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Rebuilds the fixed schema through InitClass the same way the public constructor does, but
    ''' attaches no schema-change handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The cast relies on the base Clone producing an instance of this same class. InitVars then
    ''' re-points the clone's cached field at the clone's own table rather than this one's. The
    ''' serialization mode is held in a private field, so it is copied over by hand.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsStaffActivity = CType(MyBase.Clone,dsStaffActivity)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from writing the Tables collection into code, because the
    ''' table is always built in InitClass.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning False keeps Relations out of designer-written code as well; this schema declares
    ''' no relations of its own.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Called when XML serialization reads this dataset back. Reset clears the current schema and
    ''' data first, so the table added below does not collide with one of the same name. In
    ''' IncludeSchema mode the XML is read into a plain DataSet, and its table is wrapped and merged
    ''' the same way as in the deserialization constructor. Otherwise the XML is read directly into
    ''' this instance, and InitVars rebinds the fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' ReadXml reads both the inline schema and the data here, so the Merge below copies
            ' columns and rows in one step.
            ds.ReadXml(reader)
            If (Not (ds.Tables("StaffActivity_ttx")) Is Nothing) Then
                MyBase.Tables.Add(New StaffActivity_ttxDataTable(ds.Tables("StaffActivity_ttx")))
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
    
    ''' <summary>
    ''' Turns this dataset's schema into an XmlSchema object by writing it to memory and parsing it
    ''' back. Both static schema providers call this method to obtain the schema they compare and
    ''' add.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The write leaves the stream positioned at its end, so without this rewind the reader
        ' would see no content to parse.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Shorthand that also rebinds the table's own column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Looks the table up by its fixed name each time, so the cached field follows whatever object
    ''' Tables currently holds. If no such table exists the field becomes Nothing. If a table of
    ''' that name exists but is a plain DataTable, the CType raises InvalidCastException.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableStaffActivity_ttx = CType(MyBase.Tables("StaffActivity_ttx"),StaffActivity_ttxDataTable)
        ' The column refresh is skipped when the table is missing; without this check the call
        ' would fail on Nothing.
        If (initTable = true) Then
            If (Not (Me.tableStaffActivity_ttx) Is Nothing) Then
                Me.tableStaffActivity_ttx.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Defines the fixed dataset: its name, an empty prefix, its XML namespace, enforced
    ''' constraints, IncludeSchema mode and one typed table. The cached field is set before the
    ''' table is added, so the field and the Tables entry are the same object.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsStaffActivity"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsStaffActivity.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableStaffActivity_ttx = New StaffActivity_ttxDataTable()
        MyBase.Tables.Add(Me.tableStaffActivity_ttx)
    End Sub
    
    ''' <summary>
    ''' The designer finds this method by its name pattern. Returning False keeps the
    ''' StaffActivity_ttx property out of designer-written code.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeStaffActivity_ttx() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reacts only to removals. Adding a table or relation does not rebind anything, but removing
    ''' one re-runs InitVars. For example, after Tables.Remove of StaffActivity_ttx the cached field
    ''' and the StaffActivity_ttx property both become Nothing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Named by the XmlSchemaProvider attribute on this class, so XML serialization calls it to
    ''' describe the type. It returns a complex type holding a single wildcard element in this
    ''' dataset's namespace. As a side effect it adds the dataset's own schema to the set, unless a
    ''' schema that serializes to the same bytes is already there under the same target namespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsStaffActivity = New dsStaffActivity()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When the set holds nothing for this namespace, the comparison is skipped and the schema
        ' is added at once.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' The dataset schema is written once into s1. Each candidate in the set is written
                ' into s2, so each comparison is between their serialized bytes.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' Truncating s2 lets the one buffer be reused for every candidate, without
                    ' leftover bytes from a longer earlier schema.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of different length are skipped without any byte comparison; for
                    ' example, 812 bytes against 815 moves straight to the next candidate.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Advances both streams in step while their bytes agree. Reaching the end
                        ' of s1 counts as a match. Two 3-byte streams that differ in their first
                        ' byte stop at Position 1, which is not 3, so the search goes on to the
                        ' next candidate.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            ' A match returns without adding, so the same schema is not registered
                            ' twice in the set.
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both memory streams on every exit, including the early
                ' Return on a match.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when the namespace was absent or no candidate matched, so the dataset schema is
        ' added to the set.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events of the table, which pass the typed row and its
    ''' action in one argument object.
    ''' </summary>
    Public Delegate Sub StaffActivity_ttxRowChangeEventHandler(ByVal sender As Object, ByVal e As StaffActivity_ttxRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class StaffActivity_ttxDataTable
        Inherits Global.System.Data.TypedTableBase(Of StaffActivity_ttxRow)
        
        ''' <summary>
        ''' Each column field below caches a column of the table. InitClass creates them, and
        ''' InitVars re-finds them by name after cloning or deserialization. The column properties
        ''' return these fields directly, so a field left Nothing makes the matching property
        ''' Nothing as well.
        ''' </summary>
        Private columnUserId As Global.System.Data.DataColumn
        
        Private columnAgencyId As Global.System.Data.DataColumn
        
        Private columnServiceSiteId As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' This field and the other count fields hold Double columns. The user id, agency id and
        ''' service site id fields, and the two name fields, hold String columns.
        ''' </summary>
        Private columnAPPTSCHEDULEDCOUNT As Global.System.Data.DataColumn
        
        Private columnDEMOUPDATE As Global.System.Data.DataColumn
        
        Private columnINCOMERECORD As Global.System.Data.DataColumn
        
        Private columnHTWTBLOOD As Global.System.Data.DataColumn
        
        Private columnHEALTHINFO As Global.System.Data.DataColumn
        
        Private columnDIETINTAKE As Global.System.Data.DataColumn
        
        Private columnFOODPRESCRIPTION As Global.System.Data.DataColumn
        
        Private columnNUTRITIONEDUCATIONCONTACT As Global.System.Data.DataColumn
        
        Private columnREFERRALCOUNT As Global.System.Data.DataColumn
        
        Private columnCERTSDONE As Global.System.Data.DataColumn
        
        Private columnCHECKSISSUED As Global.System.Data.DataColumn
        
        Private columnSERVICESITENAME As Global.System.Data.DataColumn
        
        Private columnAGENCYNAME As Global.System.Data.DataColumn
        
        Private columnMIDCERTSDONE As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Sets the table name before InitClass runs, so the columns are created inside a table
        ''' that already carries the name the dataset looks up.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "StaffActivity_ttx"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from a table read from schema or XML, and creates no
        ''' columns; they arrive later through Merge. CaseSensitive, Locale and Namespace are copied
        ''' only when they differ from the owning dataset's values, so that otherwise they keep
        ''' following the dataset. The source table must belong to a DataSet, or the comparisons
        ''' fail on Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture name string rather than by object reference.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, whatever the dataset holds.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base class restores the columns and rows from serialized data. InitVars then binds
        ''' the column fields to them, since InitClass does not run on this path.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns the field cached by InitClass or InitVars. The row
        ''' properties use these columns as indexers, so a Nothing here surfaces as a failure inside
        ''' the row accessors.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AgencyIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAgencyId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServiceSiteIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSiteId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APPTSCHEDULEDCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPPTSCHEDULEDCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEMOUPDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEMOUPDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property INCOMERECORDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINCOMERECORD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HTWTBLOODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHTWTBLOOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HEALTHINFOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHEALTHINFO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DIETINTAKEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIETINTAKE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODPRESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODPRESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUTRITIONEDUCATIONCONTACTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUTRITIONEDUCATIONCONTACT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property REFERRALCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREFERRALCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CERTSDONEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCERTSDONE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CHECKSISSUEDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHECKSISSUED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERVICESITENAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERVICESITENAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGENCYNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGENCYNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MIDCERTSDONEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMIDCERTSDONE
            End Get
        End Property
        
        ''' <summary>
        ''' Same value as Rows.Count, including rows marked Deleted but not yet accepted. It is
        ''' hidden from property browsers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast is valid because NewRowFromBuilder makes every row of this table a
        ''' StaffActivity_ttxRow. An index outside 0 to Count - 1 fails inside the Rows indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As StaffActivity_ttxRow
            Get
                Return CType(Me.Rows(index),StaffActivity_ttxRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised by the On-row overrides below, after the base events
        ''' have run. Each carries the row cast to StaffActivity_ttxRow and the DataRowAction.
        ''' </summary>
        Public Event StaffActivity_ttxRowChanging As StaffActivity_ttxRowChangeEventHandler
        
        Public Event StaffActivity_ttxRowChanged As StaffActivity_ttxRowChangeEventHandler
        
        Public Event StaffActivity_ttxRowDeleting As StaffActivity_ttxRowChangeEventHandler
        
        Public Event StaffActivity_ttxRowDeleted As StaffActivity_ttxRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row built by NewStaffActivity_ttxRow. Rows.Add rejects a row that already belongs
        ''' to a table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddStaffActivity_ttxRow(ByVal row As StaffActivity_ttxRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call. The array order must match the column order
        ''' set in InitClass: element 0 is UserId, element 3 is APPTSCHEDULEDCOUNT, and element 16
        ''' is MIDCERTSDONE. The Double parameters cannot carry DBNull, so every count column gets a
        ''' number here. To leave a count empty, build the row with NewStaffActivity_ttxRow and use
        ''' the Set...Null methods instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddStaffActivity_ttxRow(ByVal UserId As String, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal APPTSCHEDULEDCOUNT As Double, ByVal DEMOUPDATE As Double, ByVal INCOMERECORD As Double, ByVal HTWTBLOOD As Double, ByVal HEALTHINFO As Double, ByVal DIETINTAKE As Double, ByVal FOODPRESCRIPTION As Double, ByVal NUTRITIONEDUCATIONCONTACT As Double, ByVal REFERRALCOUNT As Double, ByVal CERTSDONE As Double, ByVal CHECKSISSUED As Double, ByVal SERVICESITENAME As String, ByVal AGENCYNAME As String, ByVal MIDCERTSDONE As Double) As StaffActivity_ttxRow
            Dim rowStaffActivity_ttxRow As StaffActivity_ttxRow = CType(Me.NewRow,StaffActivity_ttxRow)
            Dim columnValuesArray() As Object = New Object() {UserId, AgencyId, ServiceSiteId, APPTSCHEDULEDCOUNT, DEMOUPDATE, INCOMERECORD, HTWTBLOOD, HEALTHINFO, DIETINTAKE, FOODPRESCRIPTION, NUTRITIONEDUCATIONCONTACT, REFERRALCOUNT, CERTSDONE, CHECKSISSUED, SERVICESITENAME, AGENCYNAME, MIDCERTSDONE}
            ' Assigning ItemArray sets all 17 columns at once, and the string values are subject
            ' to the MaxLength limits set in InitClass.
            rowStaffActivity_ttxRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowStaffActivity_ttxRow)
            Return rowStaffActivity_ttxRow
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance obtained through CreateInstance.
        ''' InitVars then points the clone's column fields at its own columns instead of leaving
        ''' them unset.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As StaffActivity_ttxDataTable = CType(MyBase.Clone,StaffActivity_ttxDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Makes base copy and clone operations produce this typed class rather than a plain
        ''' DataTable, which the casts in Clone depend on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New StaffActivity_ttxDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds every column field by name. The names must match those used in InitClass
        ''' exactly, and a name that is not present leaves its field as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUserId = MyBase.Columns("UserId")
            Me.columnAgencyId = MyBase.Columns("AgencyId")
            Me.columnServiceSiteId = MyBase.Columns("ServiceSiteId")
            Me.columnAPPTSCHEDULEDCOUNT = MyBase.Columns("APPTSCHEDULEDCOUNT")
            Me.columnDEMOUPDATE = MyBase.Columns("DEMOUPDATE")
            Me.columnINCOMERECORD = MyBase.Columns("INCOMERECORD")
            Me.columnHTWTBLOOD = MyBase.Columns("HTWTBLOOD")
            Me.columnHEALTHINFO = MyBase.Columns("HEALTHINFO")
            Me.columnDIETINTAKE = MyBase.Columns("DIETINTAKE")
            Me.columnFOODPRESCRIPTION = MyBase.Columns("FOODPRESCRIPTION")
            Me.columnNUTRITIONEDUCATIONCONTACT = MyBase.Columns("NUTRITIONEDUCATIONCONTACT")
            Me.columnREFERRALCOUNT = MyBase.Columns("REFERRALCOUNT")
            Me.columnCERTSDONE = MyBase.Columns("CERTSDONE")
            Me.columnCHECKSISSUED = MyBase.Columns("CHECKSISSUED")
            Me.columnSERVICESITENAME = MyBase.Columns("SERVICESITENAME")
            Me.columnAGENCYNAME = MyBase.Columns("AGENCYNAME")
            Me.columnMIDCERTSDONE = MyBase.Columns("MIDCERTSDONE")
        End Sub
        
        ''' <summary>
        ''' Creates the 17 columns in a fixed order: three string identifiers, eleven Double counts,
        ''' two string names and one final Double count. All are written as XML elements. No default
        ''' values are given, so a new row holds DBNull in every column until it is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnUserId = New Global.System.Data.DataColumn("UserId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserId)
            Me.columnAgencyId = New Global.System.Data.DataColumn("AgencyId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyId)
            Me.columnServiceSiteId = New Global.System.Data.DataColumn("ServiceSiteId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteId)
            Me.columnAPPTSCHEDULEDCOUNT = New Global.System.Data.DataColumn("APPTSCHEDULEDCOUNT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPPTSCHEDULEDCOUNT)
            Me.columnDEMOUPDATE = New Global.System.Data.DataColumn("DEMOUPDATE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEMOUPDATE)
            Me.columnINCOMERECORD = New Global.System.Data.DataColumn("INCOMERECORD", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINCOMERECORD)
            Me.columnHTWTBLOOD = New Global.System.Data.DataColumn("HTWTBLOOD", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHTWTBLOOD)
            Me.columnHEALTHINFO = New Global.System.Data.DataColumn("HEALTHINFO", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEALTHINFO)
            Me.columnDIETINTAKE = New Global.System.Data.DataColumn("DIETINTAKE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIETINTAKE)
            Me.columnFOODPRESCRIPTION = New Global.System.Data.DataColumn("FOODPRESCRIPTION", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODPRESCRIPTION)
            Me.columnNUTRITIONEDUCATIONCONTACT = New Global.System.Data.DataColumn("NUTRITIONEDUCATIONCONTACT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUTRITIONEDUCATIONCONTACT)
            Me.columnREFERRALCOUNT = New Global.System.Data.DataColumn("REFERRALCOUNT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREFERRALCOUNT)
            Me.columnCERTSDONE = New Global.System.Data.DataColumn("CERTSDONE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCERTSDONE)
            Me.columnCHECKSISSUED = New Global.System.Data.DataColumn("CHECKSISSUED", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECKSISSUED)
            Me.columnSERVICESITENAME = New Global.System.Data.DataColumn("SERVICESITENAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERVICESITENAME)
            Me.columnAGENCYNAME = New Global.System.Data.DataColumn("AGENCYNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGENCYNAME)
            Me.columnMIDCERTSDONE = New Global.System.Data.DataColumn("MIDCERTSDONE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMIDCERTSDONE)
            ' Length limits apply only to the string columns: 50 characters for UserId and both
            ' names, 5 for AgencyId and ServiceSiteId. A six-character AgencyId such as "ABCDEF"
            ' exceeds its limit.
            Me.columnUserId.MaxLength = 50
            Me.columnAgencyId.MaxLength = 5
            Me.columnServiceSiteId.MaxLength = 5
            Me.columnSERVICESITENAME.MaxLength = 50
            Me.columnAGENCYNAME.MaxLength = 50
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with every column DBNull. It joins the table only when passed to
        ''' AddStaffActivity_ttxRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewStaffActivity_ttxRow() As StaffActivity_ttxRow
            Return CType(Me.NewRow,StaffActivity_ttxRow)
        End Function
        
        ''' <summary>
        ''' NewRow goes through this builder hook, which is why every row of the table is a
        ''' StaffActivity_ttxRow and why the casts elsewhere hold.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New StaffActivity_ttxRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to the base table, so that row arrays it creates use the
        ''' same type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(StaffActivity_ttxRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so plain RowChanged listeners see the change before typed
        ''' ones. Checking the event's backing field skips building the argument object when nobody
        ''' has subscribed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.StaffActivity_ttxRowChangedEvent) Is Nothing) Then
                RaiseEvent StaffActivity_ttxRowChanged(Me, New StaffActivity_ttxRowChangeEvent(CType(e.Row,StaffActivity_ttxRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern for the changing notification: base listeners first, and the typed event
        ''' only when it has subscribers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.StaffActivity_ttxRowChangingEvent) Is Nothing) Then
                RaiseEvent StaffActivity_ttxRowChanging(Me, New StaffActivity_ttxRowChangeEvent(CType(e.Row,StaffActivity_ttxRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after deletion, with the same cast, and only when the typed event has
        ''' subscribers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.StaffActivity_ttxRowDeletedEvent) Is Nothing) Then
                RaiseEvent StaffActivity_ttxRowDeleted(Me, New StaffActivity_ttxRowChangeEvent(CType(e.Row,StaffActivity_ttxRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before deletion. Listeners to the base event run first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.StaffActivity_ttxRowDeletingEvent) Is Nothing) Then
                RaiseEvent StaffActivity_ttxRowDeleting(Me, New StaffActivity_ttxRowChangeEvent(CType(e.Row,StaffActivity_ttxRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely, rather than leaving it in the
        ''' Deleted state the way Delete does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveStaffActivity_ttxRow(ByVal row As StaffActivity_ttxRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Named by the XmlSchemaProvider attribute on the table class. It describes the table as a
        ''' sequence of any number of elements from the XML Schema namespace, followed by at least
        ''' one element from the diffgram namespace; both are processed laxly. Two fixed attributes
        ''' record the dataset namespace and the typed table class name. The dataset's schema is
        ''' added to the set as in GetTypedDataSetSchema.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsStaffActivity = New dsStaffActivity()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with an unbounded MaxOccurs allows the inline schema part to be absent
            ' or repeated.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1, with the default MaxOccurs of 1, requires exactly one diffgram element.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' Taken from a freshly built dataset, so the fixed value always equals the namespace
            ' set in InitClass.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "StaffActivity_ttxDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same duplicate check as in GetTypedDataSetSchema: same-length serialized schemas are
            ' compared byte by byte, and a stream whose comparison runs through to its end counts
            ' as already present.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Clears s2 before each candidate schema is written into it.
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Steps both streams forward together while their bytes agree.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Both streams are closed on every exit path, including the Return inside the
                    ' loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Adds the dataset schema only when no registered schema matched.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class StaffActivity_ttxRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Caches the owning typed table so each accessor reaches its column objects without
        ''' casting Me.Table again.
        ''' </summary>
        Private tableStaffActivity_ttx As StaffActivity_ttxDataTable
        
        ''' <summary>
        ''' Reached only through NewRowFromBuilder. The cast therefore always finds the typed table
        ''' that is building the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableStaffActivity_ttx = CType(Me.Table,StaffActivity_ttxDataTable)
        End Sub
        
        ''' <summary>
        ''' Every typed getter works the same way: it reads the column through the cached table and
        ''' casts the value. A DBNull value fails the cast, and that failure is rethrown as
        ''' StrongTypingException naming the column. Callers should check IsUserIdNull first;
        ''' setters store the value as given.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserId() As String
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.UserIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserId' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.UserIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyId() As String
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.AgencyIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgencyId' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.AgencyIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceSiteId() As String
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.ServiceSiteIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceSiteId' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.ServiceSiteIdColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A row made by NewStaffActivity_ttxRow and never filled holds DBNull here. Reading this
        ''' property then throws StrongTypingException instead of returning 0, so test
        ''' IsAPPTSCHEDULEDCOUNTNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APPTSCHEDULEDCOUNT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.APPTSCHEDULEDCOUNTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APPTSCHEDULEDCOUNT' in table 'StaffActivity_ttx' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.APPTSCHEDULEDCOUNTColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same DBNull rule as the other count properties: the getter throws rather than returning
        ''' a default number.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEMOUPDATE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.DEMOUPDATEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEMOUPDATE' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.DEMOUPDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INCOMERECORD() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.INCOMERECORDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'INCOMERECORD' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.INCOMERECORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HTWTBLOOD() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.HTWTBLOODColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HTWTBLOOD' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.HTWTBLOODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HEALTHINFO() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.HEALTHINFOColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HEALTHINFO' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.HEALTHINFOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DIETINTAKE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.DIETINTAKEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIETINTAKE' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.DIETINTAKEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODPRESCRIPTION() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.FOODPRESCRIPTIONColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOODPRESCRIPTION' in table 'StaffActivity_ttx' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.FOODPRESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUTRITIONEDUCATIONCONTACT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.NUTRITIONEDUCATIONCONTACTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUTRITIONEDUCATIONCONTACT' in table 'StaffActivity_ttx' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.NUTRITIONEDUCATIONCONTACTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property REFERRALCOUNT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.REFERRALCOUNTColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'REFERRALCOUNT' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.REFERRALCOUNTColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter goes through the DataRow indexer, so a change raises the table's changing and
        ''' changed events and the typed events with them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CERTSDONE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.CERTSDONEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CERTSDONE' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.CERTSDONEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHECKSISSUED() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.CHECKSISSUEDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHECKSISSUED' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.CHECKSISSUEDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A stored string longer than 50 characters breaks the column's MaxLength limit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERVICESITENAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.SERVICESITENAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERVICESITENAME' in table 'StaffActivity_ttx' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.SERVICESITENAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGENCYNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.AGENCYNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AGENCYNAME' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.AGENCYNAMEColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is the last column in InitClass order, matching the final element of the ItemArray
        ''' in AddStaffActivity_ttxRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MIDCERTSDONE() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStaffActivity_ttx.MIDCERTSDONEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MIDCERTSDONE' in table 'StaffActivity_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStaffActivity_ttx.MIDCERTSDONEColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each Is...Null method asks the base row whether the column holds DBNull, and each
        ''' Set...Null method stores DBNull. Together they are the only way to clear or test the
        ''' Double columns, whose properties cannot take or return a missing value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserIdNull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.UserIdColumn)
        End Function
        
        ''' <summary>
        ''' Storing DBNull is allowed because no column in InitClass sets AllowDBNull to False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserIdNull()
            Me(Me.tableStaffActivity_ttx.UserIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIdNull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.AgencyIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIdNull()
            Me(Me.tableStaffActivity_ttx.AgencyIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceSiteIdNull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.ServiceSiteIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceSiteIdNull()
            Me(Me.tableStaffActivity_ttx.ServiceSiteIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns True for a new row whose APPTSCHEDULEDCOUNT was never set, since the column has
        ''' no default value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPPTSCHEDULEDCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.APPTSCHEDULEDCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPPTSCHEDULEDCOUNTNull()
            Me(Me.tableStaffActivity_ttx.APPTSCHEDULEDCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEMOUPDATENull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.DEMOUPDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEMOUPDATENull()
            Me(Me.tableStaffActivity_ttx.DEMOUPDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINCOMERECORDNull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.INCOMERECORDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINCOMERECORDNull()
            Me(Me.tableStaffActivity_ttx.INCOMERECORDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHTWTBLOODNull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.HTWTBLOODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHTWTBLOODNull()
            Me(Me.tableStaffActivity_ttx.HTWTBLOODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHEALTHINFONull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.HEALTHINFOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHEALTHINFONull()
            Me(Me.tableStaffActivity_ttx.HEALTHINFOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDIETINTAKENull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.DIETINTAKEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDIETINTAKENull()
            Me(Me.tableStaffActivity_ttx.DIETINTAKEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOODPRESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.FOODPRESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOODPRESCRIPTIONNull()
            Me(Me.tableStaffActivity_ttx.FOODPRESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUTRITIONEDUCATIONCONTACTNull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.NUTRITIONEDUCATIONCONTACTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUTRITIONEDUCATIONCONTACTNull()
            Me(Me.tableStaffActivity_ttx.NUTRITIONEDUCATIONCONTACTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsREFERRALCOUNTNull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.REFERRALCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetREFERRALCOUNTNull()
            Me(Me.tableStaffActivity_ttx.REFERRALCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCERTSDONENull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.CERTSDONEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCERTSDONENull()
            Me(Me.tableStaffActivity_ttx.CERTSDONEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHECKSISSUEDNull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.CHECKSISSUEDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHECKSISSUEDNull()
            Me(Me.tableStaffActivity_ttx.CHECKSISSUEDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERVICESITENAMENull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.SERVICESITENAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERVICESITENAMENull()
            Me(Me.tableStaffActivity_ttx.SERVICESITENAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGENCYNAMENull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.AGENCYNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGENCYNAMENull()
            Me(Me.tableStaffActivity_ttx.AGENCYNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Applies the same DBNull test to the final Double column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMIDCERTSDONENull() As Boolean
            Return Me.IsNull(Me.tableStaffActivity_ttx.MIDCERTSDONEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMIDCERTSDONENull()
            Me(Me.tableStaffActivity_ttx.MIDCERTSDONEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class StaffActivity_ttxRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the row that changed, typed so handlers need no cast.
        ''' </summary>
        Private eventRow As StaffActivity_ttxRow
        
        ''' <summary>
        ''' Holds the action reported by the base event, such as Add, Change or Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Created only by the table's On-row overrides, which pass the cast row and the base
        ''' event's action unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As StaffActivity_ttxRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As StaffActivity_ttxRow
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
