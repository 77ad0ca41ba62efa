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
 Global.System.Xml.Serialization.XmlRootAttribute("dsCommReq"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsCommReq
    Inherits Global.System.Data.DataSet
    
    Private tableCommReq As CommReqDataTable
    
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
            If (Not (ds.Tables("CommReq")) Is Nothing) Then
                MyBase.Tables.Add(New CommReqDataTable(ds.Tables("CommReq")))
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
    Public ReadOnly Property CommReq() As CommReqDataTable
        Get
            Return Me.tableCommReq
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
        Dim cln As dsCommReq = CType(MyBase.Clone,dsCommReq)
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
            If (Not (ds.Tables("CommReq")) Is Nothing) Then
                MyBase.Tables.Add(New CommReqDataTable(ds.Tables("CommReq")))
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
        Me.tableCommReq = CType(MyBase.Tables("CommReq"),CommReqDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCommReq) Is Nothing) Then
                Me.tableCommReq.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsCommReq"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsCommReq.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCommReq = New CommReqDataTable()
        MyBase.Tables.Add(Me.tableCommReq)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCommReq() As Boolean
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
        Dim ds As dsCommReq = New dsCommReq()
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
    
    Public Delegate Sub CommReqRowChangeEventHandler(ByVal sender As Object, ByVal e As CommReqRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CommReqDataTable
        Inherits Global.System.Data.TypedTableBase(Of CommReqRow)
        
        Private columnPROCESSNAME As Global.System.Data.DataColumn
        
        Private columnSYSTEMNAME As Global.System.Data.DataColumn
        
        Private columnSERVERNAME As Global.System.Data.DataColumn
        
        Private columnCOMMUSERID As Global.System.Data.DataColumn
        
        Private columnCOMMPASSWORD As Global.System.Data.DataColumn
        
        Private columnRECEIVEFROMDIRECTORY As Global.System.Data.DataColumn
        
        Private columnSENDTODIRECTORY As Global.System.Data.DataColumn
        
        Private columnOUTBOUNDFOLDER As Global.System.Data.DataColumn
        
        Private columnOUTBOUNDERRORFOLDER As Global.System.Data.DataColumn
        
        Private columnOUTBOUNDPOSTFOLDER As Global.System.Data.DataColumn
        
        Private columnINBOUNDFOLDER As Global.System.Data.DataColumn
        
        Private columnINBOUNDPOSTFOLDER As Global.System.Data.DataColumn
        
        Private columnLOGFILENAME As Global.System.Data.DataColumn
        
        Private columnSENDEMAIL As Global.System.Data.DataColumn
        
        Private columnSENDFILEMASK As Global.System.Data.DataColumn
        
        Private columnRECEIVEFILEMASK As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CommReq"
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
        Public ReadOnly Property PROCESSNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPROCESSNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SYSTEMNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSYSTEMNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERVERNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERVERNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMMUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMMUSERID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMMPASSWORDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMMPASSWORD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RECEIVEFROMDIRECTORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRECEIVEFROMDIRECTORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SENDTODIRECTORYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSENDTODIRECTORY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OUTBOUNDFOLDERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOUTBOUNDFOLDER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OUTBOUNDERRORFOLDERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOUTBOUNDERRORFOLDER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OUTBOUNDPOSTFOLDERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOUTBOUNDPOSTFOLDER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property INBOUNDFOLDERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINBOUNDFOLDER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property INBOUNDPOSTFOLDERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINBOUNDPOSTFOLDER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LOGFILENAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLOGFILENAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SENDEMAILColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSENDEMAIL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SENDFILEMASKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSENDFILEMASK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RECEIVEFILEMASKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRECEIVEFILEMASK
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CommReqRow
            Get
                Return CType(Me.Rows(index),CommReqRow)
            End Get
        End Property
        
        Public Event CommReqRowChanging As CommReqRowChangeEventHandler
        
        Public Event CommReqRowChanged As CommReqRowChangeEventHandler
        
        Public Event CommReqRowDeleting As CommReqRowChangeEventHandler
        
        Public Event CommReqRowDeleted As CommReqRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCommReqRow(ByVal row As CommReqRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCommReqRow( _
                    ByVal PROCESSNAME As String,  _
                    ByVal SYSTEMNAME As String,  _
                    ByVal SERVERNAME As String,  _
                    ByVal COMMUSERID As String,  _
                    ByVal COMMPASSWORD As String,  _
                    ByVal RECEIVEFROMDIRECTORY As String,  _
                    ByVal SENDTODIRECTORY As String,  _
                    ByVal OUTBOUNDFOLDER As String,  _
                    ByVal OUTBOUNDERRORFOLDER As String,  _
                    ByVal OUTBOUNDPOSTFOLDER As String,  _
                    ByVal INBOUNDFOLDER As String,  _
                    ByVal INBOUNDPOSTFOLDER As String,  _
                    ByVal LOGFILENAME As String,  _
                    ByVal SENDEMAIL As String,  _
                    ByVal SENDFILEMASK As String,  _
                    ByVal RECEIVEFILEMASK As String) As CommReqRow
            Dim rowCommReqRow As CommReqRow = CType(Me.NewRow,CommReqRow)
            Dim columnValuesArray() As Object = New Object() {PROCESSNAME, SYSTEMNAME, SERVERNAME, COMMUSERID, COMMPASSWORD, RECEIVEFROMDIRECTORY, SENDTODIRECTORY, OUTBOUNDFOLDER, OUTBOUNDERRORFOLDER, OUTBOUNDPOSTFOLDER, INBOUNDFOLDER, INBOUNDPOSTFOLDER, LOGFILENAME, SENDEMAIL, SENDFILEMASK, RECEIVEFILEMASK}
            rowCommReqRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCommReqRow)
            Return rowCommReqRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByPROCESSNAMESYSTEMNAME(ByVal PROCESSNAME As String, ByVal SYSTEMNAME As String) As CommReqRow
            Return CType(Me.Rows.Find(New Object() {PROCESSNAME, SYSTEMNAME}),CommReqRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CommReqDataTable = CType(MyBase.Clone,CommReqDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CommReqDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPROCESSNAME = MyBase.Columns("PROCESSNAME")
            Me.columnSYSTEMNAME = MyBase.Columns("SYSTEMNAME")
            Me.columnSERVERNAME = MyBase.Columns("SERVERNAME")
            Me.columnCOMMUSERID = MyBase.Columns("COMMUSERID")
            Me.columnCOMMPASSWORD = MyBase.Columns("COMMPASSWORD")
            Me.columnRECEIVEFROMDIRECTORY = MyBase.Columns("RECEIVEFROMDIRECTORY")
            Me.columnSENDTODIRECTORY = MyBase.Columns("SENDTODIRECTORY")
            Me.columnOUTBOUNDFOLDER = MyBase.Columns("OUTBOUNDFOLDER")
            Me.columnOUTBOUNDERRORFOLDER = MyBase.Columns("OUTBOUNDERRORFOLDER")
            Me.columnOUTBOUNDPOSTFOLDER = MyBase.Columns("OUTBOUNDPOSTFOLDER")
            Me.columnINBOUNDFOLDER = MyBase.Columns("INBOUNDFOLDER")
            Me.columnINBOUNDPOSTFOLDER = MyBase.Columns("INBOUNDPOSTFOLDER")
            Me.columnLOGFILENAME = MyBase.Columns("LOGFILENAME")
            Me.columnSENDEMAIL = MyBase.Columns("SENDEMAIL")
            Me.columnSENDFILEMASK = MyBase.Columns("SENDFILEMASK")
            Me.columnRECEIVEFILEMASK = MyBase.Columns("RECEIVEFILEMASK")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPROCESSNAME = New Global.System.Data.DataColumn("PROCESSNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPROCESSNAME)
            Me.columnSYSTEMNAME = New Global.System.Data.DataColumn("SYSTEMNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSYSTEMNAME)
            Me.columnSERVERNAME = New Global.System.Data.DataColumn("SERVERNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERVERNAME)
            Me.columnCOMMUSERID = New Global.System.Data.DataColumn("COMMUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMMUSERID)
            Me.columnCOMMPASSWORD = New Global.System.Data.DataColumn("COMMPASSWORD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMMPASSWORD)
            Me.columnRECEIVEFROMDIRECTORY = New Global.System.Data.DataColumn("RECEIVEFROMDIRECTORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRECEIVEFROMDIRECTORY)
            Me.columnSENDTODIRECTORY = New Global.System.Data.DataColumn("SENDTODIRECTORY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSENDTODIRECTORY)
            Me.columnOUTBOUNDFOLDER = New Global.System.Data.DataColumn("OUTBOUNDFOLDER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOUTBOUNDFOLDER)
            Me.columnOUTBOUNDERRORFOLDER = New Global.System.Data.DataColumn("OUTBOUNDERRORFOLDER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOUTBOUNDERRORFOLDER)
            Me.columnOUTBOUNDPOSTFOLDER = New Global.System.Data.DataColumn("OUTBOUNDPOSTFOLDER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOUTBOUNDPOSTFOLDER)
            Me.columnINBOUNDFOLDER = New Global.System.Data.DataColumn("INBOUNDFOLDER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINBOUNDFOLDER)
            Me.columnINBOUNDPOSTFOLDER = New Global.System.Data.DataColumn("INBOUNDPOSTFOLDER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINBOUNDPOSTFOLDER)
            Me.columnLOGFILENAME = New Global.System.Data.DataColumn("LOGFILENAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLOGFILENAME)
            Me.columnSENDEMAIL = New Global.System.Data.DataColumn("SENDEMAIL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSENDEMAIL)
            Me.columnSENDFILEMASK = New Global.System.Data.DataColumn("SENDFILEMASK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSENDFILEMASK)
            Me.columnRECEIVEFILEMASK = New Global.System.Data.DataColumn("RECEIVEFILEMASK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRECEIVEFILEMASK)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPROCESSNAME, Me.columnSYSTEMNAME}, true))
            Me.columnPROCESSNAME.AllowDBNull = false
            Me.columnSYSTEMNAME.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCommReqRow() As CommReqRow
            Return CType(Me.NewRow,CommReqRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CommReqRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CommReqRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CommReqRowChangedEvent) Is Nothing) Then
                RaiseEvent CommReqRowChanged(Me, New CommReqRowChangeEvent(CType(e.Row,CommReqRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CommReqRowChangingEvent) Is Nothing) Then
                RaiseEvent CommReqRowChanging(Me, New CommReqRowChangeEvent(CType(e.Row,CommReqRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CommReqRowDeletedEvent) Is Nothing) Then
                RaiseEvent CommReqRowDeleted(Me, New CommReqRowChangeEvent(CType(e.Row,CommReqRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CommReqRowDeletingEvent) Is Nothing) Then
                RaiseEvent CommReqRowDeleting(Me, New CommReqRowChangeEvent(CType(e.Row,CommReqRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCommReqRow(ByVal row As CommReqRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCommReq = New dsCommReq()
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
            attribute2.FixedValue = "CommReqDataTable"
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
    Partial Public Class CommReqRow
        Inherits Global.System.Data.DataRow
        
        Private tableCommReq As CommReqDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCommReq = CType(Me.Table,CommReqDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PROCESSNAME() As String
            Get
                Return CType(Me(Me.tableCommReq.PROCESSNAMEColumn),String)
            End Get
            Set
                Me(Me.tableCommReq.PROCESSNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SYSTEMNAME() As String
            Get
                Return CType(Me(Me.tableCommReq.SYSTEMNAMEColumn),String)
            End Get
            Set
                Me(Me.tableCommReq.SYSTEMNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERVERNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.SERVERNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SERVERNAME' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.SERVERNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMMUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.COMMUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMMUSERID' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.COMMUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMMPASSWORD() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.COMMPASSWORDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMMPASSWORD' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.COMMPASSWORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RECEIVEFROMDIRECTORY() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.RECEIVEFROMDIRECTORYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RECEIVEFROMDIRECTORY' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.RECEIVEFROMDIRECTORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SENDTODIRECTORY() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.SENDTODIRECTORYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SENDTODIRECTORY' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.SENDTODIRECTORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OUTBOUNDFOLDER() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.OUTBOUNDFOLDERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OUTBOUNDFOLDER' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.OUTBOUNDFOLDERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OUTBOUNDERRORFOLDER() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.OUTBOUNDERRORFOLDERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OUTBOUNDERRORFOLDER' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.OUTBOUNDERRORFOLDERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OUTBOUNDPOSTFOLDER() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.OUTBOUNDPOSTFOLDERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OUTBOUNDPOSTFOLDER' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.OUTBOUNDPOSTFOLDERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INBOUNDFOLDER() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.INBOUNDFOLDERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'INBOUNDFOLDER' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.INBOUNDFOLDERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INBOUNDPOSTFOLDER() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.INBOUNDPOSTFOLDERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'INBOUNDPOSTFOLDER' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.INBOUNDPOSTFOLDERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LOGFILENAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.LOGFILENAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LOGFILENAME' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.LOGFILENAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SENDEMAIL() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.SENDEMAILColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SENDEMAIL' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.SENDEMAILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SENDFILEMASK() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.SENDFILEMASKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SENDFILEMASK' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.SENDFILEMASKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RECEIVEFILEMASK() As String
            Get
                Try 
                    Return CType(Me(Me.tableCommReq.RECEIVEFILEMASKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RECEIVEFILEMASK' in table 'CommReq' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCommReq.RECEIVEFILEMASKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERVERNAMENull() As Boolean
            Return Me.IsNull(Me.tableCommReq.SERVERNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERVERNAMENull()
            Me(Me.tableCommReq.SERVERNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMMUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.COMMUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMMUSERIDNull()
            Me(Me.tableCommReq.COMMUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMMPASSWORDNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.COMMPASSWORDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMMPASSWORDNull()
            Me(Me.tableCommReq.COMMPASSWORDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRECEIVEFROMDIRECTORYNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.RECEIVEFROMDIRECTORYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRECEIVEFROMDIRECTORYNull()
            Me(Me.tableCommReq.RECEIVEFROMDIRECTORYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSENDTODIRECTORYNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.SENDTODIRECTORYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSENDTODIRECTORYNull()
            Me(Me.tableCommReq.SENDTODIRECTORYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOUTBOUNDFOLDERNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.OUTBOUNDFOLDERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOUTBOUNDFOLDERNull()
            Me(Me.tableCommReq.OUTBOUNDFOLDERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOUTBOUNDERRORFOLDERNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.OUTBOUNDERRORFOLDERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOUTBOUNDERRORFOLDERNull()
            Me(Me.tableCommReq.OUTBOUNDERRORFOLDERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOUTBOUNDPOSTFOLDERNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.OUTBOUNDPOSTFOLDERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOUTBOUNDPOSTFOLDERNull()
            Me(Me.tableCommReq.OUTBOUNDPOSTFOLDERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINBOUNDFOLDERNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.INBOUNDFOLDERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINBOUNDFOLDERNull()
            Me(Me.tableCommReq.INBOUNDFOLDERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsINBOUNDPOSTFOLDERNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.INBOUNDPOSTFOLDERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetINBOUNDPOSTFOLDERNull()
            Me(Me.tableCommReq.INBOUNDPOSTFOLDERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLOGFILENAMENull() As Boolean
            Return Me.IsNull(Me.tableCommReq.LOGFILENAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLOGFILENAMENull()
            Me(Me.tableCommReq.LOGFILENAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSENDEMAILNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.SENDEMAILColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSENDEMAILNull()
            Me(Me.tableCommReq.SENDEMAILColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSENDFILEMASKNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.SENDFILEMASKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSENDFILEMASKNull()
            Me(Me.tableCommReq.SENDFILEMASKColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRECEIVEFILEMASKNull() As Boolean
            Return Me.IsNull(Me.tableCommReq.RECEIVEFILEMASKColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRECEIVEFILEMASKNull()
            Me(Me.tableCommReq.RECEIVEFILEMASKColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CommReqRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CommReqRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CommReqRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CommReqRow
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
