'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsByCounty"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Partial Class dsByCounty
    Inherits Global.System.Data.DataSet
    
    Private tableByCounty_ttx As ByCounty_ttxDataTable
    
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
            If (Not (ds.Tables("ByCounty_ttx")) Is Nothing) Then
                MyBase.Tables.Add(New ByCounty_ttxDataTable(ds.Tables("ByCounty_ttx")))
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
    Public ReadOnly Property ByCounty_ttx() As ByCounty_ttxDataTable
        Get
            Return Me.tableByCounty_ttx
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
        Dim cln As dsByCounty = CType(MyBase.Clone,dsByCounty)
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
            If (Not (ds.Tables("ByCounty_ttx")) Is Nothing) Then
                MyBase.Tables.Add(New ByCounty_ttxDataTable(ds.Tables("ByCounty_ttx")))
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
        Me.tableByCounty_ttx = CType(MyBase.Tables("ByCounty_ttx"),ByCounty_ttxDataTable)
        If (initTable = true) Then
            If (Not (Me.tableByCounty_ttx) Is Nothing) Then
                Me.tableByCounty_ttx.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsByCounty"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsByCounty.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableByCounty_ttx = New ByCounty_ttxDataTable()
        MyBase.Tables.Add(Me.tableByCounty_ttx)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeByCounty_ttx() As Boolean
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
        Dim ds As dsByCounty = New dsByCounty()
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
    
    Public Delegate Sub ByCounty_ttxRowChangeEventHandler(ByVal sender As Object, ByVal e As ByCounty_ttxRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ByCounty_ttxDataTable
        Inherits Global.System.Data.TypedTableBase(Of ByCounty_ttxRow)
        
        Private columnVendorId As Global.System.Data.DataColumn
        
        Private columnMunicipalityId As Global.System.Data.DataColumn
        
        Private columnMunicipalityName As Global.System.Data.DataColumn
        
        Private columnPeerGroup As Global.System.Data.DataColumn
        
        Private columnCountyCd As Global.System.Data.DataColumn
        
        Private columnCountyName As Global.System.Data.DataColumn
        
        Private columnVendorName As Global.System.Data.DataColumn
        
        Private columnPhysicalAddress1 As Global.System.Data.DataColumn
        
        Private columnPhysicalAddress2 As Global.System.Data.DataColumn
        
        Private columnPhysicalCity As Global.System.Data.DataColumn
        
        Private columnPhysicalZipCode As Global.System.Data.DataColumn
        
        Private columnAmountOfFIRedeemed As Global.System.Data.DataColumn
        
        Private columnMonthOfRedemption As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ByCounty_ttx"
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
        Public ReadOnly Property VendorIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVendorId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MunicipalityIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMunicipalityId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MunicipalityNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMunicipalityName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PeerGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPeerGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountyCdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountyCd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VendorNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVendorName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhysicalAddress1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysicalAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhysicalAddress2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysicalAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhysicalCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysicalCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhysicalZipCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysicalZipCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmountOfFIRedeemedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountOfFIRedeemed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MonthOfRedemptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMonthOfRedemption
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ByCounty_ttxRow
            Get
                Return CType(Me.Rows(index),ByCounty_ttxRow)
            End Get
        End Property
        
        Public Event ByCounty_ttxRowChanging As ByCounty_ttxRowChangeEventHandler
        
        Public Event ByCounty_ttxRowChanged As ByCounty_ttxRowChangeEventHandler
        
        Public Event ByCounty_ttxRowDeleting As ByCounty_ttxRowChangeEventHandler
        
        Public Event ByCounty_ttxRowDeleted As ByCounty_ttxRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddByCounty_ttxRow(ByVal row As ByCounty_ttxRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddByCounty_ttxRow( _
                    ByVal VendorId As String,  _
                    ByVal MunicipalityId As String,  _
                    ByVal MunicipalityName As String,  _
                    ByVal PeerGroup As String,  _
                    ByVal CountyCd As String,  _
                    ByVal CountyName As String,  _
                    ByVal VendorName As String,  _
                    ByVal PhysicalAddress1 As String,  _
                    ByVal PhysicalAddress2 As String,  _
                    ByVal PhysicalCity As String,  _
                    ByVal PhysicalZipCode As String,  _
                    ByVal AmountOfFIRedeemed As Decimal,  _
                    ByVal MonthOfRedemption As String) As ByCounty_ttxRow
            Dim rowByCounty_ttxRow As ByCounty_ttxRow = CType(Me.NewRow,ByCounty_ttxRow)
            Dim columnValuesArray() As Object = New Object() {VendorId, MunicipalityId, MunicipalityName, PeerGroup, CountyCd, CountyName, VendorName, PhysicalAddress1, PhysicalAddress2, PhysicalCity, PhysicalZipCode, AmountOfFIRedeemed, MonthOfRedemption}
            rowByCounty_ttxRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowByCounty_ttxRow)
            Return rowByCounty_ttxRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ByCounty_ttxDataTable = CType(MyBase.Clone,ByCounty_ttxDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ByCounty_ttxDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnVendorId = MyBase.Columns("VendorId")
            Me.columnMunicipalityId = MyBase.Columns("MunicipalityId")
            Me.columnMunicipalityName = MyBase.Columns("MunicipalityName")
            Me.columnPeerGroup = MyBase.Columns("PeerGroup")
            Me.columnCountyCd = MyBase.Columns("CountyCd")
            Me.columnCountyName = MyBase.Columns("CountyName")
            Me.columnVendorName = MyBase.Columns("VendorName")
            Me.columnPhysicalAddress1 = MyBase.Columns("PhysicalAddress1")
            Me.columnPhysicalAddress2 = MyBase.Columns("PhysicalAddress2")
            Me.columnPhysicalCity = MyBase.Columns("PhysicalCity")
            Me.columnPhysicalZipCode = MyBase.Columns("PhysicalZipCode")
            Me.columnAmountOfFIRedeemed = MyBase.Columns("AmountOfFIRedeemed")
            Me.columnMonthOfRedemption = MyBase.Columns("MonthOfRedemption")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnVendorId = New Global.System.Data.DataColumn("VendorId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVendorId)
            Me.columnMunicipalityId = New Global.System.Data.DataColumn("MunicipalityId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMunicipalityId)
            Me.columnMunicipalityName = New Global.System.Data.DataColumn("MunicipalityName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMunicipalityName)
            Me.columnPeerGroup = New Global.System.Data.DataColumn("PeerGroup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeerGroup)
            Me.columnCountyCd = New Global.System.Data.DataColumn("CountyCd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountyCd)
            Me.columnCountyName = New Global.System.Data.DataColumn("CountyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountyName)
            Me.columnVendorName = New Global.System.Data.DataColumn("VendorName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVendorName)
            Me.columnPhysicalAddress1 = New Global.System.Data.DataColumn("PhysicalAddress1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysicalAddress1)
            Me.columnPhysicalAddress2 = New Global.System.Data.DataColumn("PhysicalAddress2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysicalAddress2)
            Me.columnPhysicalCity = New Global.System.Data.DataColumn("PhysicalCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysicalCity)
            Me.columnPhysicalZipCode = New Global.System.Data.DataColumn("PhysicalZipCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysicalZipCode)
            Me.columnAmountOfFIRedeemed = New Global.System.Data.DataColumn("AmountOfFIRedeemed", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountOfFIRedeemed)
            Me.columnMonthOfRedemption = New Global.System.Data.DataColumn("MonthOfRedemption", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMonthOfRedemption)
            Me.columnVendorId.MaxLength = 6
            Me.columnMunicipalityId.MaxLength = 4
            Me.columnMunicipalityName.MaxLength = 30
            Me.columnPeerGroup.MaxLength = 50
            Me.columnCountyCd.MaxLength = 3
            Me.columnCountyName.MaxLength = 30
            Me.columnVendorName.MaxLength = 50
            Me.columnPhysicalAddress1.MaxLength = 50
            Me.columnPhysicalAddress2.MaxLength = 50
            Me.columnPhysicalCity.MaxLength = 30
            Me.columnPhysicalZipCode.MaxLength = 9
            Me.columnMonthOfRedemption.MaxLength = 6
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewByCounty_ttxRow() As ByCounty_ttxRow
            Return CType(Me.NewRow,ByCounty_ttxRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ByCounty_ttxRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ByCounty_ttxRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ByCounty_ttxRowChangedEvent) Is Nothing) Then
                RaiseEvent ByCounty_ttxRowChanged(Me, New ByCounty_ttxRowChangeEvent(CType(e.Row,ByCounty_ttxRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ByCounty_ttxRowChangingEvent) Is Nothing) Then
                RaiseEvent ByCounty_ttxRowChanging(Me, New ByCounty_ttxRowChangeEvent(CType(e.Row,ByCounty_ttxRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ByCounty_ttxRowDeletedEvent) Is Nothing) Then
                RaiseEvent ByCounty_ttxRowDeleted(Me, New ByCounty_ttxRowChangeEvent(CType(e.Row,ByCounty_ttxRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ByCounty_ttxRowDeletingEvent) Is Nothing) Then
                RaiseEvent ByCounty_ttxRowDeleting(Me, New ByCounty_ttxRowChangeEvent(CType(e.Row,ByCounty_ttxRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveByCounty_ttxRow(ByVal row As ByCounty_ttxRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsByCounty = New dsByCounty()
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
            attribute2.FixedValue = "ByCounty_ttxDataTable"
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
    Partial Public Class ByCounty_ttxRow
        Inherits Global.System.Data.DataRow
        
        Private tableByCounty_ttx As ByCounty_ttxDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableByCounty_ttx = CType(Me.Table,ByCounty_ttxDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VendorId() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.VendorIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VendorId' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.VendorIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MunicipalityId() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.MunicipalityIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MunicipalityId' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.MunicipalityIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MunicipalityName() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.MunicipalityNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MunicipalityName' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.MunicipalityNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PeerGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.PeerGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeerGroup' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.PeerGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CountyCd() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.CountyCdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CountyCd' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.CountyCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CountyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.CountyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CountyName' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.CountyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VendorName() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.VendorNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VendorName' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.VendorNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhysicalAddress1() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.PhysicalAddress1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhysicalAddress1' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.PhysicalAddress1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhysicalAddress2() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.PhysicalAddress2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhysicalAddress2' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.PhysicalAddress2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhysicalCity() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.PhysicalCityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhysicalCity' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.PhysicalCityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhysicalZipCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.PhysicalZipCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhysicalZipCode' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.PhysicalZipCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmountOfFIRedeemed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.AmountOfFIRedeemedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AmountOfFIRedeemed' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.AmountOfFIRedeemedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthOfRedemption() As String
            Get
                Try 
                    Return CType(Me(Me.tableByCounty_ttx.MonthOfRedemptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthOfRedemption' in table 'ByCounty_ttx' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableByCounty_ttx.MonthOfRedemptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVendorIdNull() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.VendorIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVendorIdNull()
            Me(Me.tableByCounty_ttx.VendorIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMunicipalityIdNull() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.MunicipalityIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMunicipalityIdNull()
            Me(Me.tableByCounty_ttx.MunicipalityIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMunicipalityNameNull() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.MunicipalityNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMunicipalityNameNull()
            Me(Me.tableByCounty_ttx.MunicipalityNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPeerGroupNull() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.PeerGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPeerGroupNull()
            Me(Me.tableByCounty_ttx.PeerGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCountyCdNull() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.CountyCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCountyCdNull()
            Me(Me.tableByCounty_ttx.CountyCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCountyNameNull() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.CountyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCountyNameNull()
            Me(Me.tableByCounty_ttx.CountyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVendorNameNull() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.VendorNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVendorNameNull()
            Me(Me.tableByCounty_ttx.VendorNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhysicalAddress1Null() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.PhysicalAddress1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhysicalAddress1Null()
            Me(Me.tableByCounty_ttx.PhysicalAddress1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhysicalAddress2Null() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.PhysicalAddress2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhysicalAddress2Null()
            Me(Me.tableByCounty_ttx.PhysicalAddress2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhysicalCityNull() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.PhysicalCityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhysicalCityNull()
            Me(Me.tableByCounty_ttx.PhysicalCityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhysicalZipCodeNull() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.PhysicalZipCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhysicalZipCodeNull()
            Me(Me.tableByCounty_ttx.PhysicalZipCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountOfFIRedeemedNull() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.AmountOfFIRedeemedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountOfFIRedeemedNull()
            Me(Me.tableByCounty_ttx.AmountOfFIRedeemedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthOfRedemptionNull() As Boolean
            Return Me.IsNull(Me.tableByCounty_ttx.MonthOfRedemptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthOfRedemptionNull()
            Me(Me.tableByCounty_ttx.MonthOfRedemptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ByCounty_ttxRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ByCounty_ttxRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ByCounty_ttxRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ByCounty_ttxRow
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
