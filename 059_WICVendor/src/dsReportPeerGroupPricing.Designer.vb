'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsReportPeerGroupPricing"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsReportPeerGroupPricing
    Inherits Global.System.Data.DataSet
    
    Private tablePeerGroupPricing As PeerGroupPricingDataTable
    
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
            If (Not (ds.Tables("PeerGroupPricing")) Is Nothing) Then
                MyBase.Tables.Add(New PeerGroupPricingDataTable(ds.Tables("PeerGroupPricing")))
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
    Public ReadOnly Property PeerGroupPricing() As PeerGroupPricingDataTable
        Get
            Return Me.tablePeerGroupPricing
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
        Dim cln As dsReportPeerGroupPricing = CType(MyBase.Clone,dsReportPeerGroupPricing)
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
            If (Not (ds.Tables("PeerGroupPricing")) Is Nothing) Then
                MyBase.Tables.Add(New PeerGroupPricingDataTable(ds.Tables("PeerGroupPricing")))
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
        Me.tablePeerGroupPricing = CType(MyBase.Tables("PeerGroupPricing"),PeerGroupPricingDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePeerGroupPricing) Is Nothing) Then
                Me.tablePeerGroupPricing.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsReportPeerGroupPricing"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsReportPeerGroupPricing.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePeerGroupPricing = New PeerGroupPricingDataTable()
        MyBase.Tables.Add(Me.tablePeerGroupPricing)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePeerGroupPricing() As Boolean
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
        Dim ds As dsReportPeerGroupPricing = New dsReportPeerGroupPricing()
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
    
    Public Delegate Sub PeerGroupPricingRowChangeEventHandler(ByVal sender As Object, ByVal e As PeerGroupPricingRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PeerGroupPricingDataTable
        Inherits Global.System.Data.TypedTableBase(Of PeerGroupPricingRow)
        
        Private columnPEERGROUP As Global.System.Data.DataColumn
        
        Private columnPEERGROUPDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnDISTRIBUTIONITEMID As Global.System.Data.DataColumn
        
        Private columnDISTRIBUTIONITEMDESCRIPTION As Global.System.Data.DataColumn
        
        Private columnCHANGEDTTIME As Global.System.Data.DataColumn
        
        Private columnAVERAGEPRICE As Global.System.Data.DataColumn
        
        Private columnOVERRIDEPRICE As Global.System.Data.DataColumn
        
        Private columnMAXPRICE As Global.System.Data.DataColumn
        
        Private columnCREATEUSERID As Global.System.Data.DataColumn
        
        Private columnCREATEUSERNAME As Global.System.Data.DataColumn
        
        Private columnNOTTOEXCEEDPRICE As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PeerGroupPricing"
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
        Public ReadOnly Property PEERGROUPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPEERGROUP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PEERGROUPDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPEERGROUPDESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DISTRIBUTIONITEMIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDISTRIBUTIONITEMID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DISTRIBUTIONITEMDESCRIPTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDISTRIBUTIONITEMDESCRIPTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CHANGEDTTIMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHANGEDTTIME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AVERAGEPRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAVERAGEPRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OVERRIDEPRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOVERRIDEPRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAXPRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAXPRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CREATEUSERIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEUSERID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CREATEUSERNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCREATEUSERNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NOTTOEXCEEDPRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOTTOEXCEEDPRICE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As PeerGroupPricingRow
            Get
                Return CType(Me.Rows(index),PeerGroupPricingRow)
            End Get
        End Property
        
        Public Event PeerGroupPricingRowChanging As PeerGroupPricingRowChangeEventHandler
        
        Public Event PeerGroupPricingRowChanged As PeerGroupPricingRowChangeEventHandler
        
        Public Event PeerGroupPricingRowDeleting As PeerGroupPricingRowChangeEventHandler
        
        Public Event PeerGroupPricingRowDeleted As PeerGroupPricingRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddPeerGroupPricingRow(ByVal row As PeerGroupPricingRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddPeerGroupPricingRow(ByVal PEERGROUP As Integer, ByVal PEERGROUPDESCRIPTION As String, ByVal DISTRIBUTIONITEMID As Integer, ByVal DISTRIBUTIONITEMDESCRIPTION As String, ByVal CHANGEDTTIME As Date, ByVal AVERAGEPRICE As Double, ByVal OVERRIDEPRICE As Double, ByVal MAXPRICE As Double, ByVal CREATEUSERID As String, ByVal CREATEUSERNAME As String, ByVal NOTTOEXCEEDPRICE As Double) As PeerGroupPricingRow
            Dim rowPeerGroupPricingRow As PeerGroupPricingRow = CType(Me.NewRow,PeerGroupPricingRow)
            Dim columnValuesArray() As Object = New Object() {PEERGROUP, PEERGROUPDESCRIPTION, DISTRIBUTIONITEMID, DISTRIBUTIONITEMDESCRIPTION, CHANGEDTTIME, AVERAGEPRICE, OVERRIDEPRICE, MAXPRICE, CREATEUSERID, CREATEUSERNAME, NOTTOEXCEEDPRICE}
            rowPeerGroupPricingRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPeerGroupPricingRow)
            Return rowPeerGroupPricingRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PeerGroupPricingDataTable = CType(MyBase.Clone,PeerGroupPricingDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PeerGroupPricingDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPEERGROUP = MyBase.Columns("PEERGROUP")
            Me.columnPEERGROUPDESCRIPTION = MyBase.Columns("PEERGROUPDESCRIPTION")
            Me.columnDISTRIBUTIONITEMID = MyBase.Columns("DISTRIBUTIONITEMID")
            Me.columnDISTRIBUTIONITEMDESCRIPTION = MyBase.Columns("DISTRIBUTIONITEMDESCRIPTION")
            Me.columnCHANGEDTTIME = MyBase.Columns("CHANGEDTTIME")
            Me.columnAVERAGEPRICE = MyBase.Columns("AVERAGEPRICE")
            Me.columnOVERRIDEPRICE = MyBase.Columns("OVERRIDEPRICE")
            Me.columnMAXPRICE = MyBase.Columns("MAXPRICE")
            Me.columnCREATEUSERID = MyBase.Columns("CREATEUSERID")
            Me.columnCREATEUSERNAME = MyBase.Columns("CREATEUSERNAME")
            Me.columnNOTTOEXCEEDPRICE = MyBase.Columns("NOTTOEXCEEDPRICE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPEERGROUP = New Global.System.Data.DataColumn("PEERGROUP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPEERGROUP)
            Me.columnPEERGROUPDESCRIPTION = New Global.System.Data.DataColumn("PEERGROUPDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPEERGROUPDESCRIPTION)
            Me.columnDISTRIBUTIONITEMID = New Global.System.Data.DataColumn("DISTRIBUTIONITEMID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDISTRIBUTIONITEMID)
            Me.columnDISTRIBUTIONITEMDESCRIPTION = New Global.System.Data.DataColumn("DISTRIBUTIONITEMDESCRIPTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDISTRIBUTIONITEMDESCRIPTION)
            Me.columnCHANGEDTTIME = New Global.System.Data.DataColumn("CHANGEDTTIME", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHANGEDTTIME)
            Me.columnAVERAGEPRICE = New Global.System.Data.DataColumn("AVERAGEPRICE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAVERAGEPRICE)
            Me.columnOVERRIDEPRICE = New Global.System.Data.DataColumn("OVERRIDEPRICE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOVERRIDEPRICE)
            Me.columnMAXPRICE = New Global.System.Data.DataColumn("MAXPRICE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAXPRICE)
            Me.columnCREATEUSERID = New Global.System.Data.DataColumn("CREATEUSERID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERID)
            Me.columnCREATEUSERNAME = New Global.System.Data.DataColumn("CREATEUSERNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCREATEUSERNAME)
            Me.columnNOTTOEXCEEDPRICE = New Global.System.Data.DataColumn("NOTTOEXCEEDPRICE", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOTTOEXCEEDPRICE)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewPeerGroupPricingRow() As PeerGroupPricingRow
            Return CType(Me.NewRow,PeerGroupPricingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PeerGroupPricingRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PeerGroupPricingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PeerGroupPricingRowChangedEvent) Is Nothing) Then
                RaiseEvent PeerGroupPricingRowChanged(Me, New PeerGroupPricingRowChangeEvent(CType(e.Row,PeerGroupPricingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PeerGroupPricingRowChangingEvent) Is Nothing) Then
                RaiseEvent PeerGroupPricingRowChanging(Me, New PeerGroupPricingRowChangeEvent(CType(e.Row,PeerGroupPricingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PeerGroupPricingRowDeletedEvent) Is Nothing) Then
                RaiseEvent PeerGroupPricingRowDeleted(Me, New PeerGroupPricingRowChangeEvent(CType(e.Row,PeerGroupPricingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PeerGroupPricingRowDeletingEvent) Is Nothing) Then
                RaiseEvent PeerGroupPricingRowDeleting(Me, New PeerGroupPricingRowChangeEvent(CType(e.Row,PeerGroupPricingRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovePeerGroupPricingRow(ByVal row As PeerGroupPricingRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsReportPeerGroupPricing = New dsReportPeerGroupPricing()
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
            attribute2.FixedValue = "PeerGroupPricingDataTable"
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
    Public Class PeerGroupPricingRow
        Inherits Global.System.Data.DataRow
        
        Private tablePeerGroupPricing As PeerGroupPricingDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePeerGroupPricing = CType(Me.Table,PeerGroupPricingDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PEERGROUP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePeerGroupPricing.PEERGROUPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PEERGROUP' in table 'PeerGroupPricing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePeerGroupPricing.PEERGROUPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PEERGROUPDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tablePeerGroupPricing.PEERGROUPDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PEERGROUPDESCRIPTION' in table 'PeerGroupPricing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePeerGroupPricing.PEERGROUPDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DISTRIBUTIONITEMID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePeerGroupPricing.DISTRIBUTIONITEMIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DISTRIBUTIONITEMID' in table 'PeerGroupPricing' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePeerGroupPricing.DISTRIBUTIONITEMIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DISTRIBUTIONITEMDESCRIPTION() As String
            Get
                Try 
                    Return CType(Me(Me.tablePeerGroupPricing.DISTRIBUTIONITEMDESCRIPTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DISTRIBUTIONITEMDESCRIPTION' in table 'PeerGroupPricing"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePeerGroupPricing.DISTRIBUTIONITEMDESCRIPTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHANGEDTTIME() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePeerGroupPricing.CHANGEDTTIMEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHANGEDTTIME' in table 'PeerGroupPricing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePeerGroupPricing.CHANGEDTTIMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AVERAGEPRICE() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePeerGroupPricing.AVERAGEPRICEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AVERAGEPRICE' in table 'PeerGroupPricing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePeerGroupPricing.AVERAGEPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OVERRIDEPRICE() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePeerGroupPricing.OVERRIDEPRICEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OVERRIDEPRICE' in table 'PeerGroupPricing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePeerGroupPricing.OVERRIDEPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAXPRICE() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePeerGroupPricing.MAXPRICEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAXPRICE' in table 'PeerGroupPricing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePeerGroupPricing.MAXPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tablePeerGroupPricing.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'PeerGroupPricing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePeerGroupPricing.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tablePeerGroupPricing.CREATEUSERNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERNAME' in table 'PeerGroupPricing' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePeerGroupPricing.CREATEUSERNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOTTOEXCEEDPRICE() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePeerGroupPricing.NOTTOEXCEEDPRICEColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOTTOEXCEEDPRICE' in table 'PeerGroupPricing' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePeerGroupPricing.NOTTOEXCEEDPRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPEERGROUPNull() As Boolean
            Return Me.IsNull(Me.tablePeerGroupPricing.PEERGROUPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPEERGROUPNull()
            Me(Me.tablePeerGroupPricing.PEERGROUPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPEERGROUPDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tablePeerGroupPricing.PEERGROUPDESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPEERGROUPDESCRIPTIONNull()
            Me(Me.tablePeerGroupPricing.PEERGROUPDESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDISTRIBUTIONITEMIDNull() As Boolean
            Return Me.IsNull(Me.tablePeerGroupPricing.DISTRIBUTIONITEMIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDISTRIBUTIONITEMIDNull()
            Me(Me.tablePeerGroupPricing.DISTRIBUTIONITEMIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDISTRIBUTIONITEMDESCRIPTIONNull() As Boolean
            Return Me.IsNull(Me.tablePeerGroupPricing.DISTRIBUTIONITEMDESCRIPTIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDISTRIBUTIONITEMDESCRIPTIONNull()
            Me(Me.tablePeerGroupPricing.DISTRIBUTIONITEMDESCRIPTIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHANGEDTTIMENull() As Boolean
            Return Me.IsNull(Me.tablePeerGroupPricing.CHANGEDTTIMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHANGEDTTIMENull()
            Me(Me.tablePeerGroupPricing.CHANGEDTTIMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAVERAGEPRICENull() As Boolean
            Return Me.IsNull(Me.tablePeerGroupPricing.AVERAGEPRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAVERAGEPRICENull()
            Me(Me.tablePeerGroupPricing.AVERAGEPRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOVERRIDEPRICENull() As Boolean
            Return Me.IsNull(Me.tablePeerGroupPricing.OVERRIDEPRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOVERRIDEPRICENull()
            Me(Me.tablePeerGroupPricing.OVERRIDEPRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAXPRICENull() As Boolean
            Return Me.IsNull(Me.tablePeerGroupPricing.MAXPRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAXPRICENull()
            Me(Me.tablePeerGroupPricing.MAXPRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tablePeerGroupPricing.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tablePeerGroupPricing.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERNAMENull() As Boolean
            Return Me.IsNull(Me.tablePeerGroupPricing.CREATEUSERNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERNAMENull()
            Me(Me.tablePeerGroupPricing.CREATEUSERNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOTTOEXCEEDPRICENull() As Boolean
            Return Me.IsNull(Me.tablePeerGroupPricing.NOTTOEXCEEDPRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOTTOEXCEEDPRICENull()
            Me(Me.tablePeerGroupPricing.NOTTOEXCEEDPRICEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PeerGroupPricingRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PeerGroupPricingRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As PeerGroupPricingRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As PeerGroupPricingRow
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
