Partial Public Class dsReportMIMETO002
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub ClinicCheckoutRowChangeEventHandler(ByVal sender As Object, ByVal e As ClinicCheckoutRowChangeEvent)
    
    Public Delegate Sub SynchronizationConflictsRowChangeEventHandler(ByVal sender As Object, ByVal e As SynchronizationConflictsRowChangeEvent)
    
    Public Delegate Sub SynchronizationStatisticsRowChangeEventHandler(ByVal sender As Object, ByVal e As SynchronizationStatisticsRowChangeEvent)
    
    Public Delegate Sub OverallDataSyncMetricsRowChangeEventHandler(ByVal sender As Object, ByVal e As OverallDataSyncMetricsRowChangeEvent)
    
    Public Delegate Sub SynchronizationUniqueConstraintConflictsRowChangeEventHandler(ByVal sender As Object, ByVal e As SynchronizationUniqueConstraintConflictsRowChangeEvent)
    
    Partial Public Class OverallDataSyncMetricsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreatedDateNull()
            Me(Me.tableOverallDataSyncMetrics.CreatedDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecordVolumeNull() As Boolean
            Return Me.IsNull(Me.tableOverallDataSyncMetrics.RecordVolumeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecordVolumeNull()
            Me(Me.tableOverallDataSyncMetrics.RecordVolumeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecordConflictsNull() As Boolean
            Return Me.IsNull(Me.tableOverallDataSyncMetrics.RecordConflictsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecordConflictsNull()
            Me(Me.tableOverallDataSyncMetrics.RecordConflictsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeCorrectionNull() As Boolean
            Return Me.IsNull(Me.tableOverallDataSyncMetrics.TimeCorrectionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeCorrectionNull()
            Me(Me.tableOverallDataSyncMetrics.TimeCorrectionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SynchronizationUniqueConstraintConflictsRow
        Inherits Global.System.Data.DataRow
        
        Private tableSynchronizationUniqueConstraintConflicts As SynchronizationUniqueConstraintConflictsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSynchronizationUniqueConstraintConflicts = CType(Me.Table,SynchronizationUniqueConstraintConflictsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TableName() As String
            Get
                Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.TableNameColumn),String)
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.TableNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ColumnName() As String
            Get
                Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.ColumnNameColumn),String)
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.ColumnNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InUniqueConstraint() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.InUniqueConstraintColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InUniqueConstraint' in table 'SynchronizationUniqueConst"& _ 
                            "raintConflicts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.InUniqueConstraintColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServerValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.ServerValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServerValue' in table 'SynchronizationUniqueConstraintConfl"& _ 
                            "icts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.ServerValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.ClientValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientValue' in table 'SynchronizationUniqueConstraintConfl"& _ 
                            "icts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.ClientValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UsedServerValue() As String
            Get
                Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.UsedServerValueColumn),String)
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.UsedServerValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CheckoutID() As Integer
            Get
                Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.CheckoutIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.CheckoutIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ParentTable() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.ParentTableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParentTable' in table 'SynchronizationUniqueConstraintConfl"& _ 
                            "icts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.ParentTableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ConflictGroup() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.ConflictGroupColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ConflictGroup' in table 'SynchronizationUniqueConstraintCon"& _ 
                            "flicts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.ConflictGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreatedDate() As Date
            Get
                Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.CreatedDateColumn),Date)
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.CreatedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreatedByAppUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.CreatedByAppUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedByAppUserID' in table 'SynchronizationUniqueConstrain"& _ 
                            "tConflicts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.CreatedByAppUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyDtTm() As Date
            Get
                Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.ModifyDtTmColumn),Date)
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.ModifyDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastModifiedByAppUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.LastModifiedByAppUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastModifiedByAppUserID' in table 'SynchronizationUniqueConst"& _ 
                            "raintConflicts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.LastModifiedByAppUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ResolvedValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.ResolvedValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResolvedValue' in table 'SynchronizationUniqueConstraintConfl"& _ 
                            "icts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.ResolvedValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataSyncType() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationUniqueConstraintConflicts.DataSyncTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataSyncType' in table 'SynchronizationUniqueConstraintConfli"& _ 
                            "cts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationUniqueConstraintConflicts.DataSyncTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInUniqueConstraintNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationUniqueConstraintConflicts.InUniqueConstraintColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInUniqueConstraintNull()
            Me(Me.tableSynchronizationUniqueConstraintConflicts.InUniqueConstraintColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServerValueNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationUniqueConstraintConflicts.ServerValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServerValueNull()
            Me(Me.tableSynchronizationUniqueConstraintConflicts.ServerValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClientValueNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationUniqueConstraintConflicts.ClientValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClientValueNull()
            Me(Me.tableSynchronizationUniqueConstraintConflicts.ClientValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParentTableNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationUniqueConstraintConflicts.ParentTableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParentTableNull()
            Me(Me.tableSynchronizationUniqueConstraintConflicts.ParentTableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConflictGroupNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationUniqueConstraintConflicts.ConflictGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConflictGroupNull()
            Me(Me.tableSynchronizationUniqueConstraintConflicts.ConflictGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreatedByAppUserIDNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationUniqueConstraintConflicts.CreatedByAppUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreatedByAppUserIDNull()
            Me(Me.tableSynchronizationUniqueConstraintConflicts.CreatedByAppUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastModifiedByAppUserIDNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationUniqueConstraintConflicts.LastModifiedByAppUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastModifiedByAppUserIDNull()
            Me(Me.tableSynchronizationUniqueConstraintConflicts.LastModifiedByAppUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsResolvedValueNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationUniqueConstraintConflicts.ResolvedValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetResolvedValueNull()
            Me(Me.tableSynchronizationUniqueConstraintConflicts.ResolvedValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataSyncTypeNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationUniqueConstraintConflicts.DataSyncTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataSyncTypeNull()
            Me(Me.tableSynchronizationUniqueConstraintConflicts.DataSyncTypeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ClinicCheckoutRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ClinicCheckoutRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ClinicCheckoutRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ClinicCheckoutRow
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
    Public Class SynchronizationConflictsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SynchronizationConflictsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SynchronizationConflictsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As SynchronizationConflictsRow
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
    Public Class SynchronizationStatisticsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SynchronizationStatisticsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SynchronizationStatisticsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As SynchronizationStatisticsRow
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
    Public Class OverallDataSyncMetricsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As OverallDataSyncMetricsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As OverallDataSyncMetricsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As OverallDataSyncMetricsRow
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
    Public Class SynchronizationUniqueConstraintConflictsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SynchronizationUniqueConstraintConflictsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SynchronizationUniqueConstraintConflictsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As SynchronizationUniqueConstraintConflictsRow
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
