Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCorporateParentAC"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsCorporateParentAC
    Inherits Global.System.Data.DataSet
    
    Private tablev_CorporateParent As v_CorporateParentDataTable
    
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
            If (Not (ds.Tables("V_CORPORATEPARENT")) Is Nothing) Then
                MyBase.Tables.Add(New v_CorporateParentDataTable(ds.Tables("V_CORPORATEPARENT")))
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
    Public ReadOnly Property v_CorporateParent() As v_CorporateParentDataTable
        Get
            Return Me.tablev_CorporateParent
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
        Dim cln As dsCorporateParentAC = CType(MyBase.Clone,dsCorporateParentAC)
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
            If (Not (ds.Tables("V_CORPORATEPARENT")) Is Nothing) Then
                MyBase.Tables.Add(New v_CorporateParentDataTable(ds.Tables("V_CORPORATEPARENT")))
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
        Me.tablev_CorporateParent = CType(MyBase.Tables("V_CORPORATEPARENT"),v_CorporateParentDataTable)
        If (initTable = true) Then
            If (Not (Me.tablev_CorporateParent) Is Nothing) Then
                Me.tablev_CorporateParent.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsCorporateParentAC"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsCorporateParentAC.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablev_CorporateParent = New v_CorporateParentDataTable()
        MyBase.Tables.Add(Me.tablev_CorporateParent)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializev_CorporateParent() As Boolean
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
        Dim ds As dsCorporateParentAC = New dsCorporateParentAC()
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
    
    Public Delegate Sub v_CorporateParentRowChangeEventHandler(ByVal sender As Object, ByVal e As v_CorporateParentRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class v_CorporateParentDataTable
        Inherits Global.System.Data.TypedTableBase(Of v_CorporateParentRow)
        
        Private columnCORPORATEPARENTID As Global.System.Data.DataColumn
        
        Private columnNAME As Global.System.Data.DataColumn
        
        Private columnMAILINGADDRESS1 As Global.System.Data.DataColumn
        
        Private columnMAILINGADDRESS2 As Global.System.Data.DataColumn
        
        Private columnMAILINGCITY As Global.System.Data.DataColumn
        
        Private columnMAILINGSTATECD As Global.System.Data.DataColumn
        
        Private columnMAILINGZIPCODE As Global.System.Data.DataColumn
        
        Private columnTELEPHONE As Global.System.Data.DataColumn
        
        Private columnFEDERALTAXNUMBER As Global.System.Data.DataColumn
        
        Private columnAUTHORIZEDAGENTTITLE As Global.System.Data.DataColumn
        
        Private columnAUTHORIZEDAGENTSALUTATION As Global.System.Data.DataColumn
        
        Private columnAUTHORIZEDAGENTLASTNAME As Global.System.Data.DataColumn
        
        Private columnAUTHORIZEDAGENTFIRSTNAME As Global.System.Data.DataColumn
        
        Private columnUSECORPPARENTBANKACCOUNT As Global.System.Data.DataColumn
        
        Private columnBANKNAME As Global.System.Data.DataColumn
        
        Private columnBANKTRANSITNUMBER As Global.System.Data.DataColumn
        
        Private columnBANKACCOUNTNUMBER As Global.System.Data.DataColumn
        
        Private columnBANKSTMTMAILINGADDRESS1 As Global.System.Data.DataColumn
        
        Private columnBANKSTMTMAILINGADDRESS2 As Global.System.Data.DataColumn
        
        Private columnBANKSTMTMAILINGCITY As Global.System.Data.DataColumn
        
        Private columnBANKSTMTMAILINGSTATECD As Global.System.Data.DataColumn
        
        Private columnBANKSTMTMAILINGZIPCODE As Global.System.Data.DataColumn
        
        Private columnUPDATERECORD As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEDTTM As Global.System.Data.DataColumn
        
        Private columnMODIFYUSERID As Global.System.Data.DataColumn
        
        Private columnMODIFYDTTM As Global.System.Data.DataColumn
        
        Private columnEMAILADDRESS As Global.System.Data.DataColumn
        
        Private columnFAXNBR As Global.System.Data.DataColumn
        
        Private columnHEADQUARTERID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "V_CORPORATEPARENT"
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
        Public ReadOnly Property CORPORATEPARENTIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCORPORATEPARENTID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAILINGADDRESS1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAILINGADDRESS1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAILINGADDRESS2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAILINGADDRESS2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAILINGCITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAILINGCITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAILINGSTATECDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAILINGSTATECD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAILINGZIPCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAILINGZIPCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TELEPHONEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTELEPHONE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FEDERALTAXNUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFEDERALTAXNUMBER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AUTHORIZEDAGENTTITLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTHORIZEDAGENTTITLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AUTHORIZEDAGENTSALUTATIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTHORIZEDAGENTSALUTATION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AUTHORIZEDAGENTLASTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTHORIZEDAGENTLASTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AUTHORIZEDAGENTFIRSTNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUTHORIZEDAGENTFIRSTNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USECORPPARENTBANKACCOUNTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSECORPPARENTBANKACCOUNT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BANKNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANKNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BANKTRANSITNUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANKTRANSITNUMBER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BANKACCOUNTNUMBERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANKACCOUNTNUMBER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BANKSTMTMAILINGADDRESS1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANKSTMTMAILINGADDRESS1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BANKSTMTMAILINGADDRESS2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANKSTMTMAILINGADDRESS2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BANKSTMTMAILINGCITYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANKSTMTMAILINGCITY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BANKSTMTMAILINGSTATECDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANKSTMTMAILINGSTATECD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BANKSTMTMAILINGZIPCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANKSTMTMAILINGZIPCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UPDATERECORDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUPDATERECORD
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
        Public ReadOnly Property EMAILADDRESSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEMAILADDRESS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FAXNBRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFAXNBR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HEADQUARTERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHEADQUARTERID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As v_CorporateParentRow
            Get
                Return CType(Me.Rows(index),v_CorporateParentRow)
            End Get
        End Property
        
        Public Event v_CorporateParentRowChanging As v_CorporateParentRowChangeEventHandler
        
        Public Event v_CorporateParentRowChanged As v_CorporateParentRowChangeEventHandler
        
        Public Event v_CorporateParentRowDeleting As v_CorporateParentRowChangeEventHandler
        
        Public Event v_CorporateParentRowDeleted As v_CorporateParentRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addv_CorporateParentRow(ByVal row As v_CorporateParentRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addv_CorporateParentRow( _
                    ByVal CORPORATEPARENTID As Decimal,  _
                    ByVal NAME As String,  _
                    ByVal MAILINGADDRESS1 As String,  _
                    ByVal MAILINGADDRESS2 As String,  _
                    ByVal MAILINGCITY As String,  _
                    ByVal MAILINGSTATECD As String,  _
                    ByVal MAILINGZIPCODE As String,  _
                    ByVal TELEPHONE As String,  _
                    ByVal FEDERALTAXNUMBER As String,  _
                    ByVal AUTHORIZEDAGENTTITLE As String,  _
                    ByVal AUTHORIZEDAGENTSALUTATION As String,  _
                    ByVal AUTHORIZEDAGENTLASTNAME As String,  _
                    ByVal AUTHORIZEDAGENTFIRSTNAME As String,  _
                    ByVal USECORPPARENTBANKACCOUNT As String,  _
                    ByVal BANKNAME As String,  _
                    ByVal BANKTRANSITNUMBER As String,  _
                    ByVal BANKACCOUNTNUMBER As String,  _
                    ByVal BANKSTMTMAILINGADDRESS1 As String,  _
                    ByVal BANKSTMTMAILINGADDRESS2 As String,  _
                    ByVal BANKSTMTMAILINGCITY As String,  _
                    ByVal BANKSTMTMAILINGSTATECD As String,  _
                    ByVal BANKSTMTMAILINGZIPCODE As String,  _
                    ByVal UPDATERECORD As String,  _
                    ByVal CREATEUSERID As String,  _
                    ByVal CREATEDTTM As Date,  _
                    ByVal MODIFYUSERID As String,  _
                    ByVal MODIFYDTTM As Date,  _
                    ByVal EMAILADDRESS As String,  _
                    ByVal FAXNBR As String,  _
                    ByVal HEADQUARTERID As String) As v_CorporateParentRow
            Dim rowv_CorporateParentRow As v_CorporateParentRow = CType(Me.NewRow,v_CorporateParentRow)
            Dim columnValuesArray() As Object = New Object() {CORPORATEPARENTID, NAME, MAILINGADDRESS1, MAILINGADDRESS2, MAILINGCITY, MAILINGSTATECD, MAILINGZIPCODE, TELEPHONE, FEDERALTAXNUMBER, AUTHORIZEDAGENTTITLE, AUTHORIZEDAGENTSALUTATION, AUTHORIZEDAGENTLASTNAME, AUTHORIZEDAGENTFIRSTNAME, USECORPPARENTBANKACCOUNT, BANKNAME, BANKTRANSITNUMBER, BANKACCOUNTNUMBER, BANKSTMTMAILINGADDRESS1, BANKSTMTMAILINGADDRESS2, BANKSTMTMAILINGCITY, BANKSTMTMAILINGSTATECD, BANKSTMTMAILINGZIPCODE, UPDATERECORD, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, EMAILADDRESS, FAXNBR, HEADQUARTERID}
            rowv_CorporateParentRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowv_CorporateParentRow)
            Return rowv_CorporateParentRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As v_CorporateParentDataTable = CType(MyBase.Clone,v_CorporateParentDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New v_CorporateParentDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCORPORATEPARENTID = MyBase.Columns("CORPORATEPARENTID")
            Me.columnNAME = MyBase.Columns("NAME")
            Me.columnMAILINGADDRESS1 = MyBase.Columns("MAILINGADDRESS1")
            Me.columnMAILINGADDRESS2 = MyBase.Columns("MAILINGADDRESS2")
            Me.columnMAILINGCITY = MyBase.Columns("MAILINGCITY")
            Me.columnMAILINGSTATECD = MyBase.Columns("MAILINGSTATECD")
            Me.columnMAILINGZIPCODE = MyBase.Columns("MAILINGZIPCODE")
            Me.columnTELEPHONE = MyBase.Columns("TELEPHONE")
            Me.columnFEDERALTAXNUMBER = MyBase.Columns("FEDERALTAXNUMBER")
            Me.columnAUTHORIZEDAGENTTITLE = MyBase.Columns("AUTHORIZEDAGENTTITLE")
            Me.columnAUTHORIZEDAGENTSALUTATION = MyBase.Columns("AUTHORIZEDAGENTSALUTATION")
            Me.columnAUTHORIZEDAGENTLASTNAME = MyBase.Columns("AUTHORIZEDAGENTLASTNAME")
            Me.columnAUTHORIZEDAGENTFIRSTNAME = MyBase.Columns("AUTHORIZEDAGENTFIRSTNAME")
            Me.columnUSECORPPARENTBANKACCOUNT = MyBase.Columns("USECORPPARENTBANKACCOUNT")
            Me.columnBANKNAME = MyBase.Columns("BANKNAME")
            Me.columnBANKTRANSITNUMBER = MyBase.Columns("BANKTRANSITNUMBER")
            Me.columnBANKACCOUNTNUMBER = MyBase.Columns("BANKACCOUNTNUMBER")
            Me.columnBANKSTMTMAILINGADDRESS1 = MyBase.Columns("BANKSTMTMAILINGADDRESS1")
            Me.columnBANKSTMTMAILINGADDRESS2 = MyBase.Columns("BANKSTMTMAILINGADDRESS2")
            Me.columnBANKSTMTMAILINGCITY = MyBase.Columns("BANKSTMTMAILINGCITY")
            Me.columnBANKSTMTMAILINGSTATECD = MyBase.Columns("BANKSTMTMAILINGSTATECD")
            Me.columnBANKSTMTMAILINGZIPCODE = MyBase.Columns("BANKSTMTMAILINGZIPCODE")
            Me.columnUPDATERECORD = MyBase.Columns("UPDATERECORD")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEDTTM = MyBase.Columns("CREATEDTTM")
            Me.columnMODIFYUSERID = MyBase.Columns("MODIFYUSERID")
            Me.columnMODIFYDTTM = MyBase.Columns("MODIFYDTTM")
            Me.columnEMAILADDRESS = MyBase.Columns("EMAILADDRESS")
            Me.columnFAXNBR = MyBase.Columns("FAXNBR")
            Me.columnHEADQUARTERID = MyBase.Columns("HEADQUARTERID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCORPORATEPARENTID = New Global.System.Data.DataColumn("CORPORATEPARENTID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCORPORATEPARENTID)
            Me.columnNAME = New Global.System.Data.DataColumn("NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAME)
            Me.columnMAILINGADDRESS1 = New Global.System.Data.DataColumn("MAILINGADDRESS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAILINGADDRESS1)
            Me.columnMAILINGADDRESS2 = New Global.System.Data.DataColumn("MAILINGADDRESS2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAILINGADDRESS2)
            Me.columnMAILINGCITY = New Global.System.Data.DataColumn("MAILINGCITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAILINGCITY)
            Me.columnMAILINGSTATECD = New Global.System.Data.DataColumn("MAILINGSTATECD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAILINGSTATECD)
            Me.columnMAILINGZIPCODE = New Global.System.Data.DataColumn("MAILINGZIPCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAILINGZIPCODE)
            Me.columnTELEPHONE = New Global.System.Data.DataColumn("TELEPHONE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTELEPHONE)
            Me.columnFEDERALTAXNUMBER = New Global.System.Data.DataColumn("FEDERALTAXNUMBER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFEDERALTAXNUMBER)
            Me.columnAUTHORIZEDAGENTTITLE = New Global.System.Data.DataColumn("AUTHORIZEDAGENTTITLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTHORIZEDAGENTTITLE)
            Me.columnAUTHORIZEDAGENTSALUTATION = New Global.System.Data.DataColumn("AUTHORIZEDAGENTSALUTATION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTHORIZEDAGENTSALUTATION)
            Me.columnAUTHORIZEDAGENTLASTNAME = New Global.System.Data.DataColumn("AUTHORIZEDAGENTLASTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTHORIZEDAGENTLASTNAME)
            Me.columnAUTHORIZEDAGENTFIRSTNAME = New Global.System.Data.DataColumn("AUTHORIZEDAGENTFIRSTNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUTHORIZEDAGENTFIRSTNAME)
            Me.columnUSECORPPARENTBANKACCOUNT = New Global.System.Data.DataColumn("USECORPPARENTBANKACCOUNT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSECORPPARENTBANKACCOUNT)
            Me.columnBANKNAME = New Global.System.Data.DataColumn("BANKNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANKNAME)
            Me.columnBANKTRANSITNUMBER = New Global.System.Data.DataColumn("BANKTRANSITNUMBER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANKTRANSITNUMBER)
            Me.columnBANKACCOUNTNUMBER = New Global.System.Data.DataColumn("BANKACCOUNTNUMBER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANKACCOUNTNUMBER)
            Me.columnBANKSTMTMAILINGADDRESS1 = New Global.System.Data.DataColumn("BANKSTMTMAILINGADDRESS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANKSTMTMAILINGADDRESS1)
            Me.columnBANKSTMTMAILINGADDRESS2 = New Global.System.Data.DataColumn("BANKSTMTMAILINGADDRESS2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANKSTMTMAILINGADDRESS2)
            Me.columnBANKSTMTMAILINGCITY = New Global.System.Data.DataColumn("BANKSTMTMAILINGCITY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANKSTMTMAILINGCITY)
            Me.columnBANKSTMTMAILINGSTATECD = New Global.System.Data.DataColumn("BANKSTMTMAILINGSTATECD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANKSTMTMAILINGSTATECD)
            Me.columnBANKSTMTMAILINGZIPCODE = New Global.System.Data.DataColumn("BANKSTMTMAILINGZIPCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANKSTMTMAILINGZIPCODE)
            Me.columnUPDATERECORD = New Global.System.Data.DataColumn("UPDATERECORD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPDATERECORD)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEDTTM = New Global.System.Data.DataColumn("CREATEDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEDTTM)
            Me.columnMODIFYUSERID = New Global.System.Data.DataColumn("MODIFYUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYUSERID)
            Me.columnMODIFYDTTM = New Global.System.Data.DataColumn("MODIFYDTTM", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODIFYDTTM)
            Me.columnEMAILADDRESS = New Global.System.Data.DataColumn("EMAILADDRESS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMAILADDRESS)
            Me.columnFAXNBR = New Global.System.Data.DataColumn("FAXNBR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAXNBR)
            Me.columnHEADQUARTERID = New Global.System.Data.DataColumn("HEADQUARTERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEADQUARTERID)
            Me.columnCORPORATEPARENTID.AllowDBNull = false
            Me.columnNAME.MaxLength = 50
            Me.columnMAILINGADDRESS1.MaxLength = 50
            Me.columnMAILINGADDRESS2.MaxLength = 50
            Me.columnMAILINGCITY.MaxLength = 30
            Me.columnMAILINGSTATECD.MaxLength = 2
            Me.columnMAILINGZIPCODE.MaxLength = 9
            Me.columnTELEPHONE.MaxLength = 10
            Me.columnFEDERALTAXNUMBER.MaxLength = 10
            Me.columnAUTHORIZEDAGENTTITLE.MaxLength = 135
            Me.columnAUTHORIZEDAGENTSALUTATION.MaxLength = 5
            Me.columnAUTHORIZEDAGENTLASTNAME.ReadOnly = true
            Me.columnAUTHORIZEDAGENTLASTNAME.MaxLength = 31
            Me.columnAUTHORIZEDAGENTFIRSTNAME.MaxLength = 20
            Me.columnUSECORPPARENTBANKACCOUNT.MaxLength = 1
            Me.columnBANKNAME.MaxLength = 50
            Me.columnBANKTRANSITNUMBER.MaxLength = 25
            Me.columnBANKACCOUNTNUMBER.MaxLength = 25
            Me.columnBANKSTMTMAILINGADDRESS1.MaxLength = 50
            Me.columnBANKSTMTMAILINGADDRESS2.MaxLength = 50
            Me.columnBANKSTMTMAILINGCITY.MaxLength = 30
            Me.columnBANKSTMTMAILINGSTATECD.MaxLength = 2
            Me.columnBANKSTMTMAILINGZIPCODE.MaxLength = 9
            Me.columnUPDATERECORD.MaxLength = 1
            Me.columnCREATEUSERID.MaxLength = 20
            Me.columnMODIFYUSERID.MaxLength = 20
            Me.columnEMAILADDRESS.MaxLength = 100
            Me.columnFAXNBR.MaxLength = 10
            Me.columnHEADQUARTERID.MaxLength = 9
            Me.ExtendedProperties.Add("Generator_RowClassName", "v_CorporateParentRow")
            Me.ExtendedProperties.Add("Generator_RowEvArgName", "v_CorporateParentRowChangeEvent")
            Me.ExtendedProperties.Add("Generator_RowEvHandlerName", "v_CorporateParentRowChangeEventHandler")
            Me.ExtendedProperties.Add("Generator_TableClassName", "v_CorporateParentDataTable")
            Me.ExtendedProperties.Add("Generator_TablePropName", "v_CorporateParent")
            Me.ExtendedProperties.Add("Generator_TableVarName", "tablev_CorporateParent")
            Me.ExtendedProperties.Add("Generator_UserTableName", "V_CORPORATEPARENT")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newv_CorporateParentRow() As v_CorporateParentRow
            Return CType(Me.NewRow,v_CorporateParentRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New v_CorporateParentRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(v_CorporateParentRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.v_CorporateParentRowChangedEvent) Is Nothing) Then
                RaiseEvent v_CorporateParentRowChanged(Me, New v_CorporateParentRowChangeEvent(CType(e.Row,v_CorporateParentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.v_CorporateParentRowChangingEvent) Is Nothing) Then
                RaiseEvent v_CorporateParentRowChanging(Me, New v_CorporateParentRowChangeEvent(CType(e.Row,v_CorporateParentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.v_CorporateParentRowDeletedEvent) Is Nothing) Then
                RaiseEvent v_CorporateParentRowDeleted(Me, New v_CorporateParentRowChangeEvent(CType(e.Row,v_CorporateParentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.v_CorporateParentRowDeletingEvent) Is Nothing) Then
                RaiseEvent v_CorporateParentRowDeleting(Me, New v_CorporateParentRowChangeEvent(CType(e.Row,v_CorporateParentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removev_CorporateParentRow(ByVal row As v_CorporateParentRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCorporateParentAC = New dsCorporateParentAC()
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
            attribute2.FixedValue = "v_CorporateParentDataTable"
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
    Partial Public Class v_CorporateParentRow
        Inherits Global.System.Data.DataRow
        
        Private tablev_CorporateParent As v_CorporateParentDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablev_CorporateParent = CType(Me.Table,v_CorporateParentDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CORPORATEPARENTID() As Decimal
            Get
                Return CType(Me(Me.tablev_CorporateParent.CORPORATEPARENTIDColumn),Decimal)
            End Get
            Set
                Me(Me.tablev_CorporateParent.CORPORATEPARENTIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NAME' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAILINGADDRESS1() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.MAILINGADDRESS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAILINGADDRESS1' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.MAILINGADDRESS1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAILINGADDRESS2() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.MAILINGADDRESS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAILINGADDRESS2' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.MAILINGADDRESS2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAILINGCITY() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.MAILINGCITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAILINGCITY' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.MAILINGCITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAILINGSTATECD() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.MAILINGSTATECDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAILINGSTATECD' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.MAILINGSTATECDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAILINGZIPCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.MAILINGZIPCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAILINGZIPCODE' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.MAILINGZIPCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TELEPHONE() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.TELEPHONEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TELEPHONE' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.TELEPHONEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FEDERALTAXNUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.FEDERALTAXNUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FEDERALTAXNUMBER' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.FEDERALTAXNUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUTHORIZEDAGENTTITLE() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTTITLEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTHORIZEDAGENTTITLE' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTTITLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUTHORIZEDAGENTSALUTATION() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTSALUTATIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTHORIZEDAGENTSALUTATION' in table 'V_CORPORATEPARENT' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTSALUTATIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUTHORIZEDAGENTLASTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTLASTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTHORIZEDAGENTLASTNAME' in table 'V_CORPORATEPARENT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTLASTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUTHORIZEDAGENTFIRSTNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTFIRSTNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUTHORIZEDAGENTFIRSTNAME' in table 'V_CORPORATEPARENT' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTFIRSTNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USECORPPARENTBANKACCOUNT() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.USECORPPARENTBANKACCOUNTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USECORPPARENTBANKACCOUNT' in table 'V_CORPORATEPARENT' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.USECORPPARENTBANKACCOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BANKNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.BANKNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BANKNAME' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.BANKNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BANKTRANSITNUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.BANKTRANSITNUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BANKTRANSITNUMBER' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.BANKTRANSITNUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BANKACCOUNTNUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.BANKACCOUNTNUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BANKACCOUNTNUMBER' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.BANKACCOUNTNUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BANKSTMTMAILINGADDRESS1() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.BANKSTMTMAILINGADDRESS1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BANKSTMTMAILINGADDRESS1' in table 'V_CORPORATEPARENT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.BANKSTMTMAILINGADDRESS1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BANKSTMTMAILINGADDRESS2() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.BANKSTMTMAILINGADDRESS2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BANKSTMTMAILINGADDRESS2' in table 'V_CORPORATEPARENT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.BANKSTMTMAILINGADDRESS2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BANKSTMTMAILINGCITY() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.BANKSTMTMAILINGCITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BANKSTMTMAILINGCITY' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.BANKSTMTMAILINGCITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BANKSTMTMAILINGSTATECD() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.BANKSTMTMAILINGSTATECDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BANKSTMTMAILINGSTATECD' in table 'V_CORPORATEPARENT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.BANKSTMTMAILINGSTATECDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BANKSTMTMAILINGZIPCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.BANKSTMTMAILINGZIPCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BANKSTMTMAILINGZIPCODE' in table 'V_CORPORATEPARENT' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.BANKSTMTMAILINGZIPCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UPDATERECORD() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.UPDATERECORDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UPDATERECORD' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.UPDATERECORDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.CREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.MODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.MODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EMAILADDRESS() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.EMAILADDRESSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EMAILADDRESS' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.EMAILADDRESSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAXNBR() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.FAXNBRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAXNBR' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.FAXNBRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HEADQUARTERID() As String
            Get
                Try 
                    Return CType(Me(Me.tablev_CorporateParent.HEADQUARTERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HEADQUARTERID' in table 'V_CORPORATEPARENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablev_CorporateParent.HEADQUARTERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNAMENull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNAMENull()
            Me(Me.tablev_CorporateParent.NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAILINGADDRESS1Null() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.MAILINGADDRESS1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAILINGADDRESS1Null()
            Me(Me.tablev_CorporateParent.MAILINGADDRESS1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAILINGADDRESS2Null() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.MAILINGADDRESS2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAILINGADDRESS2Null()
            Me(Me.tablev_CorporateParent.MAILINGADDRESS2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAILINGCITYNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.MAILINGCITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAILINGCITYNull()
            Me(Me.tablev_CorporateParent.MAILINGCITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAILINGSTATECDNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.MAILINGSTATECDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAILINGSTATECDNull()
            Me(Me.tablev_CorporateParent.MAILINGSTATECDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAILINGZIPCODENull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.MAILINGZIPCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAILINGZIPCODENull()
            Me(Me.tablev_CorporateParent.MAILINGZIPCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTELEPHONENull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.TELEPHONEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTELEPHONENull()
            Me(Me.tablev_CorporateParent.TELEPHONEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFEDERALTAXNUMBERNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.FEDERALTAXNUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFEDERALTAXNUMBERNull()
            Me(Me.tablev_CorporateParent.FEDERALTAXNUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAUTHORIZEDAGENTTITLENull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.AUTHORIZEDAGENTTITLEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAUTHORIZEDAGENTTITLENull()
            Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTTITLEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAUTHORIZEDAGENTSALUTATIONNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.AUTHORIZEDAGENTSALUTATIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAUTHORIZEDAGENTSALUTATIONNull()
            Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTSALUTATIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAUTHORIZEDAGENTLASTNAMENull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.AUTHORIZEDAGENTLASTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAUTHORIZEDAGENTLASTNAMENull()
            Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTLASTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAUTHORIZEDAGENTFIRSTNAMENull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.AUTHORIZEDAGENTFIRSTNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAUTHORIZEDAGENTFIRSTNAMENull()
            Me(Me.tablev_CorporateParent.AUTHORIZEDAGENTFIRSTNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSECORPPARENTBANKACCOUNTNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.USECORPPARENTBANKACCOUNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSECORPPARENTBANKACCOUNTNull()
            Me(Me.tablev_CorporateParent.USECORPPARENTBANKACCOUNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBANKNAMENull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.BANKNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBANKNAMENull()
            Me(Me.tablev_CorporateParent.BANKNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBANKTRANSITNUMBERNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.BANKTRANSITNUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBANKTRANSITNUMBERNull()
            Me(Me.tablev_CorporateParent.BANKTRANSITNUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBANKACCOUNTNUMBERNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.BANKACCOUNTNUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBANKACCOUNTNUMBERNull()
            Me(Me.tablev_CorporateParent.BANKACCOUNTNUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBANKSTMTMAILINGADDRESS1Null() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.BANKSTMTMAILINGADDRESS1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBANKSTMTMAILINGADDRESS1Null()
            Me(Me.tablev_CorporateParent.BANKSTMTMAILINGADDRESS1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBANKSTMTMAILINGADDRESS2Null() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.BANKSTMTMAILINGADDRESS2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBANKSTMTMAILINGADDRESS2Null()
            Me(Me.tablev_CorporateParent.BANKSTMTMAILINGADDRESS2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBANKSTMTMAILINGCITYNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.BANKSTMTMAILINGCITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBANKSTMTMAILINGCITYNull()
            Me(Me.tablev_CorporateParent.BANKSTMTMAILINGCITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBANKSTMTMAILINGSTATECDNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.BANKSTMTMAILINGSTATECDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBANKSTMTMAILINGSTATECDNull()
            Me(Me.tablev_CorporateParent.BANKSTMTMAILINGSTATECDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBANKSTMTMAILINGZIPCODENull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.BANKSTMTMAILINGZIPCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBANKSTMTMAILINGZIPCODENull()
            Me(Me.tablev_CorporateParent.BANKSTMTMAILINGZIPCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUPDATERECORDNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.UPDATERECORDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUPDATERECORDNull()
            Me(Me.tablev_CorporateParent.UPDATERECORDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tablev_CorporateParent.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.CREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tablev_CorporateParent.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.MODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tablev_CorporateParent.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.MODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tablev_CorporateParent.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEMAILADDRESSNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.EMAILADDRESSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEMAILADDRESSNull()
            Me(Me.tablev_CorporateParent.EMAILADDRESSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAXNBRNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.FAXNBRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAXNBRNull()
            Me(Me.tablev_CorporateParent.FAXNBRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHEADQUARTERIDNull() As Boolean
            Return Me.IsNull(Me.tablev_CorporateParent.HEADQUARTERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHEADQUARTERIDNull()
            Me(Me.tablev_CorporateParent.HEADQUARTERIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class v_CorporateParentRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As v_CorporateParentRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As v_CorporateParentRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As v_CorporateParentRow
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
