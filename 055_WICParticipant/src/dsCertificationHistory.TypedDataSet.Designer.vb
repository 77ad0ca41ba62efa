'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCertificationHistory"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsCertificationHistory
    Inherits Global.System.Data.DataSet
    
    Private tableCertificationHistory As CertificationHistoryDataTable
    
    Private tableCertificationDetail As CertificationDetailDataTable
    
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
            If (Not (ds.Tables("CertificationHistory")) Is Nothing) Then
                MyBase.Tables.Add(New CertificationHistoryDataTable(ds.Tables("CertificationHistory")))
            End If
            If (Not (ds.Tables("CertificationDetail")) Is Nothing) Then
                MyBase.Tables.Add(New CertificationDetailDataTable(ds.Tables("CertificationDetail")))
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
    Public ReadOnly Property CertificationHistory() As CertificationHistoryDataTable
        Get
            Return Me.tableCertificationHistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CertificationDetail() As CertificationDetailDataTable
        Get
            Return Me.tableCertificationDetail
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
        Dim cln As dsCertificationHistory = CType(MyBase.Clone,dsCertificationHistory)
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
            If (Not (ds.Tables("CertificationHistory")) Is Nothing) Then
                MyBase.Tables.Add(New CertificationHistoryDataTable(ds.Tables("CertificationHistory")))
            End If
            If (Not (ds.Tables("CertificationDetail")) Is Nothing) Then
                MyBase.Tables.Add(New CertificationDetailDataTable(ds.Tables("CertificationDetail")))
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
        Me.tableCertificationHistory = CType(MyBase.Tables("CertificationHistory"),CertificationHistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCertificationHistory) Is Nothing) Then
                Me.tableCertificationHistory.InitVars
            End If
        End If
        Me.tableCertificationDetail = CType(MyBase.Tables("CertificationDetail"),CertificationDetailDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCertificationDetail) Is Nothing) Then
                Me.tableCertificationDetail.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsCertificationHistory"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsCertificationHistory.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCertificationHistory = New CertificationHistoryDataTable()
        MyBase.Tables.Add(Me.tableCertificationHistory)
        Me.tableCertificationDetail = New CertificationDetailDataTable()
        MyBase.Tables.Add(Me.tableCertificationDetail)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCertificationHistory() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCertificationDetail() As Boolean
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
        Dim ds As dsCertificationHistory = New dsCertificationHistory()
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
    
    Public Delegate Sub CertificationHistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As CertificationHistoryRowChangeEvent)
    
    Public Delegate Sub CertificationDetailRowChangeEventHandler(ByVal sender As Object, ByVal e As CertificationDetailRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class CertificationHistoryDataTable
        Inherits Global.System.Data.TypedTableBase(Of CertificationHistoryRow)
        
        Private columnCERTHISTORYLINE As Global.System.Data.DataColumn
        
        Private columnDEMOLINE As Global.System.Data.DataColumn
        
        Private columnHEALTHINFOLINE As Global.System.Data.DataColumn
        
        Private columnHEIGHTWEIGHTLINE As Global.System.Data.DataColumn
        
        Private columnBLOODWORKLINE As Global.System.Data.DataColumn
        
        Private columnIMMUNIZATIONLINE As Global.System.Data.DataColumn
        
        Private columnVENACONTACTLINE As Global.System.Data.DataColumn
        
        Private columnRISKFACTORLINE As Global.System.Data.DataColumn
        
        Private columnREFERRALLINE As Global.System.Data.DataColumn
        
        Private columnNUTRITIONEDLINE As Global.System.Data.DataColumn
        
        Private columnFOODPRESCRIPTIONLINE As Global.System.Data.DataColumn
        
        Private columnSOAPNOTELINE As Global.System.Data.DataColumn
        
        Private columnCERTIFICATIONID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CertificationHistory"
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
        Public ReadOnly Property CERTHISTORYLINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCERTHISTORYLINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEMOLINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEMOLINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HEALTHINFOLINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHEALTHINFOLINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HEIGHTWEIGHTLINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHEIGHTWEIGHTLINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BLOODWORKLINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBLOODWORKLINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IMMUNIZATIONLINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMMUNIZATIONLINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VENACONTACTLINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVENACONTACTLINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RISKFACTORLINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRISKFACTORLINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property REFERRALLINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREFERRALLINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUTRITIONEDLINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUTRITIONEDLINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FOODPRESCRIPTIONLINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFOODPRESCRIPTIONLINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SOAPNOTELINEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSOAPNOTELINE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CERTIFICATIONIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCERTIFICATIONID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CertificationHistoryRow
            Get
                Return CType(Me.Rows(index),CertificationHistoryRow)
            End Get
        End Property
        
        Public Event CertificationHistoryRowChanging As CertificationHistoryRowChangeEventHandler
        
        Public Event CertificationHistoryRowChanged As CertificationHistoryRowChangeEventHandler
        
        Public Event CertificationHistoryRowDeleting As CertificationHistoryRowChangeEventHandler
        
        Public Event CertificationHistoryRowDeleted As CertificationHistoryRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCertificationHistoryRow(ByVal row As CertificationHistoryRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCertificationHistoryRow( _
                    ByVal CERTHISTORYLINE As String,  _
                    ByVal DEMOLINE As String,  _
                    ByVal HEALTHINFOLINE As String,  _
                    ByVal HEIGHTWEIGHTLINE As String,  _
                    ByVal BLOODWORKLINE As String,  _
                    ByVal IMMUNIZATIONLINE As String,  _
                    ByVal VENACONTACTLINE As String,  _
                    ByVal RISKFACTORLINE As String,  _
                    ByVal REFERRALLINE As String,  _
                    ByVal NUTRITIONEDLINE As String,  _
                    ByVal FOODPRESCRIPTIONLINE As String,  _
                    ByVal SOAPNOTELINE As String,  _
                    ByVal CERTIFICATIONID As String) As CertificationHistoryRow
            Dim rowCertificationHistoryRow As CertificationHistoryRow = CType(Me.NewRow,CertificationHistoryRow)
            Dim columnValuesArray() As Object = New Object() {CERTHISTORYLINE, DEMOLINE, HEALTHINFOLINE, HEIGHTWEIGHTLINE, BLOODWORKLINE, IMMUNIZATIONLINE, VENACONTACTLINE, RISKFACTORLINE, REFERRALLINE, NUTRITIONEDLINE, FOODPRESCRIPTIONLINE, SOAPNOTELINE, CERTIFICATIONID}
            rowCertificationHistoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCertificationHistoryRow)
            Return rowCertificationHistoryRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CertificationHistoryDataTable = CType(MyBase.Clone,CertificationHistoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CertificationHistoryDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCERTHISTORYLINE = MyBase.Columns("CERTHISTORYLINE")
            Me.columnDEMOLINE = MyBase.Columns("DEMOLINE")
            Me.columnHEALTHINFOLINE = MyBase.Columns("HEALTHINFOLINE")
            Me.columnHEIGHTWEIGHTLINE = MyBase.Columns("HEIGHTWEIGHTLINE")
            Me.columnBLOODWORKLINE = MyBase.Columns("BLOODWORKLINE")
            Me.columnIMMUNIZATIONLINE = MyBase.Columns("IMMUNIZATIONLINE")
            Me.columnVENACONTACTLINE = MyBase.Columns("VENACONTACTLINE")
            Me.columnRISKFACTORLINE = MyBase.Columns("RISKFACTORLINE")
            Me.columnREFERRALLINE = MyBase.Columns("REFERRALLINE")
            Me.columnNUTRITIONEDLINE = MyBase.Columns("NUTRITIONEDLINE")
            Me.columnFOODPRESCRIPTIONLINE = MyBase.Columns("FOODPRESCRIPTIONLINE")
            Me.columnSOAPNOTELINE = MyBase.Columns("SOAPNOTELINE")
            Me.columnCERTIFICATIONID = MyBase.Columns("CERTIFICATIONID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCERTHISTORYLINE = New Global.System.Data.DataColumn("CERTHISTORYLINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCERTHISTORYLINE)
            Me.columnDEMOLINE = New Global.System.Data.DataColumn("DEMOLINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEMOLINE)
            Me.columnHEALTHINFOLINE = New Global.System.Data.DataColumn("HEALTHINFOLINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEALTHINFOLINE)
            Me.columnHEIGHTWEIGHTLINE = New Global.System.Data.DataColumn("HEIGHTWEIGHTLINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEIGHTWEIGHTLINE)
            Me.columnBLOODWORKLINE = New Global.System.Data.DataColumn("BLOODWORKLINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBLOODWORKLINE)
            Me.columnIMMUNIZATIONLINE = New Global.System.Data.DataColumn("IMMUNIZATIONLINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIMMUNIZATIONLINE)
            Me.columnVENACONTACTLINE = New Global.System.Data.DataColumn("VENACONTACTLINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVENACONTACTLINE)
            Me.columnRISKFACTORLINE = New Global.System.Data.DataColumn("RISKFACTORLINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRISKFACTORLINE)
            Me.columnREFERRALLINE = New Global.System.Data.DataColumn("REFERRALLINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnREFERRALLINE)
            Me.columnNUTRITIONEDLINE = New Global.System.Data.DataColumn("NUTRITIONEDLINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUTRITIONEDLINE)
            Me.columnFOODPRESCRIPTIONLINE = New Global.System.Data.DataColumn("FOODPRESCRIPTIONLINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFOODPRESCRIPTIONLINE)
            Me.columnSOAPNOTELINE = New Global.System.Data.DataColumn("SOAPNOTELINE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSOAPNOTELINE)
            Me.columnCERTIFICATIONID = New Global.System.Data.DataColumn("CERTIFICATIONID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCERTIFICATIONID)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCertificationHistoryRow() As CertificationHistoryRow
            Return CType(Me.NewRow,CertificationHistoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CertificationHistoryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CertificationHistoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CertificationHistoryRowChangedEvent) Is Nothing) Then
                RaiseEvent CertificationHistoryRowChanged(Me, New CertificationHistoryRowChangeEvent(CType(e.Row,CertificationHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CertificationHistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent CertificationHistoryRowChanging(Me, New CertificationHistoryRowChangeEvent(CType(e.Row,CertificationHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CertificationHistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent CertificationHistoryRowDeleted(Me, New CertificationHistoryRowChangeEvent(CType(e.Row,CertificationHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CertificationHistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent CertificationHistoryRowDeleting(Me, New CertificationHistoryRowChangeEvent(CType(e.Row,CertificationHistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCertificationHistoryRow(ByVal row As CertificationHistoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCertificationHistory = New dsCertificationHistory()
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
            attribute2.FixedValue = "CertificationHistoryDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class CertificationDetailDataTable
        Inherits Global.System.Data.TypedTableBase(Of CertificationDetailRow)
        
        Private columnSTAFFNAME As Global.System.Data.DataColumn
        
        Private columnSTARTDATE As Global.System.Data.DataColumn
        
        Private columnENDDATE As Global.System.Data.DataColumn
        
        Private columnWICSTATUS As Global.System.Data.DataColumn
        
        Private columnSTAFFESIGN As Global.System.Data.DataColumn
        
        Private columnRIGHTESIGN As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CertificationDetail"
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
        Public ReadOnly Property STAFFNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAFFNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STARTDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTARTDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ENDDATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnENDDATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WICSTATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWICSTATUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STAFFESIGNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTAFFESIGN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RIGHTESIGNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRIGHTESIGN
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CertificationDetailRow
            Get
                Return CType(Me.Rows(index),CertificationDetailRow)
            End Get
        End Property
        
        Public Event CertificationDetailRowChanging As CertificationDetailRowChangeEventHandler
        
        Public Event CertificationDetailRowChanged As CertificationDetailRowChangeEventHandler
        
        Public Event CertificationDetailRowDeleting As CertificationDetailRowChangeEventHandler
        
        Public Event CertificationDetailRowDeleted As CertificationDetailRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCertificationDetailRow(ByVal row As CertificationDetailRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCertificationDetailRow(ByVal STAFFNAME As String, ByVal STARTDATE As String, ByVal ENDDATE As String, ByVal WICSTATUS As String, ByVal STAFFESIGN As String, ByVal RIGHTESIGN As String) As CertificationDetailRow
            Dim rowCertificationDetailRow As CertificationDetailRow = CType(Me.NewRow,CertificationDetailRow)
            Dim columnValuesArray() As Object = New Object() {STAFFNAME, STARTDATE, ENDDATE, WICSTATUS, STAFFESIGN, RIGHTESIGN}
            rowCertificationDetailRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCertificationDetailRow)
            Return rowCertificationDetailRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CertificationDetailDataTable = CType(MyBase.Clone,CertificationDetailDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CertificationDetailDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSTAFFNAME = MyBase.Columns("STAFFNAME")
            Me.columnSTARTDATE = MyBase.Columns("STARTDATE")
            Me.columnENDDATE = MyBase.Columns("ENDDATE")
            Me.columnWICSTATUS = MyBase.Columns("WICSTATUS")
            Me.columnSTAFFESIGN = MyBase.Columns("STAFFESIGN")
            Me.columnRIGHTESIGN = MyBase.Columns("RIGHTESIGN")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSTAFFNAME = New Global.System.Data.DataColumn("STAFFNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAFFNAME)
            Me.columnSTARTDATE = New Global.System.Data.DataColumn("STARTDATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTARTDATE)
            Me.columnENDDATE = New Global.System.Data.DataColumn("ENDDATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnENDDATE)
            Me.columnWICSTATUS = New Global.System.Data.DataColumn("WICSTATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWICSTATUS)
            Me.columnSTAFFESIGN = New Global.System.Data.DataColumn("STAFFESIGN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTAFFESIGN)
            Me.columnRIGHTESIGN = New Global.System.Data.DataColumn("RIGHTESIGN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRIGHTESIGN)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCertificationDetailRow() As CertificationDetailRow
            Return CType(Me.NewRow,CertificationDetailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CertificationDetailRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CertificationDetailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CertificationDetailRowChangedEvent) Is Nothing) Then
                RaiseEvent CertificationDetailRowChanged(Me, New CertificationDetailRowChangeEvent(CType(e.Row,CertificationDetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CertificationDetailRowChangingEvent) Is Nothing) Then
                RaiseEvent CertificationDetailRowChanging(Me, New CertificationDetailRowChangeEvent(CType(e.Row,CertificationDetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CertificationDetailRowDeletedEvent) Is Nothing) Then
                RaiseEvent CertificationDetailRowDeleted(Me, New CertificationDetailRowChangeEvent(CType(e.Row,CertificationDetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CertificationDetailRowDeletingEvent) Is Nothing) Then
                RaiseEvent CertificationDetailRowDeleting(Me, New CertificationDetailRowChangeEvent(CType(e.Row,CertificationDetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCertificationDetailRow(ByVal row As CertificationDetailRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCertificationHistory = New dsCertificationHistory()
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
            attribute2.FixedValue = "CertificationDetailDataTable"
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
    Public Class CertificationHistoryRow
        Inherits Global.System.Data.DataRow
        
        Private tableCertificationHistory As CertificationHistoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCertificationHistory = CType(Me.Table,CertificationHistoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CERTHISTORYLINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.CERTHISTORYLINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CERTHISTORYLINE' in table 'CertificationHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.CERTHISTORYLINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEMOLINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.DEMOLINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEMOLINE' in table 'CertificationHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.DEMOLINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HEALTHINFOLINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.HEALTHINFOLINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HEALTHINFOLINE' in table 'CertificationHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.HEALTHINFOLINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HEIGHTWEIGHTLINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.HEIGHTWEIGHTLINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HEIGHTWEIGHTLINE' in table 'CertificationHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.HEIGHTWEIGHTLINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BLOODWORKLINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.BLOODWORKLINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BLOODWORKLINE' in table 'CertificationHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.BLOODWORKLINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IMMUNIZATIONLINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.IMMUNIZATIONLINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IMMUNIZATIONLINE' in table 'CertificationHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.IMMUNIZATIONLINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VENACONTACTLINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.VENACONTACTLINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VENACONTACTLINE' in table 'CertificationHistory' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.VENACONTACTLINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RISKFACTORLINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.RISKFACTORLINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RISKFACTORLINE' in table 'CertificationHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.RISKFACTORLINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property REFERRALLINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.REFERRALLINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'REFERRALLINE' in table 'CertificationHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.REFERRALLINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUTRITIONEDLINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.NUTRITIONEDLINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUTRITIONEDLINE' in table 'CertificationHistory' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.NUTRITIONEDLINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FOODPRESCRIPTIONLINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.FOODPRESCRIPTIONLINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FOODPRESCRIPTIONLINE' in table 'CertificationHistory' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.FOODPRESCRIPTIONLINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SOAPNOTELINE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.SOAPNOTELINEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SOAPNOTELINE' in table 'CertificationHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.SOAPNOTELINEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CERTIFICATIONID() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationHistory.CERTIFICATIONIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CERTIFICATIONID' in table 'CertificationHistory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationHistory.CERTIFICATIONIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCERTHISTORYLINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.CERTHISTORYLINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCERTHISTORYLINENull()
            Me(Me.tableCertificationHistory.CERTHISTORYLINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEMOLINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.DEMOLINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEMOLINENull()
            Me(Me.tableCertificationHistory.DEMOLINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHEALTHINFOLINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.HEALTHINFOLINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHEALTHINFOLINENull()
            Me(Me.tableCertificationHistory.HEALTHINFOLINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHEIGHTWEIGHTLINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.HEIGHTWEIGHTLINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHEIGHTWEIGHTLINENull()
            Me(Me.tableCertificationHistory.HEIGHTWEIGHTLINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBLOODWORKLINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.BLOODWORKLINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBLOODWORKLINENull()
            Me(Me.tableCertificationHistory.BLOODWORKLINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIMMUNIZATIONLINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.IMMUNIZATIONLINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIMMUNIZATIONLINENull()
            Me(Me.tableCertificationHistory.IMMUNIZATIONLINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVENACONTACTLINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.VENACONTACTLINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVENACONTACTLINENull()
            Me(Me.tableCertificationHistory.VENACONTACTLINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRISKFACTORLINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.RISKFACTORLINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRISKFACTORLINENull()
            Me(Me.tableCertificationHistory.RISKFACTORLINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsREFERRALLINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.REFERRALLINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetREFERRALLINENull()
            Me(Me.tableCertificationHistory.REFERRALLINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUTRITIONEDLINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.NUTRITIONEDLINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUTRITIONEDLINENull()
            Me(Me.tableCertificationHistory.NUTRITIONEDLINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFOODPRESCRIPTIONLINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.FOODPRESCRIPTIONLINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFOODPRESCRIPTIONLINENull()
            Me(Me.tableCertificationHistory.FOODPRESCRIPTIONLINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSOAPNOTELINENull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.SOAPNOTELINEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSOAPNOTELINENull()
            Me(Me.tableCertificationHistory.SOAPNOTELINEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCERTIFICATIONIDNull() As Boolean
            Return Me.IsNull(Me.tableCertificationHistory.CERTIFICATIONIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCERTIFICATIONIDNull()
            Me(Me.tableCertificationHistory.CERTIFICATIONIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CertificationDetailRow
        Inherits Global.System.Data.DataRow
        
        Private tableCertificationDetail As CertificationDetailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCertificationDetail = CType(Me.Table,CertificationDetailDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STAFFNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationDetail.STAFFNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAFFNAME' in table 'CertificationDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationDetail.STAFFNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STARTDATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationDetail.STARTDATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STARTDATE' in table 'CertificationDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationDetail.STARTDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ENDDATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationDetail.ENDDATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ENDDATE' in table 'CertificationDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationDetail.ENDDATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICSTATUS() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationDetail.WICSTATUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WICSTATUS' in table 'CertificationDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationDetail.WICSTATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STAFFESIGN() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationDetail.STAFFESIGNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAFFESIGN' in table 'CertificationDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationDetail.STAFFESIGNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RIGHTESIGN() As String
            Get
                Try 
                    Return CType(Me(Me.tableCertificationDetail.RIGHTESIGNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RIGHTESIGN' in table 'CertificationDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCertificationDetail.RIGHTESIGNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTAFFNAMENull() As Boolean
            Return Me.IsNull(Me.tableCertificationDetail.STAFFNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTAFFNAMENull()
            Me(Me.tableCertificationDetail.STAFFNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTARTDATENull() As Boolean
            Return Me.IsNull(Me.tableCertificationDetail.STARTDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTARTDATENull()
            Me(Me.tableCertificationDetail.STARTDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsENDDATENull() As Boolean
            Return Me.IsNull(Me.tableCertificationDetail.ENDDATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetENDDATENull()
            Me(Me.tableCertificationDetail.ENDDATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWICSTATUSNull() As Boolean
            Return Me.IsNull(Me.tableCertificationDetail.WICSTATUSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWICSTATUSNull()
            Me(Me.tableCertificationDetail.WICSTATUSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTAFFESIGNNull() As Boolean
            Return Me.IsNull(Me.tableCertificationDetail.STAFFESIGNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTAFFESIGNNull()
            Me(Me.tableCertificationDetail.STAFFESIGNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRIGHTESIGNNull() As Boolean
            Return Me.IsNull(Me.tableCertificationDetail.RIGHTESIGNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRIGHTESIGNNull()
            Me(Me.tableCertificationDetail.RIGHTESIGNColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CertificationHistoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CertificationHistoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CertificationHistoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CertificationHistoryRow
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
    Public Class CertificationDetailRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CertificationDetailRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CertificationDetailRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CertificationDetailRow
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
