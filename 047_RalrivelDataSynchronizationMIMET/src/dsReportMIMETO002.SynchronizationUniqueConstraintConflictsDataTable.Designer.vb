Option Strict Off
Option Explicit On

Partial Public Class dsReportMIMETO002
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OverallDataSyncMetricsDataTable
        Inherits Global.System.Data.TypedTableBase(Of OverallDataSyncMetricsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OverallDataSyncMetricsDataTable = CType(MyBase.Clone, OverallDataSyncMetricsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OverallDataSyncMetricsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMachineName = MyBase.Columns("MachineName")
            Me.columnTypeOfSynchronization = MyBase.Columns("TypeOfSynchronization")
            Me.columnStartDateTime = MyBase.Columns("StartDateTime")
            Me.columnUserID = MyBase.Columns("UserID")
            Me.columnEndDateTime = MyBase.Columns("EndDateTime")
            Me.columnID = MyBase.Columns("ID")
            Me.columnDataSyncType = MyBase.Columns("DataSyncType")
            Me.columnCreatedDate = MyBase.Columns("CreatedDate")
            Me.columnRecordVolume = MyBase.Columns("RecordVolume")
            Me.columnRecordConflicts = MyBase.Columns("RecordConflicts")
            Me.columnTimeCorrection = MyBase.Columns("TimeCorrection")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Private Sub InitClass()
            Me.columnMachineName = New Global.System.Data.DataColumn("MachineName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMachineName)
            Me.columnTypeOfSynchronization = New Global.System.Data.DataColumn("TypeOfSynchronization", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeOfSynchronization)
            Me.columnStartDateTime = New Global.System.Data.DataColumn("StartDateTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartDateTime)
            Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserID)
            Me.columnEndDateTime = New Global.System.Data.DataColumn("EndDateTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndDateTime)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDataSyncType = New Global.System.Data.DataColumn("DataSyncType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataSyncType)
            Me.columnCreatedDate = New Global.System.Data.DataColumn("CreatedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedDate)
            Me.columnRecordVolume = New Global.System.Data.DataColumn("RecordVolume", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordVolume)
            Me.columnRecordConflicts = New Global.System.Data.DataColumn("RecordConflicts", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordConflicts)
            Me.columnTimeCorrection = New Global.System.Data.DataColumn("TimeCorrection", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimeCorrection)
            Me.columnMachineName.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Function NewOverallDataSyncMetricsRow() As OverallDataSyncMetricsRow
            Return CType(Me.NewRow,OverallDataSyncMetricsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OverallDataSyncMetricsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OverallDataSyncMetricsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.OverallDataSyncMetricsRowChangedEvent) Is Nothing) Then
                RaiseEvent OverallDataSyncMetricsRowChanged(Me, New OverallDataSyncMetricsRowChangeEvent(CType(e.Row,OverallDataSyncMetricsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.OverallDataSyncMetricsRowChangingEvent) Is Nothing) Then
                RaiseEvent OverallDataSyncMetricsRowChanging(Me, New OverallDataSyncMetricsRowChangeEvent(CType(e.Row,OverallDataSyncMetricsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.OverallDataSyncMetricsRowDeletedEvent) Is Nothing) Then
                RaiseEvent OverallDataSyncMetricsRowDeleted(Me, New OverallDataSyncMetricsRowChangeEvent(CType(e.Row,OverallDataSyncMetricsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.OverallDataSyncMetricsRowDeletingEvent) Is Nothing) Then
                RaiseEvent OverallDataSyncMetricsRowDeleting(Me, New OverallDataSyncMetricsRowChangeEvent(CType(e.Row,OverallDataSyncMetricsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Sub RemoveOverallDataSyncMetricsRow(ByVal row As OverallDataSyncMetricsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsReportMIMETO002 = New dsReportMIMETO002()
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
            attribute2.FixedValue = "OverallDataSyncMetricsDataTable"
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SynchronizationUniqueConstraintConflictsDataTable
        Inherits Global.System.Data.TypedTableBase(Of SynchronizationUniqueConstraintConflictsRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnTableName As Global.System.Data.DataColumn
        
        Private columnColumnName As Global.System.Data.DataColumn
        
        Private columnInUniqueConstraint As Global.System.Data.DataColumn
        
        Private columnServerValue As Global.System.Data.DataColumn
        
        Private columnClientValue As Global.System.Data.DataColumn
        
        Private columnUsedServerValue As Global.System.Data.DataColumn
        
        Private columnCheckoutID As Global.System.Data.DataColumn
        
        Private columnParentTable As Global.System.Data.DataColumn
        
        Private columnConflictGroup As Global.System.Data.DataColumn
        
        Private columnCreatedDate As Global.System.Data.DataColumn
        
        Private columnCreatedByAppUserID As Global.System.Data.DataColumn
        
        Private columnModifyDtTm As Global.System.Data.DataColumn
        
        Private columnLastModifiedByAppUserID As Global.System.Data.DataColumn
        
        Private columnResolvedValue As Global.System.Data.DataColumn
        
        Private columnDataSyncType As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SynchronizationUniqueConstraintConflicts"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property TableNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTableName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property ColumnNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColumnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property InUniqueConstraintColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInUniqueConstraint
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property ServerValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServerValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property ClientValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property UsedServerValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsedServerValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property CheckoutIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCheckoutID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property ParentTableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParentTable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property ConflictGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConflictGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property CreatedDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property CreatedByAppUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreatedByAppUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property ModifyDtTmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyDtTm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property LastModifiedByAppUserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastModifiedByAppUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property ResolvedValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResolvedValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property DataSyncTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataSyncType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SynchronizationUniqueConstraintConflictsRow
            Get
                Return CType(Me.Rows(index),SynchronizationUniqueConstraintConflictsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event SynchronizationUniqueConstraintConflictsRowChanging As SynchronizationUniqueConstraintConflictsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event SynchronizationUniqueConstraintConflictsRowChanged As SynchronizationUniqueConstraintConflictsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event SynchronizationUniqueConstraintConflictsRowDeleting As SynchronizationUniqueConstraintConflictsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event SynchronizationUniqueConstraintConflictsRowDeleted As SynchronizationUniqueConstraintConflictsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Overloads Sub AddSynchronizationUniqueConstraintConflictsRow(ByVal row As SynchronizationUniqueConstraintConflictsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Overloads Function AddSynchronizationUniqueConstraintConflictsRow(ByVal TableName As String, ByVal ColumnName As String, ByVal InUniqueConstraint As String, ByVal ServerValue As String, ByVal ClientValue As String, ByVal UsedServerValue As String, ByVal CheckoutID As Integer, ByVal ParentTable As String, ByVal ConflictGroup As Integer, ByVal CreatedDate As Date, ByVal CreatedByAppUserID As String, ByVal ModifyDtTm As Date, ByVal LastModifiedByAppUserID As String, ByVal ResolvedValue As String, ByVal DataSyncType As String) As SynchronizationUniqueConstraintConflictsRow
            Dim rowSynchronizationUniqueConstraintConflictsRow As SynchronizationUniqueConstraintConflictsRow = CType(Me.NewRow,SynchronizationUniqueConstraintConflictsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, TableName, ColumnName, InUniqueConstraint, ServerValue, ClientValue, UsedServerValue, CheckoutID, ParentTable, ConflictGroup, CreatedDate, CreatedByAppUserID, ModifyDtTm, LastModifiedByAppUserID, ResolvedValue, DataSyncType}
            rowSynchronizationUniqueConstraintConflictsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSynchronizationUniqueConstraintConflictsRow)
            Return rowSynchronizationUniqueConstraintConflictsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SynchronizationUniqueConstraintConflictsDataTable = CType(MyBase.Clone, SynchronizationUniqueConstraintConflictsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SynchronizationUniqueConstraintConflictsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnTableName = MyBase.Columns("TableName")
            Me.columnColumnName = MyBase.Columns("ColumnName")
            Me.columnInUniqueConstraint = MyBase.Columns("InUniqueConstraint")
            Me.columnServerValue = MyBase.Columns("ServerValue")
            Me.columnClientValue = MyBase.Columns("ClientValue")
            Me.columnUsedServerValue = MyBase.Columns("UsedServerValue")
            Me.columnCheckoutID = MyBase.Columns("CheckoutID")
            Me.columnParentTable = MyBase.Columns("ParentTable")
            Me.columnConflictGroup = MyBase.Columns("ConflictGroup")
            Me.columnCreatedDate = MyBase.Columns("CreatedDate")
            Me.columnCreatedByAppUserID = MyBase.Columns("CreatedByAppUserID")
            Me.columnModifyDtTm = MyBase.Columns("ModifyDtTm")
            Me.columnLastModifiedByAppUserID = MyBase.Columns("LastModifiedByAppUserID")
            Me.columnResolvedValue = MyBase.Columns("ResolvedValue")
            Me.columnDataSyncType = MyBase.Columns("DataSyncType")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnTableName = New Global.System.Data.DataColumn("TableName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTableName)
            Me.columnColumnName = New Global.System.Data.DataColumn("ColumnName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColumnName)
            Me.columnInUniqueConstraint = New Global.System.Data.DataColumn("InUniqueConstraint", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInUniqueConstraint)
            Me.columnServerValue = New Global.System.Data.DataColumn("ServerValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServerValue)
            Me.columnClientValue = New Global.System.Data.DataColumn("ClientValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientValue)
            Me.columnUsedServerValue = New Global.System.Data.DataColumn("UsedServerValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsedServerValue)
            Me.columnCheckoutID = New Global.System.Data.DataColumn("CheckoutID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckoutID)
            Me.columnParentTable = New Global.System.Data.DataColumn("ParentTable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentTable)
            Me.columnConflictGroup = New Global.System.Data.DataColumn("ConflictGroup", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConflictGroup)
            Me.columnCreatedDate = New Global.System.Data.DataColumn("CreatedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedDate)
            Me.columnCreatedByAppUserID = New Global.System.Data.DataColumn("CreatedByAppUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreatedByAppUserID)
            Me.columnModifyDtTm = New Global.System.Data.DataColumn("ModifyDtTm", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifyDtTm)
            Me.columnLastModifiedByAppUserID = New Global.System.Data.DataColumn("LastModifiedByAppUserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastModifiedByAppUserID)
            Me.columnResolvedValue = New Global.System.Data.DataColumn("ResolvedValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResolvedValue)
            Me.columnDataSyncType = New Global.System.Data.DataColumn("DataSyncType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataSyncType)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint111", New Global.System.Data.DataColumn() {Me.columnID}, false))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnTableName.AllowDBNull = false
            Me.columnTableName.MaxLength = 150
            Me.columnColumnName.AllowDBNull = false
            Me.columnColumnName.MaxLength = 150
            Me.columnInUniqueConstraint.MaxLength = 1
            Me.columnServerValue.MaxLength = 1000
            Me.columnClientValue.MaxLength = 1000
            Me.columnUsedServerValue.AllowDBNull = false
            Me.columnUsedServerValue.MaxLength = 1
            Me.columnCheckoutID.AllowDBNull = false
            Me.columnParentTable.Caption = "ServerConflictType"
            Me.columnParentTable.MaxLength = 150
            Me.columnCreatedDate.AllowDBNull = false
            Me.columnCreatedByAppUserID.MaxLength = 50
            Me.columnModifyDtTm.AllowDBNull = false
            Me.columnLastModifiedByAppUserID.MaxLength = 50
            Me.columnResolvedValue.MaxLength = 1000
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Function NewSynchronizationUniqueConstraintConflictsRow() As SynchronizationUniqueConstraintConflictsRow
            Return CType(Me.NewRow,SynchronizationUniqueConstraintConflictsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SynchronizationUniqueConstraintConflictsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SynchronizationUniqueConstraintConflictsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SynchronizationUniqueConstraintConflictsRowChangedEvent) Is Nothing) Then
                RaiseEvent SynchronizationUniqueConstraintConflictsRowChanged(Me, New SynchronizationUniqueConstraintConflictsRowChangeEvent(CType(e.Row,SynchronizationUniqueConstraintConflictsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SynchronizationUniqueConstraintConflictsRowChangingEvent) Is Nothing) Then
                RaiseEvent SynchronizationUniqueConstraintConflictsRowChanging(Me, New SynchronizationUniqueConstraintConflictsRowChangeEvent(CType(e.Row,SynchronizationUniqueConstraintConflictsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SynchronizationUniqueConstraintConflictsRowDeletedEvent) Is Nothing) Then
                RaiseEvent SynchronizationUniqueConstraintConflictsRowDeleted(Me, New SynchronizationUniqueConstraintConflictsRowChangeEvent(CType(e.Row,SynchronizationUniqueConstraintConflictsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SynchronizationUniqueConstraintConflictsRowDeletingEvent) Is Nothing) Then
                RaiseEvent SynchronizationUniqueConstraintConflictsRowDeleting(Me, New SynchronizationUniqueConstraintConflictsRowChangeEvent(CType(e.Row,SynchronizationUniqueConstraintConflictsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Sub RemoveSynchronizationUniqueConstraintConflictsRow(ByVal row As SynchronizationUniqueConstraintConflictsRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
