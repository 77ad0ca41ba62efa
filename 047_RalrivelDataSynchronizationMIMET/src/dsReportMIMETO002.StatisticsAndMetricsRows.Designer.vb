Option Strict Off
Option Explicit On

Partial Public Class dsReportMIMETO002
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SynchronizationConflictsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClientvalueNull()
            Me(Me.tableSynchronizationConflicts.ClientvalueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServerConflictTypeNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationConflicts.ServerConflictTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServerConflictTypeNull()
            Me(Me.tableSynchronizationConflicts.ServerConflictTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClientConflictTypeNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationConflicts.ClientConflictTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClientConflictTypeNull()
            Me(Me.tableSynchronizationConflicts.ClientConflictTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreatedByAppUserIDNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationConflicts.CreatedByAppUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreatedByAppUserIDNull()
            Me(Me.tableSynchronizationConflicts.CreatedByAppUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastModifiedByAppUserIDNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationConflicts.LastModifiedByAppUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastModifiedByAppUserIDNull()
            Me(Me.tableSynchronizationConflicts.LastModifiedByAppUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsResolvedValueNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationConflicts.ResolvedValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetResolvedValueNull()
            Me(Me.tableSynchronizationConflicts.ResolvedValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataSyncTypeNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationConflicts.DataSyncTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataSyncTypeNull()
            Me(Me.tableSynchronizationConflicts.DataSyncTypeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SynchronizationStatisticsRow
        Inherits Global.System.Data.DataRow
        
        Private tableSynchronizationStatistics As SynchronizationStatisticsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSynchronizationStatistics = CType(Me.Table,SynchronizationStatisticsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableSynchronizationStatistics.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CheckOutID() As Integer
            Get
                Return CType(Me(Me.tableSynchronizationStatistics.CheckOutIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.CheckOutIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TableName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.TableNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TableName' in table 'SynchronizationStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.TableNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalChanges() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.TotalChangesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalChanges' in table 'SynchronizationStatistics' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.TotalChangesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChangesApplied() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.ChangesAppliedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangesApplied' in table 'SynchronizationStatistics' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.ChangesAppliedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChangesFailed() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.ChangesFailedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangesFailed' in table 'SynchronizationStatistics' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.ChangesFailedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Deletes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.DeletesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Deletes' in table 'SynchronizationStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.DeletesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Inserts() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.InsertsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Inserts' in table 'SynchronizationStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.InsertsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Updates() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.UpdatesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Updates' in table 'SynchronizationStatistics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.UpdatesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreatedDate() As Date
            Get
                Return CType(Me(Me.tableSynchronizationStatistics.CreatedDateColumn),Date)
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.CreatedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreatedByAppUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.CreatedByAppUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedByAppUserID' in table 'SynchronizationStatistics' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.CreatedByAppUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyDtTm() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.ModifyDtTmColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyDtTm' in table 'SynchronizationStatistics' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.ModifyDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastModifiedByAppUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.LastModifiedByAppUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastModifiedByAppUserID' in table 'SynchronizationStatistic"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.LastModifiedByAppUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RejectedChanges() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.RejectedChangesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RejectedChanges' in table 'SynchronizationStatistics' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.RejectedChangesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataSyncType() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationStatistics.DataSyncTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataSyncType' in table 'SynchronizationStatistics' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationStatistics.DataSyncTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTableNameNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.TableNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTableNameNull()
            Me(Me.tableSynchronizationStatistics.TableNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalChangesNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.TotalChangesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalChangesNull()
            Me(Me.tableSynchronizationStatistics.TotalChangesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChangesAppliedNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.ChangesAppliedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChangesAppliedNull()
            Me(Me.tableSynchronizationStatistics.ChangesAppliedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChangesFailedNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.ChangesFailedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChangesFailedNull()
            Me(Me.tableSynchronizationStatistics.ChangesFailedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDeletesNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.DeletesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDeletesNull()
            Me(Me.tableSynchronizationStatistics.DeletesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInsertsNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.InsertsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInsertsNull()
            Me(Me.tableSynchronizationStatistics.InsertsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpdatesNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.UpdatesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpdatesNull()
            Me(Me.tableSynchronizationStatistics.UpdatesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreatedByAppUserIDNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.CreatedByAppUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreatedByAppUserIDNull()
            Me(Me.tableSynchronizationStatistics.CreatedByAppUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyDtTmNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.ModifyDtTmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyDtTmNull()
            Me(Me.tableSynchronizationStatistics.ModifyDtTmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLastModifiedByAppUserIDNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.LastModifiedByAppUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLastModifiedByAppUserIDNull()
            Me(Me.tableSynchronizationStatistics.LastModifiedByAppUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRejectedChangesNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.RejectedChangesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRejectedChangesNull()
            Me(Me.tableSynchronizationStatistics.RejectedChangesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataSyncTypeNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationStatistics.DataSyncTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataSyncTypeNull()
            Me(Me.tableSynchronizationStatistics.DataSyncTypeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class OverallDataSyncMetricsRow
        Inherits Global.System.Data.DataRow
        
        Private tableOverallDataSyncMetrics As OverallDataSyncMetricsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOverallDataSyncMetrics = CType(Me.Table,OverallDataSyncMetricsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MachineName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOverallDataSyncMetrics.MachineNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MachineName' in table 'OverallDataSyncMetrics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOverallDataSyncMetrics.MachineNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TypeOfSynchronization() As String
            Get
                Try 
                    Return CType(Me(Me.tableOverallDataSyncMetrics.TypeOfSynchronizationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TypeOfSynchronization' in table 'OverallDataSyncMetrics' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOverallDataSyncMetrics.TypeOfSynchronizationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StartDateTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOverallDataSyncMetrics.StartDateTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StartDateTime' in table 'OverallDataSyncMetrics' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableOverallDataSyncMetrics.StartDateTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableOverallDataSyncMetrics.UserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserID' in table 'OverallDataSyncMetrics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOverallDataSyncMetrics.UserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EndDateTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOverallDataSyncMetrics.EndDateTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EndDateTime' in table 'OverallDataSyncMetrics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOverallDataSyncMetrics.EndDateTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOverallDataSyncMetrics.IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'OverallDataSyncMetrics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOverallDataSyncMetrics.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataSyncType() As String
            Get
                Try 
                    Return CType(Me(Me.tableOverallDataSyncMetrics.DataSyncTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataSyncType' in table 'OverallDataSyncMetrics' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableOverallDataSyncMetrics.DataSyncTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreatedDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOverallDataSyncMetrics.CreatedDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedDate' in table 'OverallDataSyncMetrics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOverallDataSyncMetrics.CreatedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordVolume() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOverallDataSyncMetrics.RecordVolumeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecordVolume' in table 'OverallDataSyncMetrics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOverallDataSyncMetrics.RecordVolumeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordConflicts() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOverallDataSyncMetrics.RecordConflictsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecordConflicts' in table 'OverallDataSyncMetrics' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOverallDataSyncMetrics.RecordConflictsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TimeCorrection() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOverallDataSyncMetrics.TimeCorrectionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimeCorrection' in table 'OverallDataSyncMetrics' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableOverallDataSyncMetrics.TimeCorrectionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMachineNameNull() As Boolean
            Return Me.IsNull(Me.tableOverallDataSyncMetrics.MachineNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMachineNameNull()
            Me(Me.tableOverallDataSyncMetrics.MachineNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTypeOfSynchronizationNull() As Boolean
            Return Me.IsNull(Me.tableOverallDataSyncMetrics.TypeOfSynchronizationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTypeOfSynchronizationNull()
            Me(Me.tableOverallDataSyncMetrics.TypeOfSynchronizationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStartDateTimeNull() As Boolean
            Return Me.IsNull(Me.tableOverallDataSyncMetrics.StartDateTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStartDateTimeNull()
            Me(Me.tableOverallDataSyncMetrics.StartDateTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserIDNull() As Boolean
            Return Me.IsNull(Me.tableOverallDataSyncMetrics.UserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserIDNull()
            Me(Me.tableOverallDataSyncMetrics.UserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEndDateTimeNull() As Boolean
            Return Me.IsNull(Me.tableOverallDataSyncMetrics.EndDateTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEndDateTimeNull()
            Me(Me.tableOverallDataSyncMetrics.EndDateTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableOverallDataSyncMetrics.IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            Me(Me.tableOverallDataSyncMetrics.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataSyncTypeNull() As Boolean
            Return Me.IsNull(Me.tableOverallDataSyncMetrics.DataSyncTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataSyncTypeNull()
            Me(Me.tableOverallDataSyncMetrics.DataSyncTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreatedDateNull() As Boolean
            Return Me.IsNull(Me.tableOverallDataSyncMetrics.CreatedDateColumn)
        End Function
        
    End Class
    
End Class
