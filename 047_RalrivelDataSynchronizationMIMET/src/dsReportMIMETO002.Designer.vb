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
 Global.System.Xml.Serialization.XmlRootAttribute("dsReportMIMETO002"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsReportMIMETO002
    Inherits Global.System.Data.DataSet
    
    Private tableClinicCheckout As ClinicCheckoutDataTable
    
    Private tableSynchronizationConflicts As SynchronizationConflictsDataTable
    
    Private tableSynchronizationStatistics As SynchronizationStatisticsDataTable
    
    Private tableOverallDataSyncMetrics As OverallDataSyncMetricsDataTable
    
    Private tableSynchronizationUniqueConstraintConflicts As SynchronizationUniqueConstraintConflictsDataTable
    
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
            If (Not (ds.Tables("ClinicCheckout")) Is Nothing) Then
                MyBase.Tables.Add(New ClinicCheckoutDataTable(ds.Tables("ClinicCheckout")))
            End If
            If (Not (ds.Tables("SynchronizationConflicts")) Is Nothing) Then
                MyBase.Tables.Add(New SynchronizationConflictsDataTable(ds.Tables("SynchronizationConflicts")))
            End If
            If (Not (ds.Tables("SynchronizationStatistics")) Is Nothing) Then
                MyBase.Tables.Add(New SynchronizationStatisticsDataTable(ds.Tables("SynchronizationStatistics")))
            End If
            If (Not (ds.Tables("OverallDataSyncMetrics")) Is Nothing) Then
                MyBase.Tables.Add(New OverallDataSyncMetricsDataTable(ds.Tables("OverallDataSyncMetrics")))
            End If
            If (Not (ds.Tables("SynchronizationUniqueConstraintConflicts")) Is Nothing) Then
                MyBase.Tables.Add(New SynchronizationUniqueConstraintConflictsDataTable(ds.Tables("SynchronizationUniqueConstraintConflicts")))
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
    Public ReadOnly Property ClinicCheckout() As ClinicCheckoutDataTable
        Get
            Return Me.tableClinicCheckout
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SynchronizationConflicts() As SynchronizationConflictsDataTable
        Get
            Return Me.tableSynchronizationConflicts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SynchronizationStatistics() As SynchronizationStatisticsDataTable
        Get
            Return Me.tableSynchronizationStatistics
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OverallDataSyncMetrics() As OverallDataSyncMetricsDataTable
        Get
            Return Me.tableOverallDataSyncMetrics
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SynchronizationUniqueConstraintConflicts() As SynchronizationUniqueConstraintConflictsDataTable
        Get
            Return Me.tableSynchronizationUniqueConstraintConflicts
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
        Dim cln As dsReportMIMETO002 = CType(MyBase.Clone,dsReportMIMETO002)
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
            If (Not (ds.Tables("ClinicCheckout")) Is Nothing) Then
                MyBase.Tables.Add(New ClinicCheckoutDataTable(ds.Tables("ClinicCheckout")))
            End If
            If (Not (ds.Tables("SynchronizationConflicts")) Is Nothing) Then
                MyBase.Tables.Add(New SynchronizationConflictsDataTable(ds.Tables("SynchronizationConflicts")))
            End If
            If (Not (ds.Tables("SynchronizationStatistics")) Is Nothing) Then
                MyBase.Tables.Add(New SynchronizationStatisticsDataTable(ds.Tables("SynchronizationStatistics")))
            End If
            If (Not (ds.Tables("OverallDataSyncMetrics")) Is Nothing) Then
                MyBase.Tables.Add(New OverallDataSyncMetricsDataTable(ds.Tables("OverallDataSyncMetrics")))
            End If
            If (Not (ds.Tables("SynchronizationUniqueConstraintConflicts")) Is Nothing) Then
                MyBase.Tables.Add(New SynchronizationUniqueConstraintConflictsDataTable(ds.Tables("SynchronizationUniqueConstraintConflicts")))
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
        Me.tableClinicCheckout = CType(MyBase.Tables("ClinicCheckout"),ClinicCheckoutDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClinicCheckout) Is Nothing) Then
                Me.tableClinicCheckout.InitVars
            End If
        End If
        Me.tableSynchronizationConflicts = CType(MyBase.Tables("SynchronizationConflicts"),SynchronizationConflictsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSynchronizationConflicts) Is Nothing) Then
                Me.tableSynchronizationConflicts.InitVars
            End If
        End If
        Me.tableSynchronizationStatistics = CType(MyBase.Tables("SynchronizationStatistics"),SynchronizationStatisticsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSynchronizationStatistics) Is Nothing) Then
                Me.tableSynchronizationStatistics.InitVars
            End If
        End If
        Me.tableOverallDataSyncMetrics = CType(MyBase.Tables("OverallDataSyncMetrics"),OverallDataSyncMetricsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOverallDataSyncMetrics) Is Nothing) Then
                Me.tableOverallDataSyncMetrics.InitVars
            End If
        End If
        Me.tableSynchronizationUniqueConstraintConflicts = CType(MyBase.Tables("SynchronizationUniqueConstraintConflicts"),SynchronizationUniqueConstraintConflictsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSynchronizationUniqueConstraintConflicts) Is Nothing) Then
                Me.tableSynchronizationUniqueConstraintConflicts.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsReportMIMETO002"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsReportMIMETO002.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableClinicCheckout = New ClinicCheckoutDataTable()
        MyBase.Tables.Add(Me.tableClinicCheckout)
        Me.tableSynchronizationConflicts = New SynchronizationConflictsDataTable()
        MyBase.Tables.Add(Me.tableSynchronizationConflicts)
        Me.tableSynchronizationStatistics = New SynchronizationStatisticsDataTable()
        MyBase.Tables.Add(Me.tableSynchronizationStatistics)
        Me.tableOverallDataSyncMetrics = New OverallDataSyncMetricsDataTable()
        MyBase.Tables.Add(Me.tableOverallDataSyncMetrics)
        Me.tableSynchronizationUniqueConstraintConflicts = New SynchronizationUniqueConstraintConflictsDataTable()
        MyBase.Tables.Add(Me.tableSynchronizationUniqueConstraintConflicts)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClinicCheckout() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSynchronizationConflicts() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSynchronizationStatistics() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeOverallDataSyncMetrics() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSynchronizationUniqueConstraintConflicts() As Boolean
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
        Dim ds As dsReportMIMETO002 = New dsReportMIMETO002()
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ClinicCheckoutDataTable
        Inherits Global.System.Data.TypedTableBase(Of ClinicCheckoutRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCheckOutID As Global.System.Data.DataColumn
        
        Private columnClinicID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnServiceSiteName As Global.System.Data.DataColumn
        
        Private columnAgencyID As Global.System.Data.DataColumn
        
        Private columnServiceSiteID As Global.System.Data.DataColumn
        
        Private columnTableName As Global.System.Data.DataColumn
        
        Private columnTotalChanges As Global.System.Data.DataColumn
        
        Private columnChangesApplied As Global.System.Data.DataColumn
        
        Private columnChangesFailed As Global.System.Data.DataColumn
        
        Private columnDeletes As Global.System.Data.DataColumn
        
        Private columnInserts As Global.System.Data.DataColumn
        
        Private columnUpdates As Global.System.Data.DataColumn
        
        Private columnCreatedByAppUserID As Global.System.Data.DataColumn
        
        Private columnRejectedChanges As Global.System.Data.DataColumn
        
        Private columnDataSyncType As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ClinicCheckout"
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
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CheckOutIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCheckOutID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClinicIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClinicID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServiceSiteNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceSiteName
            End Get
        End Property
        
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
        Public ReadOnly Property TableNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTableName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalChangesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalChanges
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChangesAppliedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangesApplied
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChangesFailedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChangesFailed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DeletesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeletes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InsertsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInserts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpdatesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpdates
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreatedByAppUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedByAppUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RejectedChangesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRejectedChanges
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataSyncTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataSyncType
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ClinicCheckoutRow
            Get
                Return CType(Me.Rows(index),ClinicCheckoutRow)
            End Get
        End Property
        
        Public Event ClinicCheckoutRowChanging As ClinicCheckoutRowChangeEventHandler
        
        Public Event ClinicCheckoutRowChanged As ClinicCheckoutRowChangeEventHandler
        
        Public Event ClinicCheckoutRowDeleting As ClinicCheckoutRowChangeEventHandler
        
        Public Event ClinicCheckoutRowDeleted As ClinicCheckoutRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddClinicCheckoutRow(ByVal row As ClinicCheckoutRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddClinicCheckoutRow(ByVal ID As Integer, ByVal CheckOutID As Integer, ByVal ClinicID As Global.System.Guid, ByVal Name As String, ByVal ServiceSiteName As String, ByVal AgencyID As String, ByVal ServiceSiteID As String, ByVal TableName As String, ByVal TotalChanges As Integer, ByVal ChangesApplied As Integer, ByVal ChangesFailed As Integer, ByVal Deletes As Integer, ByVal Inserts As Integer, ByVal Updates As Integer, ByVal CreatedByAppUserID As String, ByVal RejectedChanges As Integer, ByVal DataSyncType As String) As ClinicCheckoutRow
            Dim rowClinicCheckoutRow As ClinicCheckoutRow = CType(Me.NewRow,ClinicCheckoutRow)
            Dim columnValuesArray() As Object = New Object() {ID, CheckOutID, ClinicID, Name, ServiceSiteName, AgencyID, ServiceSiteID, TableName, TotalChanges, ChangesApplied, ChangesFailed, Deletes, Inserts, Updates, CreatedByAppUserID, RejectedChanges, DataSyncType}
            rowClinicCheckoutRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowClinicCheckoutRow)
            Return rowClinicCheckoutRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ClinicCheckoutDataTable = CType(MyBase.Clone,ClinicCheckoutDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClinicCheckoutDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCheckOutID = MyBase.Columns("CheckOutID")
            Me.columnClinicID = MyBase.Columns("ClinicID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnServiceSiteName = MyBase.Columns("ServiceSiteName")
            Me.columnAgencyID = MyBase.Columns("AgencyID")
            Me.columnServiceSiteID = MyBase.Columns("ServiceSiteID")
            Me.columnTableName = MyBase.Columns("TableName")
            Me.columnTotalChanges = MyBase.Columns("TotalChanges")
            Me.columnChangesApplied = MyBase.Columns("ChangesApplied")
            Me.columnChangesFailed = MyBase.Columns("ChangesFailed")
            Me.columnDeletes = MyBase.Columns("Deletes")
            Me.columnInserts = MyBase.Columns("Inserts")
            Me.columnUpdates = MyBase.Columns("Updates")
            Me.columnCreatedByAppUserID = MyBase.Columns("CreatedByAppUserID")
            Me.columnRejectedChanges = MyBase.Columns("RejectedChanges")
            Me.columnDataSyncType = MyBase.Columns("DataSyncType")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCheckOutID = New Global.System.Data.DataColumn("CheckOutID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckOutID)
            Me.columnClinicID = New Global.System.Data.DataColumn("ClinicID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClinicID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnServiceSiteName = New Global.System.Data.DataColumn("ServiceSiteName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteName)
            Me.columnAgencyID = New Global.System.Data.DataColumn("AgencyID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAgencyID)
            Me.columnServiceSiteID = New Global.System.Data.DataColumn("ServiceSiteID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceSiteID)
            Me.columnTableName = New Global.System.Data.DataColumn("TableName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTableName)
            Me.columnTotalChanges = New Global.System.Data.DataColumn("TotalChanges", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalChanges)
            Me.columnChangesApplied = New Global.System.Data.DataColumn("ChangesApplied", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangesApplied)
            Me.columnChangesFailed = New Global.System.Data.DataColumn("ChangesFailed", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangesFailed)
            Me.columnDeletes = New Global.System.Data.DataColumn("Deletes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeletes)
            Me.columnInserts = New Global.System.Data.DataColumn("Inserts", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInserts)
            Me.columnUpdates = New Global.System.Data.DataColumn("Updates", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdates)
            Me.columnCreatedByAppUserID = New Global.System.Data.DataColumn("CreatedByAppUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedByAppUserID)
            Me.columnRejectedChanges = New Global.System.Data.DataColumn("RejectedChanges", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRejectedChanges)
            Me.columnDataSyncType = New Global.System.Data.DataColumn("DataSyncType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataSyncType)
            Me.columnClinicID.AllowDBNull = false
            Me.columnName.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewClinicCheckoutRow() As ClinicCheckoutRow
            Return CType(Me.NewRow,ClinicCheckoutRow)
        End Function
        
    End Class
    
End Class
