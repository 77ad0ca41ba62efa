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
 Global.System.Xml.Serialization.XmlRootAttribute("dsBankExceptionHistories"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsBankExceptionHistories
    Inherits Global.System.Data.DataSet
    
    Private tabledtBankExceptionHistory As dtBankExceptionHistoryDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("dtBankExceptionHistory")) Is Nothing) Then
                MyBase.Tables.Add(New dtBankExceptionHistoryDataTable(ds.Tables("dtBankExceptionHistory")))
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
    Public ReadOnly Property dtBankExceptionHistory() As dtBankExceptionHistoryDataTable
        Get
            Return Me.tabledtBankExceptionHistory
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
        Dim cln As dsBankExceptionHistories = CType(MyBase.Clone,dsBankExceptionHistories)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("dtBankExceptionHistory")) Is Nothing) Then
                MyBase.Tables.Add(New dtBankExceptionHistoryDataTable(ds.Tables("dtBankExceptionHistory")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
        Me.tabledtBankExceptionHistory = CType(MyBase.Tables("dtBankExceptionHistory"),dtBankExceptionHistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtBankExceptionHistory) Is Nothing) Then
                Me.tabledtBankExceptionHistory.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsBankExceptionHistories"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtBankExceptionHistory = New dtBankExceptionHistoryDataTable
        MyBase.Tables.Add(Me.tabledtBankExceptionHistory)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedtBankExceptionHistory() As Boolean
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
        Dim ds As dsBankExceptionHistories = New dsBankExceptionHistories
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    Public Delegate Sub dtBankExceptionHistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As dtBankExceptionHistoryRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class dtBankExceptionHistoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of dtBankExceptionHistoryRow)
        
        Private columnBankExceptionHistoryID As Global.System.Data.DataColumn
        
        Private columnActionID As Global.System.Data.DataColumn
        
        Private columnLOGID As Global.System.Data.DataColumn
        
        Private columnSERIALNO As Global.System.Data.DataColumn
        
        Private columnPAIDDATE As Global.System.Data.DataColumn
        
        Private columnPAIDAMT As Global.System.Data.DataColumn
        
        Private columnREJECTIONDATE As Global.System.Data.DataColumn
        
        Private columnREJECTIONCODE As Global.System.Data.DataColumn
        
        Private columnPRESENTMENTAMT As Global.System.Data.DataColumn
        
        Private columnSTAMPNUMBER As Global.System.Data.DataColumn
        
        Private columnERRORMSGID As Global.System.Data.DataColumn
        
        Private columnPROGRAMCODE As Global.System.Data.DataColumn
        
        Private columnPAIDIND As Global.System.Data.DataColumn
        
        Private columnREAPPLYIND As Global.System.Data.DataColumn
        
        Private columnBankFileName As Global.System.Data.DataColumn
        
        Private columnConsignmentMachineId As Global.System.Data.DataColumn
        
        Private columnArchivedCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnArchivedCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnArchivedMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnArchivedMODIFYDTTM As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnMODIFYDTTM As Global.System.Data.DataColumn
        
        Private columnExceptionReason As Global.System.Data.DataColumn
        
        Private columnExceptionAction As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtBankExceptionHistory"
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
        Public ReadOnly Property BankExceptionHistoryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankExceptionHistoryID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActionIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActionID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LOGIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOGID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERIALNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERIALNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PAIDDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAIDDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PAIDAMTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAIDAMT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property REJECTIONDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREJECTIONDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property REJECTIONCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREJECTIONCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PRESENTMENTAMTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRESENTMENTAMT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STAMPNUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAMPNUMBER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ERRORMSGIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnERRORMSGID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PROGRAMCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROGRAMCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PAIDINDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAIDIND
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property REAPPLYINDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREAPPLYIND
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BankFileNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBankFileName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ConsignmentMachineIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConsignmentMachineId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArchivedCREATEUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArchivedCREATEUSERID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArchivedCREATEDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArchivedCREATEDTTM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArchivedMODIFYUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArchivedMODIFYUSERID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArchivedMODIFYDTTMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArchivedMODIFYDTTM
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExceptionReasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExceptionReason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExceptionActionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExceptionAction
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtBankExceptionHistoryRow
            Get
                Return CType(Me.Rows(index),dtBankExceptionHistoryRow)
            End Get
        End Property
        
        Public Event dtBankExceptionHistoryRowChanging As dtBankExceptionHistoryRowChangeEventHandler
        
        Public Event dtBankExceptionHistoryRowChanged As dtBankExceptionHistoryRowChangeEventHandler
        
        Public Event dtBankExceptionHistoryRowDeleting As dtBankExceptionHistoryRowChangeEventHandler
        
        Public Event dtBankExceptionHistoryRowDeleted As dtBankExceptionHistoryRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddtBankExceptionHistoryRow(ByVal row As dtBankExceptionHistoryRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddtBankExceptionHistoryRow( _
                    ByVal BankExceptionHistoryID As Decimal,  _
                    ByVal ActionID As String,  _
                    ByVal LOGID As Decimal,  _
                    ByVal SERIALNO As String,  _
                    ByVal PAIDDATE As Date,  _
                    ByVal PAIDAMT As Decimal,  _
                    ByVal REJECTIONDATE As Date,  _
                    ByVal REJECTIONCODE As String,  _
                    ByVal PRESENTMENTAMT As Decimal,  _
                    ByVal STAMPNUMBER As String,  _
                    ByVal ERRORMSGID As String,  _
                    ByVal PROGRAMCODE As String,  _
                    ByVal PAIDIND As String,  _
                    ByVal REAPPLYIND As String,  _
                    ByVal BankFileName As String,  _
                    ByVal ConsignmentMachineId As String,  _
                    ByVal ArchivedCREATEUSERID As String,  _
                    ByVal ArchivedCREATEDTTM As Date,  _
                    ByVal ArchivedMODIFYUSERID As String,  _
                    ByVal ArchivedMODIFYDTTM As Date,  _
                    ByVal CREATEUSERID As String,  _
                    ByVal CREATEDTTM As Date,  _
                    ByVal MODIFYUSERID As String,  _
                    ByVal MODIFYDTTM As Date,  _
                    ByVal ExceptionReason As String,  _
                    ByVal ExceptionAction As String,  _
                    ByVal Active As String) As dtBankExceptionHistoryRow
            Dim rowdtBankExceptionHistoryRow As dtBankExceptionHistoryRow = CType(Me.NewRow,dtBankExceptionHistoryRow)
            Dim columnValuesArray() As Object = New Object() {BankExceptionHistoryID, ActionID, LOGID, SERIALNO, PAIDDATE, PAIDAMT, REJECTIONDATE, REJECTIONCODE, PRESENTMENTAMT, STAMPNUMBER, ERRORMSGID, PROGRAMCODE, PAIDIND, REAPPLYIND, BankFileName, ConsignmentMachineId, ArchivedCREATEUSERID, ArchivedCREATEDTTM, ArchivedMODIFYUSERID, ArchivedMODIFYDTTM, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, ExceptionReason, ExceptionAction, Active}
            rowdtBankExceptionHistoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtBankExceptionHistoryRow)
            Return rowdtBankExceptionHistoryRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtBankExceptionHistoryDataTable = CType(MyBase.Clone,dtBankExceptionHistoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtBankExceptionHistoryDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBankExceptionHistoryID = MyBase.Columns("BankExceptionHistoryID")
            Me.columnActionID = MyBase.Columns("ActionID")
            Me.columnLOGID = MyBase.Columns("LOGID")
            Me.columnSERIALNO = MyBase.Columns("SERIALNO")
            Me.columnPAIDDATE = MyBase.Columns("PAIDDATE")
            Me.columnPAIDAMT = MyBase.Columns("PAIDAMT")
            Me.columnREJECTIONDATE = MyBase.Columns("REJECTIONDATE")
            Me.columnREJECTIONCODE = MyBase.Columns("REJECTIONCODE")
            Me.columnPRESENTMENTAMT = MyBase.Columns("PRESENTMENTAMT")
            Me.columnSTAMPNUMBER = MyBase.Columns("STAMPNUMBER")
            Me.columnERRORMSGID = MyBase.Columns("ERRORMSGID")
            Me.columnPROGRAMCODE = MyBase.Columns("PROGRAMCODE")
            Me.columnPAIDIND = MyBase.Columns("PAIDIND")
            Me.columnREAPPLYIND = MyBase.Columns("REAPPLYIND")
            Me.columnBankFileName = MyBase.Columns("BankFileName")
            Me.columnConsignmentMachineId = MyBase.Columns("ConsignmentMachineId")
            Me.columnArchivedCREATEUSERID = MyBase.Columns("ArchivedCREATEUSERID")
            Me.columnArchivedCREATEDTTM = MyBase.Columns("ArchivedCREATEDTTM")
            Me.columnArchivedMODIFYUSERID = MyBase.Columns("ArchivedMODIFYUSERID")
            Me.columnArchivedMODIFYDTTM = MyBase.Columns("ArchivedMODIFYDTTM")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
            Me.columnExceptionReason = MyBase.Columns("ExceptionReason")
            Me.columnExceptionAction = MyBase.Columns("ExceptionAction")
            Me.columnActive = MyBase.Columns("Active")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBankExceptionHistoryID = New Global.System.Data.DataColumn("BankExceptionHistoryID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankExceptionHistoryID)
            Me.columnActionID = New Global.System.Data.DataColumn("ActionID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActionID)
            Me.columnLOGID = New Global.System.Data.DataColumn("LOGID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOGID)
            Me.columnSERIALNO = New Global.System.Data.DataColumn("SERIALNO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERIALNO)
            Me.columnPAIDDATE = New Global.System.Data.DataColumn("PAIDDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAIDDATE)
            Me.columnPAIDAMT = New Global.System.Data.DataColumn("PAIDAMT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAIDAMT)
            Me.columnREJECTIONDATE = New Global.System.Data.DataColumn("REJECTIONDATE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREJECTIONDATE)
            Me.columnREJECTIONCODE = New Global.System.Data.DataColumn("REJECTIONCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREJECTIONCODE)
            Me.columnPRESENTMENTAMT = New Global.System.Data.DataColumn("PRESENTMENTAMT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRESENTMENTAMT)
            Me.columnSTAMPNUMBER = New Global.System.Data.DataColumn("STAMPNUMBER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAMPNUMBER)
            Me.columnERRORMSGID = New Global.System.Data.DataColumn("ERRORMSGID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnERRORMSGID)
            Me.columnPROGRAMCODE = New Global.System.Data.DataColumn("PROGRAMCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPROGRAMCODE)
            Me.columnPAIDIND = New Global.System.Data.DataColumn("PAIDIND", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAIDIND)
            Me.columnREAPPLYIND = New Global.System.Data.DataColumn("REAPPLYIND", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREAPPLYIND)
            Me.columnBankFileName = New Global.System.Data.DataColumn("BankFileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankFileName)
            Me.columnConsignmentMachineId = New Global.System.Data.DataColumn("ConsignmentMachineId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsignmentMachineId)
            Me.columnArchivedCREATEUSERID = New Global.System.Data.DataColumn("ArchivedCREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArchivedCREATEUSERID)
            Me.columnArchivedCREATEDTTM = New Global.System.Data.DataColumn("ArchivedCREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArchivedCREATEDTTM)
            Me.columnArchivedMODIFYUSERID = New Global.System.Data.DataColumn("ArchivedMODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArchivedMODIFYUSERID)
            Me.columnArchivedMODIFYDTTM = New Global.System.Data.DataColumn("ArchivedMODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArchivedMODIFYDTTM)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.columnExceptionReason = New Global.System.Data.DataColumn("ExceptionReason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExceptionReason)
            Me.columnExceptionAction = New Global.System.Data.DataColumn("ExceptionAction", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExceptionAction)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnBankExceptionHistoryID.AllowDBNull = false
            Me.columnLOGID.AllowDBNull = false
            Me.columnSERIALNO.MaxLength = 8
            Me.columnREJECTIONCODE.MaxLength = 2
            Me.columnSTAMPNUMBER.MaxLength = 7
            Me.columnERRORMSGID.AllowDBNull = false
            Me.columnERRORMSGID.MaxLength = 10
            Me.columnPROGRAMCODE.MaxLength = 1
            Me.columnPAIDIND.MaxLength = 1
            Me.columnREAPPLYIND.MaxLength = 1
            Me.columnBankFileName.MaxLength = 50
            Me.columnConsignmentMachineId.MaxLength = 50
            Me.columnArchivedCREATEUSERID.MaxLength = 20
            Me.columnArchivedMODIFYUSERID.MaxLength = 20
            Me.columnCREATEUSERID.MaxLength = 20
            Me.columnMODIFYUSERID.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdtBankExceptionHistoryRow() As dtBankExceptionHistoryRow
            Return CType(Me.NewRow,dtBankExceptionHistoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtBankExceptionHistoryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtBankExceptionHistoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtBankExceptionHistoryRowChangedEvent) Is Nothing) Then
                RaiseEvent dtBankExceptionHistoryRowChanged(Me, New dtBankExceptionHistoryRowChangeEvent(CType(e.Row,dtBankExceptionHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtBankExceptionHistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent dtBankExceptionHistoryRowChanging(Me, New dtBankExceptionHistoryRowChangeEvent(CType(e.Row,dtBankExceptionHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtBankExceptionHistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtBankExceptionHistoryRowDeleted(Me, New dtBankExceptionHistoryRowChangeEvent(CType(e.Row,dtBankExceptionHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtBankExceptionHistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtBankExceptionHistoryRowDeleting(Me, New dtBankExceptionHistoryRowChangeEvent(CType(e.Row,dtBankExceptionHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovedtBankExceptionHistoryRow(ByVal row As dtBankExceptionHistoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsBankExceptionHistories = New dsBankExceptionHistories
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
            attribute2.FixedValue = "dtBankExceptionHistoryDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class dtBankExceptionHistoryRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtBankExceptionHistory As dtBankExceptionHistoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtBankExceptionHistory = CType(Me.Table,dtBankExceptionHistoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankExceptionHistoryID() As Decimal
            Get
                Return CType(Me(Me.tabledtBankExceptionHistory.BankExceptionHistoryIDColumn),Decimal)
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.BankExceptionHistoryIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ActionID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.ActionIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActionID' in table 'dtBankExceptionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.ActionIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LOGID() As Decimal
            Get
                Return CType(Me(Me.tabledtBankExceptionHistory.LOGIDColumn),Decimal)
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.LOGIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERIALNO() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.SERIALNOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERIALNO' in table 'dtBankExceptionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.SERIALNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PAIDDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.PAIDDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAIDDATE' in table 'dtBankExceptionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.PAIDDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PAIDAMT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.PAIDAMTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAIDAMT' in table 'dtBankExceptionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.PAIDAMTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property REJECTIONDATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.REJECTIONDATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'REJECTIONDATE' in table 'dtBankExceptionHistory' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.REJECTIONDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property REJECTIONCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.REJECTIONCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'REJECTIONCODE' in table 'dtBankExceptionHistory' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.REJECTIONCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PRESENTMENTAMT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.PRESENTMENTAMTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PRESENTMENTAMT' in table 'dtBankExceptionHistory' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.PRESENTMENTAMTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STAMPNUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.STAMPNUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAMPNUMBER' in table 'dtBankExceptionHistory' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.STAMPNUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ERRORMSGID() As String
            Get
                Return CType(Me(Me.tabledtBankExceptionHistory.ERRORMSGIDColumn),String)
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.ERRORMSGIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PROGRAMCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.PROGRAMCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PROGRAMCODE' in table 'dtBankExceptionHistory' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.PROGRAMCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PAIDIND() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.PAIDINDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PAIDIND' in table 'dtBankExceptionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.PAIDINDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property REAPPLYIND() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.REAPPLYINDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'REAPPLYIND' in table 'dtBankExceptionHistory' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.REAPPLYINDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankFileName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.BankFileNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankFileName' in table 'dtBankExceptionHistory' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.BankFileNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ConsignmentMachineId() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.ConsignmentMachineIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ConsignmentMachineId' in table 'dtBankExceptionHistory' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.ConsignmentMachineIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArchivedCREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.ArchivedCREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArchivedCREATEUSERID' in table 'dtBankExceptionHistory' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.ArchivedCREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArchivedCREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.ArchivedCREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArchivedCREATEDTTM' in table 'dtBankExceptionHistory' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.ArchivedCREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArchivedMODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.ArchivedMODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArchivedMODIFYUSERID' in table 'dtBankExceptionHistory' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.ArchivedMODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ArchivedMODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.ArchivedMODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ArchivedMODIFYDTTM' in table 'dtBankExceptionHistory' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.ArchivedMODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'dtBankExceptionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.CREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'dtBankExceptionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.MODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'dtBankExceptionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.MODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'dtBankExceptionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExceptionReason() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.ExceptionReasonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExceptionReason' in table 'dtBankExceptionHistory' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.ExceptionReasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExceptionAction() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.ExceptionActionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExceptionAction' in table 'dtBankExceptionHistory' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.ExceptionActionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtBankExceptionHistory.ActiveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Active' in table 'dtBankExceptionHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtBankExceptionHistory.ActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActionIDNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.ActionIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActionIDNull()
            Me(Me.tabledtBankExceptionHistory.ActionIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERIALNONull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.SERIALNOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERIALNONull()
            Me(Me.tabledtBankExceptionHistory.SERIALNOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPAIDDATENull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.PAIDDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPAIDDATENull()
            Me(Me.tabledtBankExceptionHistory.PAIDDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPAIDAMTNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.PAIDAMTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPAIDAMTNull()
            Me(Me.tabledtBankExceptionHistory.PAIDAMTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsREJECTIONDATENull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.REJECTIONDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetREJECTIONDATENull()
            Me(Me.tabledtBankExceptionHistory.REJECTIONDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsREJECTIONCODENull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.REJECTIONCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetREJECTIONCODENull()
            Me(Me.tabledtBankExceptionHistory.REJECTIONCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPRESENTMENTAMTNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.PRESENTMENTAMTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPRESENTMENTAMTNull()
            Me(Me.tabledtBankExceptionHistory.PRESENTMENTAMTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTAMPNUMBERNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.STAMPNUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTAMPNUMBERNull()
            Me(Me.tabledtBankExceptionHistory.STAMPNUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPROGRAMCODENull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.PROGRAMCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPROGRAMCODENull()
            Me(Me.tabledtBankExceptionHistory.PROGRAMCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPAIDINDNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.PAIDINDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPAIDINDNull()
            Me(Me.tabledtBankExceptionHistory.PAIDINDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsREAPPLYINDNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.REAPPLYINDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetREAPPLYINDNull()
            Me(Me.tabledtBankExceptionHistory.REAPPLYINDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankFileNameNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.BankFileNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankFileNameNull()
            Me(Me.tabledtBankExceptionHistory.BankFileNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConsignmentMachineIdNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.ConsignmentMachineIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConsignmentMachineIdNull()
            Me(Me.tabledtBankExceptionHistory.ConsignmentMachineIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArchivedCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.ArchivedCREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArchivedCREATEUSERIDNull()
            Me(Me.tabledtBankExceptionHistory.ArchivedCREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArchivedCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.ArchivedCREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArchivedCREATEDTTMNull()
            Me(Me.tabledtBankExceptionHistory.ArchivedCREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArchivedMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.ArchivedMODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArchivedMODIFYUSERIDNull()
            Me(Me.tabledtBankExceptionHistory.ArchivedMODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArchivedMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.ArchivedMODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArchivedMODIFYDTTMNull()
            Me(Me.tabledtBankExceptionHistory.ArchivedMODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tabledtBankExceptionHistory.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.CREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tabledtBankExceptionHistory.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.MODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tabledtBankExceptionHistory.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.MODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tabledtBankExceptionHistory.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExceptionReasonNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.ExceptionReasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExceptionReasonNull()
            Me(Me.tabledtBankExceptionHistory.ExceptionReasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExceptionActionNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.ExceptionActionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExceptionActionNull()
            Me(Me.tabledtBankExceptionHistory.ExceptionActionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tabledtBankExceptionHistory.ActiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActiveNull()
            Me(Me.tabledtBankExceptionHistory.ActiveColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtBankExceptionHistoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtBankExceptionHistoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As dtBankExceptionHistoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As dtBankExceptionHistoryRow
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
