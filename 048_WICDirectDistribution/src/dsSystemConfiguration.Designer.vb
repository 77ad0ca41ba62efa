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
 Global.System.Xml.Serialization.XmlRootAttribute("dsSystemConfiguration"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsSystemConfiguration
    Inherits Global.System.Data.DataSet
    
    Private tableDirectDistributionConfiguration As DirectDistributionConfigurationDataTable
    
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
            If (Not (ds.Tables("DirectDistributionConfiguration")) Is Nothing) Then
                MyBase.Tables.Add(New DirectDistributionConfigurationDataTable(ds.Tables("DirectDistributionConfiguration")))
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
    Public ReadOnly Property DirectDistributionConfiguration() As DirectDistributionConfigurationDataTable
        Get
            Return Me.tableDirectDistributionConfiguration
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
        Dim cln As dsSystemConfiguration = CType(MyBase.Clone,dsSystemConfiguration)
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
            If (Not (ds.Tables("DirectDistributionConfiguration")) Is Nothing) Then
                MyBase.Tables.Add(New DirectDistributionConfigurationDataTable(ds.Tables("DirectDistributionConfiguration")))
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
        Me.tableDirectDistributionConfiguration = CType(MyBase.Tables("DirectDistributionConfiguration"),DirectDistributionConfigurationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDirectDistributionConfiguration) Is Nothing) Then
                Me.tableDirectDistributionConfiguration.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsSystemConfiguration"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsSystemConfiguration.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDirectDistributionConfiguration = New DirectDistributionConfigurationDataTable()
        MyBase.Tables.Add(Me.tableDirectDistributionConfiguration)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDirectDistributionConfiguration() As Boolean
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
        Dim ds As dsSystemConfiguration = New dsSystemConfiguration()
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
    
    Public Delegate Sub DirectDistributionConfigurationRowChangeEventHandler(ByVal sender As Object, ByVal e As DirectDistributionConfigurationRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class DirectDistributionConfigurationDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnLocationID As Global.System.Data.DataColumn
        
        Private columnAppID As Global.System.Data.DataColumn
        
        Private columnAppName As Global.System.Data.DataColumn
        
        Private columnComputerName As Global.System.Data.DataColumn
        
        Private columnQuickBooksDataName As Global.System.Data.DataColumn
        
        Private columnQuickBooksVersion As Global.System.Data.DataColumn
        
        Private columnScaleConnected As Global.System.Data.DataColumn
        
        Private columnScaleCommPort As Global.System.Data.DataColumn
        
        Private columnScaleSettings As Global.System.Data.DataColumn
        
        Private columnCreateUserID As Global.System.Data.DataColumn
        
        Private columnCreateDtTm As Global.System.Data.DataColumn
        
        Private columnModifyUserID As Global.System.Data.DataColumn
        
        Private columnModifyDtTm As Global.System.Data.DataColumn
        
        Private columnModifyFlag As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DirectDistributionConfiguration"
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
        Public ReadOnly Property LocationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocationID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AppIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAppID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AppNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAppName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComputerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComputerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuickBooksDataNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuickBooksDataName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QuickBooksVersionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuickBooksVersion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScaleConnectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScaleConnected
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScaleCommPortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScaleCommPort
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScaleSettingsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScaleSettings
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
        Public ReadOnly Property ModifyFlagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyFlag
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DirectDistributionConfigurationRow
            Get
                Return CType(Me.Rows(index),DirectDistributionConfigurationRow)
            End Get
        End Property
        
        Public Event DirectDistributionConfigurationRowChanging As DirectDistributionConfigurationRowChangeEventHandler
        
        Public Event DirectDistributionConfigurationRowChanged As DirectDistributionConfigurationRowChangeEventHandler
        
        Public Event DirectDistributionConfigurationRowDeleting As DirectDistributionConfigurationRowChangeEventHandler
        
        Public Event DirectDistributionConfigurationRowDeleted As DirectDistributionConfigurationRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDirectDistributionConfigurationRow(ByVal row As DirectDistributionConfigurationRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDirectDistributionConfigurationRow(ByVal LocationID As Double, ByVal AppID As String, ByVal AppName As String, ByVal ComputerName As String, ByVal QuickBooksDataName As String, ByVal QuickBooksVersion As String, ByVal ScaleConnected As String, ByVal ScaleCommPort As String, ByVal ScaleSettings As String, ByVal CreateUserID As String, ByVal CreateDtTm As Date, ByVal ModifyUserID As String, ByVal ModifyDtTm As Date, ByVal ModifyFlag As String) As DirectDistributionConfigurationRow
            Dim rowDirectDistributionConfigurationRow As DirectDistributionConfigurationRow = CType(Me.NewRow,DirectDistributionConfigurationRow)
            Dim columnValuesArray() As Object = New Object() {LocationID, AppID, AppName, ComputerName, QuickBooksDataName, QuickBooksVersion, ScaleConnected, ScaleCommPort, ScaleSettings, CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm, ModifyFlag}
            rowDirectDistributionConfigurationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDirectDistributionConfigurationRow)
            Return rowDirectDistributionConfigurationRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByLocationID(ByVal LocationID As Double) As DirectDistributionConfigurationRow
            Return CType(Me.Rows.Find(New Object() {LocationID}),DirectDistributionConfigurationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DirectDistributionConfigurationDataTable = CType(MyBase.Clone,DirectDistributionConfigurationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DirectDistributionConfigurationDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnLocationID = MyBase.Columns("LocationID")
            Me.columnAppID = MyBase.Columns("AppID")
            Me.columnAppName = MyBase.Columns("AppName")
            Me.columnComputerName = MyBase.Columns("ComputerName")
            Me.columnQuickBooksDataName = MyBase.Columns("QuickBooksDataName")
            Me.columnQuickBooksVersion = MyBase.Columns("QuickBooksVersion")
            Me.columnScaleConnected = MyBase.Columns("ScaleConnected")
            Me.columnScaleCommPort = MyBase.Columns("ScaleCommPort")
            Me.columnScaleSettings = MyBase.Columns("ScaleSettings")
            Me.columnCreateUserID = MyBase.Columns("CreateUserID")
            Me.columnCreateDtTm = MyBase.Columns("CreateDtTm")
            Me.columnModifyUserID = MyBase.Columns("ModifyUserID")
            Me.columnModifyDtTm = MyBase.Columns("ModifyDtTm")
            Me.columnModifyFlag = MyBase.Columns("ModifyFlag")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnLocationID = New Global.System.Data.DataColumn("LocationID", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocationID)
            Me.columnAppID = New Global.System.Data.DataColumn("AppID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAppID)
            Me.columnAppName = New Global.System.Data.DataColumn("AppName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAppName)
            Me.columnComputerName = New Global.System.Data.DataColumn("ComputerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComputerName)
            Me.columnQuickBooksDataName = New Global.System.Data.DataColumn("QuickBooksDataName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuickBooksDataName)
            Me.columnQuickBooksVersion = New Global.System.Data.DataColumn("QuickBooksVersion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuickBooksVersion)
            Me.columnScaleConnected = New Global.System.Data.DataColumn("ScaleConnected", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScaleConnected)
            Me.columnScaleCommPort = New Global.System.Data.DataColumn("ScaleCommPort", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScaleCommPort)
            Me.columnScaleSettings = New Global.System.Data.DataColumn("ScaleSettings", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScaleSettings)
            Me.columnCreateUserID = New Global.System.Data.DataColumn("CreateUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateUserID)
            Me.columnCreateDtTm = New Global.System.Data.DataColumn("CreateDtTm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreateDtTm)
            Me.columnModifyUserID = New Global.System.Data.DataColumn("ModifyUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyUserID)
            Me.columnModifyDtTm = New Global.System.Data.DataColumn("ModifyDtTm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyDtTm)
            Me.columnModifyFlag = New Global.System.Data.DataColumn("ModifyFlag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyFlag)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsSystemConfigurationKey1", New Global.System.Data.DataColumn() {Me.columnLocationID}, true))
            Me.columnLocationID.AllowDBNull = false
            Me.columnLocationID.Unique = true
            Me.columnModifyFlag.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDirectDistributionConfigurationRow() As DirectDistributionConfigurationRow
            Return CType(Me.NewRow,DirectDistributionConfigurationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DirectDistributionConfigurationRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DirectDistributionConfigurationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DirectDistributionConfigurationRowChangedEvent) Is Nothing) Then
                RaiseEvent DirectDistributionConfigurationRowChanged(Me, New DirectDistributionConfigurationRowChangeEvent(CType(e.Row,DirectDistributionConfigurationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DirectDistributionConfigurationRowChangingEvent) Is Nothing) Then
                RaiseEvent DirectDistributionConfigurationRowChanging(Me, New DirectDistributionConfigurationRowChangeEvent(CType(e.Row,DirectDistributionConfigurationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DirectDistributionConfigurationRowDeletedEvent) Is Nothing) Then
                RaiseEvent DirectDistributionConfigurationRowDeleted(Me, New DirectDistributionConfigurationRowChangeEvent(CType(e.Row,DirectDistributionConfigurationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DirectDistributionConfigurationRowDeletingEvent) Is Nothing) Then
                RaiseEvent DirectDistributionConfigurationRowDeleting(Me, New DirectDistributionConfigurationRowChangeEvent(CType(e.Row,DirectDistributionConfigurationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDirectDistributionConfigurationRow(ByVal row As DirectDistributionConfigurationRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsSystemConfiguration = New dsSystemConfiguration()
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
            attribute2.FixedValue = "DirectDistributionConfigurationDataTable"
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
    Public Class DirectDistributionConfigurationRow
        Inherits Global.System.Data.DataRow
        
        Private tableDirectDistributionConfiguration As DirectDistributionConfigurationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDirectDistributionConfiguration = CType(Me.Table,DirectDistributionConfigurationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LocationID() As Double
            Get
                Return CType(Me(Me.tableDirectDistributionConfiguration.LocationIDColumn),Double)
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.LocationIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AppID() As String
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.AppIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppID' in table 'DirectDistributionConfiguration' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.AppIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AppName() As String
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.AppNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AppName' in table 'DirectDistributionConfiguration' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.AppNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComputerName() As String
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.ComputerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComputerName' in table 'DirectDistributionConfiguration' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.ComputerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QuickBooksDataName() As String
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.QuickBooksDataNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QuickBooksDataName' in table 'DirectDistributionConfiguration'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.QuickBooksDataNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QuickBooksVersion() As String
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.QuickBooksVersionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QuickBooksVersion' in table 'DirectDistributionConfiguration' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.QuickBooksVersionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScaleConnected() As String
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.ScaleConnectedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScaleConnected' in table 'DirectDistributionConfiguration' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.ScaleConnectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScaleCommPort() As String
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.ScaleCommPortColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScaleCommPort' in table 'DirectDistributionConfiguration' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.ScaleCommPortColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScaleSettings() As String
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.ScaleSettingsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScaleSettings' in table 'DirectDistributionConfiguration' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.ScaleSettingsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.CreateUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateUserID' in table 'DirectDistributionConfiguration' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.CreateUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDtTm() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.CreateDtTmColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateDtTm' in table 'DirectDistributionConfiguration' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.CreateDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.ModifyUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyUserID' in table 'DirectDistributionConfiguration' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.ModifyUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyDtTm() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDirectDistributionConfiguration.ModifyDtTmColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyDtTm' in table 'DirectDistributionConfiguration' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.ModifyDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyFlag() As String
            Get
                Return CType(Me(Me.tableDirectDistributionConfiguration.ModifyFlagColumn),String)
            End Get
            Set
                Me(Me.tableDirectDistributionConfiguration.ModifyFlagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAppIDNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.AppIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAppIDNull()
            Me(Me.tableDirectDistributionConfiguration.AppIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAppNameNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.AppNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAppNameNull()
            Me(Me.tableDirectDistributionConfiguration.AppNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComputerNameNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.ComputerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComputerNameNull()
            Me(Me.tableDirectDistributionConfiguration.ComputerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuickBooksDataNameNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.QuickBooksDataNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuickBooksDataNameNull()
            Me(Me.tableDirectDistributionConfiguration.QuickBooksDataNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuickBooksVersionNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.QuickBooksVersionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuickBooksVersionNull()
            Me(Me.tableDirectDistributionConfiguration.QuickBooksVersionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScaleConnectedNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.ScaleConnectedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScaleConnectedNull()
            Me(Me.tableDirectDistributionConfiguration.ScaleConnectedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScaleCommPortNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.ScaleCommPortColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScaleCommPortNull()
            Me(Me.tableDirectDistributionConfiguration.ScaleCommPortColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScaleSettingsNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.ScaleSettingsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScaleSettingsNull()
            Me(Me.tableDirectDistributionConfiguration.ScaleSettingsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateUserIDNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.CreateUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateUserIDNull()
            Me(Me.tableDirectDistributionConfiguration.CreateUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateDtTmNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.CreateDtTmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateDtTmNull()
            Me(Me.tableDirectDistributionConfiguration.CreateDtTmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyUserIDNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.ModifyUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyUserIDNull()
            Me(Me.tableDirectDistributionConfiguration.ModifyUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyDtTmNull() As Boolean
            Return Me.IsNull(Me.tableDirectDistributionConfiguration.ModifyDtTmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyDtTmNull()
            Me(Me.tableDirectDistributionConfiguration.ModifyDtTmColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DirectDistributionConfigurationRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DirectDistributionConfigurationRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DirectDistributionConfigurationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DirectDistributionConfigurationRow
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
