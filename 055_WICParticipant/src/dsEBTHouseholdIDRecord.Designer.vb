Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEBTHouseholdIDRecord"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsEBTHouseholdIDRecord
    Inherits Global.System.Data.DataSet
    
    Private tableEBTHouseholdIDRecord As EBTHouseholdIDRecordDataTable
    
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
            If (Not (ds.Tables("EBTHouseholdIDRecord")) Is Nothing) Then
                MyBase.Tables.Add(New EBTHouseholdIDRecordDataTable(ds.Tables("EBTHouseholdIDRecord")))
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
    Public ReadOnly Property EBTHouseholdIDRecord() As EBTHouseholdIDRecordDataTable
        Get
            Return Me.tableEBTHouseholdIDRecord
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
        Dim cln As dsEBTHouseholdIDRecord = CType(MyBase.Clone,dsEBTHouseholdIDRecord)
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
            If (Not (ds.Tables("EBTHouseholdIDRecord")) Is Nothing) Then
                MyBase.Tables.Add(New EBTHouseholdIDRecordDataTable(ds.Tables("EBTHouseholdIDRecord")))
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
        Me.tableEBTHouseholdIDRecord = CType(MyBase.Tables("EBTHouseholdIDRecord"),EBTHouseholdIDRecordDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEBTHouseholdIDRecord) Is Nothing) Then
                Me.tableEBTHouseholdIDRecord.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsEBTHouseholdIDRecord"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsEBTHouseholdIDRecord.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableEBTHouseholdIDRecord = New EBTHouseholdIDRecordDataTable()
        MyBase.Tables.Add(Me.tableEBTHouseholdIDRecord)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEBTHouseholdIDRecord() As Boolean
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
        Dim ds As dsEBTHouseholdIDRecord = New dsEBTHouseholdIDRecord()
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
    
    Public Delegate Sub EBTHouseholdIDRecordRowChangeEventHandler(ByVal sender As Object, ByVal e As EBTHouseholdIDRecordRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class EBTHouseholdIDRecordDataTable
        Inherits Global.System.Data.TypedTableBase(Of EBTHouseholdIDRecordRow)
        
        Private columnSTATE_ID As Global.System.Data.DataColumn
        
        Private columnDEVICE_ID As Global.System.Data.DataColumn
        
        Private columnTOKEN As Global.System.Data.DataColumn
        
        Private columnTRANCODE As Global.System.Data.DataColumn
        
        Private columnMESSAGE_TIMESTAMP As Global.System.Data.DataColumn
        
        Private columnRETURN_CODE As Global.System.Data.DataColumn
        
        Private columnRETURN_CODE_EXT As Global.System.Data.DataColumn
        
        Private columnTERMINAL_ID As Global.System.Data.DataColumn
        
        Private columnAGENCY_ID As Global.System.Data.DataColumn
        
        Private columnGROUP_ID As Global.System.Data.DataColumn
        
        Private columnUSER_ID As Global.System.Data.DataColumn
        
        Private columnUNIQUE_MESSAGE_ID As Global.System.Data.DataColumn
        
        Private columnVERSION As Global.System.Data.DataColumn
        
        Private columnCARD_NUMBER As Global.System.Data.DataColumn
        
        Private columnRECIPIENT_NUMBER As Global.System.Data.DataColumn
        
        Private columnPRI_ALT_IND As Global.System.Data.DataColumn
        
        Private columnCARD_STATUS As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EBTHouseholdIDRecord"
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
        Public ReadOnly Property STATE_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATE_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEVICE_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEVICE_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOKENColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOKEN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TRANCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRANCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MESSAGE_TIMESTAMPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMESSAGE_TIMESTAMP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RETURN_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRETURN_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RETURN_CODE_EXTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRETURN_CODE_EXT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TERMINAL_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTERMINAL_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AGENCY_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAGENCY_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GROUP_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGROUP_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USER_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UNIQUE_MESSAGE_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIQUE_MESSAGE_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VERSIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVERSION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CARD_NUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCARD_NUMBER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RECIPIENT_NUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRECIPIENT_NUMBER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PRI_ALT_INDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRI_ALT_IND
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CARD_STATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCARD_STATUS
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As EBTHouseholdIDRecordRow
            Get
                Return CType(Me.Rows(index),EBTHouseholdIDRecordRow)
            End Get
        End Property
        
        Public Event EBTHouseholdIDRecordRowChanging As EBTHouseholdIDRecordRowChangeEventHandler
        
        Public Event EBTHouseholdIDRecordRowChanged As EBTHouseholdIDRecordRowChangeEventHandler
        
        Public Event EBTHouseholdIDRecordRowDeleting As EBTHouseholdIDRecordRowChangeEventHandler
        
        Public Event EBTHouseholdIDRecordRowDeleted As EBTHouseholdIDRecordRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddEBTHouseholdIDRecordRow(ByVal row As EBTHouseholdIDRecordRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEBTHouseholdIDRecordRow( _
                    ByVal STATE_ID As String,  _
                    ByVal DEVICE_ID As String,  _
                    ByVal TOKEN As String,  _
                    ByVal TRANCODE As String,  _
                    ByVal MESSAGE_TIMESTAMP As String,  _
                    ByVal RETURN_CODE As String,  _
                    ByVal RETURN_CODE_EXT As String,  _
                    ByVal TERMINAL_ID As String,  _
                    ByVal AGENCY_ID As String,  _
                    ByVal GROUP_ID As String,  _
                    ByVal USER_ID As String,  _
                    ByVal UNIQUE_MESSAGE_ID As String,  _
                    ByVal VERSION As String,  _
                    ByVal CARD_NUMBER As String,  _
                    ByVal RECIPIENT_NUMBER As String,  _
                    ByVal PRI_ALT_IND As String,  _
                    ByVal CARD_STATUS As String) As EBTHouseholdIDRecordRow
            Dim rowEBTHouseholdIDRecordRow As EBTHouseholdIDRecordRow = CType(Me.NewRow,EBTHouseholdIDRecordRow)
            Dim columnValuesArray() As Object = New Object() {STATE_ID, DEVICE_ID, TOKEN, TRANCODE, MESSAGE_TIMESTAMP, RETURN_CODE, RETURN_CODE_EXT, TERMINAL_ID, AGENCY_ID, GROUP_ID, USER_ID, UNIQUE_MESSAGE_ID, VERSION, CARD_NUMBER, RECIPIENT_NUMBER, PRI_ALT_IND, CARD_STATUS}
            rowEBTHouseholdIDRecordRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEBTHouseholdIDRecordRow)
            Return rowEBTHouseholdIDRecordRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByDEVICE_ID(ByVal DEVICE_ID As String) As EBTHouseholdIDRecordRow
            Return CType(Me.Rows.Find(New Object() {DEVICE_ID}),EBTHouseholdIDRecordRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EBTHouseholdIDRecordDataTable = CType(MyBase.Clone,EBTHouseholdIDRecordDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EBTHouseholdIDRecordDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSTATE_ID = MyBase.Columns("STATE_ID")
            Me.columnDEVICE_ID = MyBase.Columns("DEVICE_ID")
            Me.columnTOKEN = MyBase.Columns("TOKEN")
            Me.columnTRANCODE = MyBase.Columns("TRANCODE")
            Me.columnMESSAGE_TIMESTAMP = MyBase.Columns("MESSAGE_TIMESTAMP")
            Me.columnRETURN_CODE = MyBase.Columns("RETURN_CODE")
            Me.columnRETURN_CODE_EXT = MyBase.Columns("RETURN_CODE_EXT")
            Me.columnTERMINAL_ID = MyBase.Columns("TERMINAL_ID")
            Me.columnAGENCY_ID = MyBase.Columns("AGENCY_ID")
            Me.columnGROUP_ID = MyBase.Columns("GROUP_ID")
            Me.columnUSER_ID = MyBase.Columns("USER_ID")
            Me.columnUNIQUE_MESSAGE_ID = MyBase.Columns("UNIQUE_MESSAGE_ID")
            Me.columnVERSION = MyBase.Columns("VERSION")
            Me.columnCARD_NUMBER = MyBase.Columns("CARD_NUMBER")
            Me.columnRECIPIENT_NUMBER = MyBase.Columns("RECIPIENT_NUMBER")
            Me.columnPRI_ALT_IND = MyBase.Columns("PRI_ALT_IND")
            Me.columnCARD_STATUS = MyBase.Columns("CARD_STATUS")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSTATE_ID = New Global.System.Data.DataColumn("STATE_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATE_ID)
            Me.columnDEVICE_ID = New Global.System.Data.DataColumn("DEVICE_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEVICE_ID)
            Me.columnTOKEN = New Global.System.Data.DataColumn("TOKEN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOKEN)
            Me.columnTRANCODE = New Global.System.Data.DataColumn("TRANCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTRANCODE)
            Me.columnMESSAGE_TIMESTAMP = New Global.System.Data.DataColumn("MESSAGE_TIMESTAMP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMESSAGE_TIMESTAMP)
            Me.columnRETURN_CODE = New Global.System.Data.DataColumn("RETURN_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRETURN_CODE)
            Me.columnRETURN_CODE_EXT = New Global.System.Data.DataColumn("RETURN_CODE_EXT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRETURN_CODE_EXT)
            Me.columnTERMINAL_ID = New Global.System.Data.DataColumn("TERMINAL_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTERMINAL_ID)
            Me.columnAGENCY_ID = New Global.System.Data.DataColumn("AGENCY_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAGENCY_ID)
            Me.columnGROUP_ID = New Global.System.Data.DataColumn("GROUP_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGROUP_ID)
            Me.columnUSER_ID = New Global.System.Data.DataColumn("USER_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER_ID)
            Me.columnUNIQUE_MESSAGE_ID = New Global.System.Data.DataColumn("UNIQUE_MESSAGE_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIQUE_MESSAGE_ID)
            Me.columnVERSION = New Global.System.Data.DataColumn("VERSION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVERSION)
            Me.columnCARD_NUMBER = New Global.System.Data.DataColumn("CARD_NUMBER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCARD_NUMBER)
            Me.columnRECIPIENT_NUMBER = New Global.System.Data.DataColumn("RECIPIENT_NUMBER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRECIPIENT_NUMBER)
            Me.columnPRI_ALT_IND = New Global.System.Data.DataColumn("PRI_ALT_IND", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRI_ALT_IND)
            Me.columnCARD_STATUS = New Global.System.Data.DataColumn("CARD_STATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCARD_STATUS)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("CurrentCardNumber", New Global.System.Data.DataColumn() {Me.columnDEVICE_ID}, true))
            Me.columnDEVICE_ID.AllowDBNull = false
            Me.columnDEVICE_ID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewEBTHouseholdIDRecordRow() As EBTHouseholdIDRecordRow
            Return CType(Me.NewRow,EBTHouseholdIDRecordRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EBTHouseholdIDRecordRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EBTHouseholdIDRecordRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.EBTHouseholdIDRecordRowChangedEvent) Is Nothing) Then
                RaiseEvent EBTHouseholdIDRecordRowChanged(Me, New EBTHouseholdIDRecordRowChangeEvent(CType(e.Row,EBTHouseholdIDRecordRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.EBTHouseholdIDRecordRowChangingEvent) Is Nothing) Then
                RaiseEvent EBTHouseholdIDRecordRowChanging(Me, New EBTHouseholdIDRecordRowChangeEvent(CType(e.Row,EBTHouseholdIDRecordRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.EBTHouseholdIDRecordRowDeletedEvent) Is Nothing) Then
                RaiseEvent EBTHouseholdIDRecordRowDeleted(Me, New EBTHouseholdIDRecordRowChangeEvent(CType(e.Row,EBTHouseholdIDRecordRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.EBTHouseholdIDRecordRowDeletingEvent) Is Nothing) Then
                RaiseEvent EBTHouseholdIDRecordRowDeleting(Me, New EBTHouseholdIDRecordRowChangeEvent(CType(e.Row,EBTHouseholdIDRecordRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveEBTHouseholdIDRecordRow(ByVal row As EBTHouseholdIDRecordRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEBTHouseholdIDRecord = New dsEBTHouseholdIDRecord()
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
            attribute2.FixedValue = "EBTHouseholdIDRecordDataTable"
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
    Partial Public Class EBTHouseholdIDRecordRow
        Inherits Global.System.Data.DataRow
        
        Private tableEBTHouseholdIDRecord As EBTHouseholdIDRecordDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEBTHouseholdIDRecord = CType(Me.Table,EBTHouseholdIDRecordDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATE_ID() As String
            Get
                If Me.IsSTATE_IDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.STATE_IDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.STATE_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEVICE_ID() As String
            Get
                Return CType(Me(Me.tableEBTHouseholdIDRecord.DEVICE_IDColumn),String)
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.DEVICE_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOKEN() As String
            Get
                If Me.IsTOKENNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.TOKENColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.TOKENColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TRANCODE() As String
            Get
                If Me.IsTRANCODENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.TRANCODEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.TRANCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MESSAGE_TIMESTAMP() As String
            Get
                If Me.IsMESSAGE_TIMESTAMPNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.MESSAGE_TIMESTAMPColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.MESSAGE_TIMESTAMPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RETURN_CODE() As String
            Get
                If Me.IsRETURN_CODENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.RETURN_CODEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.RETURN_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RETURN_CODE_EXT() As String
            Get
                If Me.IsRETURN_CODE_EXTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.RETURN_CODE_EXTColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.RETURN_CODE_EXTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TERMINAL_ID() As String
            Get
                If Me.IsTERMINAL_IDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.TERMINAL_IDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.TERMINAL_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGENCY_ID() As String
            Get
                If Me.IsAGENCY_IDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.AGENCY_IDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.AGENCY_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GROUP_ID() As String
            Get
                If Me.IsGROUP_IDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.GROUP_IDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.GROUP_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USER_ID() As String
            Get
                If Me.IsUSER_IDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.USER_IDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.USER_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UNIQUE_MESSAGE_ID() As String
            Get
                If Me.IsUNIQUE_MESSAGE_IDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.UNIQUE_MESSAGE_IDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.UNIQUE_MESSAGE_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VERSION() As String
            Get
                If Me.IsVERSIONNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.VERSIONColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.VERSIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CARD_NUMBER() As String
            Get
                If Me.IsCARD_NUMBERNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.CARD_NUMBERColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.CARD_NUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RECIPIENT_NUMBER() As String
            Get
                If Me.IsRECIPIENT_NUMBERNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.RECIPIENT_NUMBERColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.RECIPIENT_NUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PRI_ALT_IND() As String
            Get
                If Me.IsPRI_ALT_INDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.PRI_ALT_INDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.PRI_ALT_INDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CARD_STATUS() As String
            Get
                If Me.IsCARD_STATUSNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableEBTHouseholdIDRecord.CARD_STATUSColumn),String)
                End If
            End Get
            Set
                Me(Me.tableEBTHouseholdIDRecord.CARD_STATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTATE_IDNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.STATE_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTATE_IDNull()
            Me(Me.tableEBTHouseholdIDRecord.STATE_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOKENNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.TOKENColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOKENNull()
            Me(Me.tableEBTHouseholdIDRecord.TOKENColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTRANCODENull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.TRANCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTRANCODENull()
            Me(Me.tableEBTHouseholdIDRecord.TRANCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMESSAGE_TIMESTAMPNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.MESSAGE_TIMESTAMPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMESSAGE_TIMESTAMPNull()
            Me(Me.tableEBTHouseholdIDRecord.MESSAGE_TIMESTAMPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRETURN_CODENull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.RETURN_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRETURN_CODENull()
            Me(Me.tableEBTHouseholdIDRecord.RETURN_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRETURN_CODE_EXTNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.RETURN_CODE_EXTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRETURN_CODE_EXTNull()
            Me(Me.tableEBTHouseholdIDRecord.RETURN_CODE_EXTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTERMINAL_IDNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.TERMINAL_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTERMINAL_IDNull()
            Me(Me.tableEBTHouseholdIDRecord.TERMINAL_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAGENCY_IDNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.AGENCY_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAGENCY_IDNull()
            Me(Me.tableEBTHouseholdIDRecord.AGENCY_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGROUP_IDNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.GROUP_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGROUP_IDNull()
            Me(Me.tableEBTHouseholdIDRecord.GROUP_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSER_IDNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.USER_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSER_IDNull()
            Me(Me.tableEBTHouseholdIDRecord.USER_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUNIQUE_MESSAGE_IDNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.UNIQUE_MESSAGE_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUNIQUE_MESSAGE_IDNull()
            Me(Me.tableEBTHouseholdIDRecord.UNIQUE_MESSAGE_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVERSIONNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.VERSIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVERSIONNull()
            Me(Me.tableEBTHouseholdIDRecord.VERSIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCARD_NUMBERNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.CARD_NUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCARD_NUMBERNull()
            Me(Me.tableEBTHouseholdIDRecord.CARD_NUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRECIPIENT_NUMBERNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.RECIPIENT_NUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRECIPIENT_NUMBERNull()
            Me(Me.tableEBTHouseholdIDRecord.RECIPIENT_NUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPRI_ALT_INDNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.PRI_ALT_INDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPRI_ALT_INDNull()
            Me(Me.tableEBTHouseholdIDRecord.PRI_ALT_INDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCARD_STATUSNull() As Boolean
            Return Me.IsNull(Me.tableEBTHouseholdIDRecord.CARD_STATUSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCARD_STATUSNull()
            Me(Me.tableEBTHouseholdIDRecord.CARD_STATUSColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EBTHouseholdIDRecordRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EBTHouseholdIDRecordRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EBTHouseholdIDRecordRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EBTHouseholdIDRecordRow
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
