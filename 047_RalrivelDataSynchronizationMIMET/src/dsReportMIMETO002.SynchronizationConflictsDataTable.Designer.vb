Partial Public Class dsReportMIMETO002
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class ClinicCheckoutDataTable
        Inherits Global.System.Data.TypedTableBase(Of ClinicCheckoutRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClinicCheckoutRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClinicCheckoutRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ClinicCheckoutRowChanged(Me, New ClinicCheckoutRowChangeEvent(CType(e.Row,ClinicCheckoutRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ClinicCheckoutRowChanging(Me, New ClinicCheckoutRowChangeEvent(CType(e.Row,ClinicCheckoutRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ClinicCheckoutRowDeleted(Me, New ClinicCheckoutRowChangeEvent(CType(e.Row,ClinicCheckoutRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ClinicCheckoutRowDeleting(Me, New ClinicCheckoutRowChangeEvent(CType(e.Row,ClinicCheckoutRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveClinicCheckoutRow(ByVal row As ClinicCheckoutRow)
            Me.Rows.Remove(row)
        End Sub
        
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
            attribute2.FixedValue = "ClinicCheckoutDataTable"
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class SynchronizationConflictsDataTable
        Inherits Global.System.Data.TypedTableBase(Of SynchronizationConflictsRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnTableName As Global.System.Data.DataColumn
        
        Private columnColumnName As Global.System.Data.DataColumn
        
        Private columnTableID As Global.System.Data.DataColumn
        
        Private columnServerValue As Global.System.Data.DataColumn
        
        Private columnClientvalue As Global.System.Data.DataColumn
        
        Private columnUsedServerValue As Global.System.Data.DataColumn
        
        Private columnCheckoutID As Global.System.Data.DataColumn
        
        Private columnServerConflictType As Global.System.Data.DataColumn
        
        Private columnClientConflictType As Global.System.Data.DataColumn
        
        Private columnCreatedDate As Global.System.Data.DataColumn
        
        Private columnCreatedByAppUserID As Global.System.Data.DataColumn
        
        Private columnModifyDtTm As Global.System.Data.DataColumn
        
        Private columnLastModifiedByAppUserID As Global.System.Data.DataColumn
        
        Private columnResolvedValue As Global.System.Data.DataColumn
        
        Private columnDataSyncType As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SynchronizationConflicts"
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
        Public ReadOnly Property TableIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTableID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServerValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServerValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientvalueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientvalue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsedServerValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsedServerValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CheckoutIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCheckoutID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServerConflictTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServerConflictType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientConflictTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientConflictType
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
        Public ReadOnly Property ResolvedValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResolvedValue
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SynchronizationConflictsRow
            Get
                Return CType(Me.Rows(index),SynchronizationConflictsRow)
            End Get
        End Property
        
        '''<summary>
        '''Occurs when a row is changing.
        '''</summary>
        Public Event SynchronizationConflictsRowChanging As SynchronizationConflictsRowChangeEventHandler
        
        '''<summary>
        '''Occurs when a row has been changed.
        '''</summary>
        Public Event SynchronizationConflictsRowChanged As SynchronizationConflictsRowChangeEventHandler
        
        '''<summary>
        '''Occurs when a row is being deleted.
        '''</summary>
        Public Event SynchronizationConflictsRowDeleting As SynchronizationConflictsRowChangeEventHandler
        
        '''<summary>
        '''Occurs when a row has been deleted.
        '''</summary>
        Public Event SynchronizationConflictsRowDeleted As SynchronizationConflictsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSynchronizationConflictsRow(ByVal row As SynchronizationConflictsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSynchronizationConflictsRow(ByVal TableName As String, ByVal ColumnName As String, ByVal TableID As String, ByVal ServerValue As String, ByVal Clientvalue As String, ByVal UsedServerValue As Boolean, ByVal CheckoutID As Integer, ByVal ServerConflictType As String, ByVal ClientConflictType As String, ByVal CreatedDate As Date, ByVal CreatedByAppUserID As String, ByVal ModifyDtTm As Date, ByVal LastModifiedByAppUserID As String, ByVal ResolvedValue As String, ByVal DataSyncType As String) As SynchronizationConflictsRow
            Dim rowSynchronizationConflictsRow As SynchronizationConflictsRow = CType(Me.NewRow,SynchronizationConflictsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, TableName, ColumnName, TableID, ServerValue, Clientvalue, UsedServerValue, CheckoutID, ServerConflictType, ClientConflictType, CreatedDate, CreatedByAppUserID, ModifyDtTm, LastModifiedByAppUserID, ResolvedValue, DataSyncType}
            rowSynchronizationConflictsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSynchronizationConflictsRow)
            Return rowSynchronizationConflictsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As SynchronizationConflictsRow
            Return CType(Me.Rows.Find(New Object() {ID}),SynchronizationConflictsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SynchronizationConflictsDataTable = CType(MyBase.Clone,SynchronizationConflictsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SynchronizationConflictsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnTableName = MyBase.Columns("TableName")
            Me.columnColumnName = MyBase.Columns("ColumnName")
            Me.columnTableID = MyBase.Columns("TableID")
            Me.columnServerValue = MyBase.Columns("ServerValue")
            Me.columnClientvalue = MyBase.Columns("Clientvalue")
            Me.columnUsedServerValue = MyBase.Columns("UsedServerValue")
            Me.columnCheckoutID = MyBase.Columns("CheckoutID")
            Me.columnServerConflictType = MyBase.Columns("ServerConflictType")
            Me.columnClientConflictType = MyBase.Columns("ClientConflictType")
            Me.columnCreatedDate = MyBase.Columns("CreatedDate")
            Me.columnCreatedByAppUserID = MyBase.Columns("CreatedByAppUserID")
            Me.columnModifyDtTm = MyBase.Columns("ModifyDtTm")
            Me.columnLastModifiedByAppUserID = MyBase.Columns("LastModifiedByAppUserID")
            Me.columnResolvedValue = MyBase.Columns("ResolvedValue")
            Me.columnDataSyncType = MyBase.Columns("DataSyncType")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnTableName = New Global.System.Data.DataColumn("TableName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTableName)
            Me.columnColumnName = New Global.System.Data.DataColumn("ColumnName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColumnName)
            Me.columnTableID = New Global.System.Data.DataColumn("TableID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTableID)
            Me.columnServerValue = New Global.System.Data.DataColumn("ServerValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServerValue)
            Me.columnClientvalue = New Global.System.Data.DataColumn("Clientvalue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientvalue)
            Me.columnUsedServerValue = New Global.System.Data.DataColumn("UsedServerValue", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsedServerValue)
            Me.columnCheckoutID = New Global.System.Data.DataColumn("CheckoutID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckoutID)
            Me.columnServerConflictType = New Global.System.Data.DataColumn("ServerConflictType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServerConflictType)
            Me.columnClientConflictType = New Global.System.Data.DataColumn("ClientConflictType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientConflictType)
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
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnTableName.AllowDBNull = false
            Me.columnTableName.MaxLength = 150
            Me.columnColumnName.AllowDBNull = false
            Me.columnColumnName.MaxLength = 100
            Me.columnTableID.AllowDBNull = false
            Me.columnTableID.MaxLength = 50
            Me.columnServerValue.MaxLength = 1000
            Me.columnClientvalue.MaxLength = 1000
            Me.columnUsedServerValue.AllowDBNull = false
            Me.columnCheckoutID.AllowDBNull = false
            Me.columnServerConflictType.MaxLength = 20
            Me.columnClientConflictType.MaxLength = 20
            Me.columnCreatedDate.AllowDBNull = false
            Me.columnCreatedByAppUserID.MaxLength = 50
            Me.columnModifyDtTm.AllowDBNull = false
            Me.columnLastModifiedByAppUserID.MaxLength = 50
            Me.columnResolvedValue.MaxLength = 1000
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSynchronizationConflictsRow() As SynchronizationConflictsRow
            Return CType(Me.NewRow,SynchronizationConflictsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SynchronizationConflictsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SynchronizationConflictsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SynchronizationConflictsRowChanged(Me, New SynchronizationConflictsRowChangeEvent(CType(e.Row,SynchronizationConflictsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SynchronizationConflictsRowChanging(Me, New SynchronizationConflictsRowChangeEvent(CType(e.Row,SynchronizationConflictsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SynchronizationConflictsRowDeleted(Me, New SynchronizationConflictsRowChangeEvent(CType(e.Row,SynchronizationConflictsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SynchronizationConflictsRowDeleting(Me, New SynchronizationConflictsRowChangeEvent(CType(e.Row,SynchronizationConflictsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSynchronizationConflictsRow(ByVal row As SynchronizationConflictsRow)
            Me.Rows.Remove(row)
        End Sub
        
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
            attribute2.FixedValue = "SynchronizationConflictsDataTable"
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
