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
 Global.System.Xml.Serialization.XmlRootAttribute("dsDuplicateParticipantConfiguration"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsDuplicateParticipantConfiguration
    Inherits Global.System.Data.DataSet
    
    Private tabledtDuplicateParticipantConfiguration As dtDuplicateParticipantConfigurationDataTable
    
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
            If (Not (ds.Tables("dtDuplicateParticipantConfiguration")) Is Nothing) Then
                MyBase.Tables.Add(New dtDuplicateParticipantConfigurationDataTable(ds.Tables("dtDuplicateParticipantConfiguration")))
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
    Public ReadOnly Property dtDuplicateParticipantConfiguration() As dtDuplicateParticipantConfigurationDataTable
        Get
            Return Me.tabledtDuplicateParticipantConfiguration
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
        Dim cln As dsDuplicateParticipantConfiguration = CType(MyBase.Clone,dsDuplicateParticipantConfiguration)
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
            If (Not (ds.Tables("dtDuplicateParticipantConfiguration")) Is Nothing) Then
                MyBase.Tables.Add(New dtDuplicateParticipantConfigurationDataTable(ds.Tables("dtDuplicateParticipantConfiguration")))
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
        Me.tabledtDuplicateParticipantConfiguration = CType(MyBase.Tables("dtDuplicateParticipantConfiguration"),dtDuplicateParticipantConfigurationDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtDuplicateParticipantConfiguration) Is Nothing) Then
                Me.tabledtDuplicateParticipantConfiguration.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsDuplicateParticipantConfiguration"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtDuplicateParticipantConfiguration = New dtDuplicateParticipantConfigurationDataTable()
        MyBase.Tables.Add(Me.tabledtDuplicateParticipantConfiguration)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedtDuplicateParticipantConfiguration() As Boolean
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
        Dim ds As dsDuplicateParticipantConfiguration = New dsDuplicateParticipantConfiguration()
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
    
    Public Delegate Sub dtDuplicateParticipantConfigurationRowChangeEventHandler(ByVal sender As Object, ByVal e As dtDuplicateParticipantConfigurationRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class dtDuplicateParticipantConfigurationDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtDuplicateParticipantConfigurationRow)
        
        Private columnFieldCriteriaID As Global.System.Data.DataColumn
        
        Private columnDisplayName As Global.System.Data.DataColumn
        
        Private columnTableName As Global.System.Data.DataColumn
        
        Private columnColumnName As Global.System.Data.DataColumn
        
        Private columnDataType As Global.System.Data.DataColumn
        
        Private columnIncludeInDisplay As Global.System.Data.DataColumn
        
        Private columnSortOrder As Global.System.Data.DataColumn
        
        Private columnIncludeInCompare As Global.System.Data.DataColumn
        
        Private columnCharacterMatchLimit As Global.System.Data.DataColumn
        
        Private columnDateMatchVariance As Global.System.Data.DataColumn
        
        Private columnRemoveSpacesAndSpecial As Global.System.Data.DataColumn
        
        Private columnTypeOfCompare As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnMODIFYDTTM As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtDuplicateParticipantConfiguration"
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
        Public ReadOnly Property FieldCriteriaIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFieldCriteriaID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DisplayNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisplayName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TableNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTableName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ColumnNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColumnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IncludeInDisplayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncludeInDisplay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortOrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSortOrder
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IncludeInCompareColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncludeInCompare
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CharacterMatchLimitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCharacterMatchLimit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateMatchVarianceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateMatchVariance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemoveSpacesAndSpecialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemoveSpacesAndSpecial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TypeOfCompareColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeOfCompare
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtDuplicateParticipantConfigurationRow
            Get
                Return CType(Me.Rows(index),dtDuplicateParticipantConfigurationRow)
            End Get
        End Property
        
        Public Event dtDuplicateParticipantConfigurationRowChanging As dtDuplicateParticipantConfigurationRowChangeEventHandler
        
        Public Event dtDuplicateParticipantConfigurationRowChanged As dtDuplicateParticipantConfigurationRowChangeEventHandler
        
        Public Event dtDuplicateParticipantConfigurationRowDeleting As dtDuplicateParticipantConfigurationRowChangeEventHandler
        
        Public Event dtDuplicateParticipantConfigurationRowDeleted As dtDuplicateParticipantConfigurationRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddtDuplicateParticipantConfigurationRow(ByVal row As dtDuplicateParticipantConfigurationRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddtDuplicateParticipantConfigurationRow(ByVal FieldCriteriaID As Integer, ByVal DisplayName As String, ByVal TableName As String, ByVal ColumnName As String, ByVal DataType As String, ByVal IncludeInDisplay As String, ByVal SortOrder As Integer, ByVal IncludeInCompare As String, ByVal CharacterMatchLimit As Integer, ByVal DateMatchVariance As Integer, ByVal RemoveSpacesAndSpecial As String, ByVal TypeOfCompare As String, ByVal CREATEUSERID As String, ByVal CREATEDTTM As Date, ByVal MODIFYUSERID As String, ByVal MODIFYDTTM As Date) As dtDuplicateParticipantConfigurationRow
            Dim rowdtDuplicateParticipantConfigurationRow As dtDuplicateParticipantConfigurationRow = CType(Me.NewRow,dtDuplicateParticipantConfigurationRow)
            Dim columnValuesArray() As Object = New Object() {FieldCriteriaID, DisplayName, TableName, ColumnName, DataType, IncludeInDisplay, SortOrder, IncludeInCompare, CharacterMatchLimit, DateMatchVariance, RemoveSpacesAndSpecial, TypeOfCompare, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM}
            rowdtDuplicateParticipantConfigurationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtDuplicateParticipantConfigurationRow)
            Return rowdtDuplicateParticipantConfigurationRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByFieldCriteriaID(ByVal FieldCriteriaID As Integer) As dtDuplicateParticipantConfigurationRow
            Return CType(Me.Rows.Find(New Object() {FieldCriteriaID}),dtDuplicateParticipantConfigurationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtDuplicateParticipantConfigurationDataTable = CType(MyBase.Clone,dtDuplicateParticipantConfigurationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtDuplicateParticipantConfigurationDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnFieldCriteriaID = MyBase.Columns("FieldCriteriaID")
            Me.columnDisplayName = MyBase.Columns("DisplayName")
            Me.columnTableName = MyBase.Columns("TableName")
            Me.columnColumnName = MyBase.Columns("ColumnName")
            Me.columnDataType = MyBase.Columns("DataType")
            Me.columnIncludeInDisplay = MyBase.Columns("IncludeInDisplay")
            Me.columnSortOrder = MyBase.Columns("SortOrder")
            Me.columnIncludeInCompare = MyBase.Columns("IncludeInCompare")
            Me.columnCharacterMatchLimit = MyBase.Columns("CharacterMatchLimit")
            Me.columnDateMatchVariance = MyBase.Columns("DateMatchVariance")
            Me.columnRemoveSpacesAndSpecial = MyBase.Columns("RemoveSpacesAndSpecial")
            Me.columnTypeOfCompare = MyBase.Columns("TypeOfCompare")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnFieldCriteriaID = New Global.System.Data.DataColumn("FieldCriteriaID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFieldCriteriaID)
            Me.columnDisplayName = New Global.System.Data.DataColumn("DisplayName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisplayName)
            Me.columnTableName = New Global.System.Data.DataColumn("TableName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTableName)
            Me.columnColumnName = New Global.System.Data.DataColumn("ColumnName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColumnName)
            Me.columnDataType = New Global.System.Data.DataColumn("DataType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataType)
            Me.columnIncludeInDisplay = New Global.System.Data.DataColumn("IncludeInDisplay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncludeInDisplay)
            Me.columnSortOrder = New Global.System.Data.DataColumn("SortOrder", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortOrder)
            Me.columnIncludeInCompare = New Global.System.Data.DataColumn("IncludeInCompare", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncludeInCompare)
            Me.columnCharacterMatchLimit = New Global.System.Data.DataColumn("CharacterMatchLimit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCharacterMatchLimit)
            Me.columnDateMatchVariance = New Global.System.Data.DataColumn("DateMatchVariance", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateMatchVariance)
            Me.columnRemoveSpacesAndSpecial = New Global.System.Data.DataColumn("RemoveSpacesAndSpecial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemoveSpacesAndSpecial)
            Me.columnTypeOfCompare = New Global.System.Data.DataColumn("TypeOfCompare", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeOfCompare)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnFieldCriteriaID}, true))
            Me.columnFieldCriteriaID.AllowDBNull = false
            Me.columnFieldCriteriaID.Unique = true
            Me.columnDisplayName.AllowDBNull = false
            Me.columnDisplayName.MaxLength = 50
            Me.columnTableName.AllowDBNull = false
            Me.columnTableName.MaxLength = 50
            Me.columnColumnName.AllowDBNull = false
            Me.columnColumnName.MaxLength = 50
            Me.columnDataType.AllowDBNull = false
            Me.columnDataType.MaxLength = 50
            Me.columnIncludeInDisplay.AllowDBNull = false
            Me.columnIncludeInDisplay.MaxLength = 1
            Me.columnIncludeInCompare.AllowDBNull = false
            Me.columnIncludeInCompare.MaxLength = 1
            Me.columnRemoveSpacesAndSpecial.AllowDBNull = false
            Me.columnRemoveSpacesAndSpecial.MaxLength = 1
            Me.columnTypeOfCompare.AllowDBNull = false
            Me.columnTypeOfCompare.MaxLength = 50
            Me.columnCREATEUSERID.MaxLength = 20
            Me.columnMODIFYUSERID.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdtDuplicateParticipantConfigurationRow() As dtDuplicateParticipantConfigurationRow
            Return CType(Me.NewRow,dtDuplicateParticipantConfigurationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtDuplicateParticipantConfigurationRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtDuplicateParticipantConfigurationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtDuplicateParticipantConfigurationRowChangedEvent) Is Nothing) Then
                RaiseEvent dtDuplicateParticipantConfigurationRowChanged(Me, New dtDuplicateParticipantConfigurationRowChangeEvent(CType(e.Row,dtDuplicateParticipantConfigurationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtDuplicateParticipantConfigurationRowChangingEvent) Is Nothing) Then
                RaiseEvent dtDuplicateParticipantConfigurationRowChanging(Me, New dtDuplicateParticipantConfigurationRowChangeEvent(CType(e.Row,dtDuplicateParticipantConfigurationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtDuplicateParticipantConfigurationRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtDuplicateParticipantConfigurationRowDeleted(Me, New dtDuplicateParticipantConfigurationRowChangeEvent(CType(e.Row,dtDuplicateParticipantConfigurationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtDuplicateParticipantConfigurationRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtDuplicateParticipantConfigurationRowDeleting(Me, New dtDuplicateParticipantConfigurationRowChangeEvent(CType(e.Row,dtDuplicateParticipantConfigurationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovedtDuplicateParticipantConfigurationRow(ByVal row As dtDuplicateParticipantConfigurationRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsDuplicateParticipantConfiguration = New dsDuplicateParticipantConfiguration()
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
            attribute2.FixedValue = "dtDuplicateParticipantConfigurationDataTable"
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
        
        Public Function GetTests(ByVal ForDisplay As Boolean) As System.Collections.Generic.List(Of WIC.Participant.dsDuplicateParticipantConfiguration.Test)
            Dim l As New System.Collections.Generic.List(Of WIC.Participant.dsDuplicateParticipantConfiguration.Test)
            For Each R As dtDuplicateParticipantConfigurationRow In Rows
                If ForDisplay Then
                    If R.IncludeInDisplay <> "Y" Then
                        Continue For
                    End If
                Else
                    If R.IncludeInCompare <> "Y" Then
                        Continue For
                    End If
                End If
                Dim T As New dsDuplicateParticipantConfiguration.Test(R)
                l.Add(T)
            Next
            Return l
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtDuplicateParticipantConfigurationRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtDuplicateParticipantConfiguration As dtDuplicateParticipantConfigurationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtDuplicateParticipantConfiguration = CType(Me.Table,dtDuplicateParticipantConfigurationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FieldCriteriaID() As Integer
            Get
                Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.FieldCriteriaIDColumn),Integer)
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.FieldCriteriaIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DisplayName() As String
            Get
                Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.DisplayNameColumn),String)
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.DisplayNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TableName() As String
            Get
                Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.TableNameColumn),String)
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.TableNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ColumnName() As String
            Get
                Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.ColumnNameColumn),String)
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.ColumnNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataType() As String
            Get
                Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.DataTypeColumn),String)
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.DataTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IncludeInDisplay() As String
            Get
                Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.IncludeInDisplayColumn),String)
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.IncludeInDisplayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SortOrder() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.SortOrderColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SortOrder' in table 'dtDuplicateParticipantConfiguration' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.SortOrderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IncludeInCompare() As String
            Get
                Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.IncludeInCompareColumn),String)
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.IncludeInCompareColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CharacterMatchLimit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.CharacterMatchLimitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CharacterMatchLimit' in table 'dtDuplicateParticipantConfiguratio"& _ 
                            "n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.CharacterMatchLimitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateMatchVariance() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.DateMatchVarianceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateMatchVariance' in table 'dtDuplicateParticipantConfiguration"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.DateMatchVarianceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RemoveSpacesAndSpecial() As String
            Get
                Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.RemoveSpacesAndSpecialColumn),String)
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.RemoveSpacesAndSpecialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TypeOfCompare() As String
            Get
                Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.TypeOfCompareColumn),String)
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.TypeOfCompareColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'dtDuplicateParticipantConfiguration' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.CREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'dtDuplicateParticipantConfiguration' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.MODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'dtDuplicateParticipantConfiguration' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtDuplicateParticipantConfiguration.MODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'dtDuplicateParticipantConfiguration' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtDuplicateParticipantConfiguration.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSortOrderNull() As Boolean
            Return Me.IsNull(Me.tabledtDuplicateParticipantConfiguration.SortOrderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSortOrderNull()
            Me(Me.tabledtDuplicateParticipantConfiguration.SortOrderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCharacterMatchLimitNull() As Boolean
            Return Me.IsNull(Me.tabledtDuplicateParticipantConfiguration.CharacterMatchLimitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCharacterMatchLimitNull()
            Me(Me.tabledtDuplicateParticipantConfiguration.CharacterMatchLimitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateMatchVarianceNull() As Boolean
            Return Me.IsNull(Me.tabledtDuplicateParticipantConfiguration.DateMatchVarianceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateMatchVarianceNull()
            Me(Me.tabledtDuplicateParticipantConfiguration.DateMatchVarianceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tabledtDuplicateParticipantConfiguration.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tabledtDuplicateParticipantConfiguration.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tabledtDuplicateParticipantConfiguration.CREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tabledtDuplicateParticipantConfiguration.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tabledtDuplicateParticipantConfiguration.MODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tabledtDuplicateParticipantConfiguration.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tabledtDuplicateParticipantConfiguration.MODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tabledtDuplicateParticipantConfiguration.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtDuplicateParticipantConfigurationRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtDuplicateParticipantConfigurationRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As dtDuplicateParticipantConfigurationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As dtDuplicateParticipantConfigurationRow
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
    
    Public Class Test
        Public FieldCriteriaID As Integer
        Public CharacterMatchLimit As Integer
        Public DateMatchVariance As Integer
        Public RemoveSpaces As Boolean
        Public TypeOfCompare As TypeOfCompareEnum
        Public Datatype As Type
        Enum TypeOfCompareEnum
            Exact = 1
            Soundex
            DoubleMetaphone
            [Date]
        End Enum
        Public Sub New(ByVal R As dtDuplicateParticipantConfigurationRow)
            FieldCriteriaID = R.FieldCriteriaID
            If R.IsCharacterMatchLimitNull Then
                CharacterMatchLimit = -1
            Else
                CharacterMatchLimit = R.CharacterMatchLimit
            End If
            DateMatchVariance = If(R.IsDateMatchVarianceNull, 0, R.DateMatchVariance)
            RemoveSpaces = (R.RemoveSpacesAndSpecial = "Y")
            Select Case R.DataType
                Case "String"
                    Datatype = GetType(String)
                    Select Case R.TypeOfCompare.Trim
                        Case "Exact"
                            TypeOfCompare = TypeOfCompareEnum.Exact
                        Case "Soundex"
                            TypeOfCompare = TypeOfCompareEnum.Soundex
                        Case "Double Metaphone"
                            TypeOfCompare = TypeOfCompareEnum.DoubleMetaphone
                    End Select
                Case "Date"
                    Datatype = GetType(Date)
                    TypeOfCompare = TypeOfCompareEnum.Date
                Case "Numeric"
                    ' We don't yet support numeric inputs
                    Datatype = GetType(Integer)
                    TypeOfCompare = TypeOfCompareEnum.Exact
            End Select
        End Sub

        Public Function IsMatch(ByVal S1 As String, ByVal S2 As String) As Boolean
            If CharacterMatchLimit >= 0 Then
                ' If the user limts the # of chars to compare, use only those chars
                If S1.Length > CharacterMatchLimit Then
                    S1 = S1.Substring(0, CharacterMatchLimit)
                End If
                If S2.Length > CharacterMatchLimit Then
                    S2 = S2.Substring(0, CharacterMatchLimit)
                End If
            End If
            If RemoveSpaces Then
                ' Remove any characters from S1 and S2 that are not letters
                S1 = System.Text.RegularExpressions.Regex.Replace(S1, "[^a-zA-Z]", "")
                S2 = System.Text.RegularExpressions.Regex.Replace(S2, "[^a-zA-Z]", "")
            End If
            Select Case TypeOfCompare
                Case TypeOfCompareEnum.Exact
                    Return (S1 = S2)
                Case TypeOfCompareEnum.Soundex
                    Dim Soundex As New WIC.Utilities.Soundex()
                    Dim SoundexS1 As String = Soundex.Compute(S1)
                    Dim SoundexS2 As String = Soundex.Compute(S2)
                    Return (SoundexS1 = SoundexS2)
                Case TypeOfCompareEnum.DoubleMetaphone
                    Dim DM1 As New WIC.Utilities.DoubleMetaphone()
                    DM1.GetKeys(S1)
                    Dim DM2 As New WIC.Utilities.DoubleMetaphone()
                    DM2.GetKeys(S2)
                    If (DM1.Key = DM2.Key) OrElse (DM1.AltKey = DM2.AltKey) Then
                        Return True
                    ElseIf (DM1.AltKey = DM2.Key) OrElse (DM1.Key = DM2.AltKey) Then
                        Return True
                    Else
                        Return False
                    End If
            End Select
        End Function

        ''' <summary>
        ''' Returns the string that will be used to determine a match.
        ''' It will be truncated and any spaces/special characters may be removed.
        ''' If the TypeOfCompare is a soundex or dm, the result will reflect those calculation
        ''' </summary>
        Public Function GetComparisonString(ByVal s1 As String) As String
            If CharacterMatchLimit >= 0 Then
                ' If the user limts the # of chars to compare, use only those chars
                If s1.Length > CharacterMatchLimit Then
                    s1 = s1.Substring(0, CharacterMatchLimit)
                End If
            End If
            If RemoveSpaces Then
                ' Remove any characters from S1 and S2 that are not letters
                s1 = System.Text.RegularExpressions.Regex.Replace(s1, "[^a-zA-Z]", "")
            End If
            Select Case TypeOfCompare
                Case TypeOfCompareEnum.Exact
                    Return s1
                Case TypeOfCompareEnum.Soundex
                    Dim Soundex As New WIC.Utilities.Soundex()
                    Return Soundex.Compute(s1)
                Case TypeOfCompareEnum.DoubleMetaphone
                    Dim DM1 As New WIC.Utilities.DoubleMetaphone()
                    DM1.GetKeys(s1)
                    Return DM1.Keys
                Case Else
                    Return s1
            End Select
        End Function

        Public Function IsMatch(ByVal D1 As Date, ByVal D2 As Date) As Boolean
            Dim DateFrom As DateTime = D2.AddDays(-DateMatchVariance).Date
            Dim DateTo As DateTime = D2.AddDays(DateMatchVariance).Date.AddDays(1).AddMilliseconds(-1)
            If D1 >= DateFrom AndAlso D1 <= DateTo Then
                Return True
            Else
                Return False
            End If
        End Function
    End Class
End Class
