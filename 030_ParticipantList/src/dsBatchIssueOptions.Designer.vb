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
 Global.System.Xml.Serialization.XmlRootAttribute("dsBatchIssueOptions"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsBatchIssueOptions
    Inherits Global.System.Data.DataSet
    
    Private tabledtBatchIssueOptions As dtBatchIssueOptionsDataTable
    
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
            If (Not (ds.Tables("dtBatchIssueOptions")) Is Nothing) Then
                MyBase.Tables.Add(New dtBatchIssueOptionsDataTable(ds.Tables("dtBatchIssueOptions")))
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
    Public ReadOnly Property dtBatchIssueOptions() As dtBatchIssueOptionsDataTable
        Get
            Return Me.tabledtBatchIssueOptions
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
        Dim cln As dsBatchIssueOptions = CType(MyBase.Clone,dsBatchIssueOptions)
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
            If (Not (ds.Tables("dtBatchIssueOptions")) Is Nothing) Then
                MyBase.Tables.Add(New dtBatchIssueOptionsDataTable(ds.Tables("dtBatchIssueOptions")))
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
        Me.tabledtBatchIssueOptions = CType(MyBase.Tables("dtBatchIssueOptions"),dtBatchIssueOptionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtBatchIssueOptions) Is Nothing) Then
                Me.tabledtBatchIssueOptions.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsBatchIssueOptions"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsBatchIssueOptions.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtBatchIssueOptions = New dtBatchIssueOptionsDataTable()
        MyBase.Tables.Add(Me.tabledtBatchIssueOptions)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedtBatchIssueOptions() As Boolean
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
        Dim ds As dsBatchIssueOptions = New dsBatchIssueOptions()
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
    Public Delegate Sub dtBatchIssueOptionsRowChangeEventHandler(ByVal sender As Object, ByVal e As dtBatchIssueOptionsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtBatchIssueOptionsDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtBatchIssueOptionsRow)
        
        Private columnstatewicid As Global.System.Data.DataColumn
        
        Private columnhouseholdid As Global.System.Data.DataColumn
        
        Private columnFullName As Global.System.Data.DataColumn
        
        Private columnWicStatusCd As Global.System.Data.DataColumn
        
        Private columnErrorTxt As Global.System.Data.DataColumn
        
        Private columnSelected1 As Global.System.Data.DataColumn
        
        Private columnPFDTU1 As Global.System.Data.DataColumn
        
        Private columnFDTU1 As Global.System.Data.DataColumn
        
        Private columnLDTU1 As Global.System.Data.DataColumn
        
        Private columnSelected2 As Global.System.Data.DataColumn
        
        Private columnFDTU2 As Global.System.Data.DataColumn
        
        Private columnLDTU2 As Global.System.Data.DataColumn
        
        Private columnSelected3 As Global.System.Data.DataColumn
        
        Private columnFDTU3 As Global.System.Data.DataColumn
        
        Private columnLDTU3 As Global.System.Data.DataColumn
        
        Private columnSelected4 As Global.System.Data.DataColumn
        
        Private columnFDTU4 As Global.System.Data.DataColumn
        
        Private columnLDTU4 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtBatchIssueOptions"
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
        Public ReadOnly Property statewicidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstatewicid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property householdidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhouseholdid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFullName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WicStatusCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWicStatusCd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ErrorTxtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorTxt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Selected1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelected1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PFDTU1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPFDTU1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Selected2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelected2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Selected3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelected3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Selected4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSelected4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FDTU4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFDTU4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LDTU4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnLDTU4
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtBatchIssueOptionsRow
            Get
                Return CType(Me.Rows(index),dtBatchIssueOptionsRow)
            End Get
        End Property
        
        Public Event dtBatchIssueOptionsRowChanging As dtBatchIssueOptionsRowChangeEventHandler
        
        Public Event dtBatchIssueOptionsRowChanged As dtBatchIssueOptionsRowChangeEventHandler
        
        Public Event dtBatchIssueOptionsRowDeleting As dtBatchIssueOptionsRowChangeEventHandler
        
        Public Event dtBatchIssueOptionsRowDeleted As dtBatchIssueOptionsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddtBatchIssueOptionsRow(ByVal row As dtBatchIssueOptionsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddtBatchIssueOptionsRow( _
                    ByVal statewicid As String,  _
                    ByVal householdid As String,  _
                    ByVal FullName As String,  _
                    ByVal WicStatusCd As String,  _
                    ByVal ErrorTxt As String,  _
                    ByVal Selected1 As String,  _
                    ByVal PFDTU1 As String,  _
                    ByVal FDTU1 As String,  _
                    ByVal LDTU1 As String,  _
                    ByVal Selected2 As String,  _
                    ByVal FDTU2 As String,  _
                    ByVal LDTU2 As String,  _
                    ByVal Selected3 As String,  _
                    ByVal FDTU3 As String,  _
                    ByVal LDTU3 As String,  _
                    ByVal Selected4 As String,  _
                    ByVal FDTU4 As String,  _
                    ByVal LDTU4 As String) As dtBatchIssueOptionsRow
            Dim rowdtBatchIssueOptionsRow As dtBatchIssueOptionsRow = CType(Me.NewRow,dtBatchIssueOptionsRow)
            Dim columnValuesArray() As Object = New Object() {statewicid, householdid, FullName, WicStatusCd, ErrorTxt, Selected1, PFDTU1, FDTU1, LDTU1, Selected2, FDTU2, LDTU2, Selected3, FDTU3, LDTU3, Selected4, FDTU4, LDTU4}
            rowdtBatchIssueOptionsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtBatchIssueOptionsRow)
            Return rowdtBatchIssueOptionsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtBatchIssueOptionsDataTable = CType(MyBase.Clone,dtBatchIssueOptionsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtBatchIssueOptionsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnstatewicid = MyBase.Columns("statewicid")
            Me.columnhouseholdid = MyBase.Columns("householdid")
            Me.columnFullName = MyBase.Columns("FullName")
            Me.columnWicStatusCd = MyBase.Columns("WicStatusCd")
            Me.columnErrorTxt = MyBase.Columns("ErrorTxt")
            Me.columnSelected1 = MyBase.Columns("Selected1")
            Me.columnPFDTU1 = MyBase.Columns("PFDTU1")
            Me.columnFDTU1 = MyBase.Columns("FDTU1")
            Me.columnLDTU1 = MyBase.Columns("LDTU1")
            Me.columnSelected2 = MyBase.Columns("Selected2")
            Me.columnFDTU2 = MyBase.Columns("FDTU2")
            Me.columnLDTU2 = MyBase.Columns("LDTU2")
            Me.columnSelected3 = MyBase.Columns("Selected3")
            Me.columnFDTU3 = MyBase.Columns("FDTU3")
            Me.columnLDTU3 = MyBase.Columns("LDTU3")
            Me.columnSelected4 = MyBase.Columns("Selected4")
            Me.columnFDTU4 = MyBase.Columns("FDTU4")
            Me.columnLDTU4 = MyBase.Columns("LDTU4")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnstatewicid = New Global.System.Data.DataColumn("statewicid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstatewicid)
            Me.columnhouseholdid = New Global.System.Data.DataColumn("householdid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhouseholdid)
            Me.columnFullName = New Global.System.Data.DataColumn("FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFullName)
            Me.columnWicStatusCd = New Global.System.Data.DataColumn("WicStatusCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWicStatusCd)
            Me.columnErrorTxt = New Global.System.Data.DataColumn("ErrorTxt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorTxt)
            Me.columnSelected1 = New Global.System.Data.DataColumn("Selected1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelected1)
            Me.columnPFDTU1 = New Global.System.Data.DataColumn("PFDTU1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPFDTU1)
            Me.columnFDTU1 = New Global.System.Data.DataColumn("FDTU1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU1)
            Me.columnLDTU1 = New Global.System.Data.DataColumn("LDTU1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU1)
            Me.columnSelected2 = New Global.System.Data.DataColumn("Selected2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelected2)
            Me.columnFDTU2 = New Global.System.Data.DataColumn("FDTU2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU2)
            Me.columnLDTU2 = New Global.System.Data.DataColumn("LDTU2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU2)
            Me.columnSelected3 = New Global.System.Data.DataColumn("Selected3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelected3)
            Me.columnFDTU3 = New Global.System.Data.DataColumn("FDTU3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU3)
            Me.columnLDTU3 = New Global.System.Data.DataColumn("LDTU3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU3)
            Me.columnSelected4 = New Global.System.Data.DataColumn("Selected4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSelected4)
            Me.columnFDTU4 = New Global.System.Data.DataColumn("FDTU4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFDTU4)
            Me.columnLDTU4 = New Global.System.Data.DataColumn("LDTU4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLDTU4)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdtBatchIssueOptionsRow() As dtBatchIssueOptionsRow
            Return CType(Me.NewRow,dtBatchIssueOptionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtBatchIssueOptionsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtBatchIssueOptionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtBatchIssueOptionsRowChangedEvent) Is Nothing) Then
                RaiseEvent dtBatchIssueOptionsRowChanged(Me, New dtBatchIssueOptionsRowChangeEvent(CType(e.Row,dtBatchIssueOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtBatchIssueOptionsRowChangingEvent) Is Nothing) Then
                RaiseEvent dtBatchIssueOptionsRowChanging(Me, New dtBatchIssueOptionsRowChangeEvent(CType(e.Row,dtBatchIssueOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtBatchIssueOptionsRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtBatchIssueOptionsRowDeleted(Me, New dtBatchIssueOptionsRowChangeEvent(CType(e.Row,dtBatchIssueOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtBatchIssueOptionsRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtBatchIssueOptionsRowDeleting(Me, New dtBatchIssueOptionsRowChangeEvent(CType(e.Row,dtBatchIssueOptionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovedtBatchIssueOptionsRow(ByVal row As dtBatchIssueOptionsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsBatchIssueOptions = New dsBatchIssueOptions()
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
            attribute2.FixedValue = "dtBatchIssueOptionsDataTable"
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
    Partial Public Class dtBatchIssueOptionsRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtBatchIssueOptions As dtBatchIssueOptionsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtBatchIssueOptions = CType(Me.Table,dtBatchIssueOptionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property statewicid() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.statewicidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'statewicid' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.statewicidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property householdid() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.householdidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'householdid' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.householdidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FullName' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WicStatusCd() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.WicStatusCdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WicStatusCd' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.WicStatusCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ErrorTxt() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.ErrorTxtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorTxt' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.ErrorTxtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Selected1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.Selected1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Selected1' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.Selected1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PFDTU1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.PFDTU1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PFDTU1' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.PFDTU1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.FDTU1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU1' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.FDTU1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.LDTU1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU1' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.LDTU1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Selected2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.Selected2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Selected2' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.Selected2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.FDTU2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU2' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.FDTU2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.LDTU2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU2' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.LDTU2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Selected3() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.Selected3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Selected3' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.Selected3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU3() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.FDTU3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU3' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.FDTU3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU3() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.LDTU3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU3' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.LDTU3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Selected4() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.Selected4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Selected4' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.Selected4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FDTU4() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.FDTU4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FDTU4' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.FDTU4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LDTU4() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBatchIssueOptions.LDTU4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LDTU4' in table 'dtBatchIssueOptions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBatchIssueOptions.LDTU4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstatewicidNull() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.statewicidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstatewicidNull()
            Me(Me.tabledtBatchIssueOptions.statewicidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshouseholdidNull() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.householdidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethouseholdidNull()
            Me(Me.tabledtBatchIssueOptions.householdidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFullNameNull() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFullNameNull()
            Me(Me.tabledtBatchIssueOptions.FullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWicStatusCdNull() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.WicStatusCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWicStatusCdNull()
            Me(Me.tabledtBatchIssueOptions.WicStatusCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsErrorTxtNull() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.ErrorTxtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetErrorTxtNull()
            Me(Me.tabledtBatchIssueOptions.ErrorTxtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSelected1Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.Selected1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSelected1Null()
            Me(Me.tabledtBatchIssueOptions.Selected1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPFDTU1Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.PFDTU1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPFDTU1Null()
            Me(Me.tabledtBatchIssueOptions.PFDTU1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU1Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.FDTU1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU1Null()
            Me(Me.tabledtBatchIssueOptions.FDTU1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU1Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.LDTU1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU1Null()
            Me(Me.tabledtBatchIssueOptions.LDTU1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSelected2Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.Selected2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSelected2Null()
            Me(Me.tabledtBatchIssueOptions.Selected2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU2Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.FDTU2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU2Null()
            Me(Me.tabledtBatchIssueOptions.FDTU2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU2Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.LDTU2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU2Null()
            Me(Me.tabledtBatchIssueOptions.LDTU2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSelected3Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.Selected3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSelected3Null()
            Me(Me.tabledtBatchIssueOptions.Selected3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU3Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.FDTU3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU3Null()
            Me(Me.tabledtBatchIssueOptions.FDTU3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU3Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.LDTU3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU3Null()
            Me(Me.tabledtBatchIssueOptions.LDTU3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSelected4Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.Selected4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSelected4Null()
            Me(Me.tabledtBatchIssueOptions.Selected4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFDTU4Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.FDTU4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFDTU4Null()
            Me(Me.tabledtBatchIssueOptions.FDTU4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLDTU4Null() As Boolean
            Return Me.IsNull(Me.tabledtBatchIssueOptions.LDTU4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLDTU4Null()
            Me(Me.tabledtBatchIssueOptions.LDTU4Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtBatchIssueOptionsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtBatchIssueOptionsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As dtBatchIssueOptionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As dtBatchIssueOptionsRow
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
