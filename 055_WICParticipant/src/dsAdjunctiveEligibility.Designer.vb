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
 Global.System.Xml.Serialization.XmlRootAttribute("dsAdjunctiveEligibility"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsAdjunctiveEligibility
    Inherits Global.System.Data.DataSet
    
    Private tableADJUNCTIVEINCOMEELIGIBILITY As ADJUNCTIVEINCOMEELIGIBILITYDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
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
            If (Not (ds.Tables("ADJUNCTIVEINCOMEELIGIBILITY")) Is Nothing) Then
                MyBase.Tables.Add(New ADJUNCTIVEINCOMEELIGIBILITYDataTable(ds.Tables("ADJUNCTIVEINCOMEELIGIBILITY")))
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
    Public ReadOnly Property ADJUNCTIVEINCOMEELIGIBILITY() As ADJUNCTIVEINCOMEELIGIBILITYDataTable
        Get
            Return Me.tableADJUNCTIVEINCOMEELIGIBILITY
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
        Dim cln As dsAdjunctiveEligibility = CType(MyBase.Clone,dsAdjunctiveEligibility)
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
            If (Not (ds.Tables("ADJUNCTIVEINCOMEELIGIBILITY")) Is Nothing) Then
                MyBase.Tables.Add(New ADJUNCTIVEINCOMEELIGIBILITYDataTable(ds.Tables("ADJUNCTIVEINCOMEELIGIBILITY")))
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
        Me.tableADJUNCTIVEINCOMEELIGIBILITY = CType(MyBase.Tables("ADJUNCTIVEINCOMEELIGIBILITY"),ADJUNCTIVEINCOMEELIGIBILITYDataTable)
        If (initTable = true) Then
            If (Not (Me.tableADJUNCTIVEINCOMEELIGIBILITY) Is Nothing) Then
                Me.tableADJUNCTIVEINCOMEELIGIBILITY.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsAdjunctiveEligibility"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsAdjunctiveEligibility.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableADJUNCTIVEINCOMEELIGIBILITY = New ADJUNCTIVEINCOMEELIGIBILITYDataTable()
        MyBase.Tables.Add(Me.tableADJUNCTIVEINCOMEELIGIBILITY)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeADJUNCTIVEINCOMEELIGIBILITY() As Boolean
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
        Dim ds As dsAdjunctiveEligibility = New dsAdjunctiveEligibility()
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
    
    Public Delegate Sub ADJUNCTIVEINCOMEELIGIBILITYRowChangeEventHandler(ByVal sender As Object, ByVal e As ADJUNCTIVEINCOMEELIGIBILITYRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ADJUNCTIVEINCOMEELIGIBILITYDataTable
        Inherits Global.System.Data.TypedTableBase(Of ADJUNCTIVEINCOMEELIGIBILITYRow)
        
        Private columnADJUNCTIVEID As Global.System.Data.DataColumn
        
        Private columnADJUNCTIVETYPE As Global.System.Data.DataColumn
        
        Private columnNAME As Global.System.Data.DataColumn
        
        Private columnACTIVE As Global.System.Data.DataColumn
        
        Private columnINDIVIDUALONLY As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnMODIFYDTTM As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ADJUNCTIVEINCOMEELIGIBILITY"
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
        Public ReadOnly Property ADJUNCTIVEIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADJUNCTIVEID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ADJUNCTIVETYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADJUNCTIVETYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ACTIVEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACTIVE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property INDIVIDUALONLYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINDIVIDUALONLY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CREATEUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEUSERID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CREATEDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEDTTM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MODIFYUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODIFYUSERID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MODIFYDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODIFYDTTM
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ADJUNCTIVEINCOMEELIGIBILITYRow
            Get
                Return CType(Me.Rows(index),ADJUNCTIVEINCOMEELIGIBILITYRow)
            End Get
        End Property
        
        Public Event ADJUNCTIVEINCOMEELIGIBILITYRowChanging As ADJUNCTIVEINCOMEELIGIBILITYRowChangeEventHandler
        
        Public Event ADJUNCTIVEINCOMEELIGIBILITYRowChanged As ADJUNCTIVEINCOMEELIGIBILITYRowChangeEventHandler
        
        Public Event ADJUNCTIVEINCOMEELIGIBILITYRowDeleting As ADJUNCTIVEINCOMEELIGIBILITYRowChangeEventHandler
        
        Public Event ADJUNCTIVEINCOMEELIGIBILITYRowDeleted As ADJUNCTIVEINCOMEELIGIBILITYRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddADJUNCTIVEINCOMEELIGIBILITYRow(ByVal row As ADJUNCTIVEINCOMEELIGIBILITYRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddADJUNCTIVEINCOMEELIGIBILITYRow( _
                    ByVal ADJUNCTIVETYPE As Integer,  _
                    ByVal NAME As String,  _
                    ByVal ACTIVE As String,  _
                    ByVal INDIVIDUALONLY As String,  _
                    ByVal CREATEUSERID As String,  _
                    ByVal CREATEDTTM As Date,  _
                    ByVal MODIFYUSERID As String,  _
                    ByVal MODIFYDTTM As Date) As ADJUNCTIVEINCOMEELIGIBILITYRow
            Dim rowADJUNCTIVEINCOMEELIGIBILITYRow As ADJUNCTIVEINCOMEELIGIBILITYRow = CType(Me.NewRow,ADJUNCTIVEINCOMEELIGIBILITYRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, ADJUNCTIVETYPE, NAME, ACTIVE, INDIVIDUALONLY, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM}
            rowADJUNCTIVEINCOMEELIGIBILITYRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowADJUNCTIVEINCOMEELIGIBILITYRow)
            Return rowADJUNCTIVEINCOMEELIGIBILITYRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByADJUNCTIVEID(ByVal ADJUNCTIVEID As Integer) As ADJUNCTIVEINCOMEELIGIBILITYRow
            Return CType(Me.Rows.Find(New Object() {ADJUNCTIVEID}),ADJUNCTIVEINCOMEELIGIBILITYRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ADJUNCTIVEINCOMEELIGIBILITYDataTable = CType(MyBase.Clone,ADJUNCTIVEINCOMEELIGIBILITYDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ADJUNCTIVEINCOMEELIGIBILITYDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnADJUNCTIVEID = MyBase.Columns("ADJUNCTIVEID")
            Me.columnADJUNCTIVETYPE = MyBase.Columns("ADJUNCTIVETYPE")
            Me.columnNAME = MyBase.Columns("NAME")
            Me.columnACTIVE = MyBase.Columns("ACTIVE")
            Me.columnINDIVIDUALONLY = MyBase.Columns("INDIVIDUALONLY")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnADJUNCTIVEID = New Global.System.Data.DataColumn("ADJUNCTIVEID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADJUNCTIVEID)
            Me.columnADJUNCTIVETYPE = New Global.System.Data.DataColumn("ADJUNCTIVETYPE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADJUNCTIVETYPE)
            Me.columnNAME = New Global.System.Data.DataColumn("NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAME)
            Me.columnACTIVE = New Global.System.Data.DataColumn("ACTIVE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACTIVE)
            Me.columnINDIVIDUALONLY = New Global.System.Data.DataColumn("INDIVIDUALONLY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINDIVIDUALONLY)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnADJUNCTIVEID}, true))
            Me.columnADJUNCTIVEID.AutoIncrement = true
            Me.columnADJUNCTIVEID.AutoIncrementSeed = -1
            Me.columnADJUNCTIVEID.AutoIncrementStep = -1
            Me.columnADJUNCTIVEID.AllowDBNull = false
            Me.columnADJUNCTIVEID.ReadOnly = true
            Me.columnADJUNCTIVEID.Unique = true
            Me.columnADJUNCTIVETYPE.AllowDBNull = false
            Me.columnNAME.AllowDBNull = false
            Me.columnNAME.MaxLength = 50
            Me.columnACTIVE.MaxLength = 1
            Me.columnINDIVIDUALONLY.MaxLength = 1
            Me.columnCREATEUSERID.MaxLength = 20
            Me.columnMODIFYUSERID.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewADJUNCTIVEINCOMEELIGIBILITYRow() As ADJUNCTIVEINCOMEELIGIBILITYRow
            Return CType(Me.NewRow,ADJUNCTIVEINCOMEELIGIBILITYRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ADJUNCTIVEINCOMEELIGIBILITYRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ADJUNCTIVEINCOMEELIGIBILITYRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ADJUNCTIVEINCOMEELIGIBILITYRowChangedEvent) Is Nothing) Then
                RaiseEvent ADJUNCTIVEINCOMEELIGIBILITYRowChanged(Me, New ADJUNCTIVEINCOMEELIGIBILITYRowChangeEvent(CType(e.Row,ADJUNCTIVEINCOMEELIGIBILITYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ADJUNCTIVEINCOMEELIGIBILITYRowChangingEvent) Is Nothing) Then
                RaiseEvent ADJUNCTIVEINCOMEELIGIBILITYRowChanging(Me, New ADJUNCTIVEINCOMEELIGIBILITYRowChangeEvent(CType(e.Row,ADJUNCTIVEINCOMEELIGIBILITYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ADJUNCTIVEINCOMEELIGIBILITYRowDeletedEvent) Is Nothing) Then
                RaiseEvent ADJUNCTIVEINCOMEELIGIBILITYRowDeleted(Me, New ADJUNCTIVEINCOMEELIGIBILITYRowChangeEvent(CType(e.Row,ADJUNCTIVEINCOMEELIGIBILITYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ADJUNCTIVEINCOMEELIGIBILITYRowDeletingEvent) Is Nothing) Then
                RaiseEvent ADJUNCTIVEINCOMEELIGIBILITYRowDeleting(Me, New ADJUNCTIVEINCOMEELIGIBILITYRowChangeEvent(CType(e.Row,ADJUNCTIVEINCOMEELIGIBILITYRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveADJUNCTIVEINCOMEELIGIBILITYRow(ByVal row As ADJUNCTIVEINCOMEELIGIBILITYRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsAdjunctiveEligibility = New dsAdjunctiveEligibility()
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
            attribute2.FixedValue = "ADJUNCTIVEINCOMEELIGIBILITYDataTable"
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
    Partial Public Class ADJUNCTIVEINCOMEELIGIBILITYRow
        Inherits Global.System.Data.DataRow
        
        Private tableADJUNCTIVEINCOMEELIGIBILITY As ADJUNCTIVEINCOMEELIGIBILITYDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableADJUNCTIVEINCOMEELIGIBILITY = CType(Me.Table,ADJUNCTIVEINCOMEELIGIBILITYDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ADJUNCTIVEID() As Integer
            Get
                Return CType(Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.ADJUNCTIVEIDColumn),Integer)
            End Get
            Set
                Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.ADJUNCTIVEIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ADJUNCTIVETYPE() As Integer
            Get
                Return CType(Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.ADJUNCTIVETYPEColumn),Integer)
            End Get
            Set
                Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.ADJUNCTIVETYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NAME() As String
            Get
                Return CType(Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.NAMEColumn),String)
            End Get
            Set
                Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ACTIVE() As String
            Get
                Try 
                    Return CType(Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.ACTIVEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ACTIVE' in table 'ADJUNCTIVEINCOMEELIGIBILITY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.ACTIVEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INDIVIDUALONLY() As String
            Get
                Try 
                    Return CType(Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.INDIVIDUALONLYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'INDIVIDUALONLY' in table 'ADJUNCTIVEINCOMEELIGIBILITY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.INDIVIDUALONLYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'ADJUNCTIVEINCOMEELIGIBILITY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.CREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'ADJUNCTIVEINCOMEELIGIBILITY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.MODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'ADJUNCTIVEINCOMEELIGIBILITY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.MODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'ADJUNCTIVEINCOMEELIGIBILITY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsACTIVENull() As Boolean
            Return Me.IsNull(Me.tableADJUNCTIVEINCOMEELIGIBILITY.ACTIVEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetACTIVENull()
            Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.ACTIVEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINDIVIDUALONLYNull() As Boolean
            Return Me.IsNull(Me.tableADJUNCTIVEINCOMEELIGIBILITY.INDIVIDUALONLYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINDIVIDUALONLYNull()
            Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.INDIVIDUALONLYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableADJUNCTIVEINCOMEELIGIBILITY.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tableADJUNCTIVEINCOMEELIGIBILITY.CREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableADJUNCTIVEINCOMEELIGIBILITY.MODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tableADJUNCTIVEINCOMEELIGIBILITY.MODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tableADJUNCTIVEINCOMEELIGIBILITY.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ADJUNCTIVEINCOMEELIGIBILITYRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ADJUNCTIVEINCOMEELIGIBILITYRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ADJUNCTIVEINCOMEELIGIBILITYRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ADJUNCTIVEINCOMEELIGIBILITYRow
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
