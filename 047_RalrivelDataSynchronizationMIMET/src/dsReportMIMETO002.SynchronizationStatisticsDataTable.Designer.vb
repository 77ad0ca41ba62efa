Option Strict Off
Option Explicit On

Partial Public Class dsReportMIMETO002
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class SynchronizationStatisticsDataTable
        Inherits Global.System.Data.TypedTableBase(Of SynchronizationStatisticsRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCheckOutID As Global.System.Data.DataColumn
        
        Private columnTableName As Global.System.Data.DataColumn
        
        Private columnTotalChanges As Global.System.Data.DataColumn
        
        Private columnChangesApplied As Global.System.Data.DataColumn
        
        Private columnChangesFailed As Global.System.Data.DataColumn
        
        Private columnDeletes As Global.System.Data.DataColumn
        
        Private columnInserts As Global.System.Data.DataColumn
        
        Private columnUpdates As Global.System.Data.DataColumn
        
        Private columnCreatedDate As Global.System.Data.DataColumn
        
        Private columnCreatedByAppUserID As Global.System.Data.DataColumn
        
        Private columnModifyDtTm As Global.System.Data.DataColumn
        
        Private columnLastModifiedByAppUserID As Global.System.Data.DataColumn
        
        Private columnRejectedChanges As Global.System.Data.DataColumn
        
        Private columnDataSyncType As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SynchronizationStatistics"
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
        Public ReadOnly Property CreatedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreatedByAppUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedByAppUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModifyDtTmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyDtTm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastModifiedByAppUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastModifiedByAppUserID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SynchronizationStatisticsRow
            Get
                Return CType(Me.Rows(index),SynchronizationStatisticsRow)
            End Get
        End Property
        
        Public Event SynchronizationStatisticsRowChanging As SynchronizationStatisticsRowChangeEventHandler
        
        Public Event SynchronizationStatisticsRowChanged As SynchronizationStatisticsRowChangeEventHandler
        
        Public Event SynchronizationStatisticsRowDeleting As SynchronizationStatisticsRowChangeEventHandler
        
        Public Event SynchronizationStatisticsRowDeleted As SynchronizationStatisticsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSynchronizationStatisticsRow(ByVal row As SynchronizationStatisticsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSynchronizationStatisticsRow(ByVal CheckOutID As Integer, ByVal TableName As String, ByVal TotalChanges As Integer, ByVal ChangesApplied As Integer, ByVal ChangesFailed As Integer, ByVal Deletes As Integer, ByVal Inserts As Integer, ByVal Updates As Integer, ByVal CreatedDate As Date, ByVal CreatedByAppUserID As String, ByVal ModifyDtTm As Date, ByVal LastModifiedByAppUserID As String, ByVal RejectedChanges As Integer, ByVal DataSyncType As String) As SynchronizationStatisticsRow
            Dim rowSynchronizationStatisticsRow As SynchronizationStatisticsRow = CType(Me.NewRow,SynchronizationStatisticsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, CheckOutID, TableName, TotalChanges, ChangesApplied, ChangesFailed, Deletes, Inserts, Updates, CreatedDate, CreatedByAppUserID, ModifyDtTm, LastModifiedByAppUserID, RejectedChanges, DataSyncType}
            rowSynchronizationStatisticsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSynchronizationStatisticsRow)
            Return rowSynchronizationStatisticsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As SynchronizationStatisticsRow
            Return CType(Me.Rows.Find(New Object() {ID}),SynchronizationStatisticsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SynchronizationStatisticsDataTable = CType(MyBase.Clone,SynchronizationStatisticsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SynchronizationStatisticsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCheckOutID = MyBase.Columns("CheckOutID")
            Me.columnTableName = MyBase.Columns("TableName")
            Me.columnTotalChanges = MyBase.Columns("TotalChanges")
            Me.columnChangesApplied = MyBase.Columns("ChangesApplied")
            Me.columnChangesFailed = MyBase.Columns("ChangesFailed")
            Me.columnDeletes = MyBase.Columns("Deletes")
            Me.columnInserts = MyBase.Columns("Inserts")
            Me.columnUpdates = MyBase.Columns("Updates")
            Me.columnCreatedDate = MyBase.Columns("CreatedDate")
            Me.columnCreatedByAppUserID = MyBase.Columns("CreatedByAppUserID")
            Me.columnModifyDtTm = MyBase.Columns("ModifyDtTm")
            Me.columnLastModifiedByAppUserID = MyBase.Columns("LastModifiedByAppUserID")
            Me.columnRejectedChanges = MyBase.Columns("RejectedChanges")
            Me.columnDataSyncType = MyBase.Columns("DataSyncType")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCheckOutID = New Global.System.Data.DataColumn("CheckOutID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckOutID)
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
            Me.columnCreatedDate = New Global.System.Data.DataColumn("CreatedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedDate)
            Me.columnCreatedByAppUserID = New Global.System.Data.DataColumn("CreatedByAppUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedByAppUserID)
            Me.columnModifyDtTm = New Global.System.Data.DataColumn("ModifyDtTm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyDtTm)
            Me.columnLastModifiedByAppUserID = New Global.System.Data.DataColumn("LastModifiedByAppUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastModifiedByAppUserID)
            Me.columnRejectedChanges = New Global.System.Data.DataColumn("RejectedChanges", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRejectedChanges)
            Me.columnDataSyncType = New Global.System.Data.DataColumn("DataSyncType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataSyncType)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnCheckOutID.AllowDBNull = false
            Me.columnTableName.MaxLength = 100
            Me.columnCreatedDate.AllowDBNull = false
            Me.columnCreatedByAppUserID.MaxLength = 50
            Me.columnLastModifiedByAppUserID.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSynchronizationStatisticsRow() As SynchronizationStatisticsRow
            Return CType(Me.NewRow,SynchronizationStatisticsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SynchronizationStatisticsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SynchronizationStatisticsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SynchronizationStatisticsRowChangedEvent) Is Nothing) Then
                RaiseEvent SynchronizationStatisticsRowChanged(Me, New SynchronizationStatisticsRowChangeEvent(CType(e.Row,SynchronizationStatisticsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SynchronizationStatisticsRowChangingEvent) Is Nothing) Then
                RaiseEvent SynchronizationStatisticsRowChanging(Me, New SynchronizationStatisticsRowChangeEvent(CType(e.Row,SynchronizationStatisticsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SynchronizationStatisticsRowDeletedEvent) Is Nothing) Then
                RaiseEvent SynchronizationStatisticsRowDeleted(Me, New SynchronizationStatisticsRowChangeEvent(CType(e.Row,SynchronizationStatisticsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SynchronizationStatisticsRowDeletingEvent) Is Nothing) Then
                RaiseEvent SynchronizationStatisticsRowDeleting(Me, New SynchronizationStatisticsRowChangeEvent(CType(e.Row,SynchronizationStatisticsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSynchronizationStatisticsRow(ByVal row As SynchronizationStatisticsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsReportMIMETO002 = New dsReportMIMETO002
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SynchronizationStatisticsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class OverallDataSyncMetricsDataTable
        Inherits Global.System.Data.TypedTableBase(Of OverallDataSyncMetricsRow)
        
        Private columnMachineName As Global.System.Data.DataColumn
        
        Private columnTypeOfSynchronization As Global.System.Data.DataColumn
        
        Private columnStartDateTime As Global.System.Data.DataColumn
        
        Private columnUserID As Global.System.Data.DataColumn
        
        Private columnEndDateTime As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDataSyncType As Global.System.Data.DataColumn
        
        Private columnCreatedDate As Global.System.Data.DataColumn
        
        Private columnRecordVolume As Global.System.Data.DataColumn
        
        Private columnRecordConflicts As Global.System.Data.DataColumn
        
        Private columnTimeCorrection As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OverallDataSyncMetrics"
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
        Public ReadOnly Property MachineNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMachineName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TypeOfSynchronizationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeOfSynchronization
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StartDateTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStartDateTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EndDateTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndDateTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataSyncTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataSyncType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreatedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecordVolumeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecordVolume
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecordConflictsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecordConflicts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TimeCorrectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTimeCorrection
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As OverallDataSyncMetricsRow
            Get
                Return CType(Me.Rows(index),OverallDataSyncMetricsRow)
            End Get
        End Property
        
        Public Event OverallDataSyncMetricsRowChanging As OverallDataSyncMetricsRowChangeEventHandler
        
        Public Event OverallDataSyncMetricsRowChanged As OverallDataSyncMetricsRowChangeEventHandler
        
        Public Event OverallDataSyncMetricsRowDeleting As OverallDataSyncMetricsRowChangeEventHandler
        
        Public Event OverallDataSyncMetricsRowDeleted As OverallDataSyncMetricsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddOverallDataSyncMetricsRow(ByVal row As OverallDataSyncMetricsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddOverallDataSyncMetricsRow(ByVal MachineName As String, ByVal TypeOfSynchronization As String, ByVal StartDateTime As Date, ByVal UserID As String, ByVal EndDateTime As Date, ByVal ID As Integer, ByVal DataSyncType As String, ByVal CreatedDate As Date, ByVal RecordVolume As Integer, ByVal RecordConflicts As Integer, ByVal TimeCorrection As Integer) As OverallDataSyncMetricsRow
            Dim rowOverallDataSyncMetricsRow As OverallDataSyncMetricsRow = CType(Me.NewRow,OverallDataSyncMetricsRow)
            Dim columnValuesArray() As Object = New Object() {MachineName, TypeOfSynchronization, StartDateTime, UserID, EndDateTime, ID, DataSyncType, CreatedDate, RecordVolume, RecordConflicts, TimeCorrection}
            rowOverallDataSyncMetricsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOverallDataSyncMetricsRow)
            Return rowOverallDataSyncMetricsRow
        End Function
        
    End Class
    
End Class
