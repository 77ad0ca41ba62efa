Partial Public Class dsReportMIMETO002
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ClinicCheckoutRow
        Inherits Global.System.Data.DataRow
        
        Private tableClinicCheckout As ClinicCheckoutDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClinicCheckout = CType(Me.Table,ClinicCheckoutDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CheckOutID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.CheckOutIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CheckOutID' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.CheckOutIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClinicID() As Global.System.Guid
            Get
                Return CType(Me(Me.tableClinicCheckout.ClinicIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableClinicCheckout.ClinicIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableClinicCheckout.NameColumn),String)
            End Get
            Set
                Me(Me.tableClinicCheckout.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceSiteName() As String
            Get
                If Me.IsServiceSiteNameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClinicCheckout.ServiceSiteNameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClinicCheckout.ServiceSiteNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgencyID() As String
            Get
                If Me.IsAgencyIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClinicCheckout.AgencyIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClinicCheckout.AgencyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceSiteID() As String
            Get
                If Me.IsServiceSiteIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableClinicCheckout.ServiceSiteIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableClinicCheckout.ServiceSiteIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TableName() As String
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.TableNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TableName' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.TableNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalChanges() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.TotalChangesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalChanges' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.TotalChangesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChangesApplied() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.ChangesAppliedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangesApplied' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.ChangesAppliedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChangesFailed() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.ChangesFailedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChangesFailed' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.ChangesFailedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Deletes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.DeletesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Deletes' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.DeletesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Inserts() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.InsertsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Inserts' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.InsertsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Updates() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.UpdatesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Updates' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.UpdatesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreatedByAppUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.CreatedByAppUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedByAppUserID' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.CreatedByAppUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RejectedChanges() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.RejectedChangesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RejectedChanges' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.RejectedChangesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataSyncType() As String
            Get
                Try 
                    Return CType(Me(Me.tableClinicCheckout.DataSyncTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataSyncType' in table 'ClinicCheckout' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClinicCheckout.DataSyncTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            Me(Me.tableClinicCheckout.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCheckOutIDNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.CheckOutIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCheckOutIDNull()
            Me(Me.tableClinicCheckout.CheckOutIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceSiteNameNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.ServiceSiteNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceSiteNameNull()
            Me(Me.tableClinicCheckout.ServiceSiteNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgencyIDNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.AgencyIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgencyIDNull()
            Me(Me.tableClinicCheckout.AgencyIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceSiteIDNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.ServiceSiteIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceSiteIDNull()
            Me(Me.tableClinicCheckout.ServiceSiteIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTableNameNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.TableNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTableNameNull()
            Me(Me.tableClinicCheckout.TableNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalChangesNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.TotalChangesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalChangesNull()
            Me(Me.tableClinicCheckout.TotalChangesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChangesAppliedNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.ChangesAppliedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChangesAppliedNull()
            Me(Me.tableClinicCheckout.ChangesAppliedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChangesFailedNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.ChangesFailedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChangesFailedNull()
            Me(Me.tableClinicCheckout.ChangesFailedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDeletesNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.DeletesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDeletesNull()
            Me(Me.tableClinicCheckout.DeletesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInsertsNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.InsertsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInsertsNull()
            Me(Me.tableClinicCheckout.InsertsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpdatesNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.UpdatesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpdatesNull()
            Me(Me.tableClinicCheckout.UpdatesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreatedByAppUserIDNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.CreatedByAppUserIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreatedByAppUserIDNull()
            Me(Me.tableClinicCheckout.CreatedByAppUserIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRejectedChangesNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.RejectedChangesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRejectedChangesNull()
            Me(Me.tableClinicCheckout.RejectedChangesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataSyncTypeNull() As Boolean
            Return Me.IsNull(Me.tableClinicCheckout.DataSyncTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataSyncTypeNull()
            Me(Me.tableClinicCheckout.DataSyncTypeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SynchronizationConflictsRow
        Inherits Global.System.Data.DataRow
        
        Private tableSynchronizationConflicts As SynchronizationConflictsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSynchronizationConflicts = CType(Me.Table,SynchronizationConflictsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableSynchronizationConflicts.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TableName() As String
            Get
                Return CType(Me(Me.tableSynchronizationConflicts.TableNameColumn),String)
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.TableNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ColumnName() As String
            Get
                Return CType(Me(Me.tableSynchronizationConflicts.ColumnNameColumn),String)
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.ColumnNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TableID() As String
            Get
                Return CType(Me(Me.tableSynchronizationConflicts.TableIDColumn),String)
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.TableIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServerValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationConflicts.ServerValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServerValue' in table 'SynchronizationConflicts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.ServerValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Clientvalue() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationConflicts.ClientvalueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Clientvalue' in table 'SynchronizationConflicts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.ClientvalueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UsedServerValue() As Boolean
            Get
                Return CType(Me(Me.tableSynchronizationConflicts.UsedServerValueColumn),Boolean)
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.UsedServerValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CheckoutID() As Integer
            Get
                Return CType(Me(Me.tableSynchronizationConflicts.CheckoutIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.CheckoutIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServerConflictType() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationConflicts.ServerConflictTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServerConflictType' in table 'SynchronizationConflicts' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.ServerConflictTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClientConflictType() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationConflicts.ClientConflictTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientConflictType' in table 'SynchronizationConflicts' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.ClientConflictTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreatedDate() As Date
            Get
                Return CType(Me(Me.tableSynchronizationConflicts.CreatedDateColumn),Date)
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.CreatedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreatedByAppUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationConflicts.CreatedByAppUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreatedByAppUserID' in table 'SynchronizationConflicts' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.CreatedByAppUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyDtTm() As Date
            Get
                Return CType(Me(Me.tableSynchronizationConflicts.ModifyDtTmColumn),Date)
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.ModifyDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LastModifiedByAppUserID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationConflicts.LastModifiedByAppUserIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastModifiedByAppUserID' in table 'SynchronizationConflict"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.LastModifiedByAppUserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ResolvedValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationConflicts.ResolvedValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResolvedValue' in table 'SynchronizationConflicts' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.ResolvedValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataSyncType() As String
            Get
                Try 
                    Return CType(Me(Me.tableSynchronizationConflicts.DataSyncTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataSyncType' in table 'SynchronizationConflicts' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSynchronizationConflicts.DataSyncTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServerValueNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationConflicts.ServerValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServerValueNull()
            Me(Me.tableSynchronizationConflicts.ServerValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClientvalueNull() As Boolean
            Return Me.IsNull(Me.tableSynchronizationConflicts.ClientvalueColumn)
        End Function
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class SynchronizationUniqueConstraintConflictsDataTable
        Inherits Global.System.Data.TypedTableBase(Of SynchronizationUniqueConstraintConflictsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            attribute2.FixedValue = "SynchronizationUniqueConstraintConflictsDataTable"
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
    
End Class
